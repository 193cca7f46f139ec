' Prints a product price list with one detail row per product, showing prices from a chosen price
' list and, optionally, columns for average cost, site price, resident price and profit
' percentage, plus a footer with the average profit. Assigning Products sorts the list by order
' code and captures an enumerator, and FetchData then advances that enumerator into _Product for
' Detail_Format to render. ReportStart resets the page count and gathers inventory accounts for
' every location, and Detail_Format later uses them to get average costs. Prices come only from
' the PriceList setter. The Show properties toggle label visibility, and ShowBulk also moves
' labels around. Counts and profit sums from the visible rows build up across the detail rows and
' are averaged in GroupFooter1.
Imports libLockdown
Imports libLockdown.Globals

Public Class rptINVPriceList

    ''' <summary>
    ''' Filled by the PriceList setter; Detail_Format looks up each product's price here by product
    ''' ID.
    ''' </summary>
    Private _Prices As New ProductPriceList
    Private _PriceList As New PriceList
    ''' <summary>
    ''' Rebuilt at report start from all inventory locations and passed to GetAverageCost for every
    ''' row.
    ''' </summary>
    Private _ProductAccounts As New AccountList
    Private _Products As ProductList
    Private _Product As Product
    ''' <summary>
    ''' Captured in the Products setter and advanced one product per FetchData call.
    ''' </summary>
    Private _ProductEnumerator As ProductList.ProductsEnumerator
    Private _ShowAvgCost As Boolean = False
    Private _ShowSitePrice As Boolean = False
    Private _ShowResPrice As Boolean = False
    Private _ShowProfit As Boolean = False
    Private _ShowBulk As Boolean = False
    Private _ShowAvgProfit As Boolean = False
    Private _InventoryLocations As New FinancialEntityList
    Private _TaxableOnly As Boolean = False
    ''' <summary>
    ''' Number of detail rows actually shown; it is the divisor for the footer's average profit.
    ''' </summary>
    Private _TotalItemsInInventory As Double = 0
    ''' <summary>
    ''' Sum of the profit percentages of shown rows, added only while both ShowAvgProfit and
    ''' ShowProfit are on.
    ''' </summary>
    Private _TotalPercentage As Double = 0
    ''' <summary>
    ''' Flips after each shown row so the shaded and white backgrounds alternate.
    ''' </summary>
    Private _Shade As Boolean = False

    ''' <summary>
    ''' Stays 0 until the first page footer formats, so the page header treats 0 as the first page.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Property TaxableOnly As Boolean
        Get
            Return _TaxableOnly
        End Get
        Set(value As Boolean)
            _TaxableOnly = value
        End Set
    End Property


    ''' <summary>
    ''' Turning bulk mode on switches off the profit, resident and cost columns through their own
    ''' setters. It then puts sales unit and pieces into the freed site and resident slots and moves
    ''' site price into the profit slot. Order matters: the bulk labels must copy the site and
    ''' resident positions before the site labels are moved.
    ''' </summary>
    Property ShowBulk
        Get
            Return _ShowBulk
        End Get
        Set(value)
            _ShowBulk = value
            If _ShowBulk Then
                ' Inside this branch value is True, so each of these evaluates to False and hides
                ' its column.
                ShowProfit = Not value
                ShowResPrice = Not value
                ShowAvgCost = Not value
                lblSalesUnit.Location = lblSitePrice.Location
                lblSalesUnitHDR.Location = lblSiteHeader.Location
                lblUnitPiecesHDR.Location = lblResidentHeader.Location
                lblUnitPieces.Location = lblResidentPrice.Location
                lblSiteHeader.Location = lblProfitHeader.Location
                lblSitePrice.Location = lblProfit.Location
            Else
                lblSalesUnit.Visible = False
                lblSalesUnitHDR.Visible = False
                lblUnitPiecesHDR.Visible = False
                lblUnitPieces.Visible = False
            End If

        End Set
    End Property

    Property ShowAvgCost
        Get
            Return _ShowAvgCost
        End Get
        Set(value)
            _ShowAvgCost = value
            If _ShowAvgCost Then
                lblCostHeader.Visible = True
                lblCost.Visible = True
            Else
                lblCostHeader.Visible = False
                lblCost.Visible = False
            End If
        End Set
    End Property

    Property ShowSitePrice
        Get
            Return _ShowSitePrice
        End Get
        Set(value)
            _ShowSitePrice = value
            If _ShowSitePrice Then
                lblSiteHeader.Visible = True
                lblSitePrice.Visible = True
            Else
                lblSiteHeader.Visible = False
                lblSitePrice.Visible = False
            End If
        End Set
    End Property

    Property ShowResPrice
        Get
            Return _ShowResPrice
        End Get
        Set(value)
            _ShowResPrice = value
            If _ShowResPrice Then
                lblResidentHeader.Visible = True
                lblResidentPrice.Visible = True
            Else
                lblResidentHeader.Visible = False
                lblResidentPrice.Visible = False
            End If
        End Set
    End Property

    Property ShowProfit
        Get
            Return _ShowProfit
        End Get
        Set(value)
            _ShowProfit = value
            If _ShowProfit Then
                lblProfitHeader.Visible = True
                lblProfit.Visible = True
            Else
                lblProfitHeader.Visible = False
                lblProfit.Visible = False
            End If
        End Set
    End Property

    Property PriceList As PriceList
        Get
            Return _PriceList
        End Get
        Set(value As PriceList)
            _PriceList = value
            ' Loads the prices for this list's ID, so assigning the property again reloads the
            ' prices for the new list.
            Call _Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _PriceList.PriceListID)
        End Set
    End Property

    Property Products As ProductList
        Get
            Return _Products
        End Get
        Set(value As ProductList)
            _Products = value
            ' The empty filter keeps all current rows while sorting by order code; the enumerator
            ' is taken while this sort is active, and the filter is then removed.
            _Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
            _ProductEnumerator = _Products.GetLockedEnumerator
            _Products.DeactivateFilter()
        End Set
    End Property

    Property InventoryLocations As FinancialEntityList
        Get
            Return _InventoryLocations
        End Get
        Set(value As FinancialEntityList)
            _InventoryLocations = value
        End Set
    End Property

    Property ShowAvgProfit
        Get
            Return _ShowAvgProfit
        End Get
        Set(value)
            _ShowAvgProfit = value
        End Set
    End Property

    Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Also names the report document after the title.
            Document.Name = value
        End Set
    End Property

    Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' Incremented per page after that page's header has been formatted, so the header sees 0
        ' only on the first page.
        _iPageNumber += 1

        Call ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
        lblPrintTime.Text = Date.Now.ToShortTimeString
    End Sub


    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' Reset so that running the report again starts counting at page 1.
        _iPageNumber = 0

        Call FormatHeader(ReportHeader)
        Call FormatPageFooter(PageFooter)
        Call FormatPageHeader(PageHeader)

        ' Cleared first so accounts from an earlier run are not kept; each location's inventory
        ' accounts are then added to the same list.
        _ProductAccounts.Clear()

        For Each ItemLocation As FinancialEntity In _InventoryLocations
            _ProductAccounts.DBFindInventoryAccounts(False, 0, ItemLocation.EntityID)
        Next

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows the header, and later pages follow the user's option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' On the first page the report header already shows the title, so the per-page title is
        ' hidden and the subtitle moves to the top; later pages show the subtitle lower, below the
        ' title, only if the user option allows it.
        If _iPageNumber = 0 Then
            txtSubTitle.Visible = True
            lblTitlePerPage.Visible = False
            txtSubTitle.Location = New PointF(0.5, 0.063)
        ElseIf GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports And _iPageNumber > 0 Then
            txtSubTitle.Visible = True
            lblTitlePerPage.Visible = True
            txtSubTitle.Location = New PointF(0.5, 0.375)
        Else
            txtSubTitle.Visible = False
            lblTitlePerPage.Visible = True
        End If


    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the text box rather than leaving a blank line.
        If _sSubTitle.Length > 0 Then
            txtSubTitle.Text = _sSubTitle
            txtSubTitle.Visible = True
        Else
            txtSubTitle.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Fills one row for the current product and decides whether to show it. A row is hidden when
    ''' it has no price, an inactive price, a negative site price or an inactive product, or when
    ''' TaxableOnly is on and the price is not taxable.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim bPrint As Boolean = True
        Dim iTotalCost As Integer
        Dim iTester As Integer
        Dim ItemLocation As FinancialEntity

        ' _Product is Nothing once FetchData has run out of products.
        If _Product IsNot Nothing Then
            Dim Price As ProductPrice = _Prices.Find(ProductPriceList.FindEnum.ByProductID, _Product.ProductID)

            lblBlank.Visible = True
            lblBlank.Text = "________"

            If Price Is Nothing Then
                Detail.Visible = False
            Else
                If Price.IsActive And Price.SitePrice >= 0 And _Product.IsActive Then
                    'Do not use "Use taxes in sales reports" option on customer's allowed taxes,
                    'only suggested taxes should be used.
                    Detail.Visible = bPrint And (Not _TaxableOnly Or Price.IsTaxable)


                    lblUnitPieces.Text = _Product.PiecesSold
                    lblSalesUnit.Text = ProductUnits.DisplayUnitType(_Product.SalesUnit)
                    lblCode.Text = _Product.OrderCode
                    lblProduct.Text = _Product.ShortDescription

                    For Each ItemLocation In _InventoryLocations

                        ' The cost shown is the largest average cost across locations, not a sum:
                        ' for example, costs of 120 and 150 give 150. Because iTotalCost starts at
                        ' 0, costs that are all negative print as 0.
                        iTester = _Product.GetAverageCost(_ProductAccounts, ItemLocation, Now, True)

                        If iTester > iTotalCost Then iTotalCost = iTester

                    Next

                    lblCost.Text = MoneyFormatShort(iTotalCost)
                    lblSitePrice.Text = MoneyFormatShort(Price.SitePrice)

                    lblResidentPrice.Text = MoneyFormatShort(Price.ResidentPrice)

                    ' With the resident column shown, profit is the margin of resident over site
                    ' price; for example, resident 200 and site 150 give (200 - 150) / 200 * 100 =
                    ' 25.00. A zero price leaves the cell blank, which avoids a division by zero.
                    If lblResidentPrice.Visible Then
                        If Price.ResidentPrice = 0 Then
                            lblProfit.Text = ""
                        Else
                            lblProfit.Text = ((Price.ResidentPrice - Price.SitePrice) / Price.ResidentPrice * 100).ToString("###.00")
                            ' The formatted text is converted back to a number, so the average is
                            ' built from values rounded to two decimals.
                            If _ShowAvgProfit And _ShowProfit And Detail.Visible Then _TotalPercentage += lblProfit.Text
                        End If
                    Else
                        'Site price vs cost?
                        If Price.SitePrice = 0 Then
                            lblProfit.Text = ""
                        Else
                            ' Otherwise profit is the site price's margin over cost; for example,
                            ' site 200 and cost 150 give 25.00.
                            lblProfit.Text = ((Price.SitePrice - iTotalCost) / Price.SitePrice * 100).ToString("###.00")
                            If _ShowAvgProfit And _ShowProfit And Detail.Visible Then _TotalPercentage += lblProfit.Text
                        End If
                    End If
                Else
                    Detail.Visible = False
                End If
            End If

            ' Only shown rows are counted and shaded, so the stripes alternate over printed rows
            ' only.
            If Detail.Visible = True Then
                _TotalItemsInInventory += 1

                If _Shade Then
                    Detail.BackColor = Color.FromArgb(220, 220, 220)
                Else
                    Detail.BackColor = Color.White
                End If
                _Shade = Not _Shade
            End If
        End If
    End Sub


    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        ' Setting EOF to True ends the detail section; _Product is cleared so that Detail_Format
        ' does nothing for it.
        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If
    End Sub

    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        ' The average is the summed percentages divided by the shown rows; for example, rows of
        ' 20, 30 and 40 give 90 / 3 = 30.00. Without both options, or with no shown rows, the
        ' footer is hidden, which also avoids dividing by zero.
        If _ShowAvgProfit And _ShowProfit And _TotalItemsInInventory > 0 Then
            lblTotalItems.Text = _TotalItemsInInventory.ToString
            lblOverallProfit.Text = (_TotalPercentage / _TotalItemsInInventory).ToString("###.00")
        Else
            GroupFooter1.Visible = False
        End If
    End Sub

End Class
