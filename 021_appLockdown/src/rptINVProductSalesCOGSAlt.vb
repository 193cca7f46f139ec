' Builds a landscape per-product sales and cost report. Each detail row shows quantity, sales,
' cost, cost-to-sales percentage, unit cost, share of the report's total quantity and sales per
' unit, and the footer prints totals plus optional gross-sales and tax lines. Callers set
' Customer, StartDate, EndDate, InventoryLocations and the cost options before Products, whose
' setter loads the account lists or, in mobile inventory mode, the inventory detail rows. At
' ReportStart the inventory accounts and the period's account changes are loaded, CustomerFilter
' narrows the account lists to the chosen customers, and GetTotalQtyOrdered sums the quantity that
' divides every row's percentage. FetchData then steps through the products and filters the
' account lists to the current one, Detail_Format computes, prints and accumulates that product's
' figures, and ReportFooter_Format prints the totals.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports.Controls
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' Landscape report with one detail row per product, fed by FetchData. In mobile inventory mode
''' (HandheldEnable) quantities and sales come from inventory detail rows per customer; otherwise
''' they come from account balance changes between StartDate and EndDate.
''' </summary>
Public Class rptINVProductSalesCOGSAlt
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The running totals below are added to by each visible detail row and read by
    ''' ReportFooter_Format. Only _TotalSales and _TotalCost are reset after the footer prints.
    ''' </summary>
    Private _TotalSales As Long
    Private _TotalCost As Long
    Private _TotalTaxableSales As Integer
    ''' <summary>
    ''' Only mobile mode adds to this, from InventorySale rows and from ResidentOrder rows dated on
    ''' or before the upgrade date. Only the ManualWithCommissionTax footer case reads it, and
    ''' nothing in this class resets it.
    ''' </summary>
    Private _TotalTaxCollectedSeparately As Integer
    ''' <summary>
    ''' Set once in ReportStart from the Long that GetTotalQtyOrdered returns. It is the divisor for
    ''' every row's percentage and the footer's printed quantity.
    ''' </summary>
    Private _TotalQty As Integer
    Private _TotalUnitCost As Long
    Private _TotalRetailCost As Long
    ''' <summary>
    ''' Values are the UnitOrderTotalAmount sums of ResidentOrder rows dated after the upgrade date.
    ''' Customers with no such rows still get a zero entry, so the footer's lookup finds every
    ''' customer that Detail_Format visited.
    ''' </summary>
    Private _CustomerTotals As New Hashtable

    ''' <summary>
    ''' _Product is the row being printed and is Nothing once FetchData reaches the end.
    ''' _ProductEnumerator is taken from the list in the Products setter and is advanced only by
    ''' FetchData.
    ''' </summary>
    Private _Products As ProductList
    Private _Product As Product
    Private _ProductEnumerator As ProductList.ProductsEnumerator

    'Account list for checking product sales using only product subacct key filter
    Private _ProductAccounts As New AccountList
    ''' <summary>
    ''' Holds the same inventory accounts as _ProductAccounts, but CustomerFilter never narrows it
    ''' by customer. Its sum per product is the quantity across all customers.
    ''' </summary>
    Private _ProductAccountsNOFILT As New AccountList
    ''' <summary>
    ''' Income customer-site sales accounts, loaded by the Products setter in non-mobile mode.
    ''' CustomerFilter copies the chosen customers' rows of it into _FilteredCustProdSalesAccts.
    ''' </summary>
    Private _CustProdSalesAccts As New AccountList
    ''' <summary>
    ''' Customer-narrowed copy of _ProductAccounts. FetchData and GetTotalQtyOrdered put a
    ''' per-product filter over it, so it is the source of each row's quantity in non-mobile mode.
    ''' </summary>
    Private _FilteredProductAccounts As New AccountList
    ''' <summary>
    ''' Customer-narrowed copy of _CustProdSalesAccts. FetchData filters it to the product's sales
    ''' account, and Detail_Format sums it as the row's sales.
    ''' </summary>
    Private _FilteredCustProdSalesAccts As New AccountList
    ''' <summary>
    ''' Mobile mode only. The Products setter appends every customer's detail rows for the period
    ''' here, and Detail_Format and GetTotalQtyOrdered refilter it by order code, type and customer
    ''' for each product.
    ''' </summary>
    Private _InventoryDetails As New InventoryDetailList
    Private _IndInventoryDetail As InventoryDetail
    ''' <summary>
    ''' Expense COGS accounts, loaded in non-mobile mode. When neither ShowAvgCost nor ShowLastCost
    ''' is on, Detail_Format looks up each product's account per inventory location here.
    ''' </summary>
    Private _COGSAccts As New AccountList

    ''' <summary>
    ''' Rebuilt on each ReportStart for the StartDate to EndDate period. Every non-mobile quantity,
    ''' sales and COGS figure is read from this one load through GetBalanceChangeByID.
    ''' </summary>
    Private _AccountChanges As clDatabase.AccountChanges
    ''' <summary>
    ''' The chosen customers. In mobile mode, when none are set, the Products setter fills this with
    ''' every customer, and the footer's customer count then sees that list.
    ''' </summary>
    Private _Customers As FinancialEntityList
    Private _ShowAvgCost As Boolean = False
    ''' <summary>
    ''' Filled by the Customer setter. The footer finds each customer in it to get the price list ID
    ''' and tax rate.
    ''' </summary>
    Private _CustomerDetails As New CustomerDetailList

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the Format handlers below attach to these
    ''' sections.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblCodeHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProductHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCostHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCOGSHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQtyHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPercentSalesHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnitCostHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRetailCostHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCOGS As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnitCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPercentSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRetailCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossSalesHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTaxHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossSalesTAXHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTotalSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalPercent As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalUnitCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalRetailCost As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Detail_Format uses last cost only when ShowAvgCost is off. In mobile mode it also allows the
    ''' footer's gross-sales and tax lines.
    ''' </summary>
    Public Property ShowLastCost As Boolean
    ''' <summary>
    ''' The setter also rewrites the Cost column header, so the header text always follows the
    ''' option last set.
    ''' </summary>
    Public Property ShowAvgCost As Boolean
        Get
            Return _ShowAvgCost
        End Get
        Set(value As Boolean)
            _ShowAvgCost = value
            ' ShowAvgCost is checked before ShowLastCost in Detail_Format, so it wins when both
            ' are set.
            If _ShowAvgCost Then
                lblCostHdr.Text = "Avg Cost"
            Else
                lblCostHdr.Text = "Cost"
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter loads customer details with the All option, whatever list is passed in, so the
    ''' footer can find any customer.
    ''' </summary>
    Public Property Customer As FinancialEntityList
        Get
            Return _Customers
        End Get
        Set(value As FinancialEntityList)
            ' _CustomerDetails must be loaded before the footer prints, because
            ' ReportFooter_Format finds each customer in it.
            _Customers = value
            'Fetch the customer details for these customers for the specified price list details
            _CustomerDetails.DBFind(CustomerDetailList.DBFindEnum.All, 0)
        End Set
    End Property

    ''' <summary>
    ''' Copies only the accounts of the chosen customers into the filtered lists. With no customers
    ''' set, the filtered lists keep whatever they held.
    ''' </summary>
    Private Sub CustomerFilter()
        ' Clears any active filter first, so a filter left from an earlier step does not narrow
        ' the copy.
        _CustProdSalesAccts.DeactivateFilter()
        _ProductAccounts.DeactivateFilter()

        ' Stays Nothing when _Customers is Nothing or empty, because no clause is appended. That
        ' is why the trim below is guarded.
        Dim EntityFilter As String
        If Not _Customers Is Nothing Then
            For Each Customer As FinancialEntity In _Customers
                EntityFilter += "EntityID = " & Customer.EntityID & " OR "
            Next
        End If

        ' Removes the trailing " OR " of 4 characters. For example, "EntityID = 5 OR EntityID = 9
        ' OR " becomes "EntityID = 5 OR EntityID = 9".
        If Not EntityFilter Is Nothing Then
            EntityFilter = EntityFilter.Remove(EntityFilter.Length - 4, 4)
        End If


        If Not _Customers Is Nothing Then
            ' Clears the lists first so that calling this again, from the Products setter and then
            ' from ReportStart, does not duplicate rows.
            _FilteredCustProdSalesAccts.Clear()
            _FilteredProductAccounts.Clear()
            ' CopyInto receives the OR chain as a row filter and only current rows, so deleted or
            ' original-version rows are not copied.
            _CustProdSalesAccts.CopyInto(_FilteredCustProdSalesAccts.BaseDataset, EntityFilter, DataViewRowState.CurrentRows)
            _ProductAccounts.CopyInto(_FilteredProductAccounts.BaseDataset, EntityFilter, DataViewRowState.CurrentRows)
        End If
    End Sub

    Public Property Products As ProductList
        Get
            Return _Products
        End Get
        Set(value As ProductList)
            ' Set Customer, StartDate and EndDate before this property. In mobile mode it reads
            ' them to load inventory details, and with no customers it loads every customer.
            _Products = value
            ' A new enumerator is taken on each set, so setting Products again starts the report
            ' from that list's first product.
            _ProductEnumerator = _Products.GetLockedEnumerator

            Dim TransactionList As TransactionList
            ' HandheldEnable off selects the account-balance mode. On selects the mobile
            ' inventory-detail mode used throughout the report.
            If GlobalSettings.UserOptions.HandheldEnable = False Then
                _CustProdSalesAccts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.INCOME_CUSTOMERSITE_SALES)
                _COGSAccts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.EXPENSE_COGS)
                ' This early call copies from _ProductAccounts as it stands now. ReportStart
                ' reloads that list and runs the filter again.
                CustomerFilter()
            Else
                TransactionList = New TransactionList
                'Find all the customer inventory on hand
                If _Customers Is Nothing OrElse _Customers.Count = 0 Then
                    ' Filling _Customers here means Detail_Format, GetTotalQtyOrdered and the
                    ' footer all loop over every customer in the Customer entity group.
                    If _Customers Is Nothing Then _Customers = New FinancialEntityList
                    _Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
                End If
                Dim Customer As FinancialEntity
                For Each Customer In _Customers
                    ' Adds each customer's inventory details into the one shared list.
                    ' Detail_Format later filters that list by CustomerSiteID.
                    _InventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.All, 0, Customer.EntityID, StartDate, EndDate)
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' StartDate and EndDate bound both the account changes and the inventory detail rows. In
    ''' mobile mode, comparing EndDate with Version5UpgradeDate also picks which detail type is
    ''' counted.
    ''' </summary>
    Public Property StartDate As Date
    Public Property EndDate As Date
    ''' <summary>
    ''' ReportStart loads inventory accounts for each location here. Detail_Format passes these
    ''' locations to the average-cost call and loops over them for COGS accounts.
    ''' </summary>
    Public Property InventoryLocations As FinancialEntityList
    ''' <summary>
    ''' Selects which location's InventoryProducts list supplies LastCost. When it is set,
    ''' Detail_Format throws for any product missing there.
    ''' </summary>
    Public Property LastCostInventoryLocation As FinancialEntity

    ''' <summary>
    ''' Reset in ReportStart and incremented in PageFooter_Format. When a page header formats, it
    ''' holds the number of pages already finished, so 0 means the first page.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The generated document takes the title as its name, so viewers and exports show the
            ' report title.
            Me.Document.Name = value
        End Set
    End Property

