' Records pending credits against invoice lines from a semicolon-separated file. Each line names a
' credit reference, an original invoice reference, a resident ID, an item code and a quantity; the
' original invoice and the resident are looked up, and the matching invoice detail gets its
' pending credit quantity set and saved. CreditHash keeps one InventoryDetailList per credit
' reference, created the first time that reference appears.
Imports clDatabase

Public Class TrinityAutomaticCreditImport
    Inherits TFFileFromString

    Private CreditHash As New Hashtable


    Protected Overrides Function ProcessImportLine(line As String, LineNumber As Integer) As String
        Dim CreditImportLine As TrinityCreditLine = ParseImportLine(line)
        Dim InventoryDetails As InventoryDetailList
        Dim InvoiceDetails As New InvoiceDetailList
        Dim Transactions As New TransactionList
        Dim Invoices As New InvoiceList
        Dim Residents As New FinancialEntityList
        If Not CreditHash.ContainsKey(CreditImportLine.CreditRef) Then
            InventoryDetails = New InventoryDetailList
            CreditHash.Add(CreditImportLine.CreditRef, InventoryDetails)
        Else
            InventoryDetails = CType(CreditHash.Item(CreditImportLine.CreditRef), InventoryDetailList)
        End If

        ' The invoice and the resident must both exist, because the first result of each lookup is
        ' used without checking the count.
        Invoices.DBFind(InvoiceList.DBFindEnum.ByReference, CreditImportLine.InvoiceNum)
        InvoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, Invoices.Item(0).InvoiceID)
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, CreditImportLine.InmateID)
        ' Details are narrowed to those ordered by this resident, and only the first whose product
        ' order code equals the item code is updated.
        InvoiceDetails.ActivateFilter("OrderEntityID = " & Residents.Item(0).EntityID)
        For Each detail As InvoiceDetail In InvoiceDetails
            If detail.ProductOrderCode = CreditImportLine.ItemCode Then
                detail.QtyPendingCredit = CreditImportLine.CreditQty
                detail.DBUpdate()
                Exit For
            End If
        Next

        CreditHash(CreditImportLine.CreditRef) = InventoryDetails
        Return Nothing
    End Function

    Private Function ParseImportLine(Line As String) As TrinityCreditLine

        Dim ImportLine As New TrinityCreditLine
        Dim LineParts As String() = Line.Split(";")

        ' Field 0 is the credit reference and field 1 the original invoice number, the reverse of
        ' the structure's order; the quantity text in field 4 is converted to Integer.
        ImportLine.InvoiceNum = LineParts(TrinityCreditFormat.OrigInvoiceNumber)
        ImportLine.CreditRef = LineParts(TrinityCreditFormat.CreditInvoiceNumber)
        ImportLine.InmateID = LineParts(TrinityCreditFormat.InmateID)
        ImportLine.ItemCode = LineParts(TrinityCreditFormat.ItemCode)
        ImportLine.CreditQty = LineParts(TrinityCreditFormat.CreditQty)

        Return ImportLine


    End Function

    Private Enum TrinityCreditFormat
        CreditInvoiceNumber
        OrigInvoiceNumber
        InmateID
        ItemCode
        CreditQty

    End Enum

    Private Structure TrinityCreditLine
        Dim InvoiceNum As String
        Dim CreditRef As String
        Dim InmateID As String
        Dim ItemCode As String
        Dim CreditQty As Integer
    End Structure

End Class
