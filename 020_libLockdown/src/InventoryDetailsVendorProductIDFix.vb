''' <summary>
''' Remaps vendor product IDs on existing purchase-order inventory details. Each "old;new" line is
''' stored in a hash table. AfterImport loads every purchase order, keeps those whose
''' PrimaryEntityID is 6, and rewrites each detail whose VendorProductID is a key, updating rows one
''' by one with no enclosing transaction.
''' </summary>
Public Class InventoryDetailsVendorProductIDFix
    Inherits TFFileFromString

    Private _Transactions As New TransactionList()
    Private _Transaction As Transaction
    Private _ImportHash As New Hashtable()

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim strLine() As String = Line.Split(";")
        ' Lines with only one field are skipped. A non-numeric field makes CInt throw.
        If (strLine.Length > 1) Then
            Dim oldtvp As Integer = CInt(strLine(0))
            Dim nvp As Integer = CInt(strLine(1))

            ' Hashtable.Add throws on a repeated old ID, so each old ID may appear only once.
            Me._ImportHash.Add(oldtvp, nvp)
        End If
    End Function

    Protected Overrides Function AfterImport() As String
        _Transactions.DBFind(True, TransactionList.DBFindEnum.PurchaseOrdersAll, 0)
        _Transactions.ActivateFilter("PrimaryEntityID = 6", "", DataViewRowState.CurrentRows)

        For Each _Transaction In Me._Transactions
            Dim InventoryDetails As New InventoryDetailList
            InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, _Transaction.TransactionID)
            For Each idetail As InventoryDetail In InventoryDetails
                If Me._ImportHash.ContainsKey(idetail.VendorProductID) Then
                    idetail.VendorProductID = CInt(Me._ImportHash(idetail.VendorProductID))
                    idetail.DBUpdate(Nothing)
                End If
            Next
        Next
    End Function
End Class
