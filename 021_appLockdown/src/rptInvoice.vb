' Renders an invoice report with one page per invoice from the public Invoices list, fed record by
' record instead of from a bound data source. ReportStart runs first: it resets the page counter,
' saves the design-time pay-total caption and bulk-loads the customer details and price lists for
' every invoice. FetchData then advances the shared index and reports the end of data, and
' Detail_Format uses that index to load the invoice's lines and build a summary of residents,
' totals, tax and profit. The page header and footer share the page counter.
Imports libLockdown
Imports libLockdown.Globals

Public Class rptInvoice
    Public Invoices As InvoiceList = New libLockdown.InvoiceList
    ''' <summary>
    ''' Starts at -1 so the first FetchData call moves it to 0, the first invoice.
    ''' </summary>
    Private _iIndex As Long = -1
    Private _CustomerDetails As CustomerDetailList = New libLockdown.CustomerDetailList
    Private _PriceLists As PriceListList = New libLockdown.PriceListList
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sPayTotalCaption As String = ""
	Public Property Title() As String
		Get
			Return _sTitle
		End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Setting the title also names the report document.
            Document.Name = Value
        End Set
    End Property
    Public Property SubTitle() As String
    Public Property PostOnlyName() As String

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The footer formats after the page header, so the header on page one still sees 0.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        ' The caption is captured only while empty, so a rerun of the report keeps the design-time
        ' text rather than a "Total Credit:" value left by a previous detail.
        If _sPayTotalCaption.Length = 0 Then _sPayTotalCaption = lblPayTotalLabel.Text
        ' Price lists are keyed from the customer details, so this load has to run after the
        ' customer load.
        _CustomerDetails.DBFind(CustomerDetailList.DBFindEnum.ByEntityIDList, Invoices.BuildCustomerSiteIDList)
        _PriceLists.DBFind(PriceListList.DBFindEnum.ByIDList, _CustomerDetails.BuildList(CustomerDetailList.BuildListEnum.PriceListID))
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header; later pages follow the user's option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If SubTitle.Length > 0 Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        If Invoices.Count > _iIndex Then
            Dim InvoiceDetails As InvoiceDetailList = New InvoiceDetailList
            Dim Entities As CustomerEntityList = New CustomerEntityList
            Dim Invoice As libLockdown.Invoice = Invoices(_iIndex)
            InvoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, Invoice.InvoiceID)
            ' Sorting by OrderEntityID groups each resident's lines together, which the counting
            ' loop below relies on.
            InvoiceDetails.ActivateFilter("", "OrderEntityID ASC")
            Dim CustomerDetail As CustomerDetail = _CustomerDetails.Find(Invoice.CustomerSiteID)
            Dim PriceList As PriceList = _PriceLists.Find(PriceListList.FindEnum.ByID, CustomerDetail.PriceListID)
            Dim TotalResidents As Integer = 0
            Dim OrderEntityID As Integer = 0
            For Each InvoiceDetail As InvoiceDetail In InvoiceDetails
                ' Counts each change of ID in the sorted list, so IDs 5,5,7 give 2 residents; a
                ' leading ID of 0 matches the start value and is not counted.
                If InvoiceDetail.OrderEntityID <> OrderEntityID Then
                    TotalResidents += 1
                    OrderEntityID = InvoiceDetail.OrderEntityID
                End If
            Next
            Dim TotalItems As Integer
            Dim ResidentCost As Integer
            Dim ResidentTaxPaid As Integer
            Dim ResidentTotalPaid As Integer
            InvoiceDetails.GetTotals("", 0, ResidentCost, ResidentTaxPaid, ResidentTotalPaid, TotalItems, True, False)
            Dim WholesaleCost As Integer
            Dim WholesaleTaxPaid As Integer
            Dim WholesaleTotalPaid As Integer
            Dim TotalItems2 As Integer
            InvoiceDetails.GetWholesaleTotals("", 0, WholesaleCost, WholesaleTaxPaid, WholesaleTotalPaid, TotalItems2, True)
            Dim ProfitCost As Integer
            Dim ProfitTaxPaid As Integer
            Dim ProfitTotalPaid As Integer
            Dim TotalItems3 As Integer
            'TotalItems3 is the number of items that have 0 profit
            InvoiceDetails.GetTotals("VendorPrice * QtyShipped = ResidentPrice * QtyShipped", 0, ProfitCost, ProfitTaxPaid, ProfitTotalPaid, TotalItems3, True, False)
            Dim CommentText As String = ""
            CommentText &= PostOnlyName
            CommentText &= Invoice.Comment & ControlChars.NewLine
            CommentText &= "   Total Residents: " & " " & TotalResidents & ControlChars.NewLine
            CommentText &= "   Total Items: " & " " & TotalItems & ControlChars.NewLine
            CommentText &= "   Resident Cost: " & " " & MoneyFormat(ResidentCost) & ControlChars.NewLine
            ' Tax lines and tax labels appear only when the customer's price list is taxable.
            If PriceList.IsTaxable Then
                CommentText &= "   Resident Tax: " & " " & MoneyFormat(ResidentTaxPaid) & ControlChars.NewLine
                lblTaxAmount.Visible = True
                Label22.Visible = True
                Label23.Visible = True
            Else
                lblTaxAmount.Visible = False
                Label22.Visible = False
                Label23.Visible = False
            End If
            CommentText &= "   Resident Total: " & " " & MoneyFormat(ResidentTotalPaid) & ControlChars.NewLine
            ' Both differences must be nonzero: the second is the divisor of the percentage below.
            If ResidentCost - WholesaleCost <> 0 AndAlso ResidentCost - ProfitCost <> 0 Then
                CommentText &= "   Wholesale Cost: " & " " & MoneyFormat(WholesaleCost) & ControlChars.NewLine
                CommentText &= "   Profit: " & " " & MoneyFormat(ResidentCost - WholesaleCost) & ControlChars.NewLine
                ' ProfitCost is the resident cost of the lines whose vendor and resident amounts
                ' are equal, so the percentage is profit over the cost of the other lines; e.g.
                ' 1000, 800 and 200 give 200 / 800 = 25%.
                CommentText &= "   Profit Percent: " & FormatNumber((CDbl(ResidentCost - WholesaleCost) / CDbl((ResidentCost - ProfitCost))) * 100, 0, TriState.True) & "%"
            End If

            lblComment.Text = CommentText
            ' The tax label shows the sum of all four invoice tax amounts.
            lblTaxAmount.Text = MoneyFormat(Invoice.TaxAmount + Invoice.TaxAmount2 + Invoice.TaxAmount3 + Invoice.TaxAmount4)
            lblSubtotal.Text = MoneyFormat(Invoice.SubTotalAmount)
            lblTotalAmount.Text = MoneyFormat(Invoice.TotalAmount)
            lblDate.Text = Invoice.DateFinalized.ToShortDateString
            lblReference.Text = Invoice.Reference
            lblUser.Text = " "
            ' Negative totals are shown as credits; otherwise the caption saved at report start is
            ' restored, because the label keeps the last value set.
            If Invoice.TotalAmount < 0 Then
                lblPayTotalLabel.Text = "Total Credit:"
            Else
                lblPayTotalLabel.Text = _sPayTotalCaption
            End If
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        _iIndex += 1
        ' From the second invoice on, each detail starts a new page.
        If _iIndex > 0 Then
            Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
        End If
        If Invoices.Count < _iIndex - 1 Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
        ' This later check decides the final value: with 3 invoices, indexes 0 to 2 return data
        ' and index 3 ends the report.
        If Invoices.Count > _iIndex Then
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    End Sub
End Class
