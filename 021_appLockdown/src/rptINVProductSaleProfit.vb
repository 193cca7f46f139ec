' Builds a per-product report of sales, cost, profit and margin percent for a set of customers and
' inventory locations over a date range, with grand totals in the report footer. The caller sets
' the two display flags, the customers, the dates and the locations, then assigns Products. The
' Products setter loads the sales and COGS accounts and, for resident prices, the first batch of
' invoice details. ReportStart then loads the inventory accounts and the account changes between
' the dates, and applies the customer filter. For each product, FetchData narrows the account
' lists to that product, and Detail_Format adds up its balances into one row and into the running
' totals that ReportFooter_Format prints and clears.
Imports libLockdown

Public Class rptINVProductSaleProfit
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Running totals for the report footer. Only rows that Detail_Format makes visible add to
    ''' them.
    ''' </summary>
    Private _TotalSales As Int64
    Private _TotalCost As Int64


    ''' <summary>
    ''' Detail_Format reads _Product, the current product, which FetchData takes from
    ''' _ProductEnumerator. It is Nothing once the products run out.
    ''' </summary>
    Private _Products As ProductList
    Private _Product As Product
    Private _ProductEnumerator As ProductList.ProductsEnumerator

    ''' <summary>
    ''' _ProductAccounts holds the inventory accounts of every selected location, and ReportStart
    ''' replaces it. _FilteredProductAccounts holds only the rows whose EntityID is in the customer
    ''' list, and FetchData narrows it to one product at a time.
    ''' </summary>
    Private _ProductAccounts As New AccountList
    Private _FilteredProductAccounts As New AccountList
    ''' <summary>
    ''' This list holds inventory accounts for all locations, without the customer filter. It is the
    ''' divisor that scales COGS cost.
    ''' </summary>
    Private _ProductAccountsNOFILT As New AccountList
    ''' <summary>
    ''' The Products setter fills the sales list. CustomerFilter copies the selected customers' rows
    ''' into the filtered list and then releases the source.
    ''' </summary>
    Private _CustProdSalesAccts As New AccountList
    Private _FilteredCustProdSalesAccts As New AccountList
    ''' <summary>
    ''' Filled only when plain cost is shown. With average cost it is set to Nothing.
    ''' </summary>
    Private _COGSAccts As New AccountList
    Private _EndDate As DateTime
    Private _StartDate As DateTime
    ''' <summary>
    ''' Holds the balance changes between StartDate and EndDate, loaded in ReportStart.
    ''' Detail_Format takes every balance from here, so the report shows movement over the period,
    ''' not standing balances.
    ''' </summary>
    Dim _AccountChanges As clDatabase.AccountChanges

    ''' <summary>
    ''' Both are set by SetCustomer and are Nothing until it is called.
    ''' </summary>
    Private _CustomersIDList As List(Of Integer)
    Private _CustomersIDString As String

    Private _ShowAvgCost As Boolean = False
    Private _ShowResidentPrice As Boolean = False
    ''' <summary>
    ''' Set this before Products and before the report runs, because the Products setter,
    ''' ReportStart, FetchData and Detail_Format all branch on it.
    ''' </summary>
    Public Property ShowAvgCost As Boolean
        Get
            Return _ShowAvgCost
        End Get
        Set(Value As Boolean)
            _ShowAvgCost = Value
            ' Only the column caption changes here. The cost calculation reads _ShowAvgCost in
            ' Detail_Format.
            If _ShowAvgCost Then
                lblCostHdr.Text = "Avg Cost"
            Else
                lblCostHdr.Text = "Cost"
            End If
        End Set
    End Property
    ''' <summary>
    ''' In resident-price mode the Sales column comes from invoice details read in batches instead
    ''' of from sales account balances. Set this before Products.
    ''' </summary>
    Public Property ShowResidentPrice As Boolean
        Get
            Return _ShowResidentPrice
        End Get
        Set(Value As Boolean)
            _ShowResidentPrice = Value
            ' "Resident Price" needs a taller header label, so the page header, its shading and
            ' its bottom line are moved down to fit. Setting False only changes the text.
            If _ShowResidentPrice Then
                lblSalesHdr.Text = "Resident Price"
                lblSalesHdr.Height = 0.313
                PageHeader.Height = 0.68
                Shape14.Height = 0.35
                Line2.Location = New PointF(0.063, 0.64)
            Else
                lblSalesHdr.Text = "Sales"
            End If
        End Set
    End Property

    ''' <summary>
    ''' The string feeds the "EntityID in" filters, and the list drives the per-customer resident
    ''' price loop.
    ''' </summary>
    Public Sub SetCustomer(Value As libLockdown.FinancialEntityList)
        _CustomersIDString = Value.BuildEntityIDListString()

        ' A new list is made on each call, so a second call replaces the customers instead of
        ' adding to them.
        _CustomersIDList = New List(Of Integer)
        For Each tmpEnt As FinancialEntity In Value
            _CustomersIDList.Add(tmpEnt.EntityID)
        Next
    End Sub

    ''' <summary>
    ''' This runs twice: once from the Products setter and again from ReportStart. The sales
    ''' accounts are copied only on the first pass, because the source list is set to Nothing
    ''' afterwards. Product accounts are copied again on each pass, so the copy made after
    ''' ReportStart loads them is the one Detail uses.
    ''' </summary>
    Private Sub CustomerFilter()
        Dim zFilter As String
        ' The active filter is dropped so the copy below applies only the customer filter. The
        ' filtered list is cleared so the second pass does not add the same rows again.
        _ProductAccounts.DeactivateFilter()
        _FilteredProductAccounts.Clear()

        zFilter = "EntityID in " & _CustomersIDString
        ' If SetCustomer was never called, nothing is copied. The filtered inventory list stays
        ' empty, every balance is zero, and every detail row is hidden.
        If _CustomersIDList IsNot Nothing Then
            If _ShowResidentPrice = True Then
                _FilteredCustProdSalesAccts = Nothing
            End If
            If _CustProdSalesAccts IsNot Nothing Then
                If _FilteredCustProdSalesAccts IsNot Nothing Then
                    _CustProdSalesAccts.DeactivateFilter()
                    _FilteredCustProdSalesAccts.Clear()
                    ' Only rows whose EntityID is in the customer list are copied. The source is
                    ' released so the later pass from ReportStart skips this block.
                    _CustProdSalesAccts.CopyInto(_FilteredCustProdSalesAccts.BaseDataset, zFilter)
                    _CustProdSalesAccts = Nothing
                End If
            End If
            _ProductAccounts.CopyInto(_FilteredProductAccounts.BaseDataset, zFilter)
        End If
    End Sub

    ''' <summary>
    ''' Set ShowResidentPrice, ShowAvgCost, SetCustomer, StartDate and EndDate before this property.
    ''' The setter branches on the two flags, and with resident prices it reads the customer string
    ''' and the dates straight away.
    ''' </summary>
    Public Property Products() As ProductList
        Get
            Return _Products
        End Get
        Set(ByVal Value As ProductList)

            _Products = Value
            ' Resetting the counter keeps the batch refetch marks in step with FetchData.
            _ProductEnumerator = _Products.GetLockedEnumerator()
            _ProductsCounter = 0


            ' Sales accounts are loaded only when actual sales are shown. Resident price reads
            ' invoice details instead.
            If Not _ShowResidentPrice Then
                ' This loads the customer-site sales accounts. CustomerFilter, called below, keeps
                ' only the selected customers' rows.
                _CustProdSalesAccts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.INCOME_CUSTOMERSITE_SALES)
            Else
                _FilteredCustProdSalesAccts = Nothing
            End If
            ' COGS accounts are loaded only for plain cost. Average cost is worked out from the
            ' inventory accounts.
            If Not _ShowAvgCost Then
                _COGSAccts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.EXPENSE_COGS)
            Else
                _COGSAccts = Nothing
            End If
            ' On this pass _ProductAccounts is still the list created with the field, so the copy
            ' that counts here is the sales accounts.
            CustomerFilter()

            If ShowResidentPrice = True Then
                Dim tmpTransactionList As New TransactionList
                ' The invoice IDs between the dates are built once here, and every later batch
                ' fetch reuses them. The list itself is only needed until the IDs are built.
                tmpTransactionList.GetInvoicesForCustomersBetweenDates(_CustomersIDString, StartDate, EndDate)
                _TransactionIDs = tmpTransactionList.BuildTransactionIDList
                tmpTransactionList.Clear()
                tmpTransactionList = Nothing

                _ProductsRemaining = _Products.Count
                ' The first fetch starts with every product and the batch is reduced as needed.
                _ProductsToUse = _ProductsRemaining 'Will be adjusted below
                FetchInventoryDetails()
            End If
        End Set
    End Property

    ''' <summary>
    ''' ReportStart loads inventory accounts for these locations, and Detail_Format loops over them
    ''' for both cost methods. With no locations, no inventory accounts are loaded and every row is
    ''' hidden.
    ''' </summary>
    Private _InventoryLocations As New FinancialEntityList
    ''' <summary>
    ''' Holds only the current batch of invoice details for resident prices. It is Nothing when
    ''' actual sales are shown.
    ''' </summary>
    Private _InventoryDetails As New InventoryDetailList
    Private _IndInventoryDetail As InventoryDetail
    Private _TransactionIDs As String

    'For Modifying Products to Use:
    Private _ProductsCounter As Integer
    ''' <summary>
    ''' The number of products in the next detail batch, and how many products are not yet covered
    ''' by a batch.
    ''' </summary>
    Private _ProductsToUse As Integer
    Private _ProductsRemaining As Integer
    ''' <summary>
    ''' The value of _ProductsCounter at which FetchData loads the next batch.
    ''' </summary>
    Private _RefetchInventoryDetails As Integer
    ''' <summary>
    ''' The total of all batch sizes and the number of fetches. Together they give the average batch
    ''' size used by UpdateProductsToUse.
    ''' </summary>
    Private _SumForAvgProductsUsed As Int64 = 0
    Private _TimesFetched As Integer = 0
    ''' <summary>
    ''' Sizes the next batch. The first batch tries every product. For example, with 1000 products
    ''' cut to 250, 750 remain and the average is 250. That is not below 10 or 50, so the next batch
    ''' is 250.
    ''' </summary>
    Private Sub UpdateProductsToUse(previousDivider As Double)
        '  'this will adjust the number of products to use, based on how much 
        '  'ProductsRemaining, and how successful the last fetch was.

        _TimesFetched += 1

        ' The batch just fetched is no longer remaining.
        _ProductsRemaining -= _ProductsToUse  '1st time all products - first fetch.
        ' _TimesFetched has already been incremented, so this never divides by zero.
        Dim AvgProductsUsed As Long = _SumForAvgProductsUsed / _TimesFetched

        If previousDivider < 1 Then '  'Get Success (1= normal success,otherwise times failed)
            _ProductsToUse += _ProductsToUse '  'had to use a smaller range to get the data, try one higher next time.

        Else '   '1st time though previous divider will be 0
            ' Never ask for more products than remain.
            If _ProductsToUse > _ProductsRemaining Then
                _ProductsToUse = _ProductsRemaining
            ElseIf _ProductsToUse < 10 OrElse AvgProductsUsed < 50 Then
                ' The Double quotient is rounded into the Integer. For example, 750 remaining with
                ' a divider of 2 gives 375.
                _ProductsToUse = _ProductsRemaining / previousDivider
            Else
                _ProductsToUse = AvgProductsUsed
            End If
        End If
        ' Debug output only. It does not affect the batch.
        System.Diagnostics.Debug.WriteLine("Next time " & _ProductsToUse & " will be used, " & _ProductsRemaining & " remain.")
    End Sub
    ''' <summary>
    ''' Loads invoice details for the batch of products that starts at _ProductsCounter, limited to
    ''' the stored invoice IDs. It then sets the refetch mark and sizes the following batch.
    ''' </summary>
    Private Sub FetchInventoryDetails()
        If _ShowResidentPrice = True Then

            Dim NotSuccess As Boolean = False
            Dim previousdivider As Double = 2
            ' The new batch replaces the old one. Detail_Format filters only what is loaded, so
            ' each product must fall inside the batch that is loaded when its row is formatted.
            _InventoryDetails.Clear()
            While NotSuccess = False
                Dim ProductIDs As String = _Products.BuildProductIDListForRange(_ProductsCounter, _ProductsCounter + _ProductsToUse)
                ' Halve the batch until the detail count fits the limit, never going below one
                ' product. CInt rounds half to even, so 5 becomes 2 and 3 becomes 2, and the batch
                ' always loses at least one product, so 2 over 1.25 becomes 1.
                While _InventoryDetails.CountLessThanLimit(ProductIDs, _TransactionIDs, previousdivider) = False And _ProductsToUse > 1
                    _ProductsToUse = Math.Min(_ProductsToUse - 1, CInt(_ProductsToUse / previousdivider))
                    If _ProductsToUse < 1 Then _ProductsToUse = 1
                    System.Diagnostics.Debug.WriteLine("Cutting products to use to " & _ProductsToUse)
                    ProductIDs = _Products.BuildProductIDListForRange(_ProductsCounter, _ProductsCounter + _ProductsToUse)
                End While
                ' A successful load ends the outer loop. An out-of-memory failure loops again with
                ' a smaller batch, built from the same _ProductsCounter.
                Try
                    _InventoryDetails.FindInventoryDetailsForProductsTransactions(ProductIDs, _TransactionIDs)
                    NotSuccess = True
                Catch ex As OutOfMemoryException
                    ' On running out of memory, halve the batch and retry. At a single product,
                    ' report it and rethrow.
                    If _ProductsToUse > 1 Then
                        ' The Double result is rounded into the Integer with round half to even,
                        ' so 3 becomes 2 (from 1.5) and 5 becomes 2 (from 2.5).
                        _ProductsToUse = _ProductsToUse / 2
                        _InventoryDetails.Clear()
                        NotSuccess = False
                    Else
                        NotSuccess = True
                        MsgBox(String.Format("An out of memory exception occured fetching the inventory details for product {0}. Please run for a smaller date range.", ProductIDs), MsgBoxStyle.Critical, "Error")
                        Throw ex
                    End If
                Catch ex As Exception
                    ' Any other failure leaves the loop by propagating to the caller.
                    Throw ex
                End Try
            End While

            ' For example, counter 0 and a batch of 100 set the next fetch for the 101st product.
            _RefetchInventoryDetails = _ProductsCounter + _ProductsToUse + 1

            ' The final batch size, after any cuts, is what feeds the average.
            _SumForAvgProductsUsed += _ProductsToUse

            UpdateProductsToUse(previousdivider) '  'Setup for next fetch.
        Else
            ' Actual-sales mode never reads inventory details, so the list is released.
            _InventoryDetails = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Set before the report runs, because ReportStart reads the locations when it loads accounts.
    ''' </summary>
    Public Property InventoryLocations() As FinancialEntityList
        Get
            Return _InventoryLocations
        End Get
        Set(ByVal Value As FinancialEntityList)
            _InventoryLocations = Value
        End Set
    End Property
    Public Property StartDate() As DateTime
        Get
            Return _StartDate
        End Get
        Set(ByVal Value As DateTime)
            _StartDate = Value
        End Set
    End Property

    ''' <summary>
    ''' EndDate also picks which Type filter Detail_Format applies to invoice details.
    ''' </summary>
    Public Property EndDate() As DateTime
        Get
            Return _EndDate
        End Get
        Set(ByVal Value As DateTime)
            _EndDate = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The document name follows the title.
            Me.Document.Name = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property


    ''' <summary>
    ''' PageFooter_Format increments this and ReportStart resets it. A page's header is formatted
    ''' before its footer, so PageHeader_Format sees 0 on the first page.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""       ' Used to display the report title.
    Private _sSubTitle As String = ""    ' Used to display the report Subtitle.

    Private WithEvents lblTotalCost As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblTotalProfit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblTotalPercent As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private WithEvents lblProduct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblDivider As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbldivider2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Initializes the report.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSalesHdr As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCostHdr As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSales As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCost As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblProfit As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPercent As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPrintedByUser As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalSales As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVProductSaleProfit))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProfit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPercent = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDivider = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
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
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotalSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCost = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalProfit = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalPercent = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbldivider2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCostHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintedByUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDivider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbldivider2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCostHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblSales, Me.lblCost, Me.lblProfit, Me.lblPercent, Me.lblProduct, Me.lblDivider, Me.Label1, Me.Label2, Me.Label3})
        Me.Detail.Height = 0.208!
        Me.Detail.Name = "Detail"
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
        'lblSales
        '
        Me.lblSales.Height = 0.2!
        Me.lblSales.HyperLink = Nothing
        Me.lblSales.Left = 2.799!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "text-align: right; white-space: nowrap"
        Me.lblSales.Text = "2147483647"
        Me.lblSales.Top = 0.0!
        Me.lblSales.Width = 0.8!
        '
        'lblCost
        '
        Me.lblCost.Height = 0.2!
        Me.lblCost.HyperLink = Nothing
        Me.lblCost.Left = 3.724!
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Style = "text-align: right; white-space: nowrap"
        Me.lblCost.Text = "Cost"
        Me.lblCost.Top = 0.0!
        Me.lblCost.Width = 0.8!
        '
        'lblProfit
        '
        Me.lblProfit.Height = 0.2!
        Me.lblProfit.HyperLink = Nothing
        Me.lblProfit.Left = 4.649!
        Me.lblProfit.Name = "lblProfit"
        Me.lblProfit.Style = "text-align: right; white-space: nowrap"
        Me.lblProfit.Text = "Profit"
        Me.lblProfit.Top = 0.0!
        Me.lblProfit.Width = 0.8!
        '
        'lblPercent
        '
        Me.lblPercent.Height = 0.2!
        Me.lblPercent.HyperLink = Nothing
        Me.lblPercent.Left = 5.574!
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Style = "text-align: right; white-space: nowrap"
        Me.lblPercent.Text = "%"
        Me.lblPercent.Top = 0.0!
        Me.lblPercent.Width = 0.8!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.Left = 0.615!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Text = "Fantastic Concrete Ball"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 2.059!
        '
        'lblDivider
        '
        Me.lblDivider.Height = 0.2!
        Me.lblDivider.HyperLink = Nothing
        Me.lblDivider.Left = 5.449!
        Me.lblDivider.Name = "lblDivider"
        Me.lblDivider.Style = ""
        Me.lblDivider.Text = ""
        Me.lblDivider.Top = 0.0!
        Me.lblDivider.Width = 0.125!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 4.524!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = ""
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 0.125!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.599!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = ""
        Me.Label2.Top = 0.0!
        Me.Label2.Width = 0.125!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.674!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = ""
        Me.Label3.Text = ""
        Me.Label3.Top = 0.0!
        Me.Label3.Width = 0.125!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.8861111!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.5!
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
        Me.Shape2.Left = 0.125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.125!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.25!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.125!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.25!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.25!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.125!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.25!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.563!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalSales, Me.lblTotalCost, Me.lblTotalProfit, Me.lblTotalPercent, Me.lbldivider2, Me.TextBox1, Me.TextBox2})
        Me.ReportFooter.Height = 0.28125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalSales
        '
        Me.lblTotalSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalSales.Height = 0.2!
        Me.lblTotalSales.HyperLink = Nothing
        Me.lblTotalSales.Left = 0.0625!
        Me.lblTotalSales.Name = "lblTotalSales"
        Me.lblTotalSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalSales.Text = "Ext. Sales"
        Me.lblTotalSales.Top = 0.0625!
        Me.lblTotalSales.Width = 3.5365!
        '
        'lblTotalCost
        '
        Me.lblTotalCost.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalCost.Height = 0.2!
        Me.lblTotalCost.Left = 3.724!
        Me.lblTotalCost.Name = "lblTotalCost"
        Me.lblTotalCost.Style = "text-align: right"
        Me.lblTotalCost.Text = "Ext. Cost"
        Me.lblTotalCost.Top = 0.062!
        Me.lblTotalCost.Width = 0.8000002!
        '
        'lblTotalProfit
        '
        Me.lblTotalProfit.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalProfit.Height = 0.2!
        Me.lblTotalProfit.Left = 4.649!
        Me.lblTotalProfit.Name = "lblTotalProfit"
        Me.lblTotalProfit.Style = "text-align: right"
        Me.lblTotalProfit.Text = "Ext. Prof"
        Me.lblTotalProfit.Top = 0.062!
        Me.lblTotalProfit.Width = 0.8000002!
        '
        'lblTotalPercent
        '
        Me.lblTotalPercent.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalPercent.Height = 0.2!
        Me.lblTotalPercent.Left = 5.575!
        Me.lblTotalPercent.Name = "lblTotalPercent"
        Me.lblTotalPercent.Style = "text-align: right"
        Me.lblTotalPercent.Text = "Ext. %"
        Me.lblTotalPercent.Top = 0.062!
        Me.lblTotalPercent.Width = 0.8!
        '
        'lbldivider2
        '
        Me.lbldivider2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lbldivider2.Height = 0.2!
        Me.lbldivider2.Left = 3.599!
        Me.lbldivider2.Name = "lbldivider2"
        Me.lbldivider2.Text = Nothing
        Me.lbldivider2.Top = 0.062!
        Me.lbldivider2.Width = 0.125!
        '
        'TextBox1
        '
        Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Height = 0.2!
        Me.TextBox1.Left = 4.524!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = Nothing
        Me.TextBox1.Top = 0.062!
        Me.TextBox1.Width = 0.125!
        '
        'TextBox2
        '
        Me.TextBox2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Height = 0.2!
        Me.TextBox2.Left = 5.449!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Text = Nothing
        Me.TextBox2.Top = 0.062!
        Me.TextBox2.Width = 0.125!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.lblSalesHdr, Me.lblCostHdr, Me.Label15, Me.Label16})
        Me.PageHeader.Height = 0.5194445!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.3125!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.3125!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.615!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.319!
        Me.Label8.Width = 1.3435!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.5!
        Me.Line2.Y2 = 0.5!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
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
        Me.lblSalesHdr.Left = 2.974!
        Me.lblSalesHdr.Name = "lblSalesHdr"
        Me.lblSalesHdr.Style = "text-align: right"
        Me.lblSalesHdr.Text = "Sales"
        Me.lblSalesHdr.Top = 0.312!
        Me.lblSalesHdr.Width = 0.625!
        '
        'lblCostHdr
        '
        Me.lblCostHdr.Height = 0.2!
        Me.lblCostHdr.HyperLink = Nothing
        Me.lblCostHdr.Left = 3.837!
        Me.lblCostHdr.Name = "lblCostHdr"
        Me.lblCostHdr.Style = "text-align: right"
        Me.lblCostHdr.Text = "Cost"
        Me.lblCostHdr.Top = 0.312!
        Me.lblCostHdr.Width = 0.6875!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.824!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: right"
        Me.Label15.Text = "Profit"
        Me.Label15.Top = 0.312!
        Me.Label15.Width = 0.625!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 5.9375!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: right"
        Me.Label16.Text = "%"
        Me.Label16.Top = 0.3125!
        Me.Label16.Width = 0.4375!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintedByUser})
        Me.PageFooter.Height = 0.5625!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.245!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.063!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.375!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.063!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.063001!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.063!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.063!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.063!
        Me.lblPrintDate.Width = 1.125!
        '
        'lblPrintedByUser
        '
        Me.lblPrintedByUser.Height = 0.2!
        Me.lblPrintedByUser.HyperLink = Nothing
        Me.lblPrintedByUser.Left = 0.063!
        Me.lblPrintedByUser.Name = "lblPrintedByUser"
        Me.lblPrintedByUser.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintedByUser.Text = "Printed By: {USER}"
        Me.lblPrintedByUser.Top = 0.25!
        Me.lblPrintedByUser.Width = 2.0625!
        '
        'rptINVProductSaleProfit
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.417084!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDivider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbldivider2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCostHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' One footer is formatted per page, so this counts pages. txtPageCount supplies the total
        ' after "of".
        _iPageNumber += 1  'Keep track of what page we are on.

        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The print date is today's date, not the report's date range.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
        lblPrintedByUser.Text = "Printed By: " & Globals.GlobalSettings.CurrentUser.UserName
    End Sub

    ''' <summary>
    ''' Runs once at the start of each run, after the caller has set the properties and Products,
    ''' and before the first FetchData.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        ' The page count must start again at zero each time the report runs.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        'Go out and find the accounts to mess with:
        _ProductAccounts = New AccountList
        _ProductAccountsNOFILT = New AccountList

        ' Both inventory lists come from the same locations. The unfiltered copy is loaded only
        ' when plain cost needs it as a divisor.
        For Each ent In _InventoryLocations
            _ProductAccounts.DBFindInventoryAccounts(False, 0, ent.EntityID)
            If _ShowAvgCost = False Then
                _ProductAccountsNOFILT.DBFindInventoryAccounts(False, 0, ent.EntityID)
            End If
        Next ent

        ' UseEndDate bounds the changes by EndDate as well as by SinceDate.
        _AccountChanges = New clDatabase.AccountChanges
        _AccountChanges.SinceDate = _StartDate
        _AccountChanges.EndDate = _EndDate
        _AccountChanges.UseEndDate = True
        _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, 0, 0)
        ' This has to follow the inventory account loads above and come before the unused list is
        ' dropped below, because CustomerFilter copies from _ProductAccounts.
        CustomerFilter()

        ' Only one of the two inventory lists is kept. Detail reads _ProductAccounts only for
        ' average cost, and _ProductAccountsNOFILT only for the COGS cost.
        If _ShowAvgCost = False Then
            _ProductAccounts = Nothing
        Else
            _ProductAccountsNOFILT = Nothing
        End If

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header. Later pages follow the user option, and from the
        ' second page on they also repeat the title, which the report header shows only on page
        ' one.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        ' Nothing hides lblTitlePerPage again, so once shown it stays visible for the rest of the
        ' run.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

