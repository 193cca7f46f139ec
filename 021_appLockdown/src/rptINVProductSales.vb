' Produces a per-product sales report for a date range, optionally limited to chosen customers.
' For each product it sums balance changes on its inventory accounts to get a quantity, and on its
' customer-site sales accounts to get a sales amount. Products must be set before the run, because
' its setter loads the sales accounts and ReportStart reuses the product list. ReportStart loads
' the inventory accounts for InventoryLocations and the account changes between StartDate and
' EndDate, then CustomerFilter copies the matching rows into the filtered lists. FetchData moves
' to the next product and narrows those lists to it, Detail_Format totals and prints the row, and
' ReportFooter prints the grand total and resets it.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Public Class rptINVProductSales
    ''' <summary>
    ''' Running sum of the sales amounts of every printed row; ReportFooter_Format shows it and then
    ''' zeroes it.
    ''' </summary>
    Private _TotalCost As Long
    Private _TotalQty As Long
    Private _Products As ProductList
    Private _Product As Product
    ''' <summary>
    ''' Recreated at ReportStart so each run walks the product list from its beginning.
    ''' </summary>
    Private _ProductEnumerator As ProductList.ProductsEnumerator

    ''' <summary>
    ''' Source lists are loaded from the database. The two Filtered lists receive copies of their
    ''' rows limited to the selected customers, and FetchData then narrows those copies to one
    ''' product.
    ''' </summary>
    Private _ProductAccounts As New AccountList
    Private _FilteredProductAccounts As New AccountList
    Private _CustProdSalesAccts As New AccountList
    Private _FilteredCustProdSalesAccts As New AccountList
    Private _EndDate As Date
    Private _StartDate As Date
    Private _Customers As FinancialEntityList
    Private _ProductSalesOnlyQty As Boolean = False
    Private _InventoryLocations As New FinancialEntityList
    ''' <summary>
    ''' Balance changes for the report period, built in ReportStart and read per account by
    ''' Detail_Format.
    ''' </summary>
    Private _AccountChanges As clDatabase.AccountChanges
    ''' <summary>
    ''' Counts formatted page footers, so it is 0 while the first page header formats and n-1 while
    ''' page n's header formats.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property ProductSalesOnlyQty() As Boolean
        Set(ByVal value As Boolean)
            _ProductSalesOnlyQty = value
        End Set

        Get
            Return _ProductSalesOnlyQty
        End Get
    End Property

    Public Property Customer() As FinancialEntityList
        Set(ByVal value As FinancialEntityList)
            _Customers = value
            ' Filters at once so the filtered lists follow the new selection; ReportStart runs the
            ' filter again after it reloads the inventory accounts.
            Call CustomerFilter()
        End Set

        Get
            Return _Customers
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the filtered lists from the source lists, keeping rows whose EntityID matches any
    ''' selected customer. When Customer is Nothing, the filtered lists are left as they were.
    ''' </summary>
    Private Sub CustomerFilter()
        ' Clears the filters first so CopyInto reads all rows, not the single-product view left by
        ' FetchData.
        _CustProdSalesAccts.DeactivateFilter()
        _ProductAccounts.DeactivateFilter()

        Dim sWhere As String
        If _Customers IsNot Nothing Then
            For Each ent As FinancialEntity In _Customers
                ' For customers 3 and 7 this builds "EntityID = 3 OR EntityID = 7 OR ". The trim
                ' below then drops the trailing " OR " to leave "EntityID = 3 OR EntityID = 7".
                sWhere = sWhere & "EntityID = " & ent.EntityID & " OR "
            Next
        End If

        If sWhere IsNot Nothing Then
            sWhere = sWhere.Remove(sWhere.Length - 4, 4)
        End If

        If _Customers IsNot Nothing Then
            _FilteredCustProdSalesAccts.Clear()
            _FilteredProductAccounts.Clear()
            _CustProdSalesAccts.CopyInto(_FilteredCustProdSalesAccts.BaseDataset, sWhere, DataViewRowState.CurrentRows)
            _ProductAccounts.CopyInto(_FilteredProductAccounts.BaseDataset, sWhere, DataViewRowState.CurrentRows)
        End If

    End Sub

    Public Property Products() As ProductList
        Set(ByVal value As ProductList)
            _Products = value
            _ProductEnumerator = _Products.GetLockedEnumerator
            ' Sales accounts are loaded here rather than in ReportStart, so setting Products is a
            ' precondition for the sales figures.
            _CustProdSalesAccts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.INCOME_CUSTOMERSITE_SALES)
        End Set

        Get
            Return _Products
        End Get
    End Property

    Public Property InventoryLocations() As FinancialEntityList
        Set(ByVal value As FinancialEntityList)
            _InventoryLocations = value
        End Set

        Get
            Return _InventoryLocations
        End Get
    End Property

    Public Property StartDate() As Date
        Set(ByVal value As Date)
            _StartDate = value
        End Set

        Get
            Return _StartDate
        End Get
    End Property

    Public Property EndDate() As Date
        Set(ByVal value As Date)
            _EndDate = value
        End Set

        Get
            Return _EndDate
        End Get
    End Property

    Public Property Title() As String
        Set(ByVal value As String)
            _sTitle = value
            ' Also names the generated document.
            Document.Name = value
        End Set

        Get
            Return _sTitle
        End Get
    End Property

    Public Property SubTitle() As String
        Set(ByVal value As String)
            _sSubTitle = value
        End Set

        Get
            Return _sSubTitle
        End Get
    End Property

    Public Sub New()

        ' This call is required for the Active Reports Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The page number counts the footers formatted so far.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        Call modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        ' Takes a fresh enumerator so a second run of the same instance starts at the first
        ' product again.
        _ProductEnumerator = _Products.GetLockedEnumerator

        Call modReports.FormatHeader(ReportHeader)
        Call modReports.FormatPageFooter(PageFooter)
        Call modReports.FormatPageHeader(PageHeader)
        ' Cleared first; the loop then requests the inventory accounts of each location in turn.
        _ProductAccounts.Clear()
        For Each eLoc As FinancialEntity In _InventoryLocations
            _ProductAccounts.DBFindInventoryAccounts(False, 0, eLoc.EntityID)
        Next

        _AccountChanges = New clDatabase.AccountChanges
        _AccountChanges.SinceDate = _StartDate
        _AccountChanges.EndDate = _EndDate
        ' The period must be set before LoadChangesByAccountID, which loads the changes for it.
        _AccountChanges.UseEndDate = True

        _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, 0, 0)

        ' Runs after the reload so the filtered product accounts come from the accounts just
        ' loaded for these locations.
        Call CustomerFilter()
    End Sub

    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The per-page title appears from the second page on, since the report header carries the
        ' title on the first.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

        ' The first page header always shows; later ones follow the user's option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' In quantity-only mode two header labels are hidden, and Label10 moves to x 5.625, the
        ' same left position Detail_Format gives lblQty.
        If ProductSalesOnlyQty Then
            Label11.Visible = False
            Label12.Visible = False
            Label10.Location = New System.Drawing.PointF(5.625, 0.313)
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' _Product is Nothing after FetchData signals the end, so nothing is printed then.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        If _Product IsNot Nothing Then
            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription
            Dim lSales As Long, iQty As Integer
            lSales = 0
            ' The quantity is the net balance change of the product's inventory accounts for the
            ' selected customers over the period.
            For Each acct As Account In _FilteredProductAccounts
                iQty = iQty + _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
            Next
            ' Products with no net movement are hidden rather than printed as zero rows.
            If iQty = 0 Then
                iQty = 0
                Detail.Visible = False
            Else
                If _ProductSalesOnlyQty Then
                    lblQty.Location = New System.Drawing.PointF(5.625, lblQty.Location.Y)
                End If

                For Each acct As Account In _FilteredCustProdSalesAccts
                    lSales = lSales + _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                Next
                ' Assigning the Double result of / to an Integer rounds it, so sales of 1000 over
                ' a quantity of 3 gives 333.33, stored as 333. A negative quantity leaves the
                ' average at 0 while the row still prints.
                Dim lAvgCost As Integer = 0
                If iQty > 0 Then
                    lAvgCost = lSales / iQty
                End If
                Detail.Visible = True
                ' Accumulated even in quantity-only mode, where the figure is hidden.
                _TotalCost += lSales
                _TotalQty += iQty
                lblQty.Text = iQty
                lblAvgCost.Text = MoneyFormat(lAvgCost)
                lblExtendedCost.Text = MoneyFormat(lSales)

                If ProductSalesOnlyQty Then
                    lblAvgCost.Visible = False
                    lblExtendedCost.Visible = False
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Supplies one record per product, and setting EOF to True ends the detail loop.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim sWhere As String

        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
            ' Limits the inventory accounts to this product's sub-account under account number
            ' 99500; the next filter does the same for 4700 on the sales accounts.
            sWhere = "SubAccountKey = " & _Product.ProductID & " AND " & "AccountNumber = " & 99500
            _FilteredProductAccounts.ActivateFilter(sWhere, "", DataViewRowState.CurrentRows)
            sWhere = "SubAccountKey = " & _Product.ProductID & " AND " & "AccountNumber = " & 4700
            _FilteredCustProdSalesAccts.ActivateFilter(sWhere, "", DataViewRowState.CurrentRows)
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalCost)
        If ProductSalesOnlyQty Then
            lblTotalAmount.Visible = False
        End If
        ' Reset so a later run of the same instance starts its totals from zero.
        _TotalCost = 0
        _TotalQty = 0
    End Sub
End Class
