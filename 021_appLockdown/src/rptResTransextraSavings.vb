' Prints one resident's transaction history as an ActiveReports section report, one Detail row per
' transaction pulled from a TransactionList enumerator in FetchData. The caller sets Resident
' (which loads its accounts), Journal and Transactions before the run, since the event handlers
' read them without further setup. ReportStart resets the page counter and hands the sections to
' shared formatting helpers, ReportHeader_Format fills the resident name, location, account
' balances and photo once, and PageHeader_Format uses the counter that PageFooter_Format advances
' to decide what later pages show. Each Detail_Format chooses whether the row is visible and which
' column holds its amount, then rebuilds the main and savings balances through BalanceAfter, which
' walks every matching account and every journal entry on each call. Every row's WriteAmount is
' added to _TotalAmount, which ReportFooter_Format prints.
Imports System.IO
Imports GrapeCity.ActiveReports.Controls
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' Section report that prints one resident's transactions with running main and savings balances.
''' Resident, Journal and Transactions must be set before running. Balances are rebuilt per row from
''' the journal.
''' </summary>
Public Class rptResTransextraSavings
	Inherits GrapeCity.ActiveReports.SectionReport
    ' our transaction list
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' Read only by BalanceAfter; with the default empty list no later entries are backed out, so
    ''' each balance comes from the current account balances alone.
    ''' </summary>
    Private _Journal As New JournalList
    ''' <summary>
    ''' The current row: FetchData sets it to the enumerator's Current and to Nothing at end of
    ''' data, and Detail_Format reads it.
    ''' </summary>
    Private _Transaction As Transaction
    ' the enumerator that traverses the list
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Only ReportHeader_Format checks this for Nothing; Detail_Format and BalanceAfter dereference
    ''' it directly on every row.
    ''' </summary>
    Private _Resident As FinancialEntity
    Private _tempTransactions As New TransactionList
    ''' <summary>
    ''' Detail_Format adds each row's WriteAmount here and ReportFooter_Format prints the sum.
    ''' </summary>
    Dim _TotalAmount As Long
    Private _DisplaySpendingBalance As Boolean = False
    ''' <summary>
    ''' True keeps the bill amount and bill collected columns; PageHeader_Format and Detail_Format
    ''' both read it.
    ''' </summary>
    Private _ShowDebtColumn As Boolean = True
    Private _BankAccounts As BankAccountList = New BankAccountList()
    Private _BankAccountIDs As ArrayList = New ArrayList()
    ''' <summary>
    ''' Counts formatted page footers, so it is 0 until the first page's footer has run.
    ''' </summary>
    Dim _iPageNumber As Long = 0
    ''' <summary>
    ''' Empty title and subtitle are the defaults; an empty subtitle keeps lblSubTitle hidden in
    ''' ReportHeader_Format.
    ''' </summary>
    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind each section's Format event.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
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
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHDRComment As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHDRBillAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBalanceHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHDRBillCollect As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lbl As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtResName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtResLocation As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private picResident As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBillAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblBillClrAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblMainBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblVolSavings As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblManSavings As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its SummaryType is PageCount, so it prints the total page count beside lblPage.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' When true, BalanceAfter returns the account's own balance without subtracting the other main
    ''' accounts.
    ''' </summary>
    Public Property ShowSpendingBalance() As Boolean
        Get
            Return _DisplaySpendingBalance
        End Get
        Set(ByVal Value As Boolean)
            _DisplaySpendingBalance = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting Resident loads its accounts at once, because BalanceAfter reads them through
    ''' GetAccounts. Assigning Nothing throws here.
    ''' </summary>
    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
            Resident.LoadAccounts()
        End Set
    End Property

    ''' <summary>
    ''' Journal entries are matched to the resident's accounts by AccountID inside BalanceAfter, so
    ''' entries for other accounts in this list are skipped there.
    ''' </summary>
    Public Property Journal() As JournalList
        Get
            Return _Journal
        End Get
        Set(ByVal Value As JournalList)
            _Journal = Value
        End Set
    End Property

    ' property to allow us to assign a bunch of
    ' transactions to the report
    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
            ' Each assignment starts a fresh enumerator, which is the only way the row cursor
            ' returns to the first transaction.
            _TransactionEnumerator _
             = _Transactions.GetEnumerator
        End Set
    End Property
    ''' <summary>
    ''' False hides the bill amount and bill collected columns and shifts the comment column left.
    ''' </summary>
    Public Property ShowDebtColumn() As Boolean
        Get
            ' Only hiding is applied: a False value hides the debt columns, and True leaves the
            ' designer layout as it is.
            Return _ShowDebtColumn
        End Get
        Set(ByVal Value As Boolean)
            _ShowDebtColumn = Value
        End Set
    End Property
    Public Property BankAccounts() As BankAccountList
        Get
            Return _BankAccounts
        End Get
        Set(ByVal Value As BankAccountList)
            _BankAccounts = Value

            ' IDs are appended to the existing list and not cleared first, so each assignment adds
            ' to earlier ones.
            For Each b As BankAccount In BankAccounts
                _BankAccountIDs.Add(b.BankAccountID)
            Next
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The title also names the generated document.
            Me.Document.Name = value
        End Set
    End Property
    ''' <summary>
    ''' A non-empty value makes ReportHeader_Format show lblSubTitle with this text.
    ''' </summary>
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' All sections and controls come from InitializeComponent; the data properties are set on the
    ''' built object afterwards.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ' NOTE: The following procedure is required by the ActiveReports Designer
    ' It can be modified using the ActiveReports Designer.
    ' Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResTransextraSavings))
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
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHDRComment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHDRBillAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHDRBillCollect = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtResName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtResLocation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picResident = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBillClrAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblMainBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblVolSavings = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblManSavings = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHDRComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHDRBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHDRBillCollect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picResident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMainBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVolSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblManSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtComment, Me.lblReceipt, Me.lblType, Me.lblDate, Me.lblBillAmount, Me.lblBillClrAmount, Me.lblAmount, Me.lblMainBalance, Me.lblVolSavings, Me.lblManSavings})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.90625!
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
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label11, Me.lblTitlePerPage, Me.Label6, Me.lblHDRComment, Me.Label9, Me.Label13, Me.lblHDRBillAmount, Me.lblBalanceHdr, Me.lblHDRBillCollect, Me.Line3, Me.Line2, Me.lbl, Me.Label17, Me.txtResName, Me.txtResLocation, Me.txtBalance, Me.txtAcct, Me.picResident})
        Me.PageHeader.Height = 1.853472!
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
        Me.lblSubTitle.Height = 0.3125!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.6875!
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
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.348958!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.348958!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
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
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.348958!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.473958!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.473958!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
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
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.473958!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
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
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 1.4375!
        Me.Shape14.Width = 8.75!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 1.6875!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: center"
        Me.Label11.Text = "Type"
        Me.Label11.Top = 1.4375!
        Me.Label11.Width = 0.75!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.8125!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 1.0625!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: left"
        Me.Label6.Text = "Receipt"
        Me.Label6.Top = 1.4375!
        Me.Label6.Width = 0.5!
        '
        'lblHDRComment
        '
        Me.lblHDRComment.Height = 0.2!
        Me.lblHDRComment.HyperLink = Nothing
        Me.lblHDRComment.Left = 3.75!
        Me.lblHDRComment.Name = "lblHDRComment"
        Me.lblHDRComment.Style = ""
        Me.lblHDRComment.Text = "Comment"
        Me.lblHDRComment.Top = 1.4375!
        Me.lblHDRComment.Width = 1.4375!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 6.125!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Adjust"
        Me.Label9.Top = 1.4375!
        Me.Label9.Width = 0.6875!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.875!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 1.4375!
        Me.Label13.Width = 0.8125!
        '
        'lblHDRBillAmount
        '
        Me.lblHDRBillAmount.Height = 0.375!
        Me.lblHDRBillAmount.HyperLink = Nothing
        Me.lblHDRBillAmount.Left = 2.5!
        Me.lblHDRBillAmount.Name = "lblHDRBillAmount"
        Me.lblHDRBillAmount.Style = "text-align: center"
        Me.lblHDRBillAmount.Text = "Bill Amount"
        Me.lblHDRBillAmount.Top = 1.4375!
        Me.lblHDRBillAmount.Width = 0.5625!
        '
        'lblBalanceHdr
        '
        Me.lblBalanceHdr.Height = 0.375!
        Me.lblBalanceHdr.HyperLink = Nothing
        Me.lblBalanceHdr.Left = 8.25!
        Me.lblBalanceHdr.Name = "lblBalanceHdr"
        Me.lblBalanceHdr.Style = "text-align: right"
        Me.lblBalanceHdr.Text = "Man Savings"
        Me.lblBalanceHdr.Top = 1.4375!
        Me.lblBalanceHdr.Width = 0.5625!
        '
        'lblHDRBillCollect
        '
        Me.lblHDRBillCollect.Height = 0.375!
        Me.lblHDRBillCollect.HyperLink = Nothing
        Me.lblHDRBillCollect.Left = 3.1875!
        Me.lblHDRBillCollect.Name = "lblHDRBillCollect"
        Me.lblHDRBillCollect.Style = "text-align: center"
        Me.lblHDRBillCollect.Text = "Bill Collect"
        Me.lblHDRBillCollect.Top = 1.4375!
        Me.lblHDRBillCollect.Width = 0.5!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.4375!
        Me.Line3.Width = 8.75!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.8125!
        Me.Line3.Y1 = 1.4375!
        Me.Line3.Y2 = 1.4375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.8125!
        Me.Line2.Width = 8.75!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.8125!
        Me.Line2.Y1 = 1.8125!
        Me.Line2.Y2 = 1.8125!
        '
        'lbl
        '
        Me.lbl.Height = 0.375!
        Me.lbl.HyperLink = Nothing
        Me.lbl.Left = 6.8125!
        Me.lbl.Name = "lbl"
        Me.lbl.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: inherit; dd" &
    "o-char-set: 1"
        Me.lbl.Text = "Main Balance"
        Me.lbl.Top = 1.4375!
        Me.lbl.Width = 0.6875!
        '
        'Label17
        '
        Me.Label17.Height = 0.375!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 7.5625!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: inherit; dd" &
    "o-char-set: 1"
        Me.Label17.Text = "Vol Savings"
        Me.Label17.Top = 1.4375!
        Me.Label17.Width = 0.625!
        '
        'txtResName
        '
        Me.txtResName.Height = 0.3125!
        Me.txtResName.Left = 1.598958!
        Me.txtResName.Name = "txtResName"
        Me.txtResName.Style = "font-size: 16pt; text-align: center; ddo-char-set: 1"
        Me.txtResName.Text = "198712312:  JOHN DOE"
        Me.txtResName.Top = 0.0625!
        Me.txtResName.Width = 6.1875!
        '
        'txtResLocation
        '
        Me.txtResLocation.Height = 0.25!
        Me.txtResLocation.Left = 1.598958!
        Me.txtResLocation.Name = "txtResLocation"
        Me.txtResLocation.Style = "font-size: 12pt; text-align: center; ddo-char-set: 1"
        Me.txtResLocation.Text = "BLDG A  WING B ROOM C BUNK 3"
        Me.txtResLocation.Top = 0.375!
        Me.txtResLocation.Width = 6.1875!
        '
        'txtBalance
        '
        Me.txtBalance.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBalance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBalance.Height = 0.25!
        Me.txtBalance.Left = 5.742188!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtBalance.Text = "Balance"
        Me.txtBalance.Top = 0.6875!
        Me.txtBalance.Width = 0.875!
        '
        'txtAcct
        '
        Me.txtAcct.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtAcct.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtAcct.Height = 0.25!
        Me.txtAcct.Left = 2.768229!
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtAcct.Text = "Account Name"
        Me.txtAcct.Top = 0.6875!
        Me.txtAcct.Width = 2.973958!
        '
        'picResident
        '
        Me.picResident.Height = 0.8125!
        Me.picResident.ImageData = Nothing
        Me.picResident.Left = 7.8125!
        Me.picResident.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picResident.Name = "picResident"
        Me.picResident.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picResident.Top = 0.4375!
        Me.picResident.Width = 0.90625!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 3.75!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "vertical-align: top"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.0!
        Me.txtComment.Width = 2.3125!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0.0625!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0.0!
        Me.lblReceipt.Width = 0.813!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 1.6875!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0.0!
        Me.lblType.Width = 0.75!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.8125!
        '
        'lblBillAmount
        '
        Me.lblBillAmount.Height = 0.2!
        Me.lblBillAmount.Left = 2.4375!
        Me.lblBillAmount.Name = "lblBillAmount"
        Me.lblBillAmount.Style = "text-align: right; vertical-align: top"
        Me.lblBillAmount.Text = "Amount"
        Me.lblBillAmount.Top = 0.0!
        Me.lblBillAmount.Width = 0.625!
        '
        'lblBillClrAmount
        '
        Me.lblBillClrAmount.Height = 0.2!
        Me.lblBillClrAmount.Left = 3.0625!
        Me.lblBillClrAmount.Name = "lblBillClrAmount"
        Me.lblBillClrAmount.Style = "text-align: right; vertical-align: top"
        Me.lblBillClrAmount.Text = "Amount"
        Me.lblBillClrAmount.Top = 0.0!
        Me.lblBillClrAmount.Width = 0.625!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.Left = 6.125!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-size: 9pt; text-align: right; vertical-align: top; ddo-char-set: 1"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.688!
        '
        'lblMainBalance
        '
        Me.lblMainBalance.Height = 0.2!
        Me.lblMainBalance.Left = 6.8125!
        Me.lblMainBalance.Name = "lblMainBalance"
        Me.lblMainBalance.Style = "font-size: 9pt; text-align: right; vertical-align: top; ddo-char-set: 1"
        Me.lblMainBalance.Text = "Balance"
        Me.lblMainBalance.Top = 0.0!
        Me.lblMainBalance.Width = 0.688!
        '
        'lblVolSavings
        '
        Me.lblVolSavings.Height = 0.2!
        Me.lblVolSavings.Left = 7.5!
        Me.lblVolSavings.Name = "lblVolSavings"
        Me.lblVolSavings.Style = "font-size: 9pt; text-align: right; vertical-align: top; ddo-char-set: 1"
        Me.lblVolSavings.Text = "Balance"
        Me.lblVolSavings.Top = 0.0!
        Me.lblVolSavings.Width = 0.688!
        '
        'lblManSavings
        '
        Me.lblManSavings.Height = 0.2!
        Me.lblManSavings.Left = 8.1875!
        Me.lblManSavings.Name = "lblManSavings"
        Me.lblManSavings.Style = "font-size: 9pt; text-align: right; vertical-align: top; ddo-char-set: 1"
        Me.lblManSavings.Text = "Balance"
        Me.lblManSavings.Top = 0.0!
        Me.lblManSavings.Width = 0.688!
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
        Me.Line1.Height = 0.0!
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
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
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
        'rptResTransextraSavings
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.90625!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Norma" &
            "l"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "N" &
            "ormal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Norma" &
            "l"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHDRComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHDRBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHDRBillCollect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picResident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMainBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVolSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblManSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub

    ''' <summary>
    ''' Runs once before any section is formatted, so the helpers below see the sections in their
    ''' designer state.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Resetting the counter lets a rerun start again at page 1.
        _iPageNumber = 0
        ' FormatHeader, FormatPageFooter and FormatPageHeader are given whole sections before the
        ' first Format event fires.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    ''' <summary>
    ''' Fires once per page, after that page's header has been formatted.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The page number rises only here. It is therefore still 0 while the first page's header
        ' is formatted, and PageHeader_Format relies on that.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' On the third page this reads "Page 3 of " and txtPageCount next to it supplies the
        ' total, for example "Page 3 of 7".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses today's date in the current culture's short date format, not the date of any
        ' transaction.
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        ' Set on every page, even when the label stays hidden.
        lblTitlePerPage.Text = _sTitle
        ' Pages after the first show either the resident subheader or the per-page title,
        ' depending on the user option.
        If _iPageNumber > 0 AndAlso GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports Then
            ' Neither branch runs on the first page, because _iPageNumber is still 0 there, so
            ' page one keeps the designer state: resident fields shown and lblTitlePerPage hidden.
            lblTitlePerPage.Visible = False
            txtResName.Visible = True
            txtResLocation.Visible = True
            txtAcct.Visible = True
            txtBalance.Visible = True
            picResident.Visible = True
        ElseIf _iPageNumber > 0 AndAlso
            Not GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports Then
            ' Later pages without the subheader swap the resident block for the per-page title.
            lblTitlePerPage.Visible = True
            txtResName.Visible = False
            txtResLocation.Visible = False
            txtAcct.Visible = False
            txtBalance.Visible = False
            picResident.Visible = False
            ' The shrunken height is never restored, so it holds for every later page of this run.
            PageHeader.Height = 0.03
        End If
        ' The first page header always shows. Later ones follow the ShowReportHeaderFooter option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If Not _ShowDebtColumn Then
            ' Nothing sets these headings back to visible, and the move gives the same location on
            ' each page, so repeating it per page changes nothing after the first time.
            lblHDRBillCollect.Visible = False
            lblHDRBillAmount.Visible = False
            ' With the debt columns hidden, the comment heading takes the bill-amount heading's
            ' place.
            lblHDRComment.Location = lblHDRBillAmount.Location
        End If
        ' Only the heading text changes here; Detail_Format switches the values under it on the
        ' same option.
        If GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports Then
            Label17.Text = "Med Savings"
        End If
    End Sub

    ''' <summary>
    ''' Runs once, for the report header on the first page.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' Length is read directly, so this relies on SubTitle never being set to Nothing.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

        ' The resident fields and photo are in the page header but are filled once here. Later
        ' pages reuse these values.
        If _Resident IsNot Nothing Then
            ' DisplayName is printed as given, with no formatting added here.
            txtResName.Text = Resident.DisplayName
            ' The four location parts are joined with single spaces and empty parts are kept, so
            ' Location1 "A" with the other three empty gives "A" followed by three spaces.
            txtResLocation.Text = Resident.Location1 & " " & Resident.Location2 & " " & Resident.Location3 & " " & Resident.Location4
            Dim sbBalances As New Text.StringBuilder
            Dim sbAccounts As New Text.StringBuilder
            ' sbAccounts and sbBalances are filled by the same call and go to the side-by-side
            ' text boxes txtAcct and txtBalance; the fourth argument is passed as Nothing.
            ReportFunctions.BuildAccountBalanceList(Resident, sbAccounts, sbBalances, Nothing)
            txtAcct.Text = sbAccounts.ToString
            txtBalance.Text = sbBalances.ToString
            ' Any failure to load the photo is swallowed. The picture stays empty and the report
            ' still prints.
            Try
                If GlobalSettings.UserOptions.ResidentPhotosEnabled Then
                    ' Photos come from PhotoFolder on disk when shared folders are allowed,
                    ' otherwise from the SharedDocument store. Either way, an empty PhotoFile
                    ' falls back to BookingID plus ".jpg".
                    If GlobalSettings.StationConfig.AllowSharedFolders Then
                        If Resident.PhotoFile.Length > 0 Then
                            ' The file bitmap is copied into a new Bitmap and the Using block
                            ' disposes the original, so the photo file is not held open while the
                            ' report exists.
                            Using bmp As New Bitmap(Path.Combine(GlobalSettings.UserOptions.PhotoFolder, Resident.PhotoFile))
                                picResident.Image = New Bitmap(bmp)
                            End Using
                        Else
                            ' With no PhotoFile, a BookingID of 1234 looks for "1234.jpg" in
                            ' PhotoFolder.
                            Using bmp As New Bitmap(Path.Combine(GlobalSettings.UserOptions.PhotoFolder, Resident.BookingID & ".jpg"))
                                picResident.Image = New Bitmap(bmp)
                            End Using
                        End If
                    Else
                        If Resident.PhotoFile.Length > 0 Then
                            ' Any exception from GetDataByNameAndType or from the Bitmap
                            ' constructor ends in the empty Catch below, leaving picResident
                            ' without an image.
                            picResident.Image = New Bitmap(SharedDocument.GetDataByNameAndType(Resident.PhotoFile, SharedDocument.FileTypes.PhotoFolder))
                        Else
                            picResident.Image = New Bitmap(SharedDocument.GetDataByNameAndType(Resident.BookingID & ".jpg", SharedDocument.FileTypes.PhotoFolder))
                        End If
                    End If
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub
    ' event that gets raised as each detail section is rendered
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' make sure the reader has been assigned
        If _Transaction IsNot Nothing Then
            ' Section controls are reused for every row. Visibility, colour and bill texts are
            ' reset here so the previous transaction's values do not carry over.
            Detail.Visible = True
            ' The receipt column shows the raw TransactionID.
            lblReceipt.Text = _Transaction.TransactionID
            lblAmount.ForeColor = Color.Black
            lblBillAmount.Text = ""
            lblBillClrAmount.Text = ""
            ' Type text and adjust amount are worked out with the resident as context; the second
            ' Select below may blank the amount again.
            lblType.Text = _Transaction.DisplayType(_Resident)
            lblAmount.Text = _Transaction.DisplayAdjustAmount(_Resident)
            ' This Select only decides visibility; colour and column placement are chosen in the
            ' next Select, which runs for hidden rows too.
            Select Case _Transaction.Type
                Case Transaction.TransactionType.Bill
                    ' Hides bills for commissary or restitution where the primary entity is not
                    ' this resident, and bills of any outside or void type. Hidden rows still go
                    ' through the rest of this routine, including the total at the end.
                    If (_Transaction.PrimaryEntityID <> _Resident.EntityID And
                        _Transaction.Type = Transaction.TransactionType.Bill And
                        (_Transaction.BillType = Transaction.BillTypeEnum.Commissary Or _Transaction.BillType = Transaction.BillTypeEnum.Restitution)) _
                        Or (_Transaction.Type = Transaction.TransactionType.Bill AndAlso
                        (_Transaction.BillType = Transaction.BillTypeEnum.OutsideExclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.OutsideInclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.VoidExclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.VoidInclude)) Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If

                ' Waive rows are hidden whatever their other fields hold.
                Case Transaction.TransactionType.Waive
                    Detail.Visible = False
                ' DebitOn and DebitOff rows are hidden only when their AddType is
                ' AdjustBankAccountCreditOn; every other AddType shows.
                Case Transaction.TransactionType.DebitOn
                    If _Transaction.AddType = Transaction.AddTypeEnum.AdjustBankAccountCreditOn Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                Case Transaction.TransactionType.DebitOff
                    If _Transaction.AddType = Transaction.AddTypeEnum.AdjustBankAccountCreditOn Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                ' Outside and void bill types, included or excluded, are hidden here just as for
                ' Bill rows.
                Case Transaction.TransactionType.UnbillWriteBill
                    If _Transaction.BillType = Transaction.BillTypeEnum.OutsideInclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.OutsideExclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.VoidExclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.VoidInclude Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                ' Same four outside and void bill types as UnbillWriteBill.
                Case Transaction.TransactionType.UnWriteBill
                    If _Transaction.BillType = Transaction.BillTypeEnum.OutsideInclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.OutsideExclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.VoidExclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.VoidInclude Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                ' Every type not handled above lands here; only WriteBill can be hidden, and only
                ' for the outside and void bill types, while all other types show.
                Case Else
                    If _Transaction.Type = Transaction.TransactionType.WriteBill AndAlso
                        (_Transaction.BillType = Transaction.BillTypeEnum.OutsideInclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.OutsideExclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.VoidExclude Or
                        _Transaction.BillType = Transaction.BillTypeEnum.VoidInclude) Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
            End Select


            ' Runs for visible and hidden rows alike; the colour set here lasts only for this row,
            ' since the top of this routine resets it to black.
            Select Case _Transaction.Type
                Case Transaction.TransactionType.rptAcctBal_Adj_Chg
                    ' Only this type gets a red adjust amount.
                    lblAmount.ForeColor = Color.Red
                ' These types show their amounts in the bill and collected columns instead of the
                ' adjust column.
                Case Transaction.TransactionType.Bill, Transaction.TransactionType.UnWriteBill, Transaction.TransactionType.ResidentDebtWriteoff, Transaction.TransactionType.ResidentDebtWriteoffVoid
                    lblAmount.Text = ""
                    ' Bill-style rows show WriteAmount and ClrAmount in the two debt columns and
                    ' leave the adjust column blank.
                    lblBillAmount.Text = MoneyFormat(_Transaction.WriteAmount)
                    lblBillClrAmount.Text = MoneyFormat(_Transaction.ClrAmount)
                ' These types print no adjust amount and leave the bill columns blank as reset at
                ' the top, so the row carries only date, type, comment and balances.
                Case Transaction.TransactionType.UnWithdraw, Transaction.TransactionType.UnWithdrawType2, Transaction.TransactionType.CloseCheck, Transaction.TransactionType.CloseCheck2, Transaction.TransactionType.UnEmpCheck, Transaction.TransactionType.UnEmpCheck2
                    lblAmount.Text = ""
                ' Check rows likewise show no adjust amount.
                Case Transaction.TransactionType.Check
                    lblAmount.Text = ""
            End Select

            ' The comment is resolved with the resident's EntityID, not the resident object used
            ' for type and amount.
            txtComment.Text = _Transaction.DisplayComment(_Resident.EntityID)
            ' Posting date in the current culture's short date format.
            lblDate.Text = _Transaction.DatePosted.ToShortDateString
            Select Case _Transaction.Type
                ' BalanceForward is the only type that skips the balance columns.
                Case Transaction.TransactionType.BalanceForward
                    lblMainBalance.Text = ""
                    lblManSavings.Text = ""
                    lblVolSavings.Text = ""
                    ' A beginning-balance row has blank balance columns and skips the BalanceAfter
                    ' work. It still gets the debt-column layout and the total below.
                    GoTo end2
            End Select
            ' For adjustments and spending-to-main money transfers, the transaction's own adjust
            ' amount is added on top of the reconstructed main balance.
            If _Transaction.Type = Transaction.TransactionType.Adjust OrElse (_Transaction.Type = Transaction.TransactionType.tfr_Spending_Main AndAlso _Transaction.ComboType = Transaction.ComboTypeEnum.Money) Then
                ' For example, BalanceAfter returning 4300 and an AdjustAmount of 200 prints 4500
                ' in the main balance column.
                lblMainBalance.Text = _
                MoneyFormat(BalanceAfter(_Transaction, ResidentBalanceType.ResidentBalanceTypeEnum.Main) + _
                            _Transaction.AdjustAmount(_Resident))
            Else
                ' All other types show the rebuilt main balance unchanged.
                lblMainBalance.Text = _
                MoneyFormat(BalanceAfter(_Transaction, ResidentBalanceType.ResidentBalanceTypeEnum.Main))
            End If
            ' Normally the Man column sums Man2 and Gift savings, and the Vol column shows
            ' volunteer savings. With the med-savings option, Man shows Man2 alone and the Vol
            ' column, retitled in the page header, shows Gift savings.
            If Not GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports Then
                ' For example, Savings 1000 and SavingsMedical 250 print 1250. Each BalanceAfter
                ' call rescans all accounts and the whole journal, so this path makes four scans
                ' per row.
                lblManSavings.Text = _
                MoneyFormat(BalanceAfter(_Transaction, ResidentBalanceType.ResidentBalanceTypeEnum.Savings) + _
                BalanceAfter(_Transaction, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical))
                lblVolSavings.Text = _
                MoneyFormat(BalanceAfter(_Transaction, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary))
            ElseIf GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports Then
                ' This path makes three BalanceAfter calls per row: Main, then Savings and
                ' SavingsMedical once each.
                lblManSavings.Text =
                MoneyFormat(BalanceAfter(_Transaction, ResidentBalanceType.ResidentBalanceTypeEnum.Savings))
                lblVolSavings.Text =
                MoneyFormat(BalanceAfter(_Transaction, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical))
            End If
' The BalanceForward GoTo lands here, so such rows still get the column layout and the total.
end2:
            ' Moving the comment into the bill-amount slot keeps the detail row aligned with the
            ' header, which gets the same move in PageHeader_Format.
            If Not _ShowDebtColumn Then
                lblBillAmount.Visible = False
                lblBillClrAmount.Visible = False
                ' The same location is assigned on every row, so rows after the first keep the
                ' moved position.
                txtComment.Location = lblBillAmount.Location
            End If
            ' This adds WriteAmount for every transaction, including hidden rows and non-bill
            ' types.
            _TotalAmount += _Transaction.WriteAmount
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds a balance as it stood right after the given transaction. It starts from each
    ''' account's current balance and backs out every journal entry posted later. Example: balance
    ''' 5000, later entries CR 1000 and DB 300, gives 5000 - (1000 - 300) = 4300.
    ''' </summary>
    Private Function BalanceAfter(ByVal Transaction As Transaction,
                                  ByVal SubAccountKey As ResidentBalanceType.ResidentBalanceTypeEnum) As Long
        ' Net of later entries on the base accounts, credits minus debits.
        Dim lBalance As Long
        ' Sum of the base accounts' current balances, the starting point before later entries are
        ' backed out.
        Dim lAdjustments As Long
        ' Current balances of ASSET_RESIDENT_DEBT accounts, gathered only when the Main balance is
        ' asked for.
        Dim lOtherMainAccountBalance As Long
        Dim je As JournalEntry
        ' Later debits minus credits on those debt accounts, so their current balance can be wound
        ' back too.
        Dim lBankAdjustments As Long
        Dim acct As Account
        ' GetAccounts reads the accounts that the Resident setter loaded; those accounts are the
        ' only ones considered.
        Dim AccountList As AccountList = _Resident.GetAccounts()
        Dim sWhere As String
        ' Accounts of any other AccountNumber are skipped entirely, and their journal entries
        ' never count.
        For Each acct In AccountList
            If (acct.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES AndAlso _
                acct.SubAccountKey = SubAccountKey) Or acct.AccountNumber = _
                AccountList.AccountType.ASSET_RESIDENT_DEBT Or _
                    acct.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE Then
                ' Matching main checking and bank-account balances form the base. Payroll balances
                ' count only toward Main, as lOtherMainAccountBalance.
                If (acct.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES AndAlso _
                    acct.SubAccountKey = SubAccountKey) Or _
                    acct.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE Then
                    ' The matching subaccount and the fund balance add to the base for every
                    ' balance type.
                    lAdjustments += acct.Balance
                ElseIf SubAccountKey = ResidentBalanceType.ResidentBalanceTypeEnum.Main Then
                    ' Debt balances count only for Main; for a savings type they are skipped here
                    ' and later.
                    lOtherMainAccountBalance += acct.Balance
                End If
                sWhere = "AccountID = '" & acct.AccountID.ToString & _
                        "' AND ((DatePosted > '" & Transaction.DatePosted.ToString & _
                                "' AND TransactionID <> '" & Transaction.TransactionID & _
                               "') OR (DatePosted = '" & Transaction.DatePosted.ToString & _
                               "' AND TransactionID > '" & Transaction.TransactionID.ToString & "'))"
                ' The whole journal is walked once for each qualifying account, so each call's
                ' cost grows with accounts times entries.
                For Each je In _Journal
                    ' VB's And binds tighter than Or. An entry counts as later if it was posted on
                    ' a later date with another TransactionID, or on the same date with a greater
                    ' TransactionID. Changing this order changes which rows a balance includes.
                    If je.AccountID = acct.AccountID And (je.DatePosted > Transaction.DatePosted And je.TransactionID <> Transaction.TransactionID Or
                        je.DatePosted = Transaction.DatePosted And je.TransactionID > Transaction.TransactionID) Then
                        ' Entries of the accounts whose balances form the base above (the matching
                        ' main checking subaccount and the fund balance) move lBalance. Resident
                        ' debt entries go into lBankAdjustments, with the sign reversed, and only
                        ' when the Main balance is asked for.
                        If (acct.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES AndAlso _
                            AccountList.Find(AccountList.FindEnum.ByID, je.AccountID).SubAccountKey = SubAccountKey) Or _
                            acct.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE Then
                            ' A later credit of 800 and a later debit of 200 leave lBalance at
                            ' 600, which the return subtracts from the current balance.
                            lBalance -= je.DBAmount
                            lBalance += je.CRAmount
                        ElseIf SubAccountKey = ResidentBalanceType.ResidentBalanceTypeEnum.Main Then
                            ' Signs are the reverse of lBalance: a later debit of 150 on a debt
                            ' account adds 150 here.
                            lBankAdjustments -= je.CRAmount
                            lBankAdjustments += je.DBAmount
                        End If
                    End If
                Next
            End If
        Next
        ' With the spending view on, only the reconstructed account balance is returned. Otherwise
        ' the other main-account amounts, net of their later entries, are subtracted too.
        If _DisplaySpendingBalance Then
            ' For example, a current balance of 6000 with a net later credit of 500 returns 5500.
            Return (lAdjustments - lBalance)
        Else
            ' With a base of 6000, later net 500, debt balance 400 and a later debt debit of 150,
            ' the result is 5500 - (400 - 150) = 5250.
            Return (lAdjustments - lBalance) - (lOtherMainAccountBalance - lBankAdjustments)
        End If
    End Function
    ' event that gets raised when the
    ' data values are needed
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' _TransactionEnumerator is created only in the Transactions setter. Transactions must be
        ' assigned before the report runs, or this line throws on Nothing.
        If _TransactionEnumerator.MoveNext Then
            ' EOF False tells the engine another Detail row follows, and Detail_Format then reads
            ' the _Transaction set next.
            eArgs.EOF = False
            ' Current is only valid after a MoveNext that returned True, which is why it is read
            ' in this branch alone.
            _Transaction = _TransactionEnumerator.Current
        Else
            ' EOF True ends the detail rows; the report and page footers follow.
            eArgs.EOF = True
            ' Clearing _Transaction makes Detail_Format skip the trailing call after EOF.
            _Transaction = Nothing
        End If
    End Sub
    ''' <summary>
    ''' lblTotalAmount sits in the report footer, which is hidden by the designer settings.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        ' Prints _TotalAmount as the Detail_Format calls left it, formatted by MoneyFormat.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub
End Class
