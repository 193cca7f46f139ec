' Builds an ActiveReports section report that lists, per product, the sales from a customer's
' posted invoices split into a no-collect group and an only-collect group, each with four tax
' columns. ReportStart loads the invoices for StartDate to EndDate and fills two inventory-detail
' lists from them. FetchData then walks _ProductEnumerator so that each product becomes one Detail
' record. Detail_Format totals both lists for that product, prints the row, and adds into
' class-level running totals and segregated-tax collections. ReportFooter_Format turns those into
' taxable bases, tax amounts and rounding adjustments, then zeroes the totals it lists. The page
' counter is shared: the footer raises it and the header reads it to decide visibility.
Option Strict Off
Option Explicit On

Imports libLockdown

Partial Public Class rptINVSalesTax
    Inherits GrapeCity.ActiveReports.SectionReport
	
	''' <summary>
	''' The page counter is raised here in the footer, so the first page prints "Page 1".
	''' PageHeader_Format reads the same field before this increment and so sees 0 on the first
	''' page.
	''' </summary>
	Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
		_iPageNumber += 1
		
		ReportFooterSettings(lblSiteName)
		' Only the current page number is written; the text ends in "of " and nothing in this
		' handler appends a page total.
		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
	End Sub
	
	''' <summary>
	''' Runs once before any record is fetched. It resets the page counter, applies the shared
	''' section formatting, and rebuilds both inventory-detail lists from the customer's posted
	''' invoices so that Detail_Format can total them per product.
	''' </summary>
	Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Dim nLastInventoryDetailCount As Integer
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' Both lists are cleared first so that the counts compared in the loops below start from
        ' zero, matching nLastInventoryDetailCount = 0.
        _NonCollectInventoryDetails.Clear()
        _CollectInventoryDetails.Clear()
        nLastInventoryDetailCount = 0
        ' Both invoice queries use the same customer entity and date range and differ only in the
        ' find mode, which splits invoices into a no-collect set and an only-collect set. Each set
        ' feeds its own detail list and later its own group of tax columns.
        _NonCollectCustomerInvoices.DBFind(TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDNoCollect, _Customer.EntityID, 0, StartDate, EndDate)
        _CollectCustomerInvoices.DBFind(TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDOnlyCollect, _Customer.EntityID, 0, StartDate, EndDate)

        Dim objTransaction As Transaction
        For Each objTransaction In _NonCollectCustomerInvoices
            ' Voided invoices are skipped and contribute no detail rows.
            If objTransaction.IsVoided = False Then
                _NonCollectInventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, objTransaction.TransactionID)
                ' The count is compared with the count recorded after the previous invoice, so an
                ' unchanged count means the resident-sale lookup added no rows for this invoice.
                ' Only then is the general lookup by transaction ID run. For example, if the count
                ' is 12 before and still 12 after the resident query, the ByTransactionID query
                ' runs.
                If _NonCollectInventoryDetails.Count = nLastInventoryDetailCount Then
                    _NonCollectInventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, objTransaction.TransactionID)
                End If
                ' The count is recorded after both lookups, so the next invoice is compared
                ' against everything already loaded.
                nLastInventoryDetailCount = _NonCollectInventoryDetails.Count
            End If
        Next objTransaction



        ' Reset because the second loop measures the growth of a different list, which was cleared
        ' to zero rows above.
        nLastInventoryDetailCount = 0

        ' Same pattern for the only-collect invoices, filling _CollectInventoryDetails, whose
        ' totals drive the web tax columns.
        For Each objTransaction In _CollectCustomerInvoices
            If objTransaction.IsVoided = False Then
                _CollectInventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, objTransaction.TransactionID)
                If _CollectInventoryDetails.Count = nLastInventoryDetailCount Then
                    _CollectInventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, objTransaction.TransactionID)
                End If
                nLastInventoryDetailCount = _CollectInventoryDetails.Count
            End If
        Next objTransaction
    End Sub

    ''' <summary>
    ''' Fills the per-page title and decides whether the page header is shown.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' On the first page the counter is still 0 because the footer has not yet raised it, so
        ' the header always shows there. Later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' The per-page title label is switched on from the second page onward.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        ' The subtitle label is shown only when SubTitle has text and is hidden otherwise, so an
        ' empty subtitle line does not print.
        If SubTitle.Length > 0 Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Formats one product row. It totals the resident-sale (Type 5) and package (Type 4) detail
    ''' rows of both lists for the current product, splits each group into exempt and taxable parts,
    ''' fills the four regular and four web tax columns, and adds into the running totals read by
    ''' ReportFooter_Format.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format


        Dim nExemptAmount As Long, nTax As Long
        Dim nWebExemptAmount As Long
        Dim nSegregatedTaxPretax As Long, nSegregatedTax2Pretax As Long, nSegregatedTax3Pretax As Long, nSegregatedTax4Pretax As Long
        Dim nSegregatedTax As Long, nSegregatedTax2 As Long, nSegregatedTax3 As Long, nSegregatedTax4 As Long


        ' _Product is Nothing once FetchData has reported EOF, and then nothing is printed or
        ' accumulated.
        If _Product Is Nothing Then Exit Sub

        lblCode.Text = CStr(_Product.OrderCode)
        lblProduct.Text = _Product.ShortDescription

        Dim nResidentQuantity As Long
        Dim nResidentAmount As Long
        Dim nResidentTotalAmount As Long
        Dim nTaxInvolvedResidentAmount As Long
        Dim nResidentTaxExempt As Long
        Dim nResidentTax1 As Long
        Dim nResidentTax2 As Long
        Dim nResidentTax3 As Long
        Dim nResidentTax4 As Long


        Dim nWebResidentQuantity As Long
        Dim nWebResidentAmount As Long
        Dim nWebResidentTotalAmount As Long
        Dim nWebTaxInvolvedResidentAmount As Long
        Dim nWebResidentTaxExempt As Long
        Dim nWebResidentTax1 As Long
        Dim nWebResidentTax2 As Long
        Dim nWebResidentTax3 As Long
        Dim nWebResidentTax4 As Long

        ' The filter string selects this product's rows with Type = 5. Amount, total amount,
        ' quantity, the four taxes, the taxable amount and the exempt amount come back through the
        ' variables passed in, which later code reads.
        _NonCollectInventoryDetails.GetResidentTotals(String.Format("ProductID = {0} AND Type = 5", _Product.ProductID), _
                                   nResidentAmount, 0, nResidentTotalAmount, nResidentQuantity, True, _
                                   nResidentTax1, nResidentTax2, nResidentTax3, nResidentTax4, 0, 0, False, True, _
                                   nTaxInvolvedResidentAmount, nResidentTaxExempt)

        _CollectInventoryDetails.GetResidentTotals(String.Format("ProductID = {0} AND Type = 5", _Product.ProductID), _
                              nWebResidentAmount, 0, nWebResidentTotalAmount, nWebResidentQuantity, True, _
                              nWebResidentTax1, nWebResidentTax2, nWebResidentTax3, nWebResidentTax4, 0, 0, False, True, _
                              nWebTaxInvolvedResidentAmount, nWebResidentTaxExempt)



        Dim iPackageDetailQty1 As Long
        Dim iPackageDetailExemptAmt1 As Long
        Dim iPackageDetailQty2 As Long
        Dim iPackageDetailExemptAmt2 As Long

        ' Type = 4 rows are totalled as wholesale figures, and only their amount and quantity are
        ' used. The variables ending in 2 come from the non-collect list and those ending in 1
        ' from the collect list. Their amounts go to the exempt and total sales figures but into
        ' no tax column.
        _NonCollectInventoryDetails.GetWholesaleTotals(String.Format("ProductID = {0} AND Type = 4", _Product.ProductID), _
                                  iPackageDetailExemptAmt2, 0, 0, iPackageDetailQty2, True, 0, 0, False)

        _CollectInventoryDetails.GetWholesaleTotals(String.Format("ProductID = {0} AND Type = 4", _Product.ProductID), _
                              iPackageDetailExemptAmt1, 0, 0, iPackageDetailQty1, True, 0, 0, False)

        ' A product with no quantity and no amount in any of the four groups is hidden and adds
        ' nothing to the totals.
        If nResidentQuantity = 0 And nWebResidentQuantity = 0 And iPackageDetailQty2 = 0 And iPackageDetailQty1 = 0 _
            And nResidentAmount = 0 And nWebResidentAmount = 0 And iPackageDetailExemptAmt1 = 0 And iPackageDetailExemptAmt2 = 0 Then
            Detail.Visible = False
            Exit Sub
        End If
        Detail.Visible = True

        Dim objProductPrice As ProductPrice
        ' Every printed product needs a customer price entry. Without one, a message box is shown
        ' and the thrown exception aborts the report.
        objProductPrice = _CustPrices.Find(ProductPriceList.FindEnum.ByProductID, _Product.ProductID)
        If objProductPrice Is Nothing Then
            MsgBox("The customer site needs a Price list assigned.", MsgBoxStyle.Critical)
            Throw New Exception("The customer site does not have a Price list assigned.")
        End If

        Dim nBasePrice As Integer


        ' The non-collect block runs when there is either resident or package activity. A package
        ' quantity alone enters it with resident amounts of zero.
        If nResidentQuantity <> 0 Or iPackageDetailQty2 <> 0 Or nResidentAmount <> 0 Then
            nExemptAmount = (nResidentQuantity * objProductPrice.ExemptAmount)
            ' When the price list itself is not taxable, the exempt and taxable parts are
            ' recomputed here instead of using the values returned by GetResidentTotals.
            If Not _PriceList.IsTaxable Then
                ' If the product is taxable under none of the four taxes, the whole resident
                ' amount is exempt; otherwise the exempt part is quantity times TaxExemptAmount.
                ' For example, amount 1000, quantity 10 and TaxExemptAmount 20 give exempt 200 and
                ' taxable 800.
                If objProductPrice.IsTaxable = False And objProductPrice.IsTaxable2 = False And objProductPrice.IsTaxable3 = False And objProductPrice.IsTaxable4 = False Then nResidentTaxExempt = nResidentAmount Else nResidentTaxExempt = (nResidentQuantity * objProductPrice.TaxExemptAmount)
                nTaxInvolvedResidentAmount = (nResidentAmount - nResidentTaxExempt)


                ' GetBasePrice receives the taxable amount plus the four resident taxes. Its
                ' result is what each flagged tax column prints for this row.
                nBasePrice = _CustomerDetail.GetBasePrice(objProductPrice, nTaxInvolvedResidentAmount, nResidentTax1, nResidentTax2, nResidentTax3, nResidentTax4, 0, 0, 0, 0, 0)

                ' The taxable amount is also recorded per flagged tax in
                ' _NonCollectSalesSegregatedTaxes, which getSalesExcludeTaxes reads in the footer
                ' when rounding applies.
                AddSalesToSegragatedTaxes(nTaxInvolvedResidentAmount, _
                                          objProductPrice.IsTaxable, objProductPrice.IsTaxable2, objProductPrice.IsTaxable3, objProductPrice.IsTaxable4, _
                                          _NonCollectSalesSegregatedTaxes)
                ' Each of the four flags is checked on its own. A product taxable under taxes 1
                ' and 3 prints the same base price in both columns and adds its taxable amount to
                ' both tax-inclusive totals.
                If objProductPrice.IsTaxable Then
                    nSegregatedTax = nBasePrice
                    _TotalTax1SalesIncTax += nTaxInvolvedResidentAmount
                End If
                If objProductPrice.IsTaxable2 Then
                    nSegregatedTax2 = nBasePrice
                    _TotalTax2SalesIncTax += nTaxInvolvedResidentAmount
                End If
                If objProductPrice.IsTaxable3 Then
                    nSegregatedTax3 = nBasePrice
                    _TotalTax3SalesIncTax += nTaxInvolvedResidentAmount
                End If
                If objProductPrice.IsTaxable4 Then
                    nSegregatedTax4 = nBasePrice
                    _TotalTax4SalesIncTax += nTaxInvolvedResidentAmount
                End If
            Else
                ' With a taxable price list, a column shows the taxable amount from
                ' GetResidentTotals only for taxes whose returned tax is nonzero; nBasePrice is
                ' not read again in this branch.
                nBasePrice = nResidentAmount

                If nResidentTax1 <> 0 Then nSegregatedTax = nTaxInvolvedResidentAmount
                If nResidentTax2 <> 0 Then nSegregatedTax2 = nTaxInvolvedResidentAmount
                If nResidentTax3 <> 0 Then nSegregatedTax3 = nTaxInvolvedResidentAmount
                If nResidentTax4 <> 0 Then nSegregatedTax4 = nTaxInvolvedResidentAmount
            End If
        End If
        ' Same calculation for the collect list, using the WebTaxable flags and GetBasePriceWeb.
        ' Its results go into the Pretax variables, which feed the web columns rather than the
        ' regular ones.
        If nWebResidentQuantity <> 0 Or iPackageDetailQty1 <> 0 Or nWebResidentAmount <> 0 Then
            nWebExemptAmount = (nWebResidentQuantity * objProductPrice.ExemptAmount)
            If Not _PriceList.IsTaxable Then
                If objProductPrice.WebTaxable = False And objProductPrice.WebTaxable2 = False And objProductPrice.WebTaxable3 = False And objProductPrice.WebTaxable4 = False Then nWebResidentTaxExempt = nWebResidentAmount Else nWebResidentTaxExempt = (nWebResidentQuantity * objProductPrice.TaxExemptAmount)
                nWebTaxInvolvedResidentAmount = (nWebResidentAmount - nWebResidentTaxExempt)

                nBasePrice = _CustomerDetail.GetBasePriceWeb(objProductPrice, nWebTaxInvolvedResidentAmount, nWebResidentTax1, nWebResidentTax2, nWebResidentTax3, nWebResidentTax4, 0, 0, 0, 0, 0)

                AddSalesToSegragatedTaxes(nWebTaxInvolvedResidentAmount, _
                                          objProductPrice.WebTaxable, objProductPrice.WebTaxable2, objProductPrice.WebTaxable3, objProductPrice.WebTaxable4, _
                                          _CollectSalesSegregatedTaxes)
                If objProductPrice.WebTaxable Then
                    nSegregatedTaxPretax = nBasePrice
                    _TotalWebTax1SalesIncTax += nWebTaxInvolvedResidentAmount
                End If
                If objProductPrice.WebTaxable2 Then
                    nSegregatedTax2Pretax = nBasePrice
                    _TotalWebTax2SalesIncTax += nWebTaxInvolvedResidentAmount
                End If
                If objProductPrice.WebTaxable3 Then
                    nSegregatedTax3Pretax = nBasePrice
                    _TotalWebTax3SalesIncTax += nWebTaxInvolvedResidentAmount
                End If
                If objProductPrice.WebTaxable4 Then
                    nSegregatedTax4Pretax = nBasePrice
                    _TotalWebTax4SalesIncTax += nWebTaxInvolvedResidentAmount
                End If
            Else
                nBasePrice = nWebResidentAmount

                If nWebResidentTax1 <> 0 Then nSegregatedTaxPretax = nWebTaxInvolvedResidentAmount
                If nWebResidentTax2 <> 0 Then nSegregatedTax2Pretax = nWebTaxInvolvedResidentAmount
                If nWebResidentTax3 <> 0 Then nSegregatedTax3Pretax = nWebTaxInvolvedResidentAmount
                If nWebResidentTax4 <> 0 Then nSegregatedTax4Pretax = nWebTaxInvolvedResidentAmount
            End If
        End If

        ' The shown quantity is the sum of resident and package quantities from both lists.
        lblQty.Text = CStr(nResidentQuantity + nWebResidentQuantity + iPackageDetailQty2 + iPackageDetailQty1)

        lblTax1Sales.Text = MoneyFormatShort(nSegregatedTax)
        lblTax2Sales.Text = MoneyFormatShort(nSegregatedTax2)
        lblTax3Sales.Text = MoneyFormatShort(nSegregatedTax3)
        lblTax4Sales.Text = MoneyFormatShort(nSegregatedTax4)
        lblWebTax1Sales.Text = MoneyFormatShort(nSegregatedTaxPretax)
        lblWebTax2Sales.Text = MoneyFormatShort(nSegregatedTax2Pretax)
        lblWebTax3Sales.Text = MoneyFormatShort(nSegregatedTax3Pretax)
        lblWebTax4Sales.Text = MoneyFormatShort(nSegregatedTax4Pretax)

        ' Both package amounts count as wholly exempt here and are also added to total sales
        ' alongside the resident totals. Taxable sales sums the taxable parts of both lists.
        _TotalTaxExempt += nWebResidentTaxExempt + nResidentTaxExempt + iPackageDetailExemptAmt2 + iPackageDetailExemptAmt1
        _TotalSales += nWebResidentTotalAmount + nResidentTotalAmount + iPackageDetailExemptAmt2 + iPackageDetailExemptAmt1
        _TotalTaxableSales += nWebTaxInvolvedResidentAmount + nTaxInvolvedResidentAmount

        _TotalTax1Sales += nSegregatedTax
        _TotalTax2Sales += nSegregatedTax2
        _TotalTax3Sales += nSegregatedTax3
        _TotalTax4Sales += nSegregatedTax4

        _TotalWebTax1Sales += nSegregatedTaxPretax
        _TotalWebTax2Sales += nSegregatedTax2Pretax
        _TotalWebTax3Sales += nSegregatedTax3Pretax
        _TotalWebTax4Sales += nSegregatedTax4Pretax


        _TotalWebTaxSales += nTax


        ' The commission-exempt total charges ExemptAmount per unit: for resident units through
        ' nExemptAmount and nWebExemptAmount, and for package units directly. For example,
        ' ExemptAmount 5 with 10 resident units and 2 package units adds 60.
        _TotalCommissionExempt += (nWebExemptAmount + nExemptAmount + (objProductPrice.ExemptAmount * (iPackageDetailQty2 + iPackageDetailQty1)))

        ' These are the tax values left in the variables after the calls above. The footer prints
        ' their sums when rounding does not apply.
        _TotalTaxCollectedSeparately += nResidentTax1
        _TotalTax2CollectedSeparately += nResidentTax2
        _TotalTax3CollectedSeparately += nResidentTax3
        _TotalTax4CollectedSeparately += nResidentTax4

        _TotalWebTax1CollectedSeparately += nWebResidentTax1
        _TotalWebTax2CollectedSeparately += nWebResidentTax2
        _TotalWebTax3CollectedSeparately += nWebResidentTax3
        _TotalWebTax4CollectedSeparately += nWebResidentTax4

    End Sub


    ''' <summary>
    ''' Supplies records from _ProductEnumerator. Each successful MoveNext makes the next product
    ''' current for Detail_Format, and EOF = True with _Product cleared ends the detail section.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Prints the column totals, then either recomputes taxes from segregated taxable bases with
    ''' rounding or prints the separately collected taxes. It then labels the rates and clears the
    ''' running totals it lists.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        Dim objCustomerDetail As CustomerDetail = _Customer.GetCustomerDetail

        ' bRounding is True exactly when the markup method is MarkupPercentageAndTax,
        ' MarkonPercentageAndTax, CopySitePriceToAllAndTax or
        ' SiteMarkonPercentageAndTaxAndResMarkupAndTax. The negated And chain covers the first
        ' three, and the Or adds the fourth.
        Dim bRounding As Boolean = Not (_PriceList.MarkupMethod <> PriceList.MarkupMethodEnum.MarkupPercentageAndTax _
                                    And _PriceList.MarkupMethod <> PriceList.MarkupMethodEnum.MarkonPercentageAndTax _
                                    And _PriceList.MarkupMethod <> PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax) _
                                    Or _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax


        lblTTLTax1.Text = MoneyFormatShort(_TotalTax1Sales)
        lblTTLTax2.Text = MoneyFormatShort(_TotalTax2Sales)
        lblTTLTax3.Text = MoneyFormatShort(_TotalTax3Sales)
        lblTTLTax4.Text = MoneyFormatShort(_TotalTax4Sales)
        lblTTLWebTax1.Text = MoneyFormatShort(_TotalWebTax1Sales)
        lblTTLWebTax2.Text = MoneyFormatShort(_TotalWebTax2Sales)
        lblTTLWebTax3.Text = MoneyFormatShort(_TotalWebTax3Sales)
        lblTTLWebTax4.Text = MoneyFormatShort(_TotalWebTax4Sales)

        Dim nSalesTaxable1 As Long
        Dim nSalesTaxable2 As Long
        Dim nSalesTaxable3 As Long
        Dim nSalesTaxable4 As Long

        Dim nWebSalesTaxable1 As Long
        Dim nWebSalesTaxable2 As Long
        Dim nWebSalesTaxable3 As Long
        Dim nWebSalesTaxable4 As Long

        'Set sales taxables

        If bRounding Then
            ' Taxable bases per tax number come from the segregated-tax collections filled in
            ' Detail_Format. The last argument is False for the non-collect set and True for the
            ' collect set that feeds the web columns.
            nSalesTaxable1 = getSalesExcludeTaxes(1, _CustomerDetail, _NonCollectSalesSegregatedTaxes, False)
            nSalesTaxable2 = getSalesExcludeTaxes(2, _CustomerDetail, _NonCollectSalesSegregatedTaxes, False)
            nSalesTaxable3 = getSalesExcludeTaxes(3, _CustomerDetail, _NonCollectSalesSegregatedTaxes, False)
            nSalesTaxable4 = getSalesExcludeTaxes(4, _CustomerDetail, _NonCollectSalesSegregatedTaxes, False)

            nWebSalesTaxable1 = getSalesExcludeTaxes(1, _CustomerDetail, _CollectSalesSegregatedTaxes, True)
            nWebSalesTaxable2 = getSalesExcludeTaxes(2, _CustomerDetail, _CollectSalesSegregatedTaxes, True)
            nWebSalesTaxable3 = getSalesExcludeTaxes(3, _CustomerDetail, _CollectSalesSegregatedTaxes, True)
            nWebSalesTaxable4 = getSalesExcludeTaxes(4, _CustomerDetail, _CollectSalesSegregatedTaxes, True)

            lblTotalTaxableAdj1.Text = MoneyFormatShort(nSalesTaxable1)
            lblTotalTaxableAdj2.Text = MoneyFormatShort(nSalesTaxable2)
            lblTotalTaxableAdj3.Text = MoneyFormatShort(nSalesTaxable3)
            lblTotalTaxableAdj4.Text = MoneyFormatShort(nSalesTaxable4)

            lblTotalWebTaxableAdj1.Text = MoneyFormatShort(nWebSalesTaxable1)
            lblTotalWebTaxableAdj2.Text = MoneyFormatShort(nWebSalesTaxable2)
            lblTotalWebTaxableAdj3.Text = MoneyFormatShort(nWebSalesTaxable3)
            lblTotalWebTaxableAdj4.Text = MoneyFormatShort(nWebSalesTaxable4)


            ' The adjusted-base labels are made visible only in rounding mode.
            lblTotalTaxableAdj1.Visible = True
            lblTotalTaxableAdj2.Visible = True
            lblTotalTaxableAdj3.Visible = True
            lblTotalTaxableAdj4.Visible = True

            lblTotalWebTaxableAdj1.Visible = True
            lblTotalWebTaxableAdj2.Visible = True
            lblTotalWebTaxableAdj3.Visible = True
            lblTotalWebTaxableAdj4.Visible = True

            'Set Rounding Amounts
        End If
        ' nRoundAdjustment stays 0 outside rounding mode, so the rounding label then prints zero.
        Dim nRoundAdjustment As Integer = 0
        Dim nSalesRoundingAdj1 As Integer
        Dim nSalesRoundingAdj2 As Integer
        Dim nSalesRoundingAdj3 As Integer
        Dim nSalesRoundingAdj4 As Integer

        Dim nSalesTaxTrunc1 As Integer
        Dim nSalesTaxTrunc2 As Integer
        Dim nSalesTaxTrunc3 As Integer
        Dim nSalesTaxTrunc4 As Integer

        Dim nWebSalesTaxTrunc1 As Integer
        Dim nWebSalesTaxTrunc2 As Integer
        Dim nWebSalesTaxTrunc3 As Integer
        Dim nWebSalesTaxTrunc4 As Integer
        If bRounding Then
            Dim nSalesTax1 As Double
            Dim nSalesTax2 As Double
            Dim nSalesTax3 As Double
            Dim nSalesTax4 As Double


            Dim nWebSalesTax1 As Double
            Dim nWebSalesTax2 As Double
            Dim nWebSalesTax3 As Double
            Dim nWebSalesTax4 As Double

            Dim nWebSalesRoundingAdj1 As Integer
            Dim nWebSalesRoundingAdj2 As Integer
            Dim nWebSalesRoundingAdj3 As Integer
            Dim nWebSalesRoundingAdj4 As Integer

            ' Tax per column is base times rate as a Double; for example, base 10050 at rate
            ' 0.0725 gives 728.625.
            nSalesTax1 = nSalesTaxable1 * objCustomerDetail.TaxRatePercent
            nSalesTax2 = nSalesTaxable2 * objCustomerDetail.TaxRate2Percent
            nSalesTax3 = nSalesTaxable3 * objCustomerDetail.TaxRate3Percent
            nSalesTax4 = nSalesTaxable4 * objCustomerDetail.TaxRate4Percent

            nWebSalesTax1 = nWebSalesTaxable1 * objCustomerDetail.WebTaxRatePercent
            nWebSalesTax2 = nWebSalesTaxable2 * objCustomerDetail.WebTaxRate2Percent
            nWebSalesTax3 = nWebSalesTaxable3 * objCustomerDetail.WebTaxRate3Percent
            nWebSalesTax4 = nWebSalesTaxable4 * objCustomerDetail.WebTaxRate4Percent

            ' CInt rounds to the nearest whole number with halves going to even, so 728.625
            ' becomes 729 and each remainder lies between -0.5 and 0.5.
            nSalesTaxTrunc1 = CInt(nSalesTax1)
            nSalesTaxTrunc2 = CInt(nSalesTax2)
            nSalesTaxTrunc3 = CInt(nSalesTax3)
            nSalesTaxTrunc4 = CInt(nSalesTax4)

            nWebSalesTaxTrunc1 = CInt(nWebSalesTax1)
            nWebSalesTaxTrunc2 = CInt(nWebSalesTax2)
            nWebSalesTaxTrunc3 = CInt(nWebSalesTax3)
            nWebSalesTaxTrunc4 = CInt(nWebSalesTax4)

            ' The eight remainders (exact minus rounded) are summed and rounded once. For example,
            ' remainders -0.375 and +0.4 sum to 0.025, which rounds to 0.
            nRoundAdjustment = CInt(nSalesTax1 - nSalesTaxTrunc1 + (nSalesTax2 - nSalesTaxTrunc2) + (nSalesTax3 - nSalesTaxTrunc3) + (nSalesTax4 - _
                                       nSalesTaxTrunc4) + (nWebSalesTax1 - nWebSalesTaxTrunc1) + (nWebSalesTax2 - nWebSalesTaxTrunc2) + (nWebSalesTax3 - nWebSalesTaxTrunc3) + (nWebSalesTax4 - nWebSalesTaxTrunc4))

            ' Each sales rounding adjustment is the recomputed base minus the sum of that column's
            ' per-row figures from Detail_Format. For example, a base of 10000 against rows
            ' summing to 9998 gives 2.
            nSalesRoundingAdj1 = nSalesTaxable1 - _TotalTax1Sales
            nSalesRoundingAdj2 = nSalesTaxable2 - _TotalTax2Sales
            nSalesRoundingAdj3 = nSalesTaxable3 - _TotalTax3Sales
            nSalesRoundingAdj4 = nSalesTaxable4 - _TotalTax4Sales

            nWebSalesRoundingAdj1 = nWebSalesTaxable1 - _TotalWebTax1Sales
            nWebSalesRoundingAdj2 = nWebSalesTaxable2 - _TotalWebTax2Sales
            nWebSalesRoundingAdj3 = nWebSalesTaxable3 - _TotalWebTax3Sales
            nWebSalesRoundingAdj4 = nWebSalesTaxable4 - _TotalWebTax4Sales

            lblSalesRoundingAdj1.Text = MoneyFormatShort(nSalesRoundingAdj1)
            lblSalesRoundingAdj2.Text = MoneyFormatShort(nSalesRoundingAdj2)
            lblSalesRoundingAdj3.Text = MoneyFormatShort(nSalesRoundingAdj3)
            lblSalesRoundingAdj4.Text = MoneyFormatShort(nSalesRoundingAdj4)

            lblWebSalesRoundingAdj1.Text = MoneyFormatShort(nWebSalesRoundingAdj1)
            lblWebSalesRoundingAdj2.Text = MoneyFormatShort(nWebSalesRoundingAdj2)
            lblWebSalesRoundingAdj3.Text = MoneyFormatShort(nWebSalesRoundingAdj3)
            lblWebSalesRoundingAdj4.Text = MoneyFormatShort(nWebSalesRoundingAdj4)


            lblSalesRoundingAdj1.Visible = True
            lblSalesRoundingAdj2.Visible = True
            lblSalesRoundingAdj3.Visible = True
            lblSalesRoundingAdj4.Visible = True

            lblWebSalesRoundingAdj1.Visible = True
            lblWebSalesRoundingAdj2.Visible = True
            lblWebSalesRoundingAdj3.Visible = True
            lblWebSalesRoundingAdj4.Visible = True

            ' Label2 is made visible only in rounding mode.
            Label2.Visible = True

        Else

            ' Without rounding, the printed tax amounts are the per-row tax totals accumulated
            ' from the GetResidentTotals results.
            nSalesTaxTrunc1 = _TotalTaxCollectedSeparately
            nSalesTaxTrunc2 = _TotalTax2CollectedSeparately
            nSalesTaxTrunc3 = _TotalTax3CollectedSeparately
            nSalesTaxTrunc4 = _TotalTax4CollectedSeparately

            nWebSalesTaxTrunc1 = _TotalWebTax1CollectedSeparately
            nWebSalesTaxTrunc2 = _TotalWebTax2CollectedSeparately
            nWebSalesTaxTrunc3 = _TotalWebTax3CollectedSeparately
            nWebSalesTaxTrunc4 = _TotalWebTax4CollectedSeparately

        End If

        If _PriceList Is Nothing Then
            MsgBox("The customer site needs a Price list assigned.", MsgBoxStyle.Critical)
            Throw New Exception("The customer site does not have a Price list assigned.")
        End If
        ' The two copy-site methods set only the first label, from the price list's default rate;
        ' a stored 0.0725 prints as "7.25 %  Sales Tax:". Markup methods not listed leave every
        ' label unchanged.
        Select Case _PriceList.MarkupMethod
            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax
                lblSalesTaxLabel.Text = CStr(_PriceList.TaxRatePercentDefault * 100) & " %  Sales Tax:"
            Case PriceList.MarkupMethodEnum.CopySitePriceToResidentAndVendAndTax
                lblSalesTaxLabel.Text = CStr(_PriceList.TaxRatePercentDefault * 100) & " %  Sales Tax:"
            ' For the four rounding methods, each label includes the rate only when the matching
            ' raw rate is nonzero; otherwise it shows a plain caption.
            Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax, PriceList.MarkupMethodEnum.MarkonPercentageAndTax, _
                 PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax, PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax
                'Sales Tax 1
                If objCustomerDetail.TaxRate <> 0 Then
                    lblSalesTaxLabel.Text = CStr(objCustomerDetail.TaxRatePercent * 100) & " %  Sales Tax 1:"
                Else
                    lblSalesTaxLabel.Text = "Sales Tax 1:"
                End If

                If objCustomerDetail.TaxRate2 <> 0 Then
                    lblSalesTax2Label.Text = CStr(objCustomerDetail.TaxRate2Percent * 100) & " %  Sales Tax 2:"
                Else
                    lblSalesTax2Label.Text = "Sales Tax 2:"
                End If
                If objCustomerDetail.TaxRate3 <> 0 Then
                    lblSalesTax3Label.Text = CStr(objCustomerDetail.TaxRate3Percent * 100) & " %  Sales Tax 3:"
                Else
                    lblSalesTax3Label.Text = "Sales Tax 3:"
                End If
                If objCustomerDetail.TaxRate4 <> 0 Then
                    lblSalesTax4Label.Text = CStr(objCustomerDetail.TaxRate4Percent * 100) & " %  Sales Tax 4:"
                Else
                    lblSalesTax4Label.Text = "Sales Tax 4:"
                End If


                If objCustomerDetail.WebTaxRate <> 0 Then
                    lblWebSalesTax1Label.Text = CStr(objCustomerDetail.WebTaxRatePercent * 100) & " % Web Sales Tax 1:"
                Else
                    lblWebSalesTax1Label.Text = "Web Sales Tax 1:"
                End If

                If objCustomerDetail.WebTaxRate2 <> 0 Then
                    lblWebSalesTax2Label.Text = CStr(objCustomerDetail.WebTaxRate2Percent * 100) & " % Web Sales Tax 2:"
                Else
                    lblWebSalesTax2Label.Text = "Web Sales Tax 2:"
                End If
                If objCustomerDetail.WebTaxRate3 <> 0 Then
                    lblWebSalesTax3Label.Text = CStr(objCustomerDetail.WebTaxRate3Percent * 100) & " % Web Sales Tax 3:"
                Else
                    lblWebSalesTax3Label.Text = "Web Sales Tax 3:"
                End If
                If objCustomerDetail.WebTaxRate4 <> 0 Then
                    lblWebSalesTax4Label.Text = CStr(objCustomerDetail.WebTaxRate4Percent * 100) & " % Web Sales Tax 4:"
                Else
                    lblWebSalesTax4Label.Text = "Web Sales Tax 4:"
                End If
        End Select

        ' The tax amounts use MoneyFormat, while the column totals above use MoneyFormatShort.
        lblSalesTax.Text = MoneyFormat(nSalesTaxTrunc1)
        lblSalesTax2.Text = MoneyFormat(nSalesTaxTrunc2)
        lblSalesTax3.Text = MoneyFormat(nSalesTaxTrunc3)
        lblSalesTax4.Text = MoneyFormat(nSalesTaxTrunc4)

        lblWebSalesTax1.Text = MoneyFormat(nWebSalesTaxTrunc1)
        lblWebSalesTax2.Text = MoneyFormat(nWebSalesTaxTrunc2)
        lblWebSalesTax3.Text = MoneyFormat(nWebSalesTaxTrunc3)
        lblWebSalesTax4.Text = MoneyFormat(nWebSalesTaxTrunc4)

        lblRoundingAdjustments.Text = MoneyFormat(nRoundAdjustment)

        Dim nCommSales As Integer
        nCommSales = _TotalSales - _TotalCommissionExempt - nSalesTaxTrunc1 - nSalesTaxTrunc2 - nSalesTaxTrunc3 - nSalesTaxTrunc4 - nWebSalesTaxTrunc1 - nWebSalesTaxTrunc2 - nWebSalesTaxTrunc3 - nWebSalesTaxTrunc4

        ' The totals zeroed here have already been used by the footer, so a later run of the same
        ' report instance starts them from zero.
        _TotalSales = 0
        _TotalTaxExempt = 0
        _TotalTaxableSales = 0
        _TotalTax1Sales = 0
        _TotalTax2Sales = 0
        _TotalTax3Sales = 0
        _TotalTax4Sales = 0
        _TotalCommissionExempt = 0
        _TotalTaxCollectedSeparately = 0

        _TotalWebTaxSales = 0
        _TotalTax2CollectedSeparately = 0
        _TotalTax3CollectedSeparately = 0
        _TotalTax4CollectedSeparately = 0

        _TotalWebTax1CollectedSeparately = 0
        _TotalWebTax2CollectedSeparately = 0
        _TotalWebTax3CollectedSeparately = 0
        _TotalWebTax4CollectedSeparately = 0

    End Sub

End Class
