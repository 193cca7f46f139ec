Option Strict Off
Option Explicit On

' The typed data set dsVisits that GetVisitsByVisitorDataSet of the VisitationLogService web
' reference returns. Its tables and columns come with the data the service sends.

Namespace VisitationLogService
    
    <System.Serializable(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlRootAttribute("dsVisits")>  _
    Partial Public Class dsVisits
        Inherits System.Data.DataSet
        
        Public Sub New()
            MyBase.New
            Me.DataSetName = "dsVisits"
        End Sub
    End Class
End Namespace
