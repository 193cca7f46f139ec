Option Strict Off
Option Explicit On

Namespace dsSavedTransactionsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the SavedTransactions table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SavedTransactionsTableAdapter
        Inherits TableAdapterBase(Of dsSavedTransactions.SavedTransactionsDataTable)

        Public Sub New()
            MyBase.New("SavedTransactions", "SavedTransactionID", True, _
                "SavedTransactionID Int, Name NVarChar, EntityID Int, Amount Int, UserID Int, " & _
                "Comment NVarChar")
        End Sub
    End Class

End Namespace
