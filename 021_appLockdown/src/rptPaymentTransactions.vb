' Prints the transactions recorded against one bill, one detail row each, with a running remaining
' balance. Before running the report, the caller sets BillTransaction, which seeds the balance,
' and Transactions, which creates the enumerator. ReportStart resets the page count and applies
' shared section formatting. ReportHeader_Format then looks up the bill's two entities into
' _Entities, which Detail_Format reuses for each row's type text. For each row, FetchData moves
' the enumerator into _Transaction and Detail_Format prints it and adjusts _DebtRemaining;
' PageFooter_Format counts pages, PageHeader_Format reads that count, and ReportFooter_Format
' prints totals taken from the bill itself.
Option Explicit On

Imports libLockdown

Public Class rptPaymentTransactions
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Transactions must be assigned before the report runs, because the setter creates the
    ''' enumerator that FetchData reads. Assigning a new list restarts iteration from its first
    ''' item.
    ''' </summary>
    Public _Transactions As New TransactionList
    Public Property Transactions() As TransactionList
        Set(ByVal value As TransactionList)
            Me._Transactions = value
            Me._TransactionEnumerator = Me._Transactions.GetEnumerator
        End Set
        Get
            Return Me._Transactions
        End Get
    End Property
    ''' <summary>
    ''' The row currently being printed, set by FetchData and read by Detail_Format; it is Nothing
    ''' once the list is exhausted.
    ''' </summary>
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _BillTransaction As Transaction
    ''' <summary>
    ''' ReportHeader_Format, PageHeader_Format and ReportFooter_Format all dereference this bill, so
    ''' it must be set before the report runs.
    ''' </summary>
    Public Property BillTransaction() As Transaction
        Set(ByVal value As Transaction)
            Me._BillTransaction = value
            ' Seeds the running balance. Set this before any detail row formats, and set it again
            ' before a rerun, because nothing else resets the balance.
            Me._DebtRemaining = Me._BillTransaction.WriteAmount
        End Set
        Get
            Return Me._BillTransaction
        End Get
    End Property
    Private _tempTransactions As New TransactionList
    Private _Totalcharged As Long
    ''' <summary>
    ''' Running balance, starting at the bill's WriteAmount and adjusted by each detail row in turn.
    ''' </summary>
    Private _DebtRemaining As Integer = 0
    ''' <summary>
    ''' Shared between ReportHeader_Format, which fills it, and Detail_Format, which reads its first
    ''' entry for every row.
    ''' </summary>
    Private _Entities As New FinancialEntityList
    Private _AllUsers As New UserList
    ''' <summary>
    ''' Counts footers formatted so far in this run; reset in ReportStart, raised in
    ''' PageFooter_Format and read in PageHeader_Format.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    ''' <summary>
    ''' Both headers read the stored title at format time, so it must be set before the report runs;
    ''' the setter also names the generated document.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            Me.Document.Name = Value
        End Set
    End Property
    Private _sSubTitle As String = ""
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property
    ''' <summary>
    ''' InitializeComponent creates every section and control that the handlers below write to, so
    ''' it must run before the report starts.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach the Format handlers to these sections.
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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStartAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemaining As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotalCollected As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBalanceRemaining As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
#Region "ActiveReports Designer generated code"
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPaymentTransactions))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemaining = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lblTotalCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceRemaining = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStartAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemaining, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceRemaining, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStartAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblReceipt, Me.lblAmount, Me.lblType, Me.lblDate, Me.lblRemaining})
        Me.Detail.Height = 0.219!
        Me.Detail.Name = "Detail"
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0.019!
        Me.lblReceipt.Width = 0.813!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 4.645833!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.8125!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 0.8229167!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0.019!
        Me.lblType.Width = 0.75!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 1.572917!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.019!
        Me.lblDate.Width = 0.75!
        '
        'lblRemaining
        '
        Me.lblRemaining.Height = 0.2!
        Me.lblRemaining.HyperLink = Nothing
        Me.lblRemaining.Left = 5.521!
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblRemaining.Text = "Amount"
        Me.lblRemaining.Top = 0!
        Me.lblRemaining.Width = 0.9375!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.78125!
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
        Me.lblSubTitle.Height = 0.1875!
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalCollected, Me.lblBalanceRemaining})
        Me.ReportFooter.Height = 0.2909722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalCollected
        '
        Me.lblTotalCollected.Border.TopStyle = CType(6, GrapeCity.ActiveReports.BorderLineStyle)
        Me.lblTotalCollected.Height = 0.2!
        Me.lblTotalCollected.HyperLink = Nothing
        Me.lblTotalCollected.Left = 0!
        Me.lblTotalCollected.Name = "lblTotalCollected"
        Me.lblTotalCollected.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCollected.Text = "Total"
        Me.lblTotalCollected.Top = 0.0625!
        Me.lblTotalCollected.Width = 5.52!
        '
        'lblBalanceRemaining
        '
        Me.lblBalanceRemaining.Border.TopStyle = CType(6, GrapeCity.ActiveReports.BorderLineStyle)
        Me.lblBalanceRemaining.Height = 0.2!
        Me.lblBalanceRemaining.HyperLink = Nothing
        Me.lblBalanceRemaining.Left = 5.521!
        Me.lblBalanceRemaining.Name = "lblBalanceRemaining"
        Me.lblBalanceRemaining.Style = "text-align: right; white-space: nowrap"
        Me.lblBalanceRemaining.Text = "Total"
        Me.lblBalanceRemaining.Top = 0.062!
        Me.lblBalanceRemaining.Width = 0.9375!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label6, Me.Label9, Me.Line2, Me.Line3, Me.Label20, Me.lblStartAmount, Me.Label1, Me.Label2})
        Me.PageHeader.Height = 0.7916667!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.458!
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
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold; text-align: left"
        Me.Label6.Text = "Receipt"
        Me.Label6.Top = 0.375!
        Me.Label6.Width = 0.6455!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 4.208333!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-weight: bold; text-align: right"
        Me.Label9.Text = "Adjusted"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 1.25!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.562!
        Me.Line2.Width = 6.521!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 6.521!
        Me.Line2.Y1 = 0.562!
        Me.Line2.Y2 = 0.562!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.458!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 6.458!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 5.583!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-weight: bold; text-align: right"
        Me.Label20.Text = "Remaining"
        Me.Label20.Top = 0.375!
        Me.Label20.Width = 0.875!
        '
        'lblStartAmount
        '
        Me.lblStartAmount.Height = 0.2!
        Me.lblStartAmount.HyperLink = Nothing
        Me.lblStartAmount.Left = 5.52!
        Me.lblStartAmount.Name = "lblStartAmount"
        Me.lblStartAmount.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblStartAmount.Text = "StartAmount"
        Me.lblStartAmount.Top = 0.575!
        Me.lblStartAmount.Width = 0.9375!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.823!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-weight: bold; text-align: center"
        Me.Label1.Text = "Type"
        Me.Label1.Top = 0.375!
        Me.Label1.Width = 0.7500002!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 1.573!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-weight: bold; text-align: center"
        Me.Label2.Text = "Date"
        Me.Label2.Top = 0.375!
        Me.Label2.Width = 0.75!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.4999999!
        Me.PageFooter.Name = "PageFooter"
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
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.062!
        Me.Line1.Width = 6.459!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 6.459!
        Me.Line1.Y1 = 0.062!
        Me.Line1.Y2 = 0.062!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.4375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.062!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.125!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.062!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.438!
        Me.lblPrintDate.Left = 0!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; ddo-char-set: 1"
        Me.lblPrintDate.Text = "Printed MM/dd/yyyy hh:mm tt"
        Me.lblPrintDate.Top = 0.06200001!
        Me.lblPrintDate.Width = 1.782!
        '
        'rptPaymentTransactions
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.4585!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStartAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region
    ''' <summary>
    ''' Runs once per page, after that page's header and detail rows, and fills the footer's site
    ''' name, page label and printed-on text.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' Counted here, after that page's header has formatted.
        Me._iPageNumber += 1

        ReportFooterSettings(Me.lblSiteName)

        ' The txtPageCount summary supplies the total after "of".
        lblPage.Text = "Page " & Me._iPageNumber & " of "
        Me.lblPrintDate.Text = GetReportPrintedOnBy()
    End Sub
    ''' <summary>
    ''' Runs once before any section formats, so page numbering restarts at 1 each time the same
    ''' instance runs.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Me._iPageNumber = 0
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub
    ''' <summary>
    ''' Runs at the top of each page, before that page's detail rows and footer.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = Me._sTitle
        ' The page number is still 0 on the first page because the footer increments it
        ' afterwards. The first page always shows the header; later pages follow the user option.
        If Me._iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' The large title in the report header covers page one, so the per-page title only appears
        ' from page two on.
        If Me._iPageNumber > 0 Then
            ' Nothing sets the label back to False, so once shown it stays visible on every later
            ' page.
            Me.lblTitlePerPage.Visible = True
        End If
        ' Every page repeats the bill's original amount here, not the running balance reached at
        ' that page.
        Me.lblStartAmount.Text = MoneyFormat(Me._BillTransaction.WriteAmount)
    End Sub
    ''' <summary>
    ''' Runs once, before the first page header and before any detail row formats.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = Me._sTitle
        ' Item(0) and Item(1) below assume both lookups each add one entity, in this order. If
        ' either entity is missing, the subtitle line fails.
        Me._Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.BillTransaction.PrimaryEntityID)
        Me._Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, Me.BillTransaction.SecEntityID)
        ' Builds two lines, for example "T100 Rent" then "Primary name --Pay To:  Secondary name",
        ' from the transaction ID, its comment and the two entity names.
        lblSubTitle.Text = Me.BillTransaction.TransactionID & " " & Me.BillTransaction.CommentOrig & vbNewLine & _
                        Me._Entities.Item(0).DisplayName & " --Pay To:  " & Me._Entities.Item(1).DisplayName
        Me.lblSubTitle.Visible = True
    End Sub

    ''' <summary>
    ''' One flag for the whole run, toggled after each printed row so neighbouring rows differ in
    ''' background.
    ''' </summary>
    Private _Shade As Boolean = True
    ''' <summary>
    ''' Runs once for each FetchData call that returned a row, using the _Transaction that call
    ''' stored.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        If Not Me._Transaction Is Nothing Then
            lblReceipt.Text = Me._Transaction.TransactionID
            ' The same label controls are reused for every row, so the colour is set on each row
            ' rather than once.
            Me.lblAmount.ForeColor = Color.Black
            ' Item(0) is filled in ReportHeader_Format, which runs before any detail row.
            lblType.Text = _Transaction.DisplayType(Me._Entities.Item(0))

            ' These three types print negated and raise the remaining balance, while every other
            ' type lowers it. Example: a bill of 500, then a type-4501 row of 50, shows -50 with
            ' 550 remaining; a later row of 100 shows 100 with 450 remaining.
            If Me._Transaction.Type = Transaction.TransactionType.BillPaymentVoid OrElse Me._Transaction.Type = Transaction.TransactionType.ResidentDebtWriteoffVoid OrElse Me._Transaction.Type = Transaction.TransactionType.ResidentDebtTransferVoid Then
                lblAmount.Text = MoneyFormat(-Me._Transaction.WriteAmount)
                ' The balance carries over from row to row, so each row must be formatted once, in
                ' fetch order.
                Me._DebtRemaining += Me._Transaction.WriteAmount
            Else
                lblAmount.Text = MoneyFormat(Me._Transaction.WriteAmount)
                Me._DebtRemaining -= Me._Transaction.WriteAmount
            End If

            ' ToShortDateString follows the current culture's short date pattern, so the printed
            ' format depends on the machine's settings.
            lblDate.Text = Me._Transaction.DatePosted.ToShortDateString
            ' Shows the balance after this row's adjustment, so the last row's value is the total
            ' effect of all rows on the bill amount.
            lblRemaining.Text = MoneyFormat(Me._DebtRemaining)

            If Me._Shade Then
                Detail.BackColor = Color.Gainsboro
            Else
                Detail.BackColor = Color.White
            End If
            ' Alternates the row background, starting with Gainsboro on the first row.
            Me._Shade = Not Me._Shade
        End If
    End Sub
    ''' <summary>
    ''' The report engine calls this before each detail row, and once more at the end, when it
    ''' returns EOF.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Setting EOF to True ends the detail section. An empty list therefore prints headers and
        ' footers with no rows.
        If Me._TransactionEnumerator.MoveNext Then
            ' Leaving EOF False tells the engine another detail row follows, which Detail_Format
            ' then prints from _Transaction.
            eArgs.EOF = False
            Me._Transaction = Me._TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            ' A Nothing transaction makes Detail_Format leave the row's labels untouched.
            Me._Transaction = Nothing
        End If
    End Sub
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        ' Example: a bill with WriteAmount 500 and ClrAmount 150 prints 150 collected and 350
        ' remaining.
        Me.lblTotalCollected.Text = MoneyFormat(Me.BillTransaction.ClrAmount)
        ' Uses the bill's own figures rather than the running row balance, so the two can differ.
        Me.lblBalanceRemaining.Text = MoneyFormat(Me.BillTransaction.WriteAmount - Me.BillTransaction.ClrAmount)
    End Sub
End Class
