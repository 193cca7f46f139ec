' Builds a landscape inventory analysis report with one detail row per product, grouped by product
' group. For each product it shows the opening quantity, receipts, adjustments, sales, a
' calculated closing quantity, the on-hand count and the variance, with values priced at the
' product's last cost. FetchData advances _ProductEnumerator, sets the GroupID field and filters
' each movement list to that product. Detail_Format then sums those lists and adds the row's
' values to group totals, which the group header resets and the group footer prints. The footer
' counts pages in _iPageNumber, which the page header reads to decide visibility.
Option Strict Off
Option Explicit On

Imports libLockdown
Imports GrapeCity.ActiveReports.SectionReport
Partial Public Class rptINVInventoryAnalysis

#Region "Page Footer"
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The counter goes up only when a footer formats, so it still reads 0 while the first
        ' page's header is being formatted.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString & vbNewLine & "By " & Globals.GlobalSettings.CurrentUser.DisplayName
    End Sub
#End Region

#Region "Report Header"
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        ' Resetting the counter at report start makes the page header treat the next page
        ' formatted as the first one; ReportStart is also handled further down with the same
        ' reset.
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub
#End Region

#Region "Page Header"
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page's header is always shown. Later pages show it only if the user option for
        ' report headers and footers allows it.
        If _iPageNumber = 0 Then PageHeader.Visible = True Else PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        ' Once past the first page, the per-page title is shown.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub
#End Region

#Region "Report Header"
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label, so the header doesn't leave a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub
#End Region

#Region "Report Fields"
    Private Sub rptINVInventoryAnalysis_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.DataInitialize
        ' Adds the GroupID field, which FetchData fills for each product so the report can group
        ' its rows.
        Me.Fields.Add("GroupID")
    End Sub
#End Region

#Region "ReportStart"
    Private Sub rptINVInventoryAnalysis_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        PageSettings.Margins = New GrapeCity.ActiveReports.Document.Section.Margins(0.5!, 0.5!, 0.5!, 0.5!)
    End Sub
#End Region

#Region "Product Group Header"
    Private Sub ProductGroupHeader_Format(sender As Object, e As EventArgs) Handles ProductGroupHeader.Format
        ' After the last product, _Product is Nothing, so the category label keeps the last
        ' group's name.
        If Not IsNothing(_Product) Then
            _ProductGroup = _ProductGroups.Find(ProductGroupList.FindEnum.ByGroupID, _Product.GroupID)
            lblCategory.Text = _ProductGroup.Name.ToUpper
        End If

        ' The totals are cleared at each group start, so the footer shows sums for that group
        ' only.
        _VarianceTotal = 0
        _EOWValueTotal = 0
    End Sub
#End Region
#Region "Product Group Footer"
    Private Sub ProductGroupFooter_Format(sender As Object, e As EventArgs) Handles ProductGroupFooter.Format
        ' If no group has been found yet, the footer prints zero totals.
        If Not IsNothing(_ProductGroup) Then
            lblCategoryTotal.Text = _ProductGroup.Name.ToUpper
            lblTotalEOWValue.Text = MoneyFormat(_EOWValueTotal)
            lblTotalVarianceValue.Text = MoneyFormat(_VarianceTotal)
        Else
            lblTotalEOWValue.Text = "$0.00"
            lblTotalVarianceValue.Text = "$0.00"
        End If

    End Sub
