' Archives an order file by passing it to CopyFileToSubfolder with the subfolder OldOrders.
Partial Public Class FileHelpers
    Public Shared Sub CopyOrderToArchive(FileName As String)
        CopyFileToSubfolder(FileName, "OldOrders")
    End Sub
End Class
