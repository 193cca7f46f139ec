' Builds a report with one row per invoice, showing gross, taxable and tax-exempt sales, and grand
' totals in the report footer. Assigning Invoices loads the invoice details and creates the
' enumerator. ReportStart then bulk-loads the customers, inventory details, customer details,
' price lists and product prices for those invoices. FetchData advances one invoice per detail
' row, Detail_Format splits that invoice's lines into the three amounts and adds them to running
' totals, and ReportFooter1_Format prints the totals. Invoices must be set before the report runs,
' because FetchData reads the enumerator that only the setter creates.
Imports libLockdown

Public Class rptINVTaxableSalesByInvoice

    ' Variable to keep track of the current page number
    Dim _iPageNumber As Long = 0

    ' Variable to store the title
    Dim _sTitle As String = ""

    Dim _sSubTitle As String = ""

    ' Variable to store the shading color
    Private _Shade As Boolean = False

    ''' <summary>
    ''' The setter writes to lblTitle straight away, and ReportHeader_Format writes the same value
    ''' again when the header is formatted.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)

            _sTitle = Value

            ' Set the title on each page.
            lblTitle.Text = _sTitle
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)

            _sSubTitle = Value

            ' Set the title on each page.
            lblSubTitle.Text = _sSubTitle
        End Set
    End Property

    Public Sub New()

        MyBase.New()

        ' Required for Windows Form Designer support
        Call InitializeComponent()

    End Sub

    Dim _Invoices As New TransactionList
    ''' <summary>
    ''' Assigning a list also loads its details and replaces the enumerator, so the next FetchData
    ''' starts again from the first invoice.
    ''' </summary>
    Public Property Invoices As TransactionList
        Get
            Return _Invoices
        End Get
        Set(value As TransactionList)
            _Invoices = value
            _Invoices.LoadDetailList()
            _InvoiceEnumerator = _Invoices.GetEnumerator
        End Set
    End Property
    Dim _InvoiceEnumerator As TransactionList.TransactionsEnumerator
    Dim _Invoice As Transaction
    ''' <summary>
    ''' Report-wide sums that Detail_Format adds to for each formatted invoice and
    ''' ReportFooter1_Format prints.
    ''' </summary>
    Dim _TotalGrossSales As Long, _TotalTaxableSales As Long, _TotaltaxExemptSales As Long
    Dim _Customers As New FinancialEntityList

    ''' <summary>
    ''' Loaded once in ReportStart and only searched or filtered per invoice after that, so rows
    ''' cause no further queries.
    ''' </summary>
    Dim _InventoryDetails As New InventoryDetailList
    Dim _CustomerDetails As New CustomerDetailList
    Dim _PriceLists As New PriceListList
    Dim _ProductPrices As New ProductPriceList

    ''' <summary>
    ''' Works out one invoice's amounts from the lists that ReportStart loaded, then fills the row
    ''' labels and adds the amounts to the report totals.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
        If _Shade Then
            Me.Detail.BackColor = Color.FromArgb(220, 220, 220)
        Else
            Me.Detail.BackColor = Color.White
        End If
        _Shade = Not _Shade

        ' _Invoice is Nothing once FetchData has reported EOF.
        If _Invoice IsNot Nothing Then
            Dim Customer As FinancialEntity = _Customers.Find(_Invoice.PrimaryEntityID)
            If Customer IsNot Nothing Then
                lblCustomer.Text = Customer.DisplayName
                Dim CustomerDetail As CustomerDetail = _CustomerDetails.Find(Customer.EntityID)
                ' The customer's price list decides whether taxability is judged from tax amounts
                ' already on each line or from the product's price entry.
                Dim PriceList As PriceList = _PriceLists.Find(PriceListList.FindEnum.ByID, CustomerDetail.PriceListID)
                Dim iTotalGrossSales As Integer = 0, dTaxableSales As Double = 0, iTaxExemptSales As Integer = 0

                _InventoryDetails.DeactivateFilter()
                ' Type 5 detail lines are used first, and the filter falls back to Type 4 lines
                ' only when the invoice has no Type 5 lines.
                _InventoryDetails.ActivateFilter(String.Format("TransactionID = {0} AND Type = 5", _Invoice.TransactionID), "", DataViewRowState.CurrentRows)

                If _InventoryDetails.Count = 0 Then
                    _InventoryDetails.DeactivateFilter()
                    _InventoryDetails.ActivateFilter(String.Format("TransactionID = {0} AND Type = 4", _Invoice.TransactionID), "", DataViewRowState.CurrentRows)
                End If

                For Each InventoryDetail As InventoryDetail In _InventoryDetails
                    ' Sale lines are split using their resident amounts; any other line type goes
                    ' entirely to gross and tax-exempt at VendorPrice × QtyOrdered.
                    If InventoryDetail.Type = InventoryDetail.InventoryDetailType.InventorySale Then
                        iTotalGrossSales += InventoryDetail.ResidentTotalAmount
                        Try
                            ' For a taxable price list, a line counts as taxable if any of its
                            ' four resident tax amounts is nonzero, and its subtotal goes to
                            ' exactly one of the two buckets.
                            If PriceList.IsTaxable Then
                                If InventoryDetail.ResidentTaxAmount <> 0 OrElse InventoryDetail.ResidentTaxAmount2 <> 0 OrElse InventoryDetail.ResidentTaxAmount3 <> 0 OrElse InventoryDetail.ResidentTaxAmount4 <> 0 Then
                                    dTaxableSales += InventoryDetail.ResidentSubTotalAmount
                                Else
                                    iTaxExemptSales += InventoryDetail.ResidentSubTotalAmount
                                End If
                            Else
                                ' For a non-taxable price list, the product's entry in the
                                ' customer's price list decides the split, using the Web flags for
                                ' collect invoices and the standard flags otherwise.
                                Dim iTaxableAmount As Double = 0
                                Dim PriceListProduct As ProductPrice = _ProductPrices.Find(ProductPriceList.FindEnum.ByProductIDAndPriceList,
                                                                                       InventoryDetail.ProductID, PriceList.PriceListID)
                                If _Invoice.Detail.IsCollect Then
                                    'This is a hack if statement. I don't trust that we are calculaing the SubTotalAmount consistently
                                    If PriceListProduct.WebTaxable OrElse PriceListProduct.WebTaxable2 OrElse PriceListProduct.WebTaxable3 OrElse PriceListProduct.WebTaxable4 Then
                                        'Everything not taxabe plus the TaxExempt amount
                                        iTaxExemptSales += (InventoryDetail.QtyOrdered * PriceListProduct.TaxExemptAmount)
                                        ' Example: price 10, TaxExemptAmount 2, quantity 3 adds 6
                                        ' to exempt and passes (10 − 2) × 3 = 24 to
                                        ' GetBasePriceWeb, with iTaxableAmount in the seventh
                                        ' position, and that value is later added to the taxable
                                        ' sales.
                                        CustomerDetail.GetBasePriceWeb(PriceListProduct, (InventoryDetail.ResidentPrice - PriceListProduct.TaxExemptAmount) * InventoryDetail.QtyOrdered, 0, 0, 0, 0, iTaxableAmount, 0, 0, 0, 0)
                                    Else
                                        'Everything not taxable
                                        iTaxExemptSales += (InventoryDetail.ResidentPrice * InventoryDetail.QtyOrdered)
                                    End If
                                Else
                                    If PriceListProduct.IsTaxable OrElse PriceListProduct.IsTaxable2 OrElse PriceListProduct.IsTaxable3 OrElse PriceListProduct.IsTaxable4 Then
                                        'Everything not taxable PLUS the TaxExempt amount.
                                        iTaxExemptSales += (InventoryDetail.QtyOrdered * PriceListProduct.TaxExemptAmount)
                                        ' Same split as the collect branch above, but priced
                                        ' through GetBasePrice.
                                        CustomerDetail.GetBasePrice(PriceListProduct, (InventoryDetail.ResidentPrice - PriceListProduct.TaxExemptAmount) * InventoryDetail.QtyOrdered, 0, 0, 0, 0, iTaxableAmount, 0, 0, 0, 0)
                                    Else
                                        'Everything not taxable
                                        iTaxExemptSales += (InventoryDetail.ResidentPrice * InventoryDetail.QtyOrdered)
                                    End If
                                End If
                                ' Stays 0 when the product has no taxable flag set, so only the
                                ' exempt amount grows in that case.
                                dTaxableSales += iTaxableAmount
                            End If
                        Catch ex As Exception
                            ' Any failure in the lookups or calculation for a line is rethrown
                            ' with this message, and the original error is kept as the inner
                            ' exception.
                            Throw New Exception("Problem calculating taxable sales.", ex)
                        End Try
                    Else
                        ' Non-sale lines are valued at vendor price, and the same amount is added
                        ' to both gross and tax-exempt.
                        iTotalGrossSales += (InventoryDetail.VendorPrice * InventoryDetail.QtyOrdered)
                        iTaxExemptSales += (InventoryDetail.VendorPrice * InventoryDetail.QtyOrdered)
                    End If
                Next

                lblDate.Text = _Invoice.DatePosted
                lblInvoice.Text = _Invoice.CustomerInvoiceReference
                lblGrossSales.Text = MoneyFormat(iTotalGrossSales)
                lblTaxableSales.Text = MoneyFormat(dTaxableSales)
                lblTaxExemptSales.Text = MoneyFormat(iTaxExemptSales)

                ' Totals accumulate as each row is formatted, so the footer reflects every invoice
                ' formatted before it.
                _TotalGrossSales += iTotalGrossSales
                _TotalTaxableSales += dTaxableSales
                _TotaltaxExemptSales += iTaxExemptSales
            End If
        End If
    End Sub

    ''' <summary>
    ''' The counter goes up in the footer, so the header of the first page still sees 0.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        ' Indicate the next page.
        _iPageNumber += 1

        ' Format report footer information.
        ReportFooterSettings(lblSiteName)

        ' Set the page number.
        lblPage.Text = "Page " & _iPageNumber & " of "

        ' Print stamp: the current date and time plus the signed-in user's name, on two lines.
        lblPrintDate.Text = "Printed " & libLockdown.modMisc.DateNow.ToString("MM/dd/yyyy h:mm tt") & vbNewLine & "By " & libLockdown.Globals.GlobalSettings.CurrentUser.UserName

    End Sub

    ''' <summary>
    ''' The first page header is always shown; later page headers follow the user's
    ''' ShowReportHeaderFooter option.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        ' Set the title on each page.
        lblTitlePerPage.Text = _sTitle

        ' Indicate whether or not to show the heading info on the first page.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' Show the title on every page.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format
        ' Set the title on the first page.
        lblTitle.Text = _sTitle

        ' The subtitle label is hidden when no subtitle was set.
        If _sSubTitle.Length > 0 Then
            ' Set the title on the first page.
            lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each call supplies the next invoice as the current row, and setting EOF to True ends the
    ''' detail section.
    ''' </summary>
    Private Sub rptINVTaxableSalesByInvoice_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        If _InvoiceEnumerator.MoveNext Then
            eArgs.EOF = False
            _Invoice = _InvoiceEnumerator.Current
        Else
            eArgs.EOF = True
            _Invoice = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Prints the report-wide sums built up in Detail_Format.
    ''' </summary>
    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format
        lblTotalGrossSales.Text = MoneyFormat(_TotalGrossSales)
        lblTotalTaxableSales.Text = MoneyFormat(_TotalTaxableSales)
        lblTotalTaxExemptSales.Text = MoneyFormat(_TotaltaxExemptSales)
    End Sub


    ''' <summary>
    ''' The order of these loads matters, because each query builds its ID list from an earlier
    ''' result: customers from invoices, customer details from customers, price lists from customer
    ''' details, and product prices from price lists.
    ''' </summary>
    Private Sub rptINVTaxableSalesByInvoice_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, _Invoices.BuildPrimaryEntityIDList)
        _InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionIDInList, _Invoices.BuildTransactionIDList)
        ' Queries resident sale details over the same transaction IDs, passing False as the first
        ' argument where the call above passes True.
        _InventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionIDList, _Invoices.BuildTransactionIDList)
        _CustomerDetails.DBFind(CustomerDetailList.DBFindEnum.ByEntityIDList, _Customers.BuildEntityIDListString)
        _PriceLists.DBFind(PriceListList.DBFindEnum.ByIDList, _CustomerDetails.BuildList(CustomerDetailList.BuildListEnum.PriceListID))
        _ProductPrices.DBFind(ProductPriceList.DBFindEnum.ByPriceListIDList, _PriceLists.BuildList(PriceListList.BuildListEnum.PriceListID))
    End Sub
End Class
