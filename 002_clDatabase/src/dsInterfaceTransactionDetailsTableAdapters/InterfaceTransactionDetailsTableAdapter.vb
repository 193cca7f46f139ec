Option Strict Off
Option Explicit On

Namespace dsInterfaceTransactionDetailsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the InterfaceTransactionDetails table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InterfaceTransactionDetailsTableAdapter
        Inherits TableAdapterBase(Of dsInterfaceTransactionDetails.InterfaceTransactionDetailsDataTable)

        Public Sub New()
            MyBase.New("InterfaceTransactionDetails", "TransactionID", False, _
                "TransactionID Int, InterfaceTransactionID VarChar, InterfaceCode Int")
        End Sub
    End Class

End Namespace
