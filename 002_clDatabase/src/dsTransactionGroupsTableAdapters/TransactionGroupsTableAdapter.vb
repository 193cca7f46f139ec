Option Strict Off
Option Explicit On

Namespace dsTransactionGroupsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the TransactionGroups table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TransactionGroupsTableAdapter
        Inherits TableAdapterBase(Of dsTransactionGroups.TransactionGroupsDataTable)

        Public Sub New()
            MyBase.New("TransactionGroups", "TransactionGroupID", True, _
                "TransactionGroupID Int, DateCreated DateTime, UserID Int, Type Int, CashDrawerID Int, " & _
                "IsActive Bit")
        End Sub
    End Class

End Namespace
