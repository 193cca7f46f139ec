' Lists the invoices of one financial entity in an Infragistics grid and prints a receipt for the
' selected one. Callers set DisplayEntity and then call Start, which fills the Invoices and
' InvoiceDetails lists and binds the grid to Invoices. Binding raises InitializeRow for each row,
' which fills in the display-only cells. SelectedInvoice and ShowOrderReceipt both read the grid's
' first selected row, and grid clicks are passed on through OrderClick.
Imports libLockdown
Imports libLockdown.Globals

Public Class ucOrderList
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Public Event OrderClick()

    ''' <summary>
    ''' Loading must come before binding, because InitializeRow reads InvoiceDetails to work out
    ''' each row's amount.
    ''' </summary>
    Public Sub Start()
        LoadInvoices()
        BindGrids()
    End Sub

    Public ReadOnly Property SelectedInvoice() As Invoice
        Get
            If gridTransactions.Selected.Rows.Count < 1 Then Return Nothing
            ' Maps the first selected row to Invoices by its row index, which relies on the grid
            ' being bound to that same list.
            Return Invoices(gridTransactions.Selected.Rows(0).Index)
        End Get
    End Property

    Private _DisplayEntity As FinancialEntity
    Public Property DisplayEntity() As FinancialEntity
        Get
            Return _DisplayEntity
        End Get
        Set(ByVal value As FinancialEntity)
            _DisplayEntity = value
        End Set
    End Property

    Private Sub gridTransactions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        ' The fund name comes from the site fund whose key matches the row's SaleEntityID.
        e.Row.Cells("FundName").Value = GlobalSettings.SiteFunds.Find(CStr(e.Row.Cells("SaleEntityID").Value)).DisplayName
        Dim SubTotal, TaxTotal, TotalAmount, OtherTotal As Long

        If e.Row.Cells("IsCollect").Value = True Then
            e.Row.Cells("FundName").Value &= " (Paid Online)"
        End If

        ' Vend holds the text "True" or "False" rather than a Boolean.
        If e.Row.Cells("IsVending").Value = True Then
            e.Row.Cells("Vend").Value = "True"
        Else
            e.Row.Cells("Vend").Value = "False"
        End If

        ' With no detail list, the amount is left blank and no totals are computed.
        If InvoiceDetails Is Nothing Then
            e.Row.Cells("Amount").Value = ""
            Exit Sub
        End If
        ' Get the amount

        InvoiceDetails.GetTotals("InvoiceID = " & CStr(e.Row.Cells("InvoiceID").Value), 0, SubTotal, TaxTotal, TotalAmount, OtherTotal, True, False)
        ' GetTotals sums only the details matching the filter "InvoiceID = n" and fills the totals
        ' variables. Only TotalAmount is shown, formatted as money.
        e.Row.Cells("Amount").Value = MoneyFormat(TotalAmount)
    End Sub

    Private Sub LoadInvoices()
        ' With no entity, both lists are emptied and column 4 of the first group (Vend) is hidden.
        If _DisplayEntity Is Nothing Then
            Invoices.Clear()
            InvoiceDetails.Clear()

            ' ensure column "Vend" is hidden
            gridTransactions.DisplayLayout.Bands(0).Groups.All(0).Columns.All(4).Hidden = True


        Else
            ' Vend stays visible only when at least one active vending machine is found; the empty
            ' Then branch leaves it as it is.
            Dim VendingMachines As New VendingMachineList
            VendingMachines.DBFind(True, VendingMachineList.DBFindEnum.AllActive, "")
            If VendingMachines IsNot Nothing AndAlso VendingMachines.Count > 0 Then
            Else
                ' ensure column "Vend" is hidden
                gridTransactions.DisplayLayout.Bands(0).Groups.All(0).Columns.All(4).Hidden = True

            End If

            ' Both lists are filtered by the same EntityID, so InitializeRow finds details only
            ' for this entity's invoices.
            Invoices.DBFind(InvoiceList.DBFindEnum.AllByCustomerSiteID, _DisplayEntity.EntityID)
            InvoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.RestrictionExists, _DisplayEntity.EntityID)
        End If
    End Sub

    ''' <summary>
    ''' The invoice is found by the row's InvoiceID cell, and its details are loaded fresh into a
    ''' local list that shadows the shared one. The receipt format picks the report: 1 or 2
    ''' standard, 3 or 8 handheld or MA, 5 and 6 to the receipt printer. Any other value shows
    ''' nothing.
    ''' </summary>
    Friend Sub ShowOrderReceipt(ByVal Destination As modPrinting.ViewPrintEnum)
        If gridTransactions.Selected.Rows.Count > 0 Then
            Dim InvoiceDetails As New InvoiceDetailList
            Dim FEList As New FinancialEntityList
            Dim Invoice As Invoice

            Invoice = Invoices.Find(gridTransactions.Selected.Rows(0).Cells("InvoiceID").Value)
            InvoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, Invoice.InvoiceID)
            FEList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _DisplayEntity.EntityID)
            Select Case GlobalSettings.UserOptions.INVResidentReceiptFormat
                Case 1, 2
                    Dim rpt As New rptINVResidentReceipt
                    rpt.InvoiceDetails = InvoiceDetails
                    rpt.Residents = FEList
                    rpt.Invoice = Invoice
                    ShowReport(Destination, rpt, , False)
                Case 3, 8
                    If GlobalSettings.UserOptions.HandheldEnable Then
                        Dim rptHH As New rptINVResReceiptHandheld
                        rptHH.InvoiceDetails = InvoiceDetails
                        rptHH.Residents = FEList
                        rptHH.Invoice = Invoice
                        ShowReport(Destination, rptHH, , False)

                    Else
                        Dim rptMA As New rptINVResReceiptMA
                        rptMA.InvoiceDetails = InvoiceDetails
                        rptMA.Residents = FEList
                        rptMA.Invoice = Invoice
                        ' The resident picture is shown only when a photo folder is configured.
                        If GlobalSettings.UserOptions.PhotoFolder.Length > 0 Then rptMA.ShowResidentPicture = True Else rptMA.ShowResidentPicture = False
                        ShowReport(Destination, rptMA, , False)
                    End If
                Case 5
                    Dim rpt As New rptINVResReceiptTherm
                    rpt.InvoiceDetails = InvoiceDetails
                    rpt.Residents = FEList
                    rpt.Invoice = Invoice
                    ShowReport(Destination, rpt, GlobalSettings.UserOptions.ReceiptPrinterName, False)
                Case 6
                    Dim rpt As New rptINVResReceipt55MM
                    rpt.InvoiceDetails = InvoiceDetails
                    rpt.Residents = FEList
                    rpt.Invoice = Invoice
                    ShowReport(Destination, rpt, GlobalSettings.UserOptions.ReceiptPrinterName, False)
            End Select
        End If
    End Sub

    Private Sub BindGrids()
        gridTransactions.BeginUpdate()
        ' Binding an empty list first means that assigning Invoices always changes the source, so
        ' the rows are rebuilt even if Invoices was bound before.
        gridTransactions.DataSource = New InvoiceList()
        gridTransactions.DataSource = Invoices
        gridTransactions.EndUpdate()
    End Sub


    ''' <summary>
    ''' A click anywhere on the grid is forwarded without checking whether a row is selected.
    ''' </summary>
    Private Sub gridTransactions_Click(sender As Object, e As EventArgs) Handles gridTransactions.Click
        RaiseEvent OrderClick()
    End Sub

End Class