#Region " Class Initialization "

    ''' <summary>
    ''' ReportHeader_Format reads SubTitle.Length, so SubTitle must hold a string, even an empty
    ''' one, before the report runs.
    ''' </summary>
    Public Property SubTitle As String

    ''' <summary>
    ''' InitializeComponent must run before any property setter that touches controls, such as
    ''' ShowAvgCost writing lblCostHdr.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the ActiveReports Designer
        InitializeComponent()

    End Sub

#End Region

#Region " Report Code "

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        ' Pages are counted here in the footer. Text after "of " comes from txtPageCount, a
        ' PageCount summary.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses today's date at format time, not the report's date range.
        lblPrintDate.Text = "Printed " & Today.ToShortDateString

    End Sub

    ''' <summary>
    ''' Order matters. _ProductAccounts is reloaded first, then CustomerFilter copies from it, then
    ''' GetTotalQtyOrdered reads the filtered copy. Every percentage in Detail_Format divides by
    ''' _TotalQty.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' Reset so a second run numbers pages from 1 and the page header again treats the first
        ' page as page 0.
        _iPageNumber = 0

        ' Apply formatting to the header
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' Set at run time. The designer's paper is 8.5 by 11 and the print width is 9, which fits
        ' only the landscape width.
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape

        'Find product sales account for checking product sales using only product subacct key filter
        'Get Product Sales Account
        If GlobalSettings.UserOptions.HandheldEnable = False Then
            ' Both lists are cleared first so a rerun does not append a second copy of each
            ' location's accounts.
            _ProductAccounts.Clear()
            _ProductAccountsNOFILT.Clear()
            ' In the non-mobile mode, InventoryLocations must be set before the report runs.
            For Each Location As FinancialEntity In _InventoryLocations
                ' The two lists get identical accounts. Only _ProductAccounts is later copied and
                ' narrowed by customer, while _ProductAccountsNOFILT keeps every customer.
                _ProductAccounts.DBFindInventoryAccounts(False, 0, Location.EntityID)
                _ProductAccountsNOFILT.DBFindInventoryAccounts(False, 0, Location.EntityID)
            Next
        End If

        _AccountChanges = New clDatabase.AccountChanges
        _AccountChanges.SinceDate = _StartDate
        _AccountChanges.EndDate = _EndDate
        ' With UseEndDate set, EndDate bounds the loaded changes as well as SinceDate, so balances
        ' cover only the report period.
        _AccountChanges.UseEndDate = True
        _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, True, 0, 0)

        ' Runs after the reload above, so the filtered copies match the freshly loaded accounts
        ' and not the ones loaded by the Products setter.
        CustomerFilter()

        ' Must finish before the first detail row, because Detail_Format divides each row's
        ' quantity by it.
        _TotalQty = GetTotalQtyOrdered()

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header. Later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' From the second page on, the header appears only when ShowReportHeaderFooter is on.
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' The designer hides this label, so the first page relies on the report header's title.
        ' Page 2's header sees a count of 1 and shows the repeated title.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If SubTitle.Length > 0 Then
            Me.lblSubTitle.Text = SubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Computes one product row. The row's quantity is dgBalanceChange, its sales are
    ''' dgTotalSalesAmount and its cost is dgTotalCostAmount. The printed values come from these,
    ''' and the running totals add them.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format


        Dim dgTotalSalesAmount As Integer
        Dim dgTotalQty As Integer
        Dim dgBalanceChange As Long
        Dim dgTotalCostAmount As Long
        Dim IndInventoryDetail As InventoryDetailList
        IndInventoryDetail = New InventoryDetailList
        Dim CustomerEntity As FinancialEntity
        Dim lAverageCost As Long
        Dim dblRetailCost As Double
        Dim sActiveFilter As String
        Dim InventoryProduct As InventoryProduct

        ' FetchData sets _Product to Nothing at the end of the list.
        If _Product Is Nothing Then
            Exit Sub

        End If

        ' When a last-cost location is set, every product must have inventory data there or the
        ' report stops. InventoryProduct is read again for the last-cost figure below.
        If Not _LastCostInventoryLocation Is Nothing Then
            ' GlobalSettings.InventoryProducts is indexed by location EntityID, and the result is
            ' searched by this product's ID.
            InventoryProduct = CType(GlobalSettings.InventoryProducts(_LastCostInventoryLocation.EntityID), InventoryProductList).Find(InventoryProductList.FindEnum.ByProductID, _Product.ProductID)
            If InventoryProduct Is Nothing Then
                Throw New Exception("Could not find inventory specific data for the product " & _Product.OrderCode & " " & _Product.ShortDescription)
            End If
        End If

        lblCode.Text = _Product.OrderCode
        lblProduct.Text = _Product.ShortDescription

        If GlobalSettings.UserOptions.HandheldEnable = False Then
            ' FetchData has already narrowed this list to the current product's 99500 accounts of
            ' the chosen customers, so this sum is the row's quantity.
            For Each DetailAccount As Account In _FilteredProductAccounts

                dgBalanceChange += _AccountChanges.GetBalanceChangeByID(DetailAccount.AccountID, DetailAccount.IsDebitBalance)

            Next
        Else
            ' In mobile mode, quantities and sales are summed customer by customer from the shared
            ' _InventoryDetails list.
            For Each CustomerEntity In _Customers
                'first pull qty from current 5 products, then check to see if there were any transactions using the older version to show qty for those products
                If EndDate < GlobalSettings.UserOptions.Version5UpgradeDate Then
                    sActiveFilter = " AND Type=" & InventoryDetail.InventoryDetailType.ResidentOrder
                Else
                    sActiveFilter = " AND Type=" & InventoryDetail.InventoryDetailType.InventorySale
                End If
                _InventoryDetails.ActivateFilter("ProductOrderCode=" & _Product.OrderCode & sActiveFilter & " AND CustomerSiteID = " & CustomerEntity.EntityID, "", DataViewRowState.CurrentRows)
                ' If nothing matches the typed filter, it falls back to every row for the product
                ' and customer, whatever its type.
                If _InventoryDetails.Count = 0 Then 'if there aren't any transactions in the ver5 database tables use the old db tables
                    _InventoryDetails.DeactivateFilter()
                    _InventoryDetails.ActivateFilter("ProductOrderCode=" & _Product.OrderCode & " AND CustomerSiteID = " & CustomerEntity.EntityID, "", DataViewRowState.CurrentRows)
                End If
                ' The field _IndInventoryDetail is the loop variable here and in
                ' GetTotalQtyOrdered.
                For Each _IndInventoryDetail In _InventoryDetails
                    ' Rows are matched by order code in the filter and must also carry this
                    ' product's ID to count.
                    If _IndInventoryDetail.ProductID = _Product.ProductID Then
                        dgBalanceChange += _IndInventoryDetail.QtyOrdered
                        dgTotalQty += _IndInventoryDetail.QtyOrdered
                        If _IndInventoryDetail.Type = InventoryDetail.InventoryDetailType.InventorySale Then
                            ' Sale rows contribute their subtotal, and their tax is kept apart in
                            ' _TotalTaxCollectedSeparately.
                            dgTotalSalesAmount += _IndInventoryDetail.ResidentSubTotalAmount
                            ' Separately collected tax builds up across all products and
                            ' customers. The FormulaKeystone footer case subtracts it.
                            _TotalTaxCollectedSeparately += _IndInventoryDetail.ResidentTaxAmount
                        Else
                            ' Row types other than InventorySale and ResidentOrder add quantity
                            ' but no sales.
                            If _IndInventoryDetail.Type = InventoryDetail.InventoryDetailType.ResidentOrder Then
                                ' Rows dated after the upgrade date use the unit order total and
                                ' add no separate tax.
                                If _IndInventoryDetail.DateOrdered > GlobalSettings.UserOptions.Version5UpgradeDate Then
                                    dgTotalSalesAmount += _IndInventoryDetail.UnitOrderTotalAmount
                                    _CustomerTotals(CustomerEntity.EntityID) += _IndInventoryDetail.UnitOrderTotalAmount
                                Else
                                    dgTotalSalesAmount += _IndInventoryDetail.ResidentSubTotalAmount
                                    _TotalTaxCollectedSeparately += _IndInventoryDetail.ResidentTaxAmount
                                End If
                            End If
                        End If
                    End If
                    ' Keyed by customer EntityID and kept across every product. The footer reads
                    ' one entry per customer.
                    If Not _CustomerTotals.ContainsKey(CustomerEntity.EntityID) Then
                        _CustomerTotals.Add(CustomerEntity.EntityID, 0)
                    End If
                Next
            Next
        End If

        ' Products with no quantity in the period are hidden and add nothing to the running
        ' totals. This also guarantees the divisions by dgBalanceChange below never divide by
        ' zero.
        If dgBalanceChange = 0 Then
            ' A hidden row is not printed, but FetchData still advances normally to the next
            ' product.
            Detail.Visible = False
        Else
            Detail.Visible = True
            If GlobalSettings.UserOptions.HandheldEnable = False Then
                For Each DetailAccount As Account In _ProductAccountsNOFILT
                    ' In the non-mobile mode, dgTotalQty is the product's quantity across all
                    ' customers, while dgBalanceChange covers only the chosen customers. In mobile
                    ' mode both hold the same count.
                    dgTotalQty += _AccountChanges.GetBalanceChangeByID(DetailAccount.AccountID, DetailAccount.IsDebitBalance)
                Next

                ' Sums the chosen customers' 4700 sales accounts for this product, which FetchData
                ' filtered to.
                For Each DetailAccount As Account In _FilteredCustProdSalesAccts

                    dgTotalSalesAmount += _AccountChanges.GetBalanceChangeByID(DetailAccount.AccountID, DetailAccount.IsDebitBalance)

                Next

            End If

            ' Cost sources are checked in a fixed order: average cost first, then last cost, then
            ' the COGS accounts.
            If _ShowAvgCost Then
                If _Product.IsKit = True Then

                    Dim KitProductsList As New KitProductsList
                    Dim ProductsList As New ProductList
                    Dim Product As Product

                    ' Loads the full product list once per kit row, so it can look up each part.
                    ProductsList.DBFind(True, ProductList.DBFindEnum.All, 0)

                    ' Loads this kit's parts, each with its part product ID and quantity per kit.
                    KitProductsList.DBFind(KitProductsList.DBFindEnum.ByKitID, _Product.ProductID)

                    For Each KitProduct As KitProducts In KitProductsList
                        ' Each part is looked up in the full product list by its part product ID
                        ' to get its average cost.
                        Product = ProductsList.Find(ProductList.FindEnum.ByProductID, KitProduct.PartProductID)
                        ' Kit cost is each part's average cost times its quantity per kit, times
                        ' kits sold. For example, parts costing 300 x 2 and 150 x 1 make 750 per
                        ' kit, and 4 kits give 3000.
                        dgTotalCostAmount += (dgBalanceChange * (Product.GetAverageCost(_ProductAccounts, _InventoryLocations, Now, True) * KitProduct.Qty))
                    Next
                Else
                    ' Average cost is taken as of Now, not EndDate, over _ProductAccounts and the
                    ' report's inventory locations, then multiplied by the quantity.
                    dgTotalCostAmount = _Product.GetAverageCost(_ProductAccounts, _InventoryLocations, Now, True) * dgBalanceChange
                End If

            Else
                If _ShowLastCost Then

                    If _Product.IsKit Then
                        Dim KitProductsList As New KitProductsList
                        Dim Product As Product
                        Dim KitInventoryProduct As InventoryProduct
                        Dim ProductList As New ProductList

                        ' Loads this kit's parts, each with its part product ID and quantity per
                        ' kit.
                        KitProductsList.DBFind(KitProductsList.DBFindEnum.ByKitID, _Product.ProductID)
                        ProductList.DBFind(True, ProductList.DBFindEnum.All, 0)

                        For Each KitProduct As KitProducts In KitProductsList
                            Product = ProductList.Find(ProductList.FindEnum.ByProductID, KitProduct.PartProductID)
                            ' ShowLastCost with kits needs LastCostInventoryLocation set.
                            KitInventoryProduct = CType(GlobalSettings.InventoryProducts(_LastCostInventoryLocation.EntityID), InventoryProductList).Find(InventoryProductList.FindEnum.ByProductID, Product.ProductID)
                            If KitInventoryProduct Is Nothing Then
                                Throw New Exception("Could not find inventory specific data for product " & Product.OrderCode & " " & Product.ShortDescription)
                            End If
                            ' For example, one part with a last cost of 120 and 3 per kit gives
                            ' 360 per kit. Selling 5 kits adds 1800.
                            dgTotalCostAmount += (dgBalanceChange * (KitInventoryProduct.LastCost * KitProduct.Qty))

                        Next
                    Else
                        ' InventoryProduct was looked up at the top only when
                        ' LastCostInventoryLocation is set, so a non-kit product with ShowLastCost
                        ' also needs that location.
                        dgTotalCostAmount = InventoryProduct.LastCost * dgBalanceChange
                    End If

                Else
                    Dim Account As Account

                    ' Reads the InventoryLocations property, the same list ReportStart used to
                    ' load the inventory accounts.
                    For Each InventoryLocation As FinancialEntity In InventoryLocations
                        ' COGS is the balance change of the product's GeneralExpense account at
                        ' each inventory location, summed.
                        Account = _COGSAccts.Find(AccountList.AccountType.EXPENSE_COGS, InventoryLocation, Nothing, _Product.ProductID, 0, False)
                        If Account IsNot Nothing Then
                            dgTotalCostAmount += _AccountChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)
                        End If
                    Next
                    ' Skipped when there is no quantity to divide by, or when the chosen customers
                    ' account for the whole quantity.
                    If dgTotalQty = 0 Or dgBalanceChange = dgTotalQty Then
                        'Prevent div 0 error and handle when total qty for report
                        'is the same as the qty of a single product
                    Else
                        ' Scales the cost to the chosen customers' share of the quantity. For
                        ' example, COGS 1000, customer quantity 20 and total quantity 80 give 250.
                        dgTotalCostAmount = CLng(dgTotalCostAmount * dgBalanceChange / dgTotalQty)
                    End If
                End If
            End If

            ' The "/" operator yields a Double, and assigning it to a Long rounds to even. For
            ' example, 1001 / 2 = 500.5 stores 500.
            lAverageCost = dgTotalCostAmount / dgBalanceChange
            ' A share of the report-wide quantity. For example, 20 of 80 gives 25.00%.
            Dim dblPercentQty As Double = (dgBalanceChange / _TotalQty) * 100
            ' Sales per unit, kept as a Double. For example, sales of 2500 over 10 units give 250.
            dblRetailCost = dgTotalSalesAmount / dgBalanceChange

            ' The printed quantity is that of the chosen customers, the same figure that is
            ' divided by _TotalQty.
            lblQty.Text = dgBalanceChange
            lblSales.Text = MoneyFormatShort(dgTotalSalesAmount)
            lblCost.Text = MoneyFormatShort(dgTotalCostAmount)
            lblUnitCost.Text = MoneyFormatShort(lAverageCost)
            ' The format "##.00" has no required leading digit, so 0.5 shows as ".50".
            lblPercentSales.Text = dblPercentQty.ToString("##.00") & "%"
            ' Sales per unit, divided by 100 for display with four decimals. For example, sales of
            ' 2500 over 10 units gives 250, shown as "2.5000".
            lblRetailCost.Text = (dblRetailCost / 100).ToString("##.0000")


            ' Left blank when there are no sales, to avoid dividing by zero.
            If dgTotalSalesAmount <> 0 Then
                ' For example, a cost of 750 against sales of 3000 gives 25.00%.
                lblCOGS.Text = ((dgTotalCostAmount / dgTotalSalesAmount) * 100).ToString("###.00") & "%"
            Else
                lblCOGS.Text = ""
            End If


            ' The unit cost and retail totals are plain sums of the per-row figures, not averages
            ' weighted by quantity. The retail figure is rounded to a Long as it is added.
            _TotalUnitCost += lAverageCost
            ' Only visible rows reach these sums, and hidden rows would have added nothing.
            _TotalSales += dgTotalSalesAmount
            _TotalCost += dgTotalCostAmount
            _TotalRetailCost += dblRetailCost

        End If

    End Sub

    ''' <summary>
    ''' Advances to the next product and narrows the account lists to that product's sub-account
    ''' key. Setting EOF ends the detail rows.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim ProductAccountsFilter As String
        Dim CustProdSalesAcctFilter As String

        ' Advances the enumerator taken in the Products setter. Each call handles exactly one
        ' product.
        If _ProductEnumerator.MoveNext = True Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
            ' Account number 99500 is the quantity account also summed in GetTotalQtyOrdered.
            ' Account number 4700 is the sales account summed in Detail_Format.
            ProductAccountsFilter = "SubAccountKey = " & _Product.ProductID & " AND AccountNumber = " & 99500
            ' The filter narrows only the view of the customer-narrowed copy, so the next
            ' product's filter starts from the same rows.
            _FilteredProductAccounts.ActivateFilter(ProductAccountsFilter, "", DataViewRowState.CurrentRows)
            ' Same filter on the unnarrowed list, so Detail_Format's all-customer quantity covers
            ' the same product account.
            _ProductAccountsNOFILT.ActivateFilter(ProductAccountsFilter, "", DataViewRowState.CurrentRows)
            CustProdSalesAcctFilter = "SubAccountKey = " & _Product.ProductID & " AND AccountNumber = " & 4700
            _FilteredCustProdSalesAccts.ActivateFilter(CustProdSalesAcctFilter, "", DataViewRowState.CurrentRows)
        Else
            ' Setting EOF ends the detail rows. Clearing _Product makes any later Detail_Format
            ' call exit at once.
            eArgs.EOF = True
            _Product = Nothing
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The report-wide quantity used as the divisor for each row's percentage. It must repeat
    ''' Detail_Format's quantity rules for each mode, or the percentages will not add up to 100.
    ''' </summary>
    Private Function GetTotalQtyOrdered() As Long
        ' Accumulates in a Long, and ReportStart stores the result in the Integer _TotalQty.
        Dim dgTotalQty As Long
        Dim strFilter As String
        Dim sActiveFilter As String
        Dim IndChanges As Account
        Dim IndFilteredLocation As FinancialEntity

        ' Walks Products with For Each, leaving _ProductEnumerator untouched for FetchData.
        For Each Product As Product In Products


            If GlobalSettings.UserOptions.HandheldEnable = False Then
                ' Uses the same filter text as FetchData, so each product adds the same quantity
                ' its row shows.
                strFilter = "SubAccountKey = " & Product.ProductID & " AND AccountNumber = " & 99500

                _FilteredProductAccounts.ActivateFilter(strFilter, "", DataViewRowState.CurrentRows)

                For Each IndChanges In _FilteredProductAccounts

                    dgTotalQty += _AccountChanges.GetBalanceChangeByID(IndChanges.AccountID, IndChanges.IsDebitBalance)

                Next

                ' Removes the filter so the next product, and FetchData later, start from the full
                ' filtered list.
                _FilteredProductAccounts.DeactivateFilter()
            Else
                ' Repeats Detail_Format's mobile rules: the type picked by EndDate, the untyped
                ' fallback and the product ID match. The total therefore equals the sum of the row
                ' quantities.
                For Each IndFilteredLocation In _Customers
                    If EndDate < GlobalSettings.UserOptions.Version5UpgradeDate Then
                        sActiveFilter = " AND Type=" & InventoryDetail.InventoryDetailType.ResidentOrder
                    Else
                        sActiveFilter = " AND Type=" & InventoryDetail.InventoryDetailType.InventorySale
                    End If
                    _InventoryDetails.ActivateFilter("ProductOrderCode=" & Product.OrderCode & sActiveFilter & " AND CustomerSiteID = " & IndFilteredLocation.EntityID, "", DataViewRowState.CurrentRows)
                    If _InventoryDetails.Count = 0 Then 'if there aren't any transactions in the ver5 database tables use the old db tables
                        _InventoryDetails.DeactivateFilter()
                        _InventoryDetails.ActivateFilter("ProductOrderCode=" & Product.OrderCode & " AND CustomerSiteID = " & IndFilteredLocation.EntityID, "", DataViewRowState.CurrentRows)
                    End If
                    ' Reuses the field as the loop variable, so after this loop it holds the last
                    ' detail read.
                    For Each _IndInventoryDetail In _InventoryDetails
                        If _IndInventoryDetail.ProductID = Product.ProductID Then
                            dgTotalQty += _IndInventoryDetail.QtyOrdered
                        End If
                    Next

                Next
            End If
        Next

        Return dgTotalQty

    End Function

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        Dim LpriceList As New PriceListList
        Dim customerDetail As CustomerDetail
        Dim lTaxableSales As Integer = 0
        Dim GrossSalesTax As Boolean = False
        lblTotalSales.Text = MoneyFormatShort(_TotalSales)
        lblTotalCost.Text = MoneyFormatShort(_TotalCost)
        ' Because GetTotalQtyOrdered applies the same rules as each row, this equals the sum of
        ' the Qty column. Hidden rows add zero.
        lblTotalQty.Text = _TotalQty
        lblTotalUnitCost.Text = MoneyFormatShort(_TotalUnitCost)
        lblTotalRetailCost.Text = MoneyFormatShort(_TotalRetailCost)

        If _TotalSales <> 0 Then
            ' For example, total cost 4500 against total sales 18000 prints 25.00%.
            lblTotalPercent.Text = ((_TotalCost / _TotalSales) * 100).ToString("###.00") & "%"
        Else
            lblTotalPercent.Text = ""
        End If

        ' The gross and tax lines appear only in mobile mode with ShowLastCost and at most one
        ' customer. A count of zero also passes.
        If _ShowLastCost AndAlso GlobalSettings.UserOptions.HandheldEnable = True AndAlso _Customers.Count < 2 Then 'Only show Gross Sales - Tax when a single customer on printed on report and when it is a mobile inventory tracking report
            For Each customer As FinancialEntity In _Customers
                ' The customer detail supplies the price list ID and the tax rate used below.
                customerDetail = _CustomerDetails.Find(customer.EntityID)
                LpriceList.DBFind(PriceListList.DBFindEnum.ByID, customerDetail.PriceListID)
                If LpriceList.Count > 0 Then
                    ' Only the first price list found is consulted for its markup method.
                    Select Case LpriceList(0).MarkupMethod
                        Case PriceList.MarkupMethodEnum.MarkupPercentageAndTax, PriceList.MarkupMethodEnum.MarkonPercentageAndTax, PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax, PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax
                            ' Dividing by (1 / r + 1) equals total x r / (1 + r). For example, r =
                            ' 0.08 and a total of 10800 give 800.
                            lTaxableSales += _CustomerTotals(customer.EntityID) / ((1 / customerDetail.TaxRatePercent) + 1)
                            GrossSalesTax = True
                        ' These two methods add nothing and leave GrossSalesTax unchanged, so the
                        ' gross and tax lines stay hidden unless another customer set it.
                        Case PriceList.MarkupMethodEnum.NoMarkup
                        Case PriceList.MarkupMethodEnum.MarkupPercentage
                        Case PriceList.MarkupMethodEnum.ManualWithCommissionTax
                            ' Subtracts here and shows the negated value, so the collected tax
                            ' prints as a positive amount. Gross sales less tax then equals total
                            ' sales plus the tax collected.
                            lTaxableSales -= _TotalTaxCollectedSeparately
                            GrossSalesTax = True
                            lblSalesTaxHDR.Text = "Collected Sales Tax:"
                            lblGrossSalesTAXHDR.Text = "Gross Sales - Tax:"
                    End Select
                End If
            Next

            If GrossSalesTax Then
                ' For a tax-inclusive list with total sales 10800 and lTaxableSales 800, Gross
                ' Sales + Tax shows 10800, Gross Sales shows 10000 and the tax line shows -800.
                lblGrossSalesTax.Text = MoneyFormat(_TotalSales)
                lblGrossSales.Text = MoneyFormat(_TotalSales - lTaxableSales)

                lblSalesTax.Text = MoneyFormat(-lTaxableSales)

                lblGrossSalesTAXHDR.Visible = True
                lblGrossSalesTax.Visible = True
                lblSalesTax.Visible = True
                lblSalesTaxHDR.Visible = True
                lblGrossSales.Visible = True
                lblGrossSalesHDR.Visible = True
            Else
                ' These labels are also hidden in the designer, so when the outer condition fails
                ' they stay hidden without this branch.
                lblGrossSalesTAXHDR.Visible = False
                lblGrossSalesTax.Visible = False
                lblSalesTax.Visible = False
                lblSalesTaxHDR.Visible = False
                lblGrossSales.Visible = False
                lblGrossSalesHDR.Visible = False
            End If
        End If
        ' Resets these two totals so another run does not add on top of this one.
        _TotalSales = 0
        _TotalCost = 0
    End Sub

