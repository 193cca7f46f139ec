Option Strict Off
Option Explicit On

Namespace dsResidentBalanceTypesTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the ResidentBalanceTypes table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResidentBalanceTypesTableAdapter
        Inherits TableAdapterBase(Of dsResidentBalanceTypes.ResidentBalanceTypesDataTable)

        Public Sub New()
            MyBase.New("ResidentBalanceTypes", "BalanceTypeID", True, _
                "BalanceTypeID Int, Name NVarChar, LedgerReference Int, Type Int, IsActive Bit")
        End Sub
    End Class

End Namespace
