Option Strict Off
Option Explicit On

Namespace dsFinancialInterfaceDetailsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the FinancialInterfaceDetails table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FinancialInterfaceDetailsTableAdapter
        Inherits TableAdapterBase(Of dsFinancialInterfaceDetails.FinancialInterfaceDetailsDataTable)

        Public Sub New()
            MyBase.New("FinancialInterfaceDetails", "FinancialInterfaceDetailID", True, _
                "FinancialInterfaceDetailID Int, FinancialInterfaceID Int, AttemptDate DateTime, " & _
                "Response VarChar, Success Bit")
        End Sub
    End Class

End Namespace