#Region "   Report Header Format"
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        ' Sets the report title and subtitle.
        lblTitle.Text = _sTitle

        ' An empty subtitle hides the label instead of showing blank space.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Runs after each FetchData and fills one row from _Product and the filtered account lists.
    ''' When _Product is Nothing, nothing is set.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim tmpAccount As Account
        Dim Sales As Long
        Dim Cost As Long
        Dim AcctBal As Int32

        If _Product IsNot Nothing Then
            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription

            '      'Then go through each of the accounts and add them up:
            AcctBal = 0
            ' FetchData has already narrowed this list to the current product's quantity-on-hand
            ' accounts, so the sum is that product's movement for the selected customers.
            For Each tmpAccount In _FilteredProductAccounts
                AcctBal += _AccountChanges.GetBalanceChangeByID(tmpAccount.AccountID, tmpAccount.IsDebitBalance)
            Next tmpAccount

            ' A product with no net inventory change for these customers and locations is hidden,
            ' and it adds nothing to the totals.
            If AcctBal = 0 Then
                Detail.Visible = False
            Else
                Detail.Visible = True

                'Show Resident Price, and the price we have been selling
                If _ShowResidentPrice = True Then
                    Dim CustomerIDInt As Integer
                    Dim SQLEnd As String

                    ' Sales adds up across every selected customer, so the row shows one combined
                    ' resident-price figure.
                    For Each CustomerIDInt In _CustomersIDList
                        ' Which Type value applies depends on whether the range ends before the
                        ' upgrade date.
                        If EndDate < Globals.GlobalSettings.UserOptions.Version5UpgradeDate Then
                            SQLEnd = " AND Type=4"
                        Else
                            SQLEnd = " AND Type=5"
                        End If

                        'Get the different prices we have been selling this 
                        _InventoryDetails.ActivateFilter("ProductOrderCode=" & _Product.OrderCode & SQLEnd & " AND CustomerSiteID = " & CustomerIDInt)
                        ' If no detail has that Type, fall back to every detail for this product
                        ' and customer.
                        If _InventoryDetails.Count = 0 Then
                            _InventoryDetails.DeactivateFilter()
                            _InventoryDetails.ActivateFilter("ProductOrderCode=" & _Product.OrderCode & " AND CustomerSiteID = " & CustomerIDInt)
                        End If
                        ' Each detail adds price times quantity. For example, 3 at 4 plus 2 at 5
                        ' gives 22.
                        For Each _IndInventoryDetail In _InventoryDetails
                            Sales += _IndInventoryDetail.ResidentPrice * _IndInventoryDetail.QtyOrdered
                        Next _IndInventoryDetail
                    Next 'Customer
                Else
                    ' FetchData has filtered this list to the current product's sales accounts, so
                    ' only the selected customers' sales for it are added.
                    For Each tmpAccount In _FilteredCustProdSalesAccts
                        Sales += _AccountChanges.GetBalanceChangeByID(tmpAccount.AccountID, tmpAccount.IsDebitBalance)
                    Next tmpAccount
                End If

                'Now calculate the cost/average cost:
                Dim newInvLoc As FinancialEntity

                If _ShowAvgCost = True Then
                    Dim newAvgCost As Decimal
                    Dim MaxAvgCost As Decimal

                    For Each newInvLoc In _InventoryLocations
                        ' The average is taken as of Now, not as of EndDate.
                        newAvgCost = _Product.GetAverageCost(_ProductAccounts, newInvLoc, Now, True)
                        ' MaxAvgCost starts at 0, so the highest average across locations is used
                        ' and it is never below zero. For example, 1.20 and 1.50 with a balance of
                        ' 10 give a cost of 15.
                        If newAvgCost > MaxAvgCost Then
                            MaxAvgCost = newAvgCost
                        End If
                    Next newInvLoc

                    'Calculate the cost
                    Cost = AcctBal * MaxAvgCost
                Else
                    Dim COGSAcctTot As Int64

                    'Adjust for multiple inventory locations
                    For Each tmpAccount In _ProductAccountsNOFILT
                        ' This all-customer movement is the divisor in the scaling step below.
                        COGSAcctTot += _AccountChanges.GetBalanceChangeByID(tmpAccount.AccountID, tmpAccount.IsDebitBalance)
                    Next tmpAccount

                    For Each newInvLoc In _InventoryLocations
                        ' Each location adds the balance change of the product's COGS account
                        ' there. A location without such an account adds nothing.
                        tmpAccount = _COGSAccts.Find(AccountList.AccountType.EXPENSE_COGS, newInvLoc, Nothing, _Product.ProductID)
                        If tmpAccount IsNot Nothing Then
                            Cost += _AccountChanges.GetBalanceChangeByID(tmpAccount.AccountID, tmpAccount.IsDebitBalance)
                        End If
                    Next newInvLoc

                    ' The COGS accounts cover every customer, so their cost is scaled to this
                    ' customer's share of the inventory movement. For example, cost 1000,
                    ' all-customer movement 40 and filtered movement 10 give 1000 * 10 / 40 = 250.
                    ' "/" yields a Double, which is rounded back into the Long.
                    If COGSAcctTot <> 0 And AcctBal <> COGSAcctTot Then
                        'Different inventory locations have been sold/bought from, so factor out:
                        Cost = Cost * AcctBal / COGSAcctTot
                    End If
                End If

                lblSales.Text = MoneyFormatShort(Sales)
                lblCost.Text = MoneyFormatShort(Cost)
                lblProfit.Text = MoneyFormatShort(Sales - Cost)
                ' A nonzero Long tests True, so zero sales leaves the margin blank instead of
                ' dividing by zero. For example, sales 200 and cost 150 print 25.00. "###.00"
                ' prints 0.5 as ".50".
                If Sales Then
                    lblPercent.Text = ((Sales - Cost) / Sales * 100).ToString("###.00")
                Else
                    lblPercent.Text = ""
                End If

                ' Only visible rows reach this point, so hidden products never affect the totals.
                _TotalSales += Sales
                _TotalCost += Cost
            End If

        End If


    End Sub

#End Region

#Region "   Report Footer Format"
    ''' <summary>
    ''' Supplies one product per record. EOF stays False while the enumerator has products left, and
    ''' Detail_Format runs after each call.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Dim zFilter As String


        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
            ' After this increment the counter is the 1-based position of _Product. The refetch
            ' mark is compared against it, so a first batch of 100 from counter 0 makes the 101st
            ' product trigger the next load.
            _ProductsCounter += 1

            ' When the counter reaches the mark set by the last fetch, load the next batch of
            ' inventory details before this product is printed.
            If _ShowResidentPrice = True AndAlso _ProductsCounter = _RefetchInventoryDetails Then
                FetchInventoryDetails()
            End If

            ' This selects the current product's merchandise inventory accounts, so the balance in
            ' Detail covers only this product.
            zFilter = "SubAccountKey = " & _Product.ProductID & " AND AccountNumber = " & AccountList.AccountType.INVENTORY_QTY_ONHAND
            _FilteredProductAccounts.ActivateFilter(zFilter)
            If _ShowAvgCost = False Then
                ' The unfiltered list exists only for plain cost, because ReportStart sets it to
                ' Nothing otherwise.
                _ProductAccountsNOFILT.ActivateFilter(zFilter)
            End If
            If _ShowResidentPrice = False Then
                ' Sales accounts are keyed to the product in the same way, under the Sales account
                ' number.
                zFilter = "SubAccountKey = " & _Product.ProductID & " AND AccountNumber = " & AccountList.AccountType.INCOME_CUSTOMERSITE_SALES
                ' In resident-price mode the filtered sales list is Nothing, which is why this is
                ' guarded.
                _FilteredCustProdSalesAccts.ActivateFilter(zFilter)
            End If
        Else
            ' Clearing _Product makes Detail_Format skip the end-of-data call.
            eArgs.EOF = True
            _Product = Nothing
        End If

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalSales.Text = MoneyFormatShort(_TotalSales)
        lblTotalCost.Text = MoneyFormatShort(_TotalCost)
        lblTotalProfit.Text = MoneyFormatShort(_TotalSales - _TotalCost)
        ' Uses the same zero test and format as the detail margin. For example, totals of 1000
        ' sales and 800 cost print 20.00.
        If _TotalSales Then
            lblTotalPercent.Text = ((_TotalSales - _TotalCost) / _TotalSales * 100).ToString("###.00")
        Else
            lblTotalPercent.Text = ""
        End If

        ' Totals are cleared so that running the report again does not add to the last run.
        _TotalSales = 0
        _TotalCost = 0

    End Sub

#End Region



End Class
