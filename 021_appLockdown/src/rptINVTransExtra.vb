' Builds a paged report of one product's inventory transactions, one detail row per transaction,
' with quantity columns and a balance column that depends on the chosen account type. The caller
' sets Product, InventoryLocations, Journal, AccountType, Title and Transactions before running;
' assigning Transactions creates the enumerator and loads the name lookup lists. ReportStart
' formats the sections and loads the per-location inventory accounts. FetchData then moves the
' enumerator into _Transaction, and Detail_Format turns it into row text, calling BalanceAfter to
' rebuild each balance from the Journal entries. The page header and footer share _iPageNumber,
' and the report footer shows the total built up in _TotalAmount.
Imports libLockdown
Public Class rptINVTransExtra
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Starts as an empty list, but rows come only from the enumerator that the Transactions setter
    ''' creates.
    ''' </summary>
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' BalanceAfter backs out later movements using only the entries in this list, so a balance
    ''' depends on what the caller loaded here.
    ''' </summary>
    Private _Journal As New JournalList
    ''' <summary>
    ''' The row being formatted; FetchData sets it and clears it to Nothing after the last
    ''' transaction.
    ''' </summary>
    Private _Transaction As Transaction
    ''' <summary>
    ''' Stays Nothing until Transactions is assigned, and nothing else in the class creates or
    ''' rewinds it.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Product As Product
    ''' <summary>
    ''' One list reused by every row's parent-transaction lookup in Detail_Format, so its contents
    ''' belong only to the row last formatted.
    ''' </summary>
    Private _tempTransactions As New TransactionList
    ''' <summary>
    ''' Filled in the Transactions setter with a customer query and then a vendor query, and
    ''' searched by PrimaryEntityID for the name column.
    ''' </summary>
    Private _CustomersVendors As New FinancialEntityList
    Private _Users As New UserList
    ''' <summary>
    ''' Running sum of DisplayAdjustQty over every fetched row, hidden rows included.
    ''' </summary>
    Private _TotalAmount As Int64
    ''' <summary>
    ''' Picks the balance header text and which balance Detail_Format computes; on-hand quantity is
    ''' used when the caller never sets it.
    ''' </summary>
    Private _AccountType As AccountList.AccountType = AccountList.AccountType.INVENTORY_QTY_ONHAND
    ''' <summary>
    ''' Loaded in ReportStart and passed to GetAverageCost; BalanceAfter declares a local of the
    ''' same name and does not use this field.
    ''' </summary>
    Private Accounts As New AccountList
    ''' <summary>
    ''' Has no default, so it must be assigned before the run: ReportStart and the average cost
    ''' branch loop over it.
    ''' </summary>
    Private _InventoryLocations As FinancialEntityList

    ''' <summary>
    ''' Counts pages whose footer has been formatted, so it is 0 while the first page header is
    ''' formatted.
    ''' </summary>
    Private _iPageNumber As Int64 = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBalanceHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAvailableHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomer As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRef As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBackorderQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOrderQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAvailable As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label

    Public Property Product() As Product
        Get
            Return _Product
        End Get
        Set(ByVal Value As Product)
            _Product = Value
        End Set
    End Property
    Public Property InventoryLocations() As FinancialEntityList
        Get
            Return _InventoryLocations
        End Get
        Set(value As FinancialEntityList)
            _InventoryLocations = value
        End Set
    End Property

    Public Property Journal() As JournalList
        Get
            Return _Journal
        End Get
        Set(ByVal Value As JournalList)
            _Journal = Value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a list also restarts enumeration and reloads the customer, vendor and user lists
    ''' that the name column looks up. Changing the list's contents without assigning it does
    ''' neither.
    ''' </summary>
    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
            ' Calls GetEnumerator on the new list, so assigning Nothing fails here rather than at
            ' run time.
            _TransactionEnumerator = CType(_Transactions.GetEnumerator, TransactionList.TransactionsEnumerator)
            ' These three lookups run again on every assignment, whether or not the list changed.
            _CustomersVendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
            _CustomersVendors.DBFind(False, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)
            _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        End Set
    End Property
    ''' <summary>
    ''' Read by ReportHeader_Format and by every Detail_Format call, so it must be set before the
    ''' run starts.
    ''' </summary>
    Public Property AccountType() As AccountList.AccountType
        Get
            Return _AccountType
        End Get
        Set(ByVal Value As AccountList.AccountType)
            _AccountType = Value
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Also names the generated document after the title.
            Document.Name = Value
        End Set
    End Property
    ''' <summary>
    ''' An empty value leaves the subtitle label hidden in ReportHeader_Format.
    ''' </summary>
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent builds all sections and controls; the event handlers below depend on the
    ''' controls it creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVTransExtra))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAvailableHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomer = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRef = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBackorderQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOrderQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAvailable = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAvailableHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBackorderQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrderQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAvailable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.lblDate, Me.lblBalance, Me.lblType, Me.lblCustomer, Me.lblRef, Me.lblBackorderQty, Me.lblOrderQty, Me.lblAvailable})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.txtName, Me.Shape1})
        Me.ReportHeader.Height = 1.302083!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount})
        Me.ReportFooter.Height = 0.25!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label9, Me.Label13, Me.lblBalanceHdr, Me.Line3, Me.Line2, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Label20, Me.Label22, Me.Label23, Me.lblAvailableHdr})
        Me.PageHeader.Height = 0.7611111!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.692708!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5625!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.723958!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.348958!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.348958!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.473958!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.348958!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.473958!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.473958!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.348958!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.473958!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'txtName
        '
        Me.txtName.Height = 0.3125!
        Me.txtName.Left = 1.348958!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-size: 16pt; text-align: center; ddo-char-set: 1"
        Me.txtName.Text = "1030 : ITEM DESCRIPTION"
        Me.txtName.Top = 0.9375!
        Me.txtName.Width = 6.1875!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.286458!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 8.75!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 6.75!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Adjust"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.6875!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.0625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0.375!
        Me.Label13.Width = 0.8125!
        '
        'lblBalanceHdr
        '
        Me.lblBalanceHdr.Height = 0.375!
        Me.lblBalanceHdr.HyperLink = Nothing
        Me.lblBalanceHdr.Left = 7.4375!
        Me.lblBalanceHdr.Name = "lblBalanceHdr"
        Me.lblBalanceHdr.Style = "text-align: right"
        Me.lblBalanceHdr.Text = "OnHand"
        Me.lblBalanceHdr.Top = 0.375!
        Me.lblBalanceHdr.Width = 0.6875!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 8.75!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.8125!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.75!
        Me.Line2.Width = 8.75!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.8125!
        Me.Line2.Y1 = 0.75!
        Me.Line2.Y2 = 0.75!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0.875!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: center"
        Me.Label15.Text = "Type"
        Me.Label15.Top = 0.375!
        Me.Label15.Width = 0.875!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 2.5625!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: left"
        Me.Label16.Text = "Name"
        Me.Label16.Top = 0.375!
        Me.Label16.Width = 1.9375!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 1.75!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: center"
        Me.Label17.Text = "Ref"
        Me.Label17.Top = 0.375!
        Me.Label17.Width = 0.75!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 6.0625!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: right"
        Me.Label18.Text = "Backorder"
        Me.Label18.Top = 0.375!
        Me.Label18.Width = 0.6875!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 5.25!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "text-align: right"
        Me.Label20.Text = "Order"
        Me.Label20.Top = 0.375!
        Me.Label20.Width = 0.6875!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 5.25!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: right"
        Me.Label22.Text = "Qty"
        Me.Label22.Top = 0.5625!
        Me.Label22.Width = 0.6875!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 6.0625!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: right"
        Me.Label23.Text = "Qty"
        Me.Label23.Top = 0.5625!
        Me.Label23.Width = 0.6875!
        '
        'lblAvailableHdr
        '
        Me.lblAvailableHdr.Height = 0.2!
        Me.lblAvailableHdr.HyperLink = Nothing
        Me.lblAvailableHdr.Left = 8.125!
        Me.lblAvailableHdr.Name = "lblAvailableHdr"
        Me.lblAvailableHdr.Style = "text-align: right"
        Me.lblAvailableHdr.Text = "Available"
        Me.lblAvailableHdr.Top = 0.375!
        Me.lblAvailableHdr.Width = 0.6875!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 6.75!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-char-set: 1"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.6875!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.8125!
        '
        'lblBalance
        '
        Me.lblBalance.Height = 0.2!
        Me.lblBalance.HyperLink = Nothing
        Me.lblBalance.Left = 7.458333!
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-char-set: 1"
        Me.lblBalance.Text = "Balance"
        Me.lblBalance.Top = 0!
        Me.lblBalance.Width = 0.6875!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 0.875!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0!
        Me.lblType.Width = 0.875!
        '
        'lblCustomer
        '
        Me.lblCustomer.Height = 0.2!
        Me.lblCustomer.HyperLink = Nothing
        Me.lblCustomer.Left = 2.5625!
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblCustomer.Text = "Customer"
        Me.lblCustomer.Top = 0!
        Me.lblCustomer.Width = 2.625!
        '
        'lblRef
        '
        Me.lblRef.Height = 0.2!
        Me.lblRef.HyperLink = Nothing
        Me.lblRef.Left = 1.75!
        Me.lblRef.Name = "lblRef"
        Me.lblRef.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblRef.Text = "Ref"
        Me.lblRef.Top = 0!
        Me.lblRef.Width = 0.75!
        '
        'lblBackorderQty
        '
        Me.lblBackorderQty.Height = 0.2!
        Me.lblBackorderQty.HyperLink = Nothing
        Me.lblBackorderQty.Left = 6.0625!
        Me.lblBackorderQty.Name = "lblBackorderQty"
        Me.lblBackorderQty.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-char-set: 1"
        Me.lblBackorderQty.Text = "Amount"
        Me.lblBackorderQty.Top = 0!
        Me.lblBackorderQty.Width = 0.6875!
        '
        'lblOrderQty
        '
        Me.lblOrderQty.Height = 0.2!
        Me.lblOrderQty.HyperLink = Nothing
        Me.lblOrderQty.Left = 5.25!
        Me.lblOrderQty.Name = "lblOrderQty"
        Me.lblOrderQty.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-char-set: 1"
        Me.lblOrderQty.Text = "Amount"
        Me.lblOrderQty.Top = 0!
        Me.lblOrderQty.Width = 0.6875!
        '
        'lblAvailable
        '
        Me.lblAvailable.Height = 0.2!
        Me.lblAvailable.HyperLink = Nothing
        Me.lblAvailable.Left = 8.125!
        Me.lblAvailable.Name = "lblAvailable"
        Me.lblAvailable.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-char-set: 1"
        Me.lblAvailable.Text = "Balance"
        Me.lblAvailable.Top = 0!
        Me.lblAvailable.Width = 0.6875!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.25!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 6.5625!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.75!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.8125!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.8125!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.5!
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
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.5!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Visible = False
        Me.lblTotalAmount.Width = 0.875!
        '
        'rptINVTransExtra
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.885417!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAvailableHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBackorderQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrderQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAvailable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' This counter drives the page header's first-page test. It has to be incremented here, after
    ''' that page's header has been formatted.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1

        Call ReportFooterSettings(lblSiteName)

        ' The total page count follows this text from txtPageCount.
        lblPage.Text = "Page " & _iPageNumber & " of "

        ' Uses the date of the moment each footer is formatted, in the current culture's short
        ' date form.
        lblPrintDate.Text = "Printed " & System.DateTime.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Product and InventoryLocations must be set before the run. The inventory accounts of every
    ''' location are loaded here once, for the average cost lookups on each row.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim InventoryLocation As FinancialEntity

        ' Resets the counter so that running the same instance again makes the first page test in
        ' PageHeader_Format true again.
        _iPageNumber = 0

        Call FormatHeader(ReportHeader)
        Call FormatPageFooter(PageFooter)
        Call FormatPageHeader(PageHeader)

        ' Cleared before the lookups so accounts from an earlier run of this instance are not
        ' kept.
        Accounts.Clear()
        ' Runs one account lookup per location, so _Product must not be Nothing whenever the
        ' location list has entries.
        For Each InventoryLocation In _InventoryLocations
            Accounts.DBFindInventoryAccounts(False, _Product.ProductID, InventoryLocation.EntityID)
        Next
    End Sub
    ''' <summary>
    ''' On the first page the footer has not yet counted a page, so _iPageNumber is still 0. The
    ''' column header always shows there; on later pages it follows the user option. The per-page
    ''' title appears from page two on.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' Copied on every page, so a title changed between runs shows on the next run's pages.
        lblTitlePerPage.Text = _sTitle
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        ' Nothing sets this label back to hidden, so after page one it stays visible on every
        ' later page.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
        ' Without a product, the name box keeps the text set at design time.
        If Not _Product Is Nothing Then
            txtName.Text = _Product.OrderCode & " : " & _Product.ShortDescription
        End If
        ' Average cost, sales and value balances have no Available figure, so that column and its
        ' header are hidden for them.
        Select Case _AccountType
            Case AccountList.AccountType.INVENTORY_AVERAGE_COST
                lblBalanceHdr.Text = "Avg Cost"
                lblAvailableHdr.Visible = False
                lblAvailable.Visible = False

            Case AccountList.AccountType.INCOME_CUSTOMERSITE_SALES
                lblBalanceHdr.Text = "Sales"
                lblAvailableHdr.Visible = False
                lblAvailable.Visible = False

            ' The on-hand and on-order types keep the Available column visible.
            Case AccountList.AccountType.INVENTORY_QTY_ONHAND
                lblBalanceHdr.Text = "OnHand"

            Case AccountList.AccountType.INVENTORY_QTY_ONORDER
                lblBalanceHdr.Text = "OnOrder"

            Case AccountList.AccountType.ASSET_INVENTORY
                lblBalanceHdr.Text = "Value"
                lblAvailableHdr.Visible = False
                lblAvailable.Visible = False
            ' Of the named types, only average cost, on-hand and inventory value get a per-row
            ' balance in Detail_Format.
            Case Else
                lblBalanceHdr.Text = "Amount"
        End Select
    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim Vendor As FinancialEntity
        Dim Inventory As FinancialEntity
        Dim User As User
        Dim decAverageCost, decAverageCostLargest As Decimal

        ' Visible is reset on every row because a hidden row below leaves the section hidden.
        If Not _Transaction Is Nothing Then
            Me.Detail.Visible = True
            ' Set back to black on every row so any color change on one row does not carry into
            ' the next.
            lblAmount.ForeColor = Color.Black

            Select Case _Transaction.Type
                ' Adjustments go in the Order column, backorder adjustments in the Backorder
                ' column, and all other types in the Adjust column.
                Case Transaction.TransactionType.ProductAdjustmentDecrease _
                    , Transaction.TransactionType.ProductAdjustmentDecreaseCredit _
                    , Transaction.TransactionType.ProductAdjustmentIncrease _
                    , Transaction.TransactionType.ProductAdjustmentIncreaseDebit _
                    , Transaction.TransactionType.ArchiveInventoryAdjustmentDecrease _
                    , Transaction.TransactionType.ArchiveInventoryAdjustmentDecreaseCredit _
                    , Transaction.TransactionType.ArchiveInventoryAdjustmentIncrease _
                    , Transaction.TransactionType.ArchiveInventoryAdjustmentIncreaseDebit
                    lblAmount.Text = ""
                    lblOrderQty.Text = _Transaction.DisplayAdjustQty
                    lblBackorderQty.Text = ""
                Case Transaction.TransactionType.ProductAdjustmentBackorderDecrease _
                    , Transaction.TransactionType.ProductAdjustmentBackorderDecreaseDebit _
                    , Transaction.TransactionType.ProductAdjustmentBackorderIncrease _
                    , Transaction.TransactionType.ProductAdjustmentBackorderIncreaseCredit _
                    , Transaction.TransactionType.ArchiveInventoryAdjustmentBackorderDecrease _
                    , Transaction.TransactionType.ArchiveInventoryAdjustmentBackorderDecreaseDebit _
                    , Transaction.TransactionType.ArchiveInventoryAdjustmentBackorderIncrease _
                    , Transaction.TransactionType.ArchiveInventoryAdjustmentBackorderIncreaseCredit
                    lblAmount.Text = ""
                    lblOrderQty.Text = ""
                    lblBackorderQty.Text = _Transaction.DisplayAdjustQty
                Case Transaction.TransactionType.ErrorAdjustmentDecrease _
                    , Transaction.TransactionType.ErrorAdjustmentIncrease _
                    , Transaction.TransactionType.ProductConversionIncrease _
                    , Transaction.TransactionType.ProductConversionDecrease
                    ' These rows are hidden, but the code below still runs, so their quantity is
                    ' still added to _TotalAmount.
                    Me.Detail.Visible = False
                Case Else
                    lblAmount.Text = _Transaction.DisplayAdjustQty
                    lblOrderQty.Text = ""
                    lblBackorderQty.Text = ""
            End Select
            ' Uses the current culture's short date form, with no time part.
            lblDate.Text = _Transaction.DatePosted.ToShortDateString
            Select Case _AccountType
                ' Shows the highest average cost among all locations on the transaction date; for
                ' example, 12.50 and 13.10 show 13.10.
                Case AccountList.AccountType.INVENTORY_AVERAGE_COST
                    ' Starting at 0 means that with no locations, or with no cost above 0, the
                    ' column shows 0.
                    decAverageCostLargest = 0
                    For Each Inventory In _InventoryLocations
                        decAverageCost = MoneyFormatExtended(_Product.GetAverageCost(Accounts, Inventory, _Transaction.DatePosted))
                        If decAverageCost > decAverageCostLargest Then decAverageCostLargest = decAverageCost
                    Next
                    lblBalance.Text = decAverageCostLargest
                Case AccountList.AccountType.INVENTORY_QTY_ONHAND
                    ' BalanceAfter returns the balance times 100, and this text is that scaled
                    ' number.
                    lblBalance.Text = BalanceAfter(_Transaction.InventoryID, _Transaction, _AccountType)

                    ' The Available column shows the in-transit balance after this transaction.
                    lblAvailable.Text = BalanceAfter(_Transaction.InventoryID, _Transaction, AccountList.AccountType.INVENTORY_QTY_BACKORDER)
                ' The same scaled balance is passed through MoneyFormat before it is shown.
                Case AccountList.AccountType.ASSET_INVENTORY
                    lblBalance.Text = MoneyFormat(BalanceAfter(_Transaction.InventoryID, _Transaction, _AccountType))
            End Select
            ' For these increase and bill types, the Type column shows the type of the parent
            ' transaction when one is found, and falls back to the row's own type otherwise.
            If _Transaction.Type = Transaction.TransactionType.ProductAdjustmentIncrease _
                Or _Transaction.Type = Transaction.TransactionType.ProductAdjustmentIncreaseDebit _
                Or _Transaction.Type = Transaction.TransactionType.BillDetail _
                Or _Transaction.Type = Transaction.TransactionType.BillDetailCredit _
                Or _Transaction.Type = Transaction.TransactionType.ProductAdjustmentBackorderIncrease _
                Or _Transaction.Type = Transaction.TransactionType.ProductAdjustmentBackorderIncreaseCredit _
                Or _Transaction.Type = Transaction.TransactionType.ArchiveInventoryAdjustmentBackorderIncrease _
                Or _Transaction.Type = Transaction.TransactionType.ArchiveInventoryAdjustmentBackorderIncreaseCredit Then
                ' Looks up the parent by ParentTransactionID on every such row, one query per row.
                _tempTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Transaction.ParentTransactionID)
                ' An empty result means no parent was found, and the row's own type is used
                ' instead.
                If _tempTransactions.Count > 0 Then
                    Dim ParentTransaction As Transaction
                    ParentTransaction = _tempTransactions.Item(0)
                    lblType.Text = ParentTransaction.DisplayType
                Else
                    lblType.Text = _Transaction.DisplayType
                End If
            Else
                lblType.Text = _Transaction.DisplayType
            End If
            ' A matching customer or vendor is named first, and otherwise the transaction's user.
            Vendor = _CustomersVendors.Find(_Transaction.PrimaryEntityID)
            If Not Vendor Is Nothing Then
                lblCustomer.Text = Vendor.DisplayName
            Else
                User = _Users.Find(_Transaction.UserID)
                lblCustomer.Text = User.DisplayName
            End If

            ' The test is on Reference, but the text shown comes from CustomerInvoiceReference.
            ' Substring starts at IndexOf plus 1 and takes Length minus IndexOf minus 1
            ' characters: for "INV-1042" that is start 4, length 8 - 3 - 1 = 4.
            If _Transaction.Reference > 0 Then
                ' Keeps the text after the first hyphen; for example, "INV-1042" gives "1042".
                ' Without a hyphen, IndexOf returns -1 and the whole string is kept.
                lblRef.Text = _Transaction.CustomerInvoiceReference.Substring(_Transaction.CustomerInvoiceReference.IndexOf("-") + 1, (_Transaction.CustomerInvoiceReference.Length - _Transaction.CustomerInvoiceReference.IndexOf("-")) - 1)
            Else
                lblRef.Text = ""
            End If

            ' Added only when _Transaction is set, so the final FetchData pass, which clears it,
            ' adds nothing.
            _TotalAmount += _Transaction.DisplayAdjustQty
        End If
    End Sub
    ''' <summary>
    ''' Returns the balance as it stood right after the given transaction: the current balance of
    ''' the matching accounts minus every later journal movement. An InventoryEntityID of 0 takes
    ''' the matching accounts at every location. The result is scaled by 100; for example, a current
    ''' balance of 50 with later movements netting +8 returns 4200.
    ''' </summary>
    Private Function BalanceAfter(InventoryEntityID As Integer, Transaction As Transaction, AccountType As AccountList.AccountType) As Decimal
        Dim Accounts As AccountList
        Dim Account As Account
        Dim JournalEntry As JournalEntry
        Dim sFilterString As String
        Dim TransactionBalance As Decimal
        Dim AccountBalance As Decimal

        ' Loads the product's accounts again on every call, so an on-hand row loads them twice,
        ' once for each balance column.
        Accounts = _Product.LoadAccounts(0)

        ' AccountBalance and TransactionBalance start at 0 and build up over all matching
        ' accounts, so with InventoryEntityID 0 the result is the total for every location.
        For Each Account In Accounts

            ' Only accounts of the requested type are summed. Every match adds its whole current
            ' balance before later movements are taken back out.
            If (Account.AccountNumber = AccountType) And ((Account.EntityID = InventoryEntityID) Or (InventoryEntityID = 0)) Then
                AccountBalance += Account.BalancePrecise

                sFilterString =
                    "AccountID = '" & Account.AccountID.ToString & "' AND (" & _
                    "(DatePosted > '" & Transaction.DatePosted.ToString & "' AND TransactionID <> '" & Transaction.TransactionID & "') OR " & _
                    "(DatePosted = '" & Transaction.DatePosted.ToString & "' AND TransactionID > '" & Transaction.TransactionID.ToString & "')" & _
                    ")"

                ' The whole journal is scanned once for each matching account, so the work grows
                ' with accounts times journal entries on every row.
                For Each JournalEntry In _Journal
                    With JournalEntry
                        ' "Later" means posted on a later date, or on the same date with a higher
                        ' TransactionID. Same-day order therefore rests on TransactionID, and this
                        ' transaction's own entries stay in the balance.
                        If (.AccountID = Account.AccountID) And _
                            ((.DatePosted > Transaction.DatePosted And .TransactionID <> Transaction.TransactionID) Or _
                            (.DatePosted = Transaction.DatePosted And .TransactionID > Transaction.TransactionID)) Then
                            If (Account.AccountNumber = AccountType) Then
                                ' Debits raise a debit-balance account and credits raise the other
                                ' kind. Undoing a later entry takes its movement back out of the
                                ' current balance.
                                If Account.IsDebitBalance Then
                                    TransactionBalance += .DBAmountPrecise
                                    TransactionBalance -= .CRAmountPrecise
                                Else
                                    TransactionBalance -= .DBAmountPrecise
                                    TransactionBalance += .CRAmountPrecise
                                End If
                            End If
                        End If
                    End With
                Next
            End If
        Next

        ' Worked example for a credit-balance account: a current balance of 30 and one later
        ' credit of 5 give TransactionBalance 5, so the result is (30 - 5) * 100 = 2500.
        Return (AccountBalance - TransactionBalance) * 100
    End Function
    ''' <summary>
    ''' Feeds one transaction per detail row. Transactions must be assigned before the report runs,
    ''' because only its setter creates the enumerator. At the end _Transaction is cleared, so
    ''' Detail_Format writes nothing for that pass.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Setting EOF to False tells the report to format another Detail section for the
        ' transaction just fetched.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            ' Setting EOF to True ends the detail rows. Running the same instance again gives no
            ' rows until Transactions is assigned again, because that is what creates a fresh
            ' enumerator.
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shows the raw Int64 sum of every fetched row's DisplayAdjustQty, with no number formatting.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The footer and this label start hidden, so the total shows only if something makes them
        ' visible.
        lblTotalAmount.Text = _TotalAmount
    End Sub
End Class
