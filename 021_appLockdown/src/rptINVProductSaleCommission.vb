' Builds a per-customer sales and commission report as an unbound section report. ReportStart
' loads the inventory lines of the customer's posted, non-voided invoices between StartDate and
' EndDate into two lists, one for collect invoices and one for non-collect invoices. FetchData
' then supplies one product per detail row from the Products enumerator. Detail_Format totals each
' product's lines from both lists, prints the combined row, and adds the amounts to class-level
' running totals, split by collect and non-collect and by four tax buckets. ReportFooter_Format
' turns those totals into sales tax, commissionable sales and commission using the customer's
' price list and detail, then zeroes them.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports

Public Class rptINVProductSaleCommission
    ''' <summary>
    ''' Running totals for non-collect invoices. Detail_Format adds to them for each visible
    ''' product, and ReportFooter_Format reads them and then resets them to zero, so a later run
    ''' starts clean.
    ''' </summary>
    Private _TotalSalesNonCollect As Integer
    Private _TotalTaxExemptNonCollect As Integer
    Private _TotalCommissionExemptNonCollect As Integer
    Private _TotalTaxableSalesNonCollect As Integer
    Private _TotalTaxCollectedSeparatelyNonCollect As Integer
    ''' <summary>
    ''' The four tax buckets hold base amounts, not tax. A product with several tax flags adds the
    ''' same base to each flagged bucket, and the footer multiplies each bucket by its own rate.
    ''' </summary>
    Private _TotalTax1SalesNonCollect As Integer
    Private _TotalTax2SalesNonCollect As Integer
    Private _TotalTax3SalesNonCollect As Integer
    Private _TotalTax4SalesNonCollect As Integer


    ''' <summary>
    ''' The same running totals for collect invoices. They are filled from the Web* tax flags and
    ''' GetBasePriceWeb rather than the IsTaxable flags.
    ''' </summary>
    Private _TotalSalesCollect As Integer
    Private _TotalTaxExemptCollect As Integer
    Private _TotalCommissionExemptCollect As Integer
    Private _TotalTaxableSalesCollect As Integer
    Private _TotalTaxCollectedSeparatelyCollect As Integer
    Private _TotalTax1SalesCollect As Integer
    Private _TotalTax2SalesCollect As Integer
    Private _TotalTax3SalesCollect As Integer
    Private _TotalTax4SalesCollect As Integer

    Private _Products As libLockdown.ProductList
    Private _Product As libLockdown.Product
    ''' <summary>
    ''' Created when Products is assigned and advanced once per FetchData call. It drives how many
    ''' detail rows the report has.
    ''' </summary>
    Private _ProductEnumerator As libLockdown.ProductList.ProductsEnumerator

    Private _CustPrices As New libLockdown.ProductPriceList
    Private _PriceLists As New libLockdown.PriceListList
    Private _PriceList As libLockdown.PriceList
    ''' <summary>
    ''' Inventory lines gathered in ReportStart. Detail_Format filters them by ProductID for each
    ''' row.
    ''' </summary>
    Private _CollectInventoryDetails As New libLockdown.InventoryDetailList()
    Private _NonCollectInventoryDetails As New libLockdown.InventoryDetailList()
    Private _Customer As libLockdown.FinancialEntity
    Private _CustomerDetail As libLockdown.CustomerDetail

    ''' <summary>
    ''' Assigning a customer loads its price list and product prices at once, so this must happen
    ''' before the report starts.
    ''' </summary>
    Public Property Customer As libLockdown.FinancialEntity
        Get
            Return _Customer
        End Get
        Set(value As libLockdown.FinancialEntity)
            _Customer = value
            ' The price list is looked up by the PriceListID on the customer's detail, and only
            ' the first match is kept. With no match _PriceList stays Nothing, and
            ' ReportFooter_Format stops the report with an error.
            _PriceLists.DBFind(libLockdown.PriceListList.DBFindEnum.ByID, _Customer.GetCustomerDetail().PriceListID)
            If _PriceLists.Count > 0 Then
                _PriceList = _PriceLists.Item(0)
            Else
                _PriceList = Nothing
            End If
            ' Loads every product price on the same price list. Detail_Format finds the row for
            ' each product in this list, and a product without one stops the report.
            _CustPrices.DBFind(libLockdown.ProductPriceList.DBFindEnum.ByPriceListID, _Customer.GetCustomerDetail().PriceListID)
            _CustomerDetail = _Customer.GetCustomerDetail()
        End Set
    End Property

    Public Property Products As libLockdown.ProductList
        Get
            Return _Products
        End Get
        Set(value As libLockdown.ProductList)
            _Products = value
            ' The enumerator is taken at assignment time, so Products must be set before the
            ' report runs for FetchData to have rows.
            _ProductEnumerator = _Products.GetLockedEnumerator
        End Set
    End Property

    Public Property StartDate As Date
    Public Property EndDate As Date

    ''' <summary>
    ''' Counts formatted page footers. It is still 0 while the first page header is formatted, which
    ''' is how PageHeader_Format recognises page one.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Also names the generated document, so the title travels with the exported or printed
            ' output.
            Me.Document.Name = value
        End Set
    End Property
    ''' <summary>
    ''' Must be a string, possibly empty, before the report runs, because ReportHeader_Format reads
    ''' its Length.
    ''' </summary>
    Public Property SubTitle As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Incremented here rather than in the header, so a header formatted before the first
        ' footer still sees 0.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Runs once before any data is fetched. It resets the page counter, formats the sections, and
    ''' preloads every inventory line the detail rows will need, so Detail_Format only filters in
    ''' memory.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        modReports.FormatHeader(Me.ReportHeader)
        modReports.FormatPageFooter(Me.PageFooter)
        modReports.FormatPageHeader(Me.PageHeader)
        ' The lookups below add to these lists, and the count comparison depends on that. Clearing
        ' first keeps a second run from counting lines twice.
        _CollectInventoryDetails.Clear()
        _NonCollectInventoryDetails.Clear()

        Dim previous As Integer = 0

        Dim NonCollectTransactions As New libLockdown.TransactionList
        ' Selects the customer's posted invoices in the date range that are not collect invoices;
        ' the collect ones are loaded separately below.
        NonCollectTransactions.DBFind(libLockdown.TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDNoCollect, _Customer.EntityID, 0, _StartDate, _EndDate)

        For Each nct In NonCollectTransactions
            ' Voided invoices contribute no lines to either list.
            If Not nct.IsVoided Then
                _NonCollectInventoryDetails.DBFind(False, libLockdown.InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, nct.TransactionID)
                ' The count is compared with the count after the previous transaction. The
                ' fallback query therefore runs only when the sale-line lookup added no rows for
                ' this transaction.
                If _NonCollectInventoryDetails.Count = previous Then
                    _NonCollectInventoryDetails.DBFind(False, libLockdown.InventoryDetailList.DBFindEnum.ByTransactionID, nct.TransactionID)
                End If
                ' Stores the running count so the next transaction's check only sees rows added by
                ' that transaction.
                previous = _NonCollectInventoryDetails.Count
            End If
        Next

        ' Reset because the collect list starts from its own zero count; keeping the non-collect
        ' count would make the fallback check wrong.
        previous = 0

        Dim CollectTransactions As New libLockdown.TransactionList
        ' Same process as above, restricted to collect invoices, with the same fallback when the
        ' sale-line lookup adds nothing.
        CollectTransactions.DBFind(libLockdown.TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDOnlyCollect, _Customer.EntityID, 0, _StartDate, _EndDate)

        For Each ct In CollectTransactions
            If Not ct.IsVoided Then
                _CollectInventoryDetails.DBFind(False, libLockdown.InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, ct.TransactionID)
                If _CollectInventoryDetails.Count = previous Then
                    _CollectInventoryDetails.DBFind(False, libLockdown.InventoryDetailList.DBFindEnum.ByTransactionID, ct.TransactionID)
                End If
                previous = _CollectInventoryDetails.Count
            End If
        Next
    End Sub

    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header. Later pages follow the user's
        ' ShowReportHeaderFooter option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings().UserOptions.ShowReportHeaderFooter()
        End If
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub


    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        ' Hides the subtitle label when SubTitle is empty, so no blank line is left under the
        ' title.
        If Me.SubTitle.Length > 0 Then
            Me.lblSubTitle.Text = Me.SubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub


    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' All locals start at zero on every call, so each product's row is computed independently;
        ' only the class fields carry totals across rows.
        Dim iTotalSalesTaxable, iTotalSalesTaxableCollect, iTotalQty, iTotalQtyCollect, iTotalTaxExemptTaxable, iTotalTaxExemptTaxableCollect, iTotalTaxable, iTotalTaxableCollect, iTotalCommissionExempt, iTotalCommissionExemptCollect As Integer
        Dim iTotalSales, iTotalSalesCollect, iTotalCollectedTax, iTotalCollectedTaxCollect, iTotalTaxableSales, iTotalTaxableSalesCollect As Integer
        ' _Product is Nothing once FetchData has signalled end of data, and then nothing is
        ' printed or totalled.
        If Not (_Product Is Nothing) Then
            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription
            ' Each call fills sales, separately collected tax, taxable sales and quantity through
            ' its output arguments for lines whose ProductID matches the current product.
            _NonCollectInventoryDetails.GetResidentTotals("ProductID = " & _Product.ProductID, iTotalSales, iTotalCollectedTax, iTotalTaxableSales, iTotalQty, True)
            _CollectInventoryDetails.GetResidentTotals("ProductID = " & _Product.ProductID, iTotalSalesCollect, iTotalCollectedTaxCollect, iTotalTaxableSalesCollect, iTotalQtyCollect, True)
            ' A product with no quantity on either invoice type is hidden and adds nothing to any
            ' total.
            If iTotalQty = 0 AndAlso iTotalQtyCollect = 0 Then
                Me.Detail.Visible = False
            Else
                Me.Detail.Visible = True

                Dim tmpProductPrice As libLockdown.ProductPrice
                tmpProductPrice = _CustPrices.Find(libLockdown.ProductPriceList.FindEnum.ByProductID, _Product.ProductID)
                ' A product missing from the customer's price list stops the report. The message
                ' box tells the user first, then the exception ends report generation.
                If tmpProductPrice Is Nothing Then
                    MsgBox("The customer site needs a Price list assigned.", MsgBoxStyle.Critical)
                    Throw New System.Exception("The customer site does not have a Price list assigned.")
                End If

                'Non-collect line
                If iTotalQty <> 0 Then
                    iTotalSalesTaxable = iTotalTaxableSales
                    If Not tmpProductPrice.IsTaxable AndAlso Not tmpProductPrice.IsTaxable2 AndAlso Not tmpProductPrice.IsTaxable3 AndAlso Not tmpProductPrice.IsTaxable4 Then
                        ' With no tax flag set, all taxable sales count as tax-exempt, so
                        ' iTotalTaxable becomes 0.
                        iTotalTaxExemptTaxable = iTotalSalesTaxable
                    Else
                        ' Otherwise the exemption is per unit. For example, quantity 5 with
                        ' TaxExemptAmount 20 gives 100 exempt, and taxable sales of 500 leave 400
                        ' taxable.
                        iTotalTaxExemptTaxable = iTotalQty * tmpProductPrice.TaxExemptAmount
                    End If
                    ' The commission-exempt amount is always per unit, whatever the tax flags.
                    ' Quantity 5 with ExemptAmount 10 gives 50, which the footer removes from
                    ' commissionable sales.
                    iTotalCommissionExempt = iTotalQty * tmpProductPrice.ExemptAmount
                    iTotalTaxable = iTotalSalesTaxable - iTotalTaxExemptTaxable
                    Dim iBasePrice As Integer
                    ' Only the four markup methods that add tax compute a base price from the
                    ' taxable amount. Every other method uses the raw sales total as the base.
                    If _PriceList.MarkupMethod = libLockdown.PriceList.MarkupMethodEnum.MarkupPercentageAndTax OrElse _
                        _PriceList.MarkupMethod = libLockdown.PriceList.MarkupMethodEnum.MarkonPercentageAndTax OrElse _
                        _PriceList.MarkupMethod = libLockdown.PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax OrElse _
                        _PriceList.MarkupMethod = libLockdown.PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax Then
                        iBasePrice = _CustomerDetail.GetBasePrice(tmpProductPrice, iTotalTaxable, 0, 0, 0, 0, 0, 0, 0, 0, 0)
                    Else
                        iBasePrice = iTotalSales
                    End If

                    ' The base goes into every tax bucket whose flag is set. These buckets are
                    ' used only by the footer's markup-and-tax branch.
                    If tmpProductPrice.IsTaxable Then
                        _TotalTax1SalesNonCollect += iBasePrice
                    End If
                    If tmpProductPrice.IsTaxable2 Then
                        _TotalTax2SalesNonCollect += iBasePrice
                    End If
                    If tmpProductPrice.IsTaxable3 Then
                        _TotalTax3SalesNonCollect += iBasePrice
                    End If
                    If tmpProductPrice.IsTaxable4 Then
                        _TotalTax4SalesNonCollect += iBasePrice
                    End If

                End If

                'Collect line
                If iTotalQtyCollect <> 0 Then
                    ' Because the local starts at 0, this is effectively an assignment of the
                    ' collect taxable sales.
                    iTotalSalesTaxableCollect += iTotalTaxableSalesCollect

                    ' Collect invoices decide taxability from the Web* flags, so the same product
                    ' can be taxable on one invoice type and exempt on the other.
                    If Not tmpProductPrice.WebTaxable AndAlso Not tmpProductPrice.WebTaxable2 AndAlso Not tmpProductPrice.WebTaxable3 AndAlso Not tmpProductPrice.WebTaxable4 Then
                        iTotalTaxExemptTaxableCollect = iTotalSalesTaxableCollect
                    Else
                        iTotalTaxExemptTaxableCollect = iTotalQtyCollect * tmpProductPrice.TaxExemptAmount
                    End If

                    iTotalCommissionExemptCollect = iTotalQtyCollect * tmpProductPrice.ExemptAmount
                    iTotalTaxableCollect = iTotalSalesTaxableCollect - iTotalTaxExemptTaxableCollect

                    Dim iBasePriceWeb As Integer
                    If _PriceList.MarkupMethod = libLockdown.PriceList.MarkupMethodEnum.MarkupPercentageAndTax OrElse _
                        _PriceList.MarkupMethod = libLockdown.PriceList.MarkupMethodEnum.MarkonPercentageAndTax OrElse _
                        _PriceList.MarkupMethod = libLockdown.PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax OrElse _
                        _PriceList.MarkupMethod = libLockdown.PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax Then
                        ' Collect lines use GetBasePriceWeb, the web counterpart of the call used
                        ' for non-collect lines, under the same four markup methods.
                        iBasePriceWeb = _CustomerDetail.GetBasePriceWeb(tmpProductPrice, iTotalTaxableCollect, 0, 0, 0, 0, 0, 0, 0, 0, 0)
                    Else
                        iBasePriceWeb = iTotalSalesCollect
                    End If

                    If tmpProductPrice.WebTaxable Then
                        _TotalTax1SalesCollect += iBasePriceWeb
                    End If
                    If tmpProductPrice.WebTaxable2 Then
                        _TotalTax2SalesCollect += iBasePriceWeb
                    End If
                    If tmpProductPrice.WebTaxable3 Then
                        _TotalTax3SalesCollect += iBasePriceWeb
                    End If
                    If tmpProductPrice.WebTaxable4 Then
                        _TotalTax4SalesCollect += iBasePriceWeb
                    End If
                End If

                ' The printed row combines both invoice types. The split is kept only in the
                ' running totals below, which the footer needs to apply separate tax rates.
                lblQty.Text = iTotalQtyCollect + iTotalQty
                lblSales.Text = MoneyFormatShort(iTotalSalesTaxableCollect + iTotalSalesTaxable)
                lblTaxableSales.Text = MoneyFormatShort(iTotalTaxableCollect + iTotalTaxable)
                lblExemptSales.Text = MoneyFormatShort(iTotalTaxExemptTaxableCollect + iTotalTaxExemptTaxable)
                lblNonCommissionAmount.Text = MoneyFormatShort(iTotalCommissionExemptCollect + iTotalCommissionExempt)

                _TotalTaxExemptCollect += iTotalTaxExemptTaxableCollect
                _TotalTaxExemptNonCollect += iTotalTaxExemptTaxable
                _TotalSalesCollect += iTotalSalesTaxableCollect
                _TotalSalesNonCollect += iTotalSalesTaxable
                _TotalTaxableSalesCollect += iTotalTaxableCollect
                _TotalTaxableSalesNonCollect += iTotalTaxable
                _TotalCommissionExemptCollect += iTotalCommissionExemptCollect
                _TotalCommissionExemptNonCollect += iTotalCommissionExempt
                ' Separately collected tax is only accumulated here. The footer uses it in the
                ' Case Else branch, for price lists whose markup method computes no tax.
                _TotalTaxCollectedSeparatelyCollect += iTotalCollectedTaxCollect
                _TotalTaxCollectedSeparatelyNonCollect += iTotalCollectedTax
            End If
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _ProductEnumerator.MoveNext() Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If
    End Sub


    Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        Dim tmpCustDetail As libLockdown.CustomerDetail
        ' Tax and commission rates come from the customer's detail as it is at footer time, not
        ' from the copy cached when Customer was set.
        tmpCustDetail = _Customer.GetCustomerDetail()
        Me.lblTTLSales.Text = MoneyFormatShort(_TotalSalesCollect + _TotalSalesNonCollect)
        Me.lblTTLTaxableSales.Text = MoneyFormatShort(_TotalTaxableSalesCollect + _TotalTaxableSalesNonCollect)
        Me.lblTTLExemptSales.Text = MoneyFormatShort(_TotalTaxExemptCollect + _TotalTaxExemptNonCollect)
        lblTTLNonCommission.Text = MoneyFormatShort(_TotalCommissionExemptCollect + _TotalCommissionExemptNonCollect)

        Me.lblGrossSales1.Text = MoneyFormat(_TotalSalesCollect + _TotalSalesNonCollect)
        ' Exemptions are shown negated, as deductions, under the gross sales line.
        Me.lblTaxExempt.Text = MoneyFormat((_TotalTaxExemptCollect + _TotalTaxExemptNonCollect) * -1)
        Me.lblTotalTaxable.Text = MoneyFormat(_TotalSalesCollect + _TotalSalesNonCollect - _TotalTaxExemptCollect - _TotalTaxExemptNonCollect)
        Me.lblGrossSales.Text = MoneyFormat(_TotalSalesCollect + _TotalSalesNonCollect)
        Me.lblNonCommission.Text = MoneyFormat((_TotalCommissionExemptCollect + _TotalCommissionExemptNonCollect) * -1)
        Dim iSalesTax, iSalesTax2, iSalesTax3, iSalesTax4 As Integer
        Dim iSalesTaxCollect, iSalesTax2Collect, iSalesTax3Collect, iSalesTax4Collect As Integer
        If _PriceList Is Nothing Then
            MsgBox("The customer site needs a Price list assigned.", MsgBoxStyle.Critical)
            Throw New System.Exception("The customer site does not have a Price list assigned.")
        End If
        Select Case _PriceList.MarkupMethod
            Case libLockdown.PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax
                ' Extracts the tax contained in a tax-inclusive amount: T / (1/r + 1) equals
                ' T*r/(1+r). With r 0.08 and T 1080, 1/r is 12.5, the divisor 13.5, and the tax
                ' 80. The result is rounded to Integer on assignment.
                iSalesTax = (_TotalTaxableSalesCollect + _TotalTaxableSalesNonCollect) / ((1 / _PriceList.TaxRatePercentDefault) + 1)
                Me.lblSalesTaxLabel.Text = (_PriceList.TaxRatePercentDefault * 100) & " %  Sales Tax:"
                Me.lblSalesTax.Text = MoneyFormat(iSalesTax * -1)
            Case libLockdown.PriceList.MarkupMethodEnum.CopySitePriceToResidentAndVendAndTax
                ' Same extraction written as T - T/(1+r). With r 0.08 and T 1080, that is 1080 -
                ' 1000 = 80.
                iSalesTax = _TotalTaxableSalesCollect + _TotalTaxableSalesNonCollect - ((_TotalTaxableSalesCollect + _TotalTaxableSalesNonCollect) / (1 + _PriceList.TaxRatePercentDefault))
                ' TaxRatePercentDefault is a fraction, so it is multiplied by 100 for display, for
                ' example 0.08 becomes "8 %  Sales Tax:".
                Me.lblSalesTaxLabel.Text = (_PriceList.TaxRatePercentDefault * 100) & " %  Sales Tax:"
                Me.lblSalesTax.Text = MoneyFormat(iSalesTax * -1)
            Case libLockdown.PriceList.MarkupMethodEnum.MarkupPercentageAndTax, libLockdown.PriceList.MarkupMethodEnum.MarkonPercentageAndTax, _
                    libLockdown.PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax, libLockdown.PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax

                ' Each of the eight taxes is its bucket base times the matching resident or web
                ' rate. A zero rate gives zero tax for that bucket.
                If tmpCustDetail.TaxRate <> 0 Then
                    iSalesTax = _TotalTax1SalesNonCollect * tmpCustDetail.TaxRatePercent
                Else
                    iSalesTax = 0
                    Me.lblSalesTaxLabel.Text = "Sales Tax 1:"
                End If
                If tmpCustDetail.WebTaxRate <> 0 Then
                    iSalesTaxCollect = _TotalTax1SalesCollect * tmpCustDetail.WebTaxRatePercent
                Else
                    iSalesTaxCollect = 0
                    Me.lblSalesTaxLabel.Text = "Sales Tax 1:"
                End If

                If tmpCustDetail.TaxRate2 <> 0 Then
                    iSalesTax2 = _TotalTax2SalesNonCollect * tmpCustDetail.TaxRate2Percent
                Else
                    iSalesTax2 = 0
                End If
                If tmpCustDetail.WebTaxRate2 <> 0 Then
                    iSalesTax2Collect = _TotalTax2SalesCollect * tmpCustDetail.WebTaxRate2Percent
                Else
                    iSalesTax2Collect = 0
                End If
                If tmpCustDetail.TaxRate3 <> 0 Then
                    iSalesTax3 = _TotalTax3SalesNonCollect * tmpCustDetail.TaxRate3Percent
                Else
                    iSalesTax3 = 0
                End If
                If tmpCustDetail.WebTaxRate3 <> 0 Then
                    iSalesTax3Collect = _TotalTax3SalesCollect * tmpCustDetail.WebTaxRate3Percent
                Else
                    iSalesTax3Collect = 0
                End If
                If tmpCustDetail.TaxRate4 <> 0 Then
                    iSalesTax4 = _TotalTax4SalesNonCollect * tmpCustDetail.TaxRate4Percent
                Else
                    iSalesTax4 = 0
                End If
                If tmpCustDetail.WebTaxRate4 <> 0 Then
                    iSalesTax4Collect = _TotalTax4SalesCollect * tmpCustDetail.WebTaxRate4Percent
                Else
                    iSalesTax4Collect = 0
                End If

                ' When only the first resident tax is present, the label shows that tax's rate.
                ' Any other nonzero tax switches it to a combined total label.
                If iSalesTax2 > 0 OrElse iSalesTax3 > 0 OrElse iSalesTax4 > 0 OrElse iSalesTaxCollect > 0 OrElse iSalesTax2Collect > 0 OrElse iSalesTax3Collect > 0 OrElse iSalesTax4Collect > 0 Then
                    Me.lblSalesTaxLabel.Text = "Total Sales Tax:"
                Else
                    Me.lblSalesTaxLabel.Text = (tmpCustDetail.TaxRatePercent * 100) & " %  Sales Tax 1:"
                End If
                Me.lblSalesTax.Text = MoneyFormat(iSalesTax + iSalesTax2 + iSalesTax3 + iSalesTax4 + iSalesTaxCollect + iSalesTax2Collect + iSalesTax3Collect + iSalesTax4Collect)
            Case Else
                ' Price lists whose method computes no tax report the tax already recorded on the
                ' invoice lines.
                iSalesTax = _TotalTaxCollectedSeparatelyCollect + _TotalTaxCollectedSeparatelyNonCollect
                Me.lblSalesTaxLabel.Text = "Collected Sales Tax:"
                Me.lblSalesTax.Text = MoneyFormat(iSalesTax * -1)
        End Select

        Dim iTotal As Integer
        ' Commissionable sales equal gross sales minus commission-exempt amounts minus all
        ' computed taxes. Branches that set only iSalesTax leave the other seven at zero. For
        ' example, gross 10000, exempt 500 and tax 700 give 8800.
        iTotal = _TotalSalesCollect + _TotalSalesNonCollect - _TotalCommissionExemptCollect - _TotalCommissionExemptNonCollect - (iSalesTax + iSalesTax2 + iSalesTax3 + iSalesTax4 + iSalesTaxCollect + iSalesTax2Collect + iSalesTax3Collect + iSalesTax4Collect)
        Me.lblCommissionableSales.Text = MoneyFormat(iTotal)
        ' With CommissionRatePercent 0.05, the 8800 example gives 440 after MoneyRounding. The
        ' label shows the rate times 100.
        Me.lblCommission.Text = MoneyFormat(MoneyRounding(iTotal * tmpCustDetail.CommissionRatePercent))
        Me.lblCommissionLabel.Text = (tmpCustDetail.CommissionRatePercent * 100) & " %  Commission:"

        ' Zeroing every running total here lets the same report instance run again without
        ' carrying amounts over.
        _TotalSalesCollect = 0
        _TotalSalesNonCollect = 0
        _TotalTaxExemptCollect = 0
        _TotalTaxExemptNonCollect = 0
        _TotalTaxableSalesCollect = 0
        _TotalTaxableSalesNonCollect = 0
        _TotalCommissionExemptCollect = 0
        _TotalCommissionExemptNonCollect = 0
        _TotalTaxCollectedSeparatelyCollect = 0
        _TotalTaxCollectedSeparatelyNonCollect = 0
        _TotalTax1SalesNonCollect = 0
        _TotalTax2SalesNonCollect = 0
        _TotalTax3SalesNonCollect = 0
        _TotalTax4SalesNonCollect = 0
        _TotalTax1SalesCollect = 0
        _TotalTax2SalesCollect = 0
        _TotalTax3SalesCollect = 0
        _TotalTax4SalesCollect = 0

    End Sub

End Class
