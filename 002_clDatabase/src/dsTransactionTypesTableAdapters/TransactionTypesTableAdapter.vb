Option Strict Off
Option Explicit On

Namespace dsTransactionTypesTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the TransactionTypes table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TransactionTypesTableAdapter
        Inherits TableAdapterBase(Of dsTransactionTypes.TransactionTypesDataTable)

        Public Sub New()
            MyBase.New("TransactionTypes", "TransactionTypeID", True, _
                "TransactionTypeID Int, TransactionType Int, Name VarChar")
        End Sub
    End Class

End Namespace
