' An ActiveReports section report that lists, for each customer, gross, taxable, tax-exempt and
' non-profit sales from posted invoices between StartDate and EndDate, then totals sales tax and
' commission in the report footer. FetchData walks the enumerator that the Customers setter
' creates and loads each customer's detail and price list. Detail_Format then calls
' GetTotalsForCustomer to sum that customer's invoice lines product by product, once for "collect"
' invoices and once for "non-collect" invoices. StoreCustomerInfoForSummary turns those sums into
' tax and commission. Report-wide fields carry the running totals to ReportFooter1_Format.
' Customers must be assigned before the report runs.
#Region "Imports Statements"
Imports System.ComponentModel
Imports libLockdown
Imports GrapeCity.ActiveReports
#End Region

Partial Public Class rptINVCustomerSaleCommission
    Inherits SectionReport
    ''' <summary>
    ''' Report-wide running totals, each kept separately for collect and non-collect invoices.
    ''' Detail_Format and StoreCustomerInfoForSummary add to them once per customer, and the report
    ''' footer sums each pair.
    ''' </summary>
    Private _TotalTotalNonCollect As Integer
    Private _TotalTotalCollect As Integer
    Private _TotalTaxableNonCollect As Integer
    Private _TotalTaxableCollect As Integer
    Private _TotalTaxExemptNonCollect As Integer
    Private _TotalTaxExemptCollect As Integer
    Private _TotalNonProfitNonCollect As Integer
    Private _TotalNonProfitCollect As Integer
    Private _TotalTax1SalesNonCollect As Integer
    Private _TotalTax1SalesCollect As Integer
    Private _TotalTax2SalesNonCollect As Integer
    Private _TotalTax2SalesCollect As Integer
    Private _TotalTax3SalesNonCollect As Integer
    Private _TotalTax3SalesCollect As Integer
    Private _TotalTax4SalesNonCollect As Integer
    Private _TotalTax4SalesCollect As Integer
    Private _TotalSalesTaxNonCollect As Integer
    Private _TotalSalesTaxCollect As Integer
    Private _TotalTaxCollectedSeparatelyNonCollect As Integer
    Private _TotalTaxCollectedSeparatelyCollect As Integer
    Private _TotalCommissionableNonCollect As Integer
    Private _TotalCommissionableCollect As Integer

    ''' <summary>
    ''' The date range passed to both posted-invoice queries in GetTotalsForCustomer.
    ''' </summary>
    Public Property StartDate As Date
    Public Property EndDate As Date
    Private _Customers As FinancialEntityList
    ''' <summary>
    ''' Created by the Customers setter and advanced by FetchData, one customer per detail record.
    ''' </summary>
    Private _CustomerEnumerator As FinancialEntityList.EntityEnumerator
    Private _Customer As FinancialEntity
    Private _PriceList As PriceList
    Private _CustomerProductPrices As ProductPriceList
    Private _CustomerDetail As CustomerDetail
    ''' <summary>
    ''' Per-customer figures, reset to zero at the start of GetTotalsForCustomer and read by
    ''' Detail_Format and StoreCustomerInfoForSummary for the current customer only.
    ''' </summary>
    Private _CustomerTotalSalesNonCollect As Integer
    Private _CustomerTotalSalesCollect As Integer
    Private _CustomerTaxableSalesNonCollect As Integer
    Private _CustomerTaxableSalesCollect As Integer
    Private _CustomerTaxExemptSalesNonCollect As Integer
    Private _CustomerTaxExemptSalesCollect As Integer
    Private _CustomerNonProfitSalesNonCollect As Integer
    Private _CustomerNonProfitSalesCollect As Integer
    Private _CustomerTaxCollectedSeparatelyNonCollect As Integer
    Private _CustomerTaxCollectedSeparatelyCollect As Integer
    Private _CustomerTax1NonCollect As Integer
    Private _CustomerTax1Collect As Integer
    Private _CustomerTax2NonCollect As Integer
    Private _CustomerTax2Collect As Integer
    Private _CustomerTax3NonCollect As Integer
    Private _CustomerTax3Collect As Integer
    Private _CustomerTax4NonCollect As Integer
    Private _CustomerTax4Collect As Integer
    ''' <summary>
    ''' Unlike the per-customer sums above, these four are never reset, so they accumulate across
    ''' all customers for the footer.
    ''' </summary>
    Private _TotalCustomerCommissionableNonCollect As Integer
    Private _TotalCustomerCommissionableCollect As Integer
    Private _TotalCommissionNonCollect As Double
    Private _TotalCommissionCollect As Double

    Public Property Customers() As FinancialEntityList
        Get
            Return _Customers
        End Get
        Set(value As FinancialEntityList)
            _Customers = value
            ' Assigning a list always creates a fresh enumerator, so reassigning restarts the
            ' walk. FetchData calls MoveNext on this enumerator, so the property must be set
            ' before the report runs.
            _CustomerEnumerator = _Customers.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Counts page footers formatted so far. The page header formats before the footer of the same
    ''' page, so it sees 0 only on the first page.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also names the generated document, not just the header labels.
            Me.Document.Name = value
        End Set
    End Property

    ''' <summary>
    ''' ReportHeader_Format reads its Length, so it needs a value; an empty string hides the
    ''' subtitle label.
    ''' </summary>
    Public Property SubTitle As String

    Public Sub New()
        MyBase.New()
        'Required by the Designer
        InitializeComponent()
    End Sub

