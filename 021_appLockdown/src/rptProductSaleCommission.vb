' Builds a per-product sales, tax and commission report. ReportStart loads invoice details for the
' sales entity, date range and bank accounts, and picks a price list. FetchData then steps through
' the product enumerator one record at a time. Detail_Format totals each product and adds its
' figures to report-wide running totals, which ReportFooter_Format prints, uses to derive the
' commission, and then zeroes. The page footer raises the page counter and the page header reads
' it, so the first page's header sees zero.
Imports libLockdown

Partial Public Class rptProductSaleCommission


    ''' <summary>
    ''' Runs after the page header of the same page, so the counter the header saw is one lower than
    ''' the number printed here.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        With Me
            _iPageNumber += 1 'add a page

            ReportFooterSettings(lblSiteName) 'assign the footer text

            lblPage.Text = "Page " & _iPageNumber & " of " 'number the page

            lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString & vbCrLf & "By " & GlobalSettings.CurrentUser.UserName
        End With
    End Sub

    ''' <summary>
    ''' Clears the page count and formats the sections before any record is fetched. Prices come
    ''' from the customer site of the first invoice detail; when no details are found, _Prices is
    ''' left as it was.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0 'clear page counter

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        _InvoiceDetails.Clear()
        _InvoiceDetails.DBFind(False, InvoiceDetailList.DBFindEnum.BySalesEntity, SaleEntity.EntityID, 0, StartDate, EndDate, BankAccounts)
        If _InvoiceDetails.Count > 0 Then
            Dim iCustSite As Integer = _InvoiceDetails.Item(0).CustomerSiteID
            _Prices = GlobalSettings.GetCustomerPrices(iCustSite)
        End If
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        'show the page header and title only if it has been populated and is not the first page of the report
        If _iPageNumber = 0 Then
            ' The first page's header is shown whatever the user option says, because the counter
            ' is still zero there.
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' From the second page on, the per-page title is forced visible; on the first page it
        ' keeps its existing visibility.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        If Not String.IsNullOrEmpty(SubTitle) Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        'calculate values
        Dim iTotalSales As Integer = 0
        Dim iTotalQty As Integer = 0
        Dim iExemptSales As Integer = 0
        Dim iExemptQty As Integer = 0
        Dim iProductSales As Integer = 0
        Dim iPrice As Integer = 0
        Dim iTaxableSales As Integer = 0
        Dim iExemptAmount As Integer = 0
        Dim iCommissionExemptAmount As Integer = 0
        Dim ResTax As Integer = 0
        Dim WebTax As Integer = 0
        Dim Prc As ProductPrice

        ' Hides the row when there is no current product or no invoice data, which covers the call
        ' after FetchData has reached the end.
        If _Product IsNot Nothing And _InvoiceDetails.Count > 0 Then  'if there is data to work with
            Prc = _Prices.Find(ProductPriceList.FindEnum.ByProductID, _Product.ProductID)

            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription


            ' Filters the details on this product's ID; the locals passed in are then used as this
            ' product's sales and quantity.
            _InvoiceDetails.GetTotals("ProductID = " & _Product.ProductID, 0, iTotalSales, iPrice, iExemptAmount, iTotalQty, True, False)
            ResTax = _InvoiceDetails.ResidentTaxTotal
            WebTax = _InvoiceDetails.WebTaxTotal
            ' A product with no quantity sold gets no row and adds nothing to the running totals.
            If iTotalQty = 0 Then
                Detail.Visible = False
            Else
                Detail.Visible = True
                iExemptQty += iTotalQty
                iProductSales = iTotalSales
                ' A product taxable for neither residents nor web counts its whole subtotal as
                ' exempt; otherwise only TaxExemptAmount per unit is exempt. For example, resident
                ' subtotal 500 untaxed plus web quantity 3 at 20 exempt gives 560 exempt; with
                ' 1000 sales, 440 is taxable.
                If Not Prc.IsTaxable AndAlso Not Prc.IsTaxable2 AndAlso Not Prc.IsTaxable3 AndAlso Not Prc.IsTaxable4 Then
                    iExemptSales += _InvoiceDetails.ResidentSubTotal
                Else
                    iExemptSales += _InvoiceDetails.ResidentQty * Prc.TaxExemptAmount
                End If
                If Not Prc.WebTaxable AndAlso Not Prc.WebTaxable2 AndAlso Not Prc.WebTaxable3 AndAlso Not Prc.WebTaxable4 Then
                    iExemptSales += _InvoiceDetails.WebSubTotal
                Else
                    iExemptSales += _InvoiceDetails.WebQty * Prc.TaxExemptAmount
                End If

                ' The per-unit commission exemption, e.g. 4 units at 25 gives 100, is later
                ' subtracted from gross sales in the footer.
                iCommissionExemptAmount = iTotalQty * Prc.ExemptAmount
                iTaxableSales = iProductSales - iExemptSales


                lblQty.Text = iTotalQty
                lblSales.Text = MoneyFormatShort(iProductSales)
                lblTaxableSales.Text = MoneyFormatShort(iTaxableSales)
                lblExemptSales.Text = MoneyFormatShort(iExemptSales)

                lblResTaxAmount.Text = MoneyFormatShort(ResTax)
                lblWebTaxAmount.Text = MoneyFormatShort(WebTax)

                lblTaxAmount.Text = MoneyFormatShort(ResTax + WebTax)

                _TotalTaxExempt += iExemptSales
                _TotalSales += iProductSales
                _TotalTaxableSales += iTaxableSales
                _TotalCommissionExempt += iCommissionExemptAmount
                _TotalTaxCollectedSeparately += ResTax + WebTax
                _TotalResidentTaxes += ResTax
                _TotalWebTaxes += WebTax
            End If
        Else
            Detail.Visible = False
        End If


        ' Shading flips only on visible rows, so hidden products do not break the alternating
        ' stripes.
        If Detail.Visible = True Then
            If _Shade = True Then
                Detail.BackColor = System.Drawing.Color.Gainsboro
            Else
                Detail.BackColor = System.Drawing.Color.White
            End If
            _Shade = Not _Shade
        End If


    End Sub


    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Returning EOF True ends the detail loop; _Product is set to Nothing so a final Detail
        ' pass hides itself.
        If _ProductEnumerator.MoveNext() Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Prints the accumulated totals and then zeroes every running total, so running the report
    ''' again starts from nothing.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblTTLSales.Text = MoneyFormatShort(_TotalSales)
        lblTTLTaxableSales.Text = MoneyFormatShort(_TotalTaxableSales)
        lblTTLExemptSales.Text = MoneyFormatShort(_TotalTaxExempt)
        lblTTLTax.Text = MoneyFormatShort(_TotalTaxCollectedSeparately)
        lblTTLResTax.Text = MoneyFormatShort(_TotalResidentTaxes)
        lblTTLWebTax.Text = MoneyFormatShort(_TotalWebTaxes)

        lblGrossSales1.Text = MoneyFormat(_TotalSales)
        ' Exempt sales are shown negated because they are deducted from gross sales.
        lblTaxExempt.Text = MoneyFormat(-1 * _TotalTaxExempt)
        lblTotalTaxable.Text = MoneyFormat(_TotalTaxableSales)
        lblSalesTaxLabel.Text = "Collected Sales Tax:"
        lblSalesTax.Text = MoneyFormat(_TotalTaxCollectedSeparately)

        lblResSalesTax.Text = MoneyFormat(_TotalResidentTaxes)
        lblWebSalesTax.Text = MoneyFormat(_TotalWebTaxes)

        ' For example, sales 10000 less 2000 commission-exempt leaves 8000; at a rate of 0.05 the
        ' commission is 400.
        Dim TTLCommissionableSales As Integer = _TotalSales - _TotalCommissionExempt

        lblCommissionExempt.Text = MoneyFormat(_TotalCommissionExempt)
        lblCommissionableSales.Text = MoneyFormat(TTLCommissionableSales)
        lblTTLCommissionSales.Text = MoneyFormat(CLng(TTLCommissionableSales * GlobalSettings.OnsiteCustomerDetail.CommissionRatePercent))
        ' The rate is held as a fraction, so 0.05 is shown as "Commission at 5%:".
        lblTTLCommissionSalesHDR.Text = "Commission at " & GlobalSettings.OnsiteCustomerDetail.CommissionRatePercent * 100 & "%:"

        'now reset totals
        _TotalSales = 0
        _TotalTaxExempt = 0
        _TotalTaxableSales = 0
        _TotalCommissionExempt = 0
        _TotalTaxCollectedSeparately = 0
        _TotalResidentTaxes = 0
        _TotalWebTaxes = 0
    End Sub

End Class