#End Region

#Region " Custom Styles "

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVProductSalesCOGSAlt))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblCodeHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCostHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCOGSHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQtyHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPercentSalesHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnitCostHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRetailCostHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCOGS = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnitCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPercentSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRetailCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSalesHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTaxHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSalesTAXHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTotalSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalPercent = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalUnitCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalRetailCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCodeHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCostHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCOGSHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQtyHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPercentSalesHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnitCostHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRetailCostHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCOGS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnitCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPercentSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRetailCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSalesHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTaxHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSalesTAXHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalUnitCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalRetailCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblSales, Me.lblCost, Me.lblCOGS, Me.lblQty, Me.lblUnitCost, Me.lblPercentSales, Me.lblRetailCost})
        Me.Detail.Height = 0.2291667!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.8861111!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.lblGrossSalesHDR, Me.lblSalesTaxHDR, Me.lblSalesTax, Me.lblGrossSales, Me.lblGrossSalesTax, Me.lblGrossSalesTAXHDR, Me.Shape15, Me.lblTotalSales, Me.lblTotalCost, Me.lblTotalPercent, Me.lblTotalQty, Me.lblTotalUnitCost, Me.lblTotalRetailCost})
        Me.ReportFooter.Height = 1.259722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblCodeHdr, Me.lblProductHdr, Me.Line2, Me.lblTitlePerPage, Me.lblSalesHdr, Me.lblCostHdr, Me.lblCOGSHeader, Me.lblQtyHeader, Me.lblPercentSalesHdr, Me.lblUnitCostHdr, Me.lblRetailCostHdr, Me.Line3})
        Me.PageHeader.Height = 0.5416667!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.8125!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.4375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.4375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5625!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.4375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.5625!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.5625!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.4375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.5625!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.375!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 1.8125!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.563!
        Me.lblSubTitle.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.188!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 9.0!
        '
        'lblCodeHdr
        '
        Me.lblCodeHdr.Height = 0.2!
        Me.lblCodeHdr.HyperLink = Nothing
        Me.lblCodeHdr.Left = 0.0625!
        Me.lblCodeHdr.Name = "lblCodeHdr"
        Me.lblCodeHdr.Style = "text-align: right"
        Me.lblCodeHdr.Text = "Code"
        Me.lblCodeHdr.Top = 0.3125!
        Me.lblCodeHdr.Width = 0.5!
        '
        'lblProductHdr
        '
        Me.lblProductHdr.Height = 0.2!
        Me.lblProductHdr.HyperLink = Nothing
        Me.lblProductHdr.Left = 0.5625!
        Me.lblProductHdr.Name = "lblProductHdr"
        Me.lblProductHdr.Style = ""
        Me.lblProductHdr.Text = "Product"
        Me.lblProductHdr.Top = 0.3125!
        Me.lblProductHdr.Width = 2.0!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5!
        Me.Line2.Width = 9.0!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 9.0625!
        Me.Line2.Y1 = 0.5!
        Me.Line2.Y2 = 0.5!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.8125!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'lblSalesHdr
        '
        Me.lblSalesHdr.Height = 0.2!
        Me.lblSalesHdr.HyperLink = Nothing
        Me.lblSalesHdr.Left = 3.5!
        Me.lblSalesHdr.Name = "lblSalesHdr"
        Me.lblSalesHdr.Style = "text-align: right"
        Me.lblSalesHdr.Text = "Sales"
        Me.lblSalesHdr.Top = 0.3125!
        Me.lblSalesHdr.Width = 0.9375!
        '
        'lblCostHdr
        '
        Me.lblCostHdr.Height = 0.2!
        Me.lblCostHdr.HyperLink = Nothing
        Me.lblCostHdr.Left = 4.4375!
        Me.lblCostHdr.Name = "lblCostHdr"
        Me.lblCostHdr.Style = "text-align: right"
        Me.lblCostHdr.Text = "Cost"
        Me.lblCostHdr.Top = 0.3125!
        Me.lblCostHdr.Width = 0.8125!
        '
        'lblCOGSHeader
        '
        Me.lblCOGSHeader.Height = 0.2!
        Me.lblCOGSHeader.HyperLink = Nothing
        Me.lblCOGSHeader.Left = 5.25!
        Me.lblCOGSHeader.Name = "lblCOGSHeader"
        Me.lblCOGSHeader.Style = "text-align: right"
        Me.lblCOGSHeader.Text = "COGS"
        Me.lblCOGSHeader.Top = 0.3125!
        Me.lblCOGSHeader.Width = 0.8125!
        '
        'lblQtyHeader
        '
        Me.lblQtyHeader.Height = 0.2!
        Me.lblQtyHeader.HyperLink = Nothing
        Me.lblQtyHeader.Left = 2.5625!
        Me.lblQtyHeader.Name = "lblQtyHeader"
        Me.lblQtyHeader.Style = "text-align: right; white-space: nowrap"
        Me.lblQtyHeader.Text = "Qty"
        Me.lblQtyHeader.Top = 0.3125!
        Me.lblQtyHeader.Width = 0.9375!
        '
        'lblPercentSalesHdr
        '
        Me.lblPercentSalesHdr.Height = 0.2!
        Me.lblPercentSalesHdr.HyperLink = Nothing
        Me.lblPercentSalesHdr.Left = 6.9375!
        Me.lblPercentSalesHdr.Name = "lblPercentSalesHdr"
        Me.lblPercentSalesHdr.Style = "text-align: right"
        Me.lblPercentSalesHdr.Text = "Total Sales (%)"
        Me.lblPercentSalesHdr.Top = 0.3125!
        Me.lblPercentSalesHdr.Width = 1.087501!
        '
        'lblUnitCostHdr
        '
        Me.lblUnitCostHdr.Height = 0.2!
        Me.lblUnitCostHdr.HyperLink = Nothing
        Me.lblUnitCostHdr.Left = 6.0625!
        Me.lblUnitCostHdr.Name = "lblUnitCostHdr"
        Me.lblUnitCostHdr.Style = "text-align: right"
        Me.lblUnitCostHdr.Text = "Unit Cost"
        Me.lblUnitCostHdr.Top = 0.3125!
        Me.lblUnitCostHdr.Width = 0.8755007!
        '
        'lblRetailCostHdr
        '
        Me.lblRetailCostHdr.Height = 0.2!
        Me.lblRetailCostHdr.HyperLink = Nothing
        Me.lblRetailCostHdr.Left = 8.025499!
        Me.lblRetailCostHdr.Name = "lblRetailCostHdr"
        Me.lblRetailCostHdr.Style = "text-align: right"
        Me.lblRetailCostHdr.Text = "Retail Cost"
        Me.lblRetailCostHdr.Top = 0.313!
        Me.lblRetailCostHdr.Width = 0.9375!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 9.0!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 9.0625!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.3125!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.2!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0625!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "text-align: right; white-space: nowrap"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.0!
        Me.lblCode.Width = 0.5!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.5625!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "white-space: nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 2.0!
        '
        'lblSales
        '
        Me.lblSales.Height = 0.2!
        Me.lblSales.HyperLink = Nothing
        Me.lblSales.Left = 3.5!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "text-align: right; white-space: nowrap"
        Me.lblSales.Text = "Sales"
        Me.lblSales.Top = 0.0!
        Me.lblSales.Width = 0.938!
        '
        'lblCost
        '
        Me.lblCost.Height = 0.2!
        Me.lblCost.HyperLink = Nothing
        Me.lblCost.Left = 4.4375!
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Style = "text-align: right; white-space: nowrap"
        Me.lblCost.Text = "Cost"
        Me.lblCost.Top = 0.0!
        Me.lblCost.Width = 0.813!
        '
        'lblCOGS
        '
        Me.lblCOGS.Height = 0.2!
        Me.lblCOGS.HyperLink = Nothing
        Me.lblCOGS.Left = 5.2505!
        Me.lblCOGS.Name = "lblCOGS"
        Me.lblCOGS.Style = "text-align: right; white-space: nowrap"
        Me.lblCOGS.Text = "%"
        Me.lblCOGS.Top = 0.0!
        Me.lblCOGS.Width = 0.813!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 2.5625!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0!
        Me.lblQty.Width = 0.938!
        '
        'lblUnitCost
        '
        Me.lblUnitCost.Height = 0.2!
        Me.lblUnitCost.HyperLink = Nothing
        Me.lblUnitCost.Left = 6.0625!
        Me.lblUnitCost.Name = "lblUnitCost"
        Me.lblUnitCost.Style = "text-align: right"
        Me.lblUnitCost.Text = "Unit Cost"
        Me.lblUnitCost.Top = 0.0!
        Me.lblUnitCost.Width = 0.876!
        '
        'lblPercentSales
        '
        Me.lblPercentSales.Height = 0.2!
        Me.lblPercentSales.HyperLink = Nothing
        Me.lblPercentSales.Left = 6.9375!
        Me.lblPercentSales.Name = "lblPercentSales"
        Me.lblPercentSales.Style = "text-align: right"
        Me.lblPercentSales.Text = "% Total Sales"
        Me.lblPercentSales.Top = 0.0!
        Me.lblPercentSales.Width = 1.088!
        '
        'lblRetailCost
        '
        Me.lblRetailCost.Height = 0.2!
        Me.lblRetailCost.HyperLink = Nothing
        Me.lblRetailCost.Left = 8.025499!
        Me.lblRetailCost.Name = "lblRetailCost"
        Me.lblRetailCost.Style = "text-align: right"
        Me.lblRetailCost.Text = "Retail Cost"
        Me.lblRetailCost.Top = 0.0!
        Me.lblRetailCost.Width = 0.938!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.5625!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 9.0!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 9.0625!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.75!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.4375!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.0625!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'Label1
        '
        Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right; white-space: nowrap"
        Me.Label1.Text = ""
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 9.0!
        '
        'lblGrossSalesHDR
        '
        Me.lblGrossSalesHDR.Height = 0.2!
        Me.lblGrossSalesHDR.HyperLink = Nothing
        Me.lblGrossSalesHDR.Left = 0.0625!
        Me.lblGrossSalesHDR.Name = "lblGrossSalesHDR"
        Me.lblGrossSalesHDR.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSalesHDR.Text = "Gross Sales:"
        Me.lblGrossSalesHDR.Top = 0.625!
        Me.lblGrossSalesHDR.Visible = False
        Me.lblGrossSalesHDR.Width = 1.625!
        '
        'lblSalesTaxHDR
        '
        Me.lblSalesTaxHDR.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSalesTaxHDR.Height = 0.2!
        Me.lblSalesTaxHDR.HyperLink = Nothing
        Me.lblSalesTaxHDR.Left = 0.0625!
        Me.lblSalesTaxHDR.Name = "lblSalesTaxHDR"
        Me.lblSalesTaxHDR.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTaxHDR.Text = "Sales Tax:"
        Me.lblSalesTaxHDR.Top = 0.4375!
        Me.lblSalesTaxHDR.Visible = False
        Me.lblSalesTaxHDR.Width = 1.625!
        '
        'lblSalesTax
        '
        Me.lblSalesTax.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSalesTax.Height = 0.2!
        Me.lblSalesTax.HyperLink = Nothing
        Me.lblSalesTax.Left = 1.6875!
        Me.lblSalesTax.Name = "lblSalesTax"
        Me.lblSalesTax.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax.Text = "Total Sales:"
        Me.lblSalesTax.Top = 0.4375!
        Me.lblSalesTax.Visible = False
        Me.lblSalesTax.Width = 1.125!
        '
        'lblGrossSales
        '
        Me.lblGrossSales.Height = 0.2!
        Me.lblGrossSales.HyperLink = Nothing
        Me.lblGrossSales.Left = 1.6875!
        Me.lblGrossSales.Name = "lblGrossSales"
        Me.lblGrossSales.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSales.Text = "Total Sales:"
        Me.lblGrossSales.Top = 0.625!
        Me.lblGrossSales.Visible = False
        Me.lblGrossSales.Width = 1.125!
        '
        'lblGrossSalesTax
        '
        Me.lblGrossSalesTax.Height = 0.2!
        Me.lblGrossSalesTax.HyperLink = Nothing
        Me.lblGrossSalesTax.Left = 1.6875!
        Me.lblGrossSalesTax.Name = "lblGrossSalesTax"
        Me.lblGrossSalesTax.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSalesTax.Text = "Total Sales:"
        Me.lblGrossSalesTax.Top = 0.25!
        Me.lblGrossSalesTax.Visible = False
        Me.lblGrossSalesTax.Width = 1.125!
        '
        'lblGrossSalesTAXHDR
        '
        Me.lblGrossSalesTAXHDR.Height = 0.2!
        Me.lblGrossSalesTAXHDR.HyperLink = Nothing
        Me.lblGrossSalesTAXHDR.Left = 0.0625!
        Me.lblGrossSalesTAXHDR.Name = "lblGrossSalesTAXHDR"
        Me.lblGrossSalesTAXHDR.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSalesTAXHDR.Text = "Gross Sales + Tax:"
        Me.lblGrossSalesTAXHDR.Top = 0.25!
        Me.lblGrossSalesTAXHDR.Visible = False
        Me.lblGrossSalesTAXHDR.Width = 1.625!
        '
        'Shape15
        '
        Me.Shape15.Height = 0.5625!
        Me.Shape15.Left = 0.0625!
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape15.Top = 0.25!
        Me.Shape15.Visible = False
        Me.Shape15.Width = 2.75!
        '
        'lblTotalSales
        '
        Me.lblTotalSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalSales.Height = 0.2!
        Me.lblTotalSales.HyperLink = Nothing
        Me.lblTotalSales.Left = 3.5005!
        Me.lblTotalSales.Name = "lblTotalSales"
        Me.lblTotalSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalSales.Text = "Ext. Sales"
        Me.lblTotalSales.Top = 0.063!
        Me.lblTotalSales.Width = 0.938!
        '
        'lblTotalCost
        '
        Me.lblTotalCost.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalCost.Height = 0.2!
        Me.lblTotalCost.HyperLink = Nothing
        Me.lblTotalCost.Left = 4.4375!
        Me.lblTotalCost.Name = "lblTotalCost"
        Me.lblTotalCost.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCost.Text = "Ext. Cost"
        Me.lblTotalCost.Top = 0.063!
        Me.lblTotalCost.Width = 0.813!
        '
        'lblTotalPercent
        '
        Me.lblTotalPercent.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalPercent.Height = 0.2!
        Me.lblTotalPercent.HyperLink = Nothing
        Me.lblTotalPercent.Left = 5.2505!
        Me.lblTotalPercent.Name = "lblTotalPercent"
        Me.lblTotalPercent.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalPercent.Text = "Ext. %"
        Me.lblTotalPercent.Top = 0.063!
        Me.lblTotalPercent.Width = 0.813!
        '
        'lblTotalQty
        '
        Me.lblTotalQty.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalQty.Height = 0.2!
        Me.lblTotalQty.HyperLink = Nothing
        Me.lblTotalQty.Left = 2.5625!
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalQty.Text = "Ext. Qty"
        Me.lblTotalQty.Top = 0.063!
        Me.lblTotalQty.Width = 0.938!
        '
        'lblTotalUnitCost
        '
        Me.lblTotalUnitCost.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalUnitCost.Height = 0.2!
        Me.lblTotalUnitCost.HyperLink = Nothing
        Me.lblTotalUnitCost.Left = 6.0625!
        Me.lblTotalUnitCost.Name = "lblTotalUnitCost"
        Me.lblTotalUnitCost.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalUnitCost.Text = "Unit Cost"
        Me.lblTotalUnitCost.Top = 0.063!
        Me.lblTotalUnitCost.Width = 0.876!
        '
        'lblTotalRetailCost
        '
        Me.lblTotalRetailCost.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalRetailCost.Height = 0.2!
        Me.lblTotalRetailCost.HyperLink = Nothing
        Me.lblTotalRetailCost.Left = 8.025499!
        Me.lblTotalRetailCost.Name = "lblTotalRetailCost"
        Me.lblTotalRetailCost.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalRetailCost.Text = "Total Retail"
        Me.lblTotalRetailCost.Top = 0.063!
        Me.lblTotalRetailCost.Width = 0.938!
        '
        'rptINVProductSalesCOGSAlt
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.0!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weig" &
            "ht: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; fo" &
            "nt-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inheri" &
            "t", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weigh" &
            "t: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCodeHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCostHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCOGSHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQtyHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPercentSalesHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitCostHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRetailCostHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCOGS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPercentSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRetailCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSalesHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTaxHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSalesTAXHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalUnitCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalRetailCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