#Region " PageFooter_Format Event"
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        'Increment each time the Page Footer prints
        _iPageNumber += 1
        Call modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub
#End Region

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            ' From the second page on, the page header shows only if the user option allows it,
            ' while the first page always shows it.
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
        lblTitle.Text = _sTitle
        If SubTitle.Length > 0 Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each True from MoveNext produces one detail record. The customer's detail and prices are
    ''' loaded here so they are ready when Detail_Format runs for that record.
    ''' </summary>
    Private Sub rptINVCustomerSaleCommission_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        If _CustomerEnumerator.MoveNext Then
            eArgs.EOF = False
            _Customer = _CustomerEnumerator.Current
            GetCustomerInfo()
        Else
            eArgs.EOF = True
            _Customer = Nothing
        End If
    End Sub

    Private Sub GetCustomerInfo()
        ' Loads the customer's detail, the price list named by its PriceListID (the first match,
        ' or Nothing), and that list's product prices. GetTotalsForCustomer iterates over those
        ' product prices.
        _CustomerDetail = _Customer.GetCustomerDetail
        Dim PriceLists As New PriceListList()
        PriceLists.DBFind(PriceListList.DBFindEnum.ByID, _CustomerDetail.PriceListID)
        If PriceLists.Count > 0 Then
            _PriceList = PriceLists(0)
        Else
            _PriceList = Nothing
        End If
        _CustomerProductPrices = Nothing
        _CustomerProductPrices = New ProductPriceList
        _CustomerProductPrices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _CustomerDetail.PriceListID)
    End Sub

    ''' <summary>
    ''' Rebuilds the current customer's per-product sums from non-voided posted invoices in the date
    ''' range, split into non-collect and collect sets. Message is set, and the sums stay at zero,
    ''' when the customer's price list has no product prices.
    ''' </summary>
    Private Sub GetTotalsForCustomer(ByRef Message As String)
        _CustomerTotalSalesNonCollect = 0
        _CustomerTotalSalesCollect = 0
        _CustomerTaxableSalesNonCollect = 0
        _CustomerTaxableSalesCollect = 0
        _CustomerTaxExemptSalesNonCollect = 0
        _CustomerTaxExemptSalesCollect = 0
        _CustomerNonProfitSalesNonCollect = 0
        _CustomerNonProfitSalesCollect = 0
        _CustomerTaxCollectedSeparatelyNonCollect = 0
        _CustomerTaxCollectedSeparatelyCollect = 0
        _CustomerTax1NonCollect = 0
        _CustomerTax1Collect = 0
        _CustomerTax2NonCollect = 0
        _CustomerTax2Collect = 0
        _CustomerTax3NonCollect = 0
        _CustomerTax3Collect = 0
        _CustomerTax4NonCollect = 0
        _CustomerTax4Collect = 0
        Dim NonCollectSalesDetail As New InventoryDetailList
        Dim CollectSalesDetail As New InventoryDetailList
        'get inventory detail for each ticket
        Dim NonCollectTickets As New TransactionList
        NonCollectTickets.DBFind(TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDNoCollect, _Customer.EntityID, 0, StartDate, EndDate)
        Dim CollectTickets As New TransactionList
        CollectTickets.DBFind(TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDOnlyCollect, _Customer.EntityID, 0, StartDate, EndDate)
        Dim iCount = 0

        ' DBFind is called with False and its Count is compared with iCount, the count after the
        ' previous ticket, so rows accumulate across tickets. When the resident-sale query adds no
        ' rows for a ticket, every detail row of that ticket is loaded instead. For example, 3
        ' rows after ticket A and still 3 after ticket B's resident query triggers the
        ' ByTransactionID load for B.
        For Each Ticket As Transaction In NonCollectTickets
            If Not (Ticket.IsVoided) Then
                NonCollectSalesDetail.DBFind(False, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, Ticket.TransactionID)
                If NonCollectSalesDetail.Count = iCount Then
                    NonCollectSalesDetail.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, Ticket.TransactionID)
                End If
                iCount = NonCollectSalesDetail.Count
            End If
        Next

        ' Restarted because the collect list begins empty, separate from the non-collect list.
        iCount = 0
        For Each Ticket As Transaction In CollectTickets
            If Not (Ticket.IsVoided) Then
                CollectSalesDetail.DBFind(False, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, Ticket.TransactionID)
                If CollectSalesDetail.Count = iCount Then
                    CollectSalesDetail.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, Ticket.TransactionID)
                End If
                iCount = CollectSalesDetail.Count
            End If
        Next

        'Residents
        Dim lSubTotal As Long
        Dim lTaxes As Long
        Dim lTotal As Long
        Dim lQuantity As Long
        Dim iPrice As Integer

        ' Checked only after the detail rows are loaded. Exiting here leaves every per-customer
        ' sum at the zero set above.
        If _CustomerProductPrices.Count = 0 Then
            Message = String.Format("Error: {0} does not have a price list assigned.", _Customer.Name)
            Exit Sub
        End If

        ' GetResidentTotals fills the four ByRef Long values for one product. The filter string
        ' limits the summed rows to that ProductID.
        For Each ProductPrice As ProductPrice In _CustomerProductPrices
            ' Total sales come back in lTotal and the separately collected tax in
            ' lTaxes. lQuantity drives the exempt amounts.
            NonCollectSalesDetail.GetResidentTotals("ProductID = " & ProductPrice.ProductID, lSubTotal, lTaxes, lTotal, lQuantity, True)
            Dim iProductTotal As Integer = CInt(lTotal)
            Dim iProductTaxes = CInt(lTaxes)
            Dim iTaxExemptAmount As Integer
            ' A product taxable under any of the four taxes has only quantity × TaxExemptAmount
            ' treated as exempt; otherwise the whole total is exempt. For example, a quantity of
            ' 10 at 25 with a total of 1000 gives 250 exempt and 750 taxable, while a non-taxable
            ' product gives 1000 exempt and 0 taxable.
            If ProductPrice.IsTaxable OrElse ProductPrice.IsTaxable2 OrElse ProductPrice.IsTaxable3 OrElse ProductPrice.IsTaxable4 Then
                iTaxExemptAmount = CInt(lQuantity * ProductPrice.TaxExemptAmount)
            Else
                iTaxExemptAmount = CInt(lTotal)
            End If
            ' The non-profit amount depends only on quantity × ExemptAmount, whatever the
            ' taxability.
            Dim iExemptAmount = CInt(lQuantity * ProductPrice.ExemptAmount)
            Dim iTaxableAmount = iProductTotal - iTaxExemptAmount
            Dim iBasePrice As Integer
            ' For the four "AndTax" markup methods, the amount used for tax comes from
            ' GetBasePrice on the taxable amount; otherwise it is the whole product total. That
            ' amount is added to every tax bucket whose flag is set, so one product can feed
            ' several of Tax1–Tax4.
            If _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.MarkupPercentageAndTax OrElse _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.MarkonPercentageAndTax OrElse _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax OrElse _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax Then
                iBasePrice = _CustomerDetail.GetBasePrice(ProductPrice, iTaxableAmount)
            Else
                iBasePrice = lTotal
            End If
            If ProductPrice.IsTaxable Then _CustomerTax1NonCollect = _CustomerTax1NonCollect + iBasePrice
            If ProductPrice.IsTaxable2 Then _CustomerTax2NonCollect = _CustomerTax2NonCollect + iBasePrice
            If ProductPrice.IsTaxable3 Then _CustomerTax3NonCollect = _CustomerTax3NonCollect + iBasePrice
            If ProductPrice.IsTaxable4 Then _CustomerTax4NonCollect = _CustomerTax4NonCollect + iBasePrice
            _CustomerTotalSalesNonCollect += iProductTotal
            _CustomerTaxableSalesNonCollect += iTaxableAmount
            _CustomerTaxExemptSalesNonCollect += iTaxExemptAmount
            _CustomerNonProfitSalesNonCollect += iExemptAmount
            _CustomerTaxCollectedSeparatelyNonCollect += iProductTaxes

            ' The same steps for collect invoices, reusing the ByRef variables. These use the Web
            ' taxable flags and GetBasePriceWeb instead of the in-store ones.
            CollectSalesDetail.GetResidentTotals("ProductID = " & ProductPrice.ProductID, lSubTotal, lTaxes, lTotal, lQuantity, True)
            iProductTotal = CInt(lTotal)
            iProductTaxes = CInt(lTaxes)
            If ProductPrice.WebTaxable OrElse ProductPrice.WebTaxable2 OrElse ProductPrice.WebTaxable3 OrElse ProductPrice.WebTaxable4 Then
                iTaxExemptAmount = CInt(lQuantity * ProductPrice.TaxExemptAmount)
            Else
                iTaxExemptAmount = CInt(lTotal)
            End If
            iExemptAmount = CInt(lQuantity * ProductPrice.ExemptAmount)
            iTaxableAmount = iProductTotal - iTaxExemptAmount
            If _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.MarkupPercentageAndTax OrElse _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.MarkonPercentageAndTax OrElse _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax OrElse _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax Then
                iBasePrice = _CustomerDetail.GetBasePriceWeb(ProductPrice, iTaxableAmount)
            Else
                iBasePrice = lTotal
            End If
            If ProductPrice.WebTaxable Then _CustomerTax1Collect = _CustomerTax1Collect + iBasePrice
            If ProductPrice.WebTaxable2 Then _CustomerTax2Collect = _CustomerTax2Collect + iBasePrice
            If ProductPrice.WebTaxable3 Then _CustomerTax3Collect = _CustomerTax3Collect + iBasePrice
            If ProductPrice.WebTaxable4 Then _CustomerTax4Collect = _CustomerTax4Collect + iBasePrice
            _CustomerTotalSalesCollect += iProductTotal
            _CustomerTaxableSalesCollect += iTaxableAmount
            _CustomerTaxExemptSalesCollect += iTaxExemptAmount
            _CustomerNonProfitSalesCollect += iExemptAmount
            _CustomerTaxCollectedSeparatelyCollect += iProductTaxes
        Next
    End Sub

    ''' <summary>
    ''' When GetTotalsForCustomer returns a message, the message replaces the customer name and
    ''' StoreCustomerInfoForSummary is skipped. That customer then adds nothing to sales tax or
    ''' commission, and its sales columns show zero.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim sMessage = ""
        GetTotalsForCustomer(sMessage)
        If sMessage.Length > 0 Then
            txtCustomer.Text = sMessage
        Else
            StoreCustomerInfoForSummary()
            txtCustomer.Text = _Customer.Name
        End If
        ' Each column shows the sum of collect and non-collect figures for the customer.
        txtGrossSales.Text = MoneyFormatShort(_CustomerTotalSalesCollect + _CustomerTotalSalesNonCollect)
        txtTaxableSales.Text = MoneyFormatShort(_CustomerTaxableSalesCollect + _CustomerTaxableSalesNonCollect)
        txtTaxExemptSales.Text = MoneyFormatShort(_CustomerTaxExemptSalesCollect + _CustomerTaxExemptSalesNonCollect)
        txtNonProfitSales.Text = MoneyFormatShort(_CustomerNonProfitSalesCollect + _CustomerNonProfitSalesNonCollect)

        ' These totals are added into the report-wide fields that ReportFooter1_Format reads.
        _TotalTotalCollect += _CustomerTotalSalesCollect
        _TotalTotalNonCollect += _CustomerTotalSalesNonCollect

        _TotalTaxableCollect += _CustomerTaxableSalesCollect
        _TotalTaxableNonCollect += _CustomerTaxableSalesNonCollect

        _TotalTaxExemptCollect += _CustomerTaxExemptSalesCollect
        _TotalTaxExemptNonCollect += _CustomerTaxExemptSalesNonCollect

        _TotalNonProfitCollect += _CustomerNonProfitSalesCollect
        _TotalNonProfitNonCollect += _CustomerNonProfitSalesNonCollect

        _TotalTaxCollectedSeparatelyCollect += _CustomerTaxCollectedSeparatelyCollect
        _TotalTaxCollectedSeparatelyNonCollect += _CustomerTaxCollectedSeparatelyNonCollect

        _TotalTax1SalesCollect = _CustomerTax1Collect
        _TotalTax1SalesNonCollect = _CustomerTax1NonCollect

        _TotalTax2SalesCollect = _CustomerTax2Collect
        _TotalTax2SalesNonCollect = _CustomerTax2NonCollect

        _TotalTax3SalesCollect = _CustomerTax3Collect
        _TotalTax3SalesNonCollect = _CustomerTax3NonCollect

        _TotalTax4SalesCollect = _CustomerTax4Collect
        _TotalTax4SalesNonCollect = _CustomerTax4NonCollect
    End Sub

    ''' <summary>
    ''' Works out the current customer's sales tax for each side according to the price list's
    ''' markup method and adds it to the report totals. It then takes commissionable sales as gross
    ''' minus non-profit minus that tax and adds the rounded commission on it.
    ''' </summary>
    Private Sub StoreCustomerInfoForSummary()
        'save totals
        Dim iCollectSeparatelySalesTax As Integer
        Dim iNonCollectSeparatelySalesTax As Integer
        Dim iTax2Collect As Integer
        Dim iTax2NonCollect As Integer
        Dim iTax3Collect As Integer
        Dim iTax3NonCollect As Integer
        Dim iTax4Collect As Integer
        Dim iTax4NonCollect As Integer

        Select Case _PriceList.MarkupMethod
            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax
                ' With rate r, taxable / (1/r + 1) equals taxable × r / (1 + r), the tax contained
                ' in a tax-inclusive amount. For example, r = 0.08 and 10800 give 10800 / 13.5 =
                ' 800. A rate of zero makes the divisor infinite in Double arithmetic, giving 0.
                iCollectSeparatelySalesTax = CInt(_CustomerTaxableSalesCollect / ((1.0# / _PriceList.TaxRatePercentDefault) + 1))
                _TotalSalesTaxCollect += iCollectSeparatelySalesTax
                iNonCollectSeparatelySalesTax = CInt(_CustomerTaxableSalesNonCollect / ((1.0# / _PriceList.TaxRatePercentDefault) + 1))
                _TotalSalesTaxNonCollect += iNonCollectSeparatelySalesTax
            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndVendAndTax
                ' Taxable minus taxable / (1 + r) gives the same figure as the case above. For
                ' example, 10800 − 10000 = 800 at r = 0.08.
                iCollectSeparatelySalesTax = CInt(_CustomerTaxableSalesCollect - (_CustomerTaxableSalesCollect / (1.0# + _PriceList.TaxRatePercentDefault)))
                _TotalSalesTaxCollect += iCollectSeparatelySalesTax
                iNonCollectSeparatelySalesTax = CInt(_CustomerTaxableSalesNonCollect - (_CustomerTaxableSalesNonCollect / (1.0# + _PriceList.TaxRatePercentDefault)))
                _TotalSalesTaxNonCollect += iNonCollectSeparatelySalesTax
            ' Each of the four tax buckets built in GetTotalsForCustomer is multiplied by the
            ' customer's matching rate percent, but only when that rate is non-zero. Non-collect
            ' buckets use TaxRate* and collect buckets use WebTaxRate*. For example, a Tax1 bucket
            ' of 5000 at 0.06 gives 300.
            Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax, PriceList.MarkupMethodEnum.MarkonPercentageAndTax, PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax, PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax
                If _CustomerDetail.TaxRate <> 0 Then
                    iNonCollectSeparatelySalesTax = _CustomerTax1NonCollect * _CustomerDetail.TaxRatePercent
                Else
                    iNonCollectSeparatelySalesTax = 0
                End If
                If _CustomerDetail.TaxRate2 <> 0 Then
                    iTax2NonCollect = _CustomerTax2NonCollect * _CustomerDetail.TaxRate2Percent
                Else
                    iTax2NonCollect = 0
                End If
                If _CustomerDetail.TaxRate3 <> 0 Then
                    iTax3NonCollect = _CustomerTax3NonCollect * _CustomerDetail.TaxRate3Percent
                Else
                    iTax3NonCollect = 0
                End If
                If _CustomerDetail.TaxRate4 <> 0 Then
                    iTax4NonCollect = _CustomerTax4NonCollect * _CustomerDetail.TaxRate4Percent
                Else
                    iTax4NonCollect = 0
                End If
                ' The four taxes are added to the report total. Their sum is then kept in the
                ' first variable because the commissionable step below reads only that variable.
                _TotalSalesTaxNonCollect += iNonCollectSeparatelySalesTax + iTax2NonCollect + iTax3NonCollect + iTax4NonCollect
                iNonCollectSeparatelySalesTax = iNonCollectSeparatelySalesTax + iTax2NonCollect + iTax3NonCollect + iTax4NonCollect

                If _CustomerDetail.WebTaxRate <> 0 Then
                    iCollectSeparatelySalesTax = _CustomerTax1Collect * _CustomerDetail.WebTaxRatePercent
                Else
                    iCollectSeparatelySalesTax = 0
                End If
                If _CustomerDetail.WebTaxRate2 <> 0 Then
                    iTax2Collect = _CustomerTax2Collect * _CustomerDetail.WebTaxRate2Percent
                Else
                    iTax2Collect = 0
                End If
                If _CustomerDetail.WebTaxRate3 <> 0 Then
                    iTax3Collect = _CustomerTax3Collect * _CustomerDetail.WebTaxRate3Percent
                Else
                    iTax3Collect = 0
                End If
                If _CustomerDetail.WebTaxRate4 <> 0 Then
                    iTax4Collect = _CustomerTax4Collect * _CustomerDetail.WebTaxRate4Percent
                Else
                    iTax4Collect = 0
                End If
                _TotalSalesTaxCollect += iCollectSeparatelySalesTax + iTax2Collect + iTax3Collect + iTax4Collect
                iCollectSeparatelySalesTax = iCollectSeparatelySalesTax + iTax2Collect + iTax3Collect + iTax4Collect
            ' Other markup methods use the tax recorded separately on the invoice lines, as summed
            ' from lTaxes in GetTotalsForCustomer.
            Case Else
                _TotalSalesTaxCollect += _CustomerTaxCollectedSeparatelyCollect
                iCollectSeparatelySalesTax = _CustomerTaxCollectedSeparatelyCollect
                _TotalSalesTaxNonCollect += _CustomerTaxCollectedSeparatelyNonCollect
                iNonCollectSeparatelySalesTax = _CustomerTaxCollectedSeparatelyNonCollect
        End Select

        ' For example, 10000 gross − 1000 non-profit − 800 tax = 8200 commissionable. At a
        ' commission rate of 0.05 that gives 410, rounded by MoneyRounding before it is added.
        Dim iCommissionable As Integer = _CustomerTotalSalesCollect - _CustomerNonProfitSalesCollect - iCollectSeparatelySalesTax
        _TotalCustomerCommissionableCollect += iCommissionable
        _TotalCommissionCollect += MoneyRounding(iCommissionable * _CustomerDetail.CommissionRatePercent)

        iCommissionable = _CustomerTotalSalesNonCollect - _CustomerNonProfitSalesNonCollect - iNonCollectSeparatelySalesTax
        _TotalCustomerCommissionableNonCollect += iCommissionable
        _TotalCommissionNonCollect += MoneyRounding(iCommissionable * _CustomerDetail.CommissionRatePercent)
    End Sub

    ''' <summary>
    ''' The columns repeat the detail-line sums over all customers. The summary labels show
    ''' deductions as negative values so the block reads as a subtraction from gross sales.
    ''' </summary>
    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format
        txtTotalGross.Text = MoneyFormatShort(_TotalTotalCollect + _TotalTotalNonCollect)
        txtTotalTaxable.Text = MoneyFormatShort(_TotalTaxableCollect + _TotalTaxableNonCollect)
        txtTotalTaxExempt.Text = MoneyFormatShort(_TotalTaxExemptCollect + _TotalTaxExemptNonCollect)
        txtTotalNonProfit.Text = MoneyFormatShort(_TotalNonProfitCollect + _TotalNonProfitNonCollect)

        lblGrossSales1.Text = MoneyFormat(_TotalTotalCollect + _TotalTotalNonCollect)
        lblTaxExempt.Text = MoneyFormat(-1 * (_TotalTaxExemptCollect + _TotalTaxExemptNonCollect))
        ' Gross minus tax-exempt matches the summed taxable column, because each product's taxable
        ' amount was computed as its total minus its exempt amount. For example, 10000 gross with
        ' 2500 exempt shows −2500 and then 7500.
        lblTotalTaxable.Text = MoneyFormat(_TotalTotalCollect + _TotalTotalNonCollect - _TotalTaxExemptCollect - _TotalTaxExemptNonCollect)

        lblGrossSales.Text = MoneyFormat(_TotalTotalCollect + _TotalTotalNonCollect)
        lblNonCommission.Text = MoneyFormat(-1 * (_TotalNonProfitCollect + _TotalNonProfitNonCollect))
        lblSalesTax.Text = MoneyFormat(-1 * (_TotalSalesTaxCollect + _TotalSalesTaxNonCollect))

        lblCommissionableSales.Text = MoneyFormat(_TotalCustomerCommissionableCollect + _TotalCustomerCommissionableNonCollect)
        lblCommission.Text = MoneyFormat(_TotalCommissionCollect + _TotalCommissionNonCollect)
    End Sub
End Class
