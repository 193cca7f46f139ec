''' <summary>
''' One invoice's media sales for Calrevel: one comma-separated line per resident with media
''' purchases on the invoice (the products whose order codes are listed in
''' UserOptions.CalrevelMediaSalesFilter), giving the resident ID, the invoice's finalization date
''' and the total in dollars, written to MediaSales_yyyyMMddHHmmss.csv in the Calrevel media sales
''' export folder beside the roster CalrevelMediaSalesResExport writes. Credit invoices and invoices
''' with no media sales write nothing.
''' </summary>
Public Class CalrevelMediaSalesExport
    Inherits TFFileFromString

    Public Sub Export(ByVal InvoiceID As Int64)
        Dim Details As New InvoiceDetailList
        Dim Entities As New FinancialEntityList
        Dim Invoices As New InvoiceList
        Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
        If Invoices.Count = 0 Then Throw New Exception("Cannot find invoice to export media sales.")
        Dim Inv As Invoice = Invoices(0)
        If Inv.IsCredit Then Exit Sub
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, InvoiceID)
        Details.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)
        Delimiter = ","
        Dim Lines As Integer = 0
        For Each Resident As FinancialEntity In Entities
            ' The filter lists the media order codes, as the DRABEVO phone time filter does.
            Details.ActivateFilter("ProductOrderCode IN (" & GlobalSettings.UserOptions.CalrevelMediaSalesFilter & ") AND OrderEntityID = " & Resident.EntityID, "", DataViewRowState.CurrentRows)
            Dim Total As Long = 0
            For Each Detail As InvoiceDetail In Details
                If Detail.TotalAmount > 0 Then Total += Detail.TotalAmount
            Next
            If Total > 0 Then
                AddExportField(Resident.ResidentIDString)
                AddExportField(Inv.DateFinalized.ToString("yyyy-MM-dd"))
                AddExportField((Total / 100D).ToString("0.00"))
                AddNewLine(False)
                Lines += 1
            End If
        Next
        Details.DeactivateFilter()
        If Lines = 0 Then Exit Sub
        FileName = IO.Path.Combine(GlobalSettings.UserOptions.CalrevelMediaSalesExportFolder, "MediaSales_" & Inv.DateFinalized.ToString("yyyyMMddHHmmss") & ".csv")
        ExportFile()
    End Sub
End Class