#End Region
#Region "Detail"
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' This runs only while FetchData has a current product, and it relies on the lists already
        ' being filtered to that product.
        If Not _Product Is Nothing Then
            Dim iEndingQty As Integer = 0
            Dim iBeginQty As Integer = 0
            Dim dLastCost As Decimal = 0
            Dim iReceivedQty As Integer = 0
            Dim iAdjustQty As Integer = 0
            Dim iEOWQty As Integer = 0
            Dim iVariance As Integer = 0
            Dim iSales As Integer = 0
            Dim lEndingValue As Long = 0
            Dim lVarianceValue As Long = 0
            Dim lAdjustValue As Long = 0
            Dim lReceivedValue As Long = 0

            ' A list that is missing or has no rows adds nothing, so each quantity stays 0.
            If Not InventoryProductsReceived Is Nothing AndAlso InventoryProductsReceived.Count > 0 Then
                ' Received quantity combines four lists by their QtyReceived sums: receipts, R
                ' adjustments, vendor returns and adjusted receipts.
                iReceivedQty += InventoryProductsReceived.Sum(InventoryDetailList.SumEnum.QtyReceived)
            End If
            If Not InventoryProductsAdjustedR Is Nothing AndAlso InventoryProductsAdjustedR.Count > 0 Then
                iReceivedQty += InventoryProductsAdjustedR.Sum(InventoryDetailList.SumEnum.QtyReceived)
            End If

            If Not InventoryProductsVendorReturns Is Nothing AndAlso InventoryProductsVendorReturns.Count > 0 Then
                iReceivedQty += InventoryProductsVendorReturns.Sum(InventoryDetailList.SumEnum.QtyReceived)
            End If

            If Not InventoryProductsAdjustedReceived Is Nothing AndAlso InventoryProductsAdjustedReceived.Count > 0 Then
                iReceivedQty += InventoryProductsAdjustedReceived.Sum(InventoryDetailList.SumEnum.QtyReceived)
            End If
            If Not InventoryProductsAdjustedC Is Nothing AndAlso InventoryProductsAdjustedC.Count > 0 Then
                iAdjustQty = InventoryProductsAdjustedC.Sum(InventoryDetailList.SumEnum.QtyReceived)
            End If
            If Not InventoryProductSales Is Nothing AndAlso InventoryProductSales.Count > 0 Then
                iSales = InventoryProductSales.Sum(InventoryDetailList.SumEnum.ReceiptTotalAmount)
            End If
            If Not InventoryProductsVariance Is Nothing AndAlso InventoryProductsVariance.Count > 0 Then
                iVariance = InventoryProductsVariance.Sum(InventoryDetailList.SumEnum.QtyReceived)
            End If

            ' The counted closing quantity and the opening quantity both come from on-hand figures
            ' across InventoryLocations, taken at EndDate and at StartDate.
            iEndingQty = _Product.GetQtyOnHand(Nothing, InventoryLocations, EndDate, False)
            iBeginQty = _Product.GetQtyOnHand(Nothing, InventoryLocations, StartDate, False)
            dLastCost = _InventoryProduct.LastCost
            ' With no recorded last cost, the code falls back to a unit cost from the primary
            ' vendor. For example, a VendorPrice of 12 and a SalePiecesPerUnit of 24 give 0.5. If
            ' there is no vendor product or no positive piece count, the cost stays 0.
            If dLastCost = 0 Then
                Dim VenProd As VendorProduct = _VenProducts.Find(VendorProductList.FindByTwoEnum.ByVendorIDProductID, _InventoryProduct.Vendor1ID, _Product.ProductID, False)
                If Not IsNothing(VenProd) AndAlso VenProd.SalePiecesPerUnit > 0 Then
                    dLastCost = (VenProd.VendorPrice / VenProd.SalePiecesPerUnit)
                Else
                    dLastCost = 0
                End If
            End If
            ' For example, begin 10, received 5, sales 3 and adjust -2 give a calculated quantity
            ' of 10, which is shown beside the counted quantity.
            iEOWQty = iBeginQty + iReceivedQty - iSales + iAdjustQty
            lEndingValue = iEndingQty * dLastCost
            lVarianceValue = iVariance * dLastCost
            lAdjustValue = iAdjustQty * dLastCost
            lReceivedValue = iReceivedQty * dLastCost

            lblItemName.Text = _Product.ShortDescription
            ' A cost under 1, such as 0.5, uses the extended money format so the small amount
            ' keeps its precision.
            If dLastCost < 1 Then
                lblItemCost.Text = MoneyFormatExtended(dLastCost)
            Else
                lblItemCost.Text = MoneyFormat(dLastCost)
            End If

            lblBeginQty.Text = FormatNumber(iBeginQty)
            lblReceivedQty.Text = FormatNumber(iReceivedQty)
            lblReceivedValue.Text = MoneyFormat(lReceivedValue)
            lblAdjustQty.Text = FormatNumber(iAdjustQty)
            lblAdjustValue.Text = MoneyFormat(lAdjustValue)
            lblSales.Text = FormatNumber(iSales)
            lblCalculated.Text = FormatNumber(iEOWQty)
            lblEOWCount.Text = FormatNumber(iEndingQty)
            lblEOWValue.Text = MoneyFormat(lEndingValue)
            lblVariance.Text = FormatNumber(iVariance)
            lblVarianceValue.Text = MoneyFormat(lVarianceValue)

            ' These running sums are what ProductGroupFooter_Format prints.
            ' ProductGroupHeader_Format clears them.
            _EOWValueTotal += lEndingValue
            _VarianceTotal += lVarianceValue

            ' Row shading flips after each product, so rows alternate between light grey and
            ' white.
            If _Shade = True Then
                Detail.BackColor = Color.FromArgb(245, 245, 245)
            Else
                Detail.BackColor = Color.White
            End If
            _Shade = Not _Shade

        End If

    End Sub
#End Region
#Region "FetchData"
    Private Sub rptINVInventoryAnalysis_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        ' Each call moves to the next product. Setting EOF when the enumerator runs out ends the
        ' report.
        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
            ' Setting GroupID here is what places the product in its group section.
            Fields.Item("GroupID").Value = _Product.GroupID

            ' Each movement list is narrowed to the current product's rows, so the Count and Sum
            ' calls in Detail_Format cover this product only.
            InventoryProductsReceived.ActivateFilter("ProductID= " & _Product.ProductID, "", DataViewRowState.CurrentRows)
            InventoryProductsAdjustedC.ActivateFilter("ProductID= " & _Product.ProductID, "", DataViewRowState.CurrentRows)
            InventoryProductsAdjustedR.ActivateFilter("ProductID= " & _Product.ProductID, "", DataViewRowState.CurrentRows)
            InventoryProductSales.ActivateFilter("ProductID= " & _Product.ProductID, "", DataViewRowState.CurrentRows)
            InventoryProductsVariance.ActivateFilter("ProductID= " & _Product.ProductID, "", DataViewRowState.CurrentRows)
            InventoryProductsVendorReturns.ActivateFilter("ProductID= " & _Product.ProductID, "", DataViewRowState.CurrentRows)
            InventoryProductsAdjustedReceived.ActivateFilter("ProductID= " & _Product.ProductID, "", DataViewRowState.CurrentRows)
            ' The product's inventory record supplies LastCost and Vendor1ID for the cost lookup
            ' in Detail_Format.
            _InventoryProduct = InventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, _Product.ProductID)
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If
    End Sub
#End Region
#Region "FormatNumbers"
    Private Function FormatNumber(Number As Integer) As String
        ' Negative numbers are shown in parentheses, so -4 becomes "(4)".
        If Number < 0 Then
            Return "(" & Math.Abs(Number) & ")"
        Else
            ' With Option Strict Off, the Integer is implicitly converted to a String here.
            Return Number
        End If

    End Function
#End Region

End Class
