Option Strict Off
Option Explicit On

' The typed data set DataSet1 (namespace http://tempuri.org/DataSet1.xsd) whose tables the
' FenlaVex web reference sends and returns. Only the two tables its methods name are given; their
' columns come with the data the service sends.

Namespace FenlaVex_ITF_Interface
    
    <System.Serializable(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlRootAttribute("DataSet1")>  _
    Partial Public Class DataSet1
        Inherits System.Data.DataSet
        
        Public Sub New()
            MyBase.New
            Me.DataSetName = "DataSet1"
            Me.Namespace = "http://tempuri.org/DataSet1.xsd"
            Me.Tables.Add(New InmateBalanceDataTable())
            Me.Tables.Add(New CanteenDataTable())
        End Sub
        
        <System.Serializable()>  _
        Partial Public Class InmateBalanceDataTable
            Inherits System.Data.DataTable
            
            Public Sub New()
                MyBase.New("InmateBalance")
            End Sub
        End Class
        
        <System.Serializable()>  _
        Partial Public Class CanteenDataTable
            Inherits System.Data.DataTable
            
            Public Sub New()
                MyBase.New("Canteen")
            End Sub
        End Class
    End Class
End Namespace
