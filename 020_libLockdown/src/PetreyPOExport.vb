''' <summary>
''' The SKU and quantity purchase order file: one comma-separated line per item of the purchase
''' order PurchaseOrderID, with the item's SKU and the quantity ordered, written to FileName (and
''' the shared document name when shared folders are allowed).
''' </summary>
Public Class PetreyPOExport
    Inherits TFFileFromString

    Public Property PurchaseOrderID As Long

    Public Sub ExportPO()
        Dim Items As New InventoryDetailList
        Items.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, PurchaseOrderID)
        For Each Item As InventoryDetail In Items
            _FileContents.Append(Item.SKU & "," & Item.QtyOrdered & vbNewLine)
        Next
        ExportFileIfAllowSharedFolders()
    End Sub
End Class
