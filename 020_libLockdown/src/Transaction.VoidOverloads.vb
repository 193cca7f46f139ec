' Answers whether a transaction touches inventory, and offers a chain of Void overloads. Each
' overload fills in one more argument with a fixed default and forwards to the next longer form.
' PerformReposting defaults to True, then VoidDebitTime to False, then an eleventh argument to
' False. The chain ends at the full eleven-argument Void call. No overload does any work of its
' own beyond choosing defaults.
Imports System.Data.SqlClient

Partial Public Class Transaction
    Inherits TableBase



    ''' <summary>
    ''' Classifies by Me.Type alone and reads no other state, so it can be called at any point in a
    ''' transaction's life.
    ''' </summary>
    Public Function IsInventoryTransaction() As Boolean

        Select Case Me.Type
            ' Each type is listed together with its Void counterpart, so a void of an inventory
            ' transaction is itself an inventory transaction. The list holds 18 such pairs.
            Case TransactionType.CustomerInvoice, _
                 TransactionType.CustomerInvoiceVoid, _
                 TransactionType.InventorySaleItem, _
                 TransactionType.InventorySaleItemVoid, _
                 TransactionType.InventoryAdjust, _
                 TransactionType.InventoryAdjustVoid, _
                 TransactionType.InventoryAdjustItem, _
                 TransactionType.InventoryAdjustItemVoid, _
                 TransactionType.PurchaseOrder, _
                 TransactionType.PurchaseOrderVoid, _
                 TransactionType.PurchaseOrderItem, _
                 TransactionType.PurchaseOrderItemVoid, _
                 TransactionType.POReceipt, _
                 TransactionType.POReceiptVoid, _
                 TransactionType.POReceiptItem, _
                 TransactionType.POReceiptItemVoid, _
                 TransactionType.InventoryReceiptItem, _
                 TransactionType.InventoryReceiptItemVoid, _
                 TransactionType.PurchaseOrderCancel, _
                 TransactionType.PurchaseOrderCancelVoid, _
                 TransactionType.PurchaseOrderCancelItem, _
                 TransactionType.PurchaseOrderCancelItemVoid, _
                 TransactionType.InventoryBackorder, _
                 TransactionType.InventoryBackorderVoid, _
                 TransactionType.InventoryBackorderItem, _
                 TransactionType.InventoryBackorderItemVoid, _
                 TransactionType.InventoryBackorderFill, _
                 TransactionType.InventoryBackorderFillVoid, _
                 TransactionType.InventoryBackorderFillItem, _
                 TransactionType.InventoryBackorderFillItemVoid, _
                 TransactionType.InventoryKitBuild, _
                 TransactionType.InventoryKitBuildVoid, _
                 TransactionType.InventoryAdjustKitItem, _
                 TransactionType.InventoryAdjustKitItemVoid, _
                 TransactionType.InventoryBackorderFillBuildKitItem, _
                 TransactionType.InventoryBackorderFillBuildKitItemVoid
                Return True
            ' Any type not listed returns False, including types that may be added to
            ' TransactionType later.
            Case Else
                Return False
        End Select

    End Function


    ''' <summary>
    ''' Both GUIDReference and IsCompleteInProgress are optional, so a call with five to eight
    ''' arguments lands here rather than on the nine-argument form.
    ''' </summary>
    Public Function Void(ByVal ParentVoid As Transaction, ByVal Comment As String, ByVal UseOrigPostDate As Boolean, _
                     ByVal DateWritten As Date, ByVal DatePosted As Date, Optional ByVal GUIDReference As String = "", Optional ByVal IsCompleteInProgress As Boolean = False, _
                     Optional ByRef RepostTransactions As TransactionList = Nothing) As Int64
        ' Passing True makes reposting happen unless the caller uses the longer overload with
        ' False.
        Return Me.Void(ParentVoid, Comment, UseOrigPostDate, DateWritten, DatePosted, GUIDReference, IsCompleteInProgress, RepostTransactions, True)
    End Function

    Public Function Void(ByVal ParentVoid As Transaction, ByVal Comment As String, ByVal UseOrigPostDate As Boolean, _
                         ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal IsCompleteInProgress As Boolean, _
                         ByRef RepostTransactions As TransactionList, ByVal PerformReposting As Boolean) As Object
        ' This overload is declared As Object. The Int64 from the next overload is boxed here, and
        ' the overload above converts it back to Int64 on return.
        Return Me.Void(ParentVoid, Comment, UseOrigPostDate, DateWritten, DatePosted, GUIDReference, IsCompleteInProgress, RepostTransactions, PerformReposting, False)
    End Function

    Public Function Void(ByVal ParentVoid As Transaction, ByVal Comment As String, ByVal UseOrigPostDate As Boolean, _
                         ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal IsCompleteInProgress As Boolean, _
                         ByRef RepostTransactions As TransactionList, ByVal PerformReposting As Boolean, ByVal VoidDebitTime As Boolean) As Int64
        ' VoidDebitTime is forwarded as given. The final argument of the full overload is always
        ' False from this chain.
        Return Me.Void(ParentVoid, Comment, UseOrigPostDate, DateWritten, DatePosted, GUIDReference, IsCompleteInProgress, RepostTransactions, PerformReposting, VoidDebitTime, False)
    End Function

    ''' <summary>
    ''' The short form: voided now, under today's dates, with reposting.
    ''' </summary>
    Public Function Void(ByVal ParentVoid As Transaction, ByVal Comment As String) As Int64
        ' The list is created only because the overload takes it ByRef. Whatever it holds
        ' afterwards is discarded, so a caller that needs the reposted transactions must use a
        ' longer overload.
        Dim RepostTransactions As New TransactionList
        Return Me.Void(ParentVoid, Comment, False, Now, Now, "", False, RepostTransactions)
    End Function

End Class
