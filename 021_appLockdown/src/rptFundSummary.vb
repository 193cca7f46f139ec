' Prints a fund summary as an ActiveReports section report. The caller assigns Funds, Accounts,
' BankAccountID, the two dates and the titles, then runs it. ReportStart zeroes the running totals
' and loads the two change sets from the database. FetchData then hands one fund at a time to
' Detail_Format through _Fund, and Detail_Format turns that fund's accounts at each bank into one
' row and adds it to the totals that ReportFooter_Format prints last. PageFooter_Format and
' PageHeader_Format share a page counter to decide which headings show.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' Report with one Detail row per fund from Funds, summing that fund's ledger accounts across every
''' bank account in _BankAccounts. The figures come from two sets of balance changes, one since
''' StartDate and one since SinceDate. The ReportFooter shows the column totals.
''' </summary>
Public Class rptFundSummary

    Inherits SectionReport
    ''' <summary>
    ''' Detail_Format searches this list in two ways. Find looks up each fund's standard ledger
    ''' accounts per bank, and a full scan through the Accounts property, which returns this same
    ''' list, matches resident-credit accounts on number and sub-account key. It must hold the
    ''' accounts of every bank in _BankAccounts for a fund's figures to be complete.
    ''' </summary>
    Public _Accounts As New AccountList
    Private _Journal As JournalEntry
    ''' <summary>
    ''' Starts as a new list with no enumerator. Only the Funds setter replaces it and creates
    ''' _FundEnumerator.
    ''' </summary>
    Private _SiteFunds As New FinancialEntityList
    ''' <summary>
    ''' Created only by the Funds setter and never reset, so Funds must be assigned before each run.
    ''' Otherwise FetchData has no enumerator, or resumes where the last run ended.
    ''' </summary>
    Private _FundEnumerator As FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' The fund for the record in progress. FetchData sets it just before the Detail section
    ''' formats and sets it to Nothing once the funds run out.
    ''' </summary>
    Private _Fund As FinancialEntity
    ''' <summary>
    ''' Holds balance changes since SinceDate. Subtracting a change from an account's current
    ''' balance gives the end balance, and subtracting it from the matching change in
    ''' _StartAcctChanges gives the movement between the two dates.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges
    ''' <summary>
    ''' Rebuilt on every ReportStart. _AccountChanges is created once with the report and only
    ''' reloaded.
    ''' </summary>
    Private _StartAcctChanges As clDatabase.AccountChanges

    Private _bUseSinceDate As Boolean
    Private _SinceDate As Date
    Private _bUseStartDate As Boolean = False
    Private _StartDate As Date
    Private _bShowDetails As Boolean
    ''' <summary>
    ''' The seven totals below are added to only for active funds in Detail_Format. Credits and
    ''' expenses are kept with the sign of the balance change and negated only for display.
    ''' </summary>
    Private _TotalStart As Integer
    Private _TotalEnd As Integer
    Private _TotalCashIn As Integer
    Private _TotalSalesIn As Integer
    Private _TotalOtherIn As Integer
    Private _TotalResCredits As Integer
    Private _TotalOtherExpense As Integer
    Private _BankAccountID As Integer
    ''' <summary>
    ''' Filled only by the BankAccountID setter, so BankAccountID must be set before the report
    ''' runs. Detail_Format walks every entry for each fund, so a fund's row sums across all of
    ''' them.
    ''' </summary>
    Private _BankAccounts As New BankAccountList
    ''' <summary>
    ''' Number of page footers formatted so far in this run. ReportStart sets it back to zero,
    ''' PageFooter_Format raises it, and PageHeader_Format tests it to tell the first page from
    ''' later ones.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    ''' <summary>
    ''' Starts empty rather than Nothing because ReportHeader_Format reads its Length. Assigning
    ''' Nothing through SubTitle would make that read throw.
    ''' </summary>
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' Read only in ReportStart, where it becomes _AccountChanges.SinceDate, so a change takes
    ''' effect on the next run and not partway through a report.
    ''' </summary>
    Public Property SinceDate As Date
        Get
            Return _SinceDate
        End Get
        Set(value As Date)
            _SinceDate = value
        End Set
    End Property
    ''' <summary>
    ''' Also read only in ReportStart, for the rebuilt _StartAcctChanges. With StartDate the earlier
    ''' date, the flow columns show the movement in the period between the two dates. Swapping the
    ''' dates flips their signs.
    ''' </summary>
    Public Property StartDate As Date
        Get
            Return _StartDate
        End Get
        Set(value As Date)
            _StartDate = value
        End Set
    End Property
    Public Property UseSinceDate As Boolean
        Get
            Return _bUseSinceDate
        End Get
        Set(value As Boolean)
            _bUseSinceDate = value
        End Set
    End Property
    Public Property UseStartDate As Boolean
        Get
            Return _bUseStartDate
        End Get
        Set(value As Boolean)
            _bUseStartDate = value
        End Set
    End Property
    Public Property ShowDetails As Boolean
        Get
            Return _bShowDetails
        End Get
        Set(value As Boolean)
            _bShowDetails = value
        End Set
    End Property
    Public Property Funds As FinancialEntityList
        Get
            Return _SiteFunds
        End Get
        Set(value As FinancialEntityList)
            _SiteFunds = value
            ' The enumerator is taken at assignment time, so this must be the list the report is
            ' meant to print.
            _FundEnumerator = _SiteFunds.GetLockedEnumerator
        End Set
    End Property
    ''' <summary>
    ''' Replaces the list that Detail_Format searches. Nothing is cached from it between records, so
    ''' each row reads whatever list is assigned at that moment.
    ''' </summary>
    Public Property Accounts As AccountList
        Get
            Return _Accounts
        End Get
        Set(value As AccountList)
            _Accounts = value
        End Set
    End Property
    ''' <summary>
    ''' The bank list is loaded when this property is assigned, not when the report runs.
    ''' </summary>
    Public Property BankAccountID As Integer
        Get
            Return _BankAccountID
        End Get
        Set(value As Integer)
            _BankAccountID = value
            ' Zero means every bank account from the global settings. Any other value loads just
            ' that one account.
            If _BankAccountID = 0 Then
                Globals.GlobalSettings.BankAccounts.CopyInto(_BankAccounts.BaseDataset)
            Else
                _BankAccounts.DBFind(BankAccountList.DBFindEnum.ByID, _BankAccountID)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The title feeds lblTitle on the first page and lblTitlePerPage on later pages. Both read
    ''' _sTitle when their section formats.
    ''' </summary>
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Keeps the document name in step with the printed title.
            Me.Document.Name = value
        End Set
    End Property
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

#Region " Active Reports Designer generated code "

    ''' <summary>
    ''' Only builds the layout. Data arrives through the property setters, and the database is
    ''' queried by the BankAccountID setter and again at ReportStart.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Active Reports Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Formats once at the top of the report and holds the title frame with its decorative shapes.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    ''' <summary>
    ''' Holds the column headings and the per-page title. PageHeader_Format shows or hides the whole
    ''' section page by page.
    ''' </summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label41 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label42 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label43 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label44 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label45 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' The seven Detail figures sit in adjacent 0.8125-inch columns at Left 3.125, 3.9375, 4.75,
    ''' 5.5625, 6.375, 7.1875 and 8.0, in the order start, cash in, sales, other income, credits,
    ''' other expense, end. The footer totals reuse these positions, so a moved column needs its
    ''' total moved too.
    ''' </summary>
    Private lblStart As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDetailName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCashIn As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOtherExpense As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEnd As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOtherIncome As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCredits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Spans from 0.0625 with width 3.875, ending at 3.9375. That is the same right edge as
    ''' lblStart (3.125 plus 0.8125), so its right-aligned text lines up under the start column
    ''' while the label also covers the fund-name area.
    ''' </summary>
    Private lblStartTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCashInTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOtherIncomeTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCreditTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOtherExpenseTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEndTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptFundSummary))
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
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblStart = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashIn = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOtherExpense = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEnd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOtherIncome = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCredits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblStartTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashInTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOtherIncomeTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCreditTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOtherExpenseTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEndTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStartTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashInTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherIncomeTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherExpenseTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblStart, Me.lblDetailName, Me.lblCashIn, Me.lblOtherExpense, Me.lblEnd, Me.lblSales, Me.lblOtherIncome, Me.lblCredits})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.7916667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblStartTotal, Me.lblSalesTotal, Me.lblCashInTotal, Me.lblOtherIncomeTotal, Me.lblCreditTotal, Me.lblOtherExpenseTotal, Me.lblEndTotal})
        Me.ReportFooter.Height = 0.3125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label31, Me.Label33, Me.Label34, Me.Label35, Me.Label36, Me.Label37, Me.Label38, Me.Label39, Me.Label40, Me.Label41, Me.Label42, Me.Label43, Me.Label44, Me.Label45, Me.Line3, Me.Line4})
        Me.PageHeader.Height = 0.75!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.Line1})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.713542!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.713542!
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
        Me.Shape2.Left = 1.338542!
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
        Me.Shape3.Left = 1.338542!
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
        Me.Shape4.Left = 1.463542!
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
        Me.Shape5.Left = 1.338542!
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
        Me.Shape8.Left = 7.463542!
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
        Me.Shape11.Left = 7.463542!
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
        Me.Shape12.Left = 7.338542!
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
        Me.Shape13.Left = 7.463542!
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
        Me.Shape1.Left = 1.276042!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 8.75!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.682292!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label31
        '
        Me.Label31.Height = 0.1875!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 3.25!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label31.Text = "Start"
        Me.Label31.Top = 0.375!
        Me.Label31.Width = 0.8125!
        '
        'Label33
        '
        Me.Label33.Height = 0.1875!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 4.1875!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label33.Text = "Cash"
        Me.Label33.Top = 0.375!
        Me.Label33.Width = 0.6875!
        '
        'Label34
        '
        Me.Label34.Height = 0.1875!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 6.5!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label34.Text = "Resident"
        Me.Label34.Top = 0.375!
        Me.Label34.Width = 0.8125!
        '
        'Label35
        '
        Me.Label35.Height = 0.1875!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 8.1875!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label35.Text = "End"
        Me.Label35.Top = 0.375!
        Me.Label35.Width = 0.6875!
        '
        'Label36
        '
        Me.Label36.Height = 0.1875!
        Me.Label36.HyperLink = Nothing
        Me.Label36.Left = 3.25!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label36.Text = "Balance"
        Me.Label36.Top = 0.5625!
        Me.Label36.Width = 0.8125!
        '
        'Label37
        '
        Me.Label37.Height = 0.1875!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 4.1875!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label37.Text = "In"
        Me.Label37.Top = 0.5625!
        Me.Label37.Width = 0.6875!
        '
        'Label38
        '
        Me.Label38.Height = 0.1875!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 6.5!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label38.Text = "Credits"
        Me.Label38.Top = 0.5625!
        Me.Label38.Width = 0.8125!
        '
        'Label39
        '
        Me.Label39.Height = 0.1875!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 8.1875!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label39.Text = "Balance"
        Me.Label39.Top = 0.5625!
        Me.Label39.Width = 0.6875!
        '
        'Label40
        '
        Me.Label40.Height = 0.1875!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 4.875!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label40.Text = "Sales/Fees"
        Me.Label40.Top = 0.375!
        Me.Label40.Width = 0.8125!
        '
        'Label41
        '
        Me.Label41.Height = 0.1875!
        Me.Label41.HyperLink = Nothing
        Me.Label41.Left = 4.875!
        Me.Label41.Name = "Label41"
        Me.Label41.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label41.Text = "Income"
        Me.Label41.Top = 0.5625!
        Me.Label41.Width = 0.8125!
        '
        'Label42
        '
        Me.Label42.Height = 0.1875!
        Me.Label42.HyperLink = Nothing
        Me.Label42.Left = 5.6875!
        Me.Label42.Name = "Label42"
        Me.Label42.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label42.Text = "Other"
        Me.Label42.Top = 0.375!
        Me.Label42.Width = 0.8125!
        '
        'Label43
        '
        Me.Label43.Height = 0.1875!
        Me.Label43.HyperLink = Nothing
        Me.Label43.Left = 5.6875!
        Me.Label43.Name = "Label43"
        Me.Label43.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label43.Text = "Income"
        Me.Label43.Top = 0.5625!
        Me.Label43.Width = 0.8125!
        '
        'Label44
        '
        Me.Label44.Height = 0.1875!
        Me.Label44.HyperLink = Nothing
        Me.Label44.Left = 7.3125!
        Me.Label44.Name = "Label44"
        Me.Label44.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label44.Text = "Other"
        Me.Label44.Top = 0.375!
        Me.Label44.Width = 0.8125!
        '
        'Label45
        '
        Me.Label45.Height = 0.1875!
        Me.Label45.HyperLink = Nothing
        Me.Label45.Left = 7.3125!
        Me.Label45.Name = "Label45"
        Me.Label45.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label45.Text = "Expense"
        Me.Label45.Top = 0.5625!
        Me.Label45.Width = 0.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.75!
        Me.Line3.Width = 8.75!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.8125!
        Me.Line3.Y1 = 0.75!
        Me.Line3.Y2 = 0.75!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.375!
        Me.Line4.Width = 8.75!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 8.8125!
        Me.Line4.Y1 = 0.375!
        Me.Line4.Y2 = 0.375!
        '
        'lblStart
        '
        Me.lblStart.Height = 0.1875!
        Me.lblStart.HyperLink = Nothing
        Me.lblStart.Left = 3.125!
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.lblStart.Text = "Balance"
        Me.lblStart.Top = 0.0!
        Me.lblStart.Width = 0.8125!
        '
        'lblDetailName
        '
        Me.lblDetailName.Height = 0.1875!
        Me.lblDetailName.HyperLink = Nothing
        Me.lblDetailName.Left = 0.0625!
        Me.lblDetailName.Name = "lblDetailName"
        Me.lblDetailName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.lblDetailName.Text = "Fund Balance - Commissary"
        Me.lblDetailName.Top = 0.0!
        Me.lblDetailName.Width = 3.0625!
        '
        'lblCashIn
        '
        Me.lblCashIn.Height = 0.1875!
        Me.lblCashIn.HyperLink = Nothing
        Me.lblCashIn.Left = 3.9375!
        Me.lblCashIn.Name = "lblCashIn"
        Me.lblCashIn.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.lblCashIn.Text = "Balance"
        Me.lblCashIn.Top = 0.0!
        Me.lblCashIn.Width = 0.8125!
        '
        'lblOtherExpense
        '
        Me.lblOtherExpense.Height = 0.1875!
        Me.lblOtherExpense.HyperLink = Nothing
        Me.lblOtherExpense.Left = 7.1875!
        Me.lblOtherExpense.Name = "lblOtherExpense"
        Me.lblOtherExpense.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.lblOtherExpense.Text = "Balance"
        Me.lblOtherExpense.Top = 0.0!
        Me.lblOtherExpense.Width = 0.8125!
        '
        'lblEnd
        '
        Me.lblEnd.Height = 0.1875!
        Me.lblEnd.HyperLink = Nothing
        Me.lblEnd.Left = 8.0!
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.lblEnd.Text = "Balance"
        Me.lblEnd.Top = 0.0!
        Me.lblEnd.Width = 0.8125!
        '
        'lblSales
        '
        Me.lblSales.Height = 0.1875!
        Me.lblSales.HyperLink = Nothing
        Me.lblSales.Left = 4.75!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.lblSales.Text = "Balance"
        Me.lblSales.Top = 0.0!
        Me.lblSales.Width = 0.8125!
        '
        'lblOtherIncome
        '
        Me.lblOtherIncome.Height = 0.1875!
        Me.lblOtherIncome.HyperLink = Nothing
        Me.lblOtherIncome.Left = 5.5625!
        Me.lblOtherIncome.Name = "lblOtherIncome"
        Me.lblOtherIncome.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.lblOtherIncome.Text = "Balance"
        Me.lblOtherIncome.Top = 0.0!
        Me.lblOtherIncome.Width = 0.8125!
        '
        'lblCredits
        '
        Me.lblCredits.Height = 0.1875!
        Me.lblCredits.HyperLink = Nothing
        Me.lblCredits.Left = 6.375!
        Me.lblCredits.Name = "lblCredits"
        Me.lblCredits.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.lblCredits.Text = "Balance"
        Me.lblCredits.Top = 0.0!
        Me.lblCredits.Width = 0.8125!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.463542!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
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
        'lblStartTotal
        '
        Me.lblStartTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblStartTotal.Height = 0.2!
        Me.lblStartTotal.HyperLink = Nothing
        Me.lblStartTotal.Left = 0.0625!
        Me.lblStartTotal.Name = "lblStartTotal"
        Me.lblStartTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblStartTotal.Text = "Total"
        Me.lblStartTotal.Top = 0.0625!
        Me.lblStartTotal.Width = 3.875!
        '
        'lblSalesTotal
        '
        Me.lblSalesTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSalesTotal.Height = 0.2!
        Me.lblSalesTotal.HyperLink = Nothing
        Me.lblSalesTotal.Left = 4.75!
        Me.lblSalesTotal.Name = "lblSalesTotal"
        Me.lblSalesTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblSalesTotal.Text = "Total"
        Me.lblSalesTotal.Top = 0.0625!
        Me.lblSalesTotal.Width = 0.8125!
        '
        'lblCashInTotal
        '
        Me.lblCashInTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCashInTotal.Height = 0.2!
        Me.lblCashInTotal.HyperLink = Nothing
        Me.lblCashInTotal.Left = 3.9375!
        Me.lblCashInTotal.Name = "lblCashInTotal"
        Me.lblCashInTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCashInTotal.Text = "Total"
        Me.lblCashInTotal.Top = 0.0625!
        Me.lblCashInTotal.Width = 0.8125!
        '
        'lblOtherIncomeTotal
        '
        Me.lblOtherIncomeTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblOtherIncomeTotal.Height = 0.2!
        Me.lblOtherIncomeTotal.HyperLink = Nothing
        Me.lblOtherIncomeTotal.Left = 5.5625!
        Me.lblOtherIncomeTotal.Name = "lblOtherIncomeTotal"
        Me.lblOtherIncomeTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblOtherIncomeTotal.Text = "Total"
        Me.lblOtherIncomeTotal.Top = 0.0625!
        Me.lblOtherIncomeTotal.Width = 0.8125!
        '
        'lblCreditTotal
        '
        Me.lblCreditTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCreditTotal.Height = 0.2!
        Me.lblCreditTotal.HyperLink = Nothing
        Me.lblCreditTotal.Left = 6.375!
        Me.lblCreditTotal.Name = "lblCreditTotal"
        Me.lblCreditTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCreditTotal.Text = "Total"
        Me.lblCreditTotal.Top = 0.0625!
        Me.lblCreditTotal.Width = 0.8125!
        '
        'lblOtherExpenseTotal
        '
        Me.lblOtherExpenseTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblOtherExpenseTotal.Height = 0.2!
        Me.lblOtherExpenseTotal.HyperLink = Nothing
        Me.lblOtherExpenseTotal.Left = 7.1875!
        Me.lblOtherExpenseTotal.Name = "lblOtherExpenseTotal"
        Me.lblOtherExpenseTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblOtherExpenseTotal.Text = "Total"
        Me.lblOtherExpenseTotal.Top = 0.0625!
        Me.lblOtherExpenseTotal.Width = 0.8125!
        '
        'lblEndTotal
        '
        Me.lblEndTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblEndTotal.Height = 0.2!
        Me.lblEndTotal.HyperLink = Nothing
        Me.lblEndTotal.Left = 8.0!
        Me.lblEndTotal.Name = "lblEndTotal"
        Me.lblEndTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblEndTotal.Text = "Total"
        Me.lblEndTotal.Top = 0.0625!
        Me.lblEndTotal.Width = 0.8125!
        '
        'rptFundSummary
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.864583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" &
  " font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: b" &
  "old; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" &
  " font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStartTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashInTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherIncomeTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherExpenseTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    ''' <summary>
    ''' Formats at the end of each page, so the counter it raises is the number of the page being
    ''' finished.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Counted here so that PageHeader_Format still sees zero while the first page is being
        ' laid out.
        _iPageNumber += 1
        Call ReportFooterSettings(lblSiteName)

        ' The total page count is not known at this point. txtPageCount is a PageCount summary
        ' placed right after this label and supplies the number after "of".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses today's date at formatting time and replaces the designer's placeholder text.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Runs at the start of each run, before any FetchData. Detail_Format only ever adds to the
    ''' totals, so without this reset a second run of the same report object would start from the
    ''' previous run's sums.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        _TotalStart = 0
        _TotalEnd = 0
        _TotalCashIn = 0
        _TotalSalesIn = 0
        _TotalOtherIn = 0
        _TotalResCredits = 0
        _TotalOtherExpense = 0
        ' The shared formatting helpers are applied to the three sections before any of them
        ' formats.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' Both change sets must be loaded before the first Detail_Format, which reads them for
        ' every fund and bank account.
        _AccountChanges.SinceDate = _SinceDate
        ' Changes are loaded by account ID and then by account number. Detail_Format reads them
        ' only by ID, through GetBalanceChangeByID.
        _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0)
        _AccountChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)

        _StartAcctChanges = New clDatabase.AccountChanges
        _StartAcctChanges.SinceDate = _StartDate
        _StartAcctChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, 0, 0)
        _StartAcctChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)
    End Sub

    ''' <summary>
    ''' Formats at the top of each page. The title text is refreshed every time, even while the
    ''' label stays hidden.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always gets the column headings. Later pages follow the user's
        ' header/footer option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' The option is read again on every later page, so its value at that moment decides
            ' each page's header.
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' The report header already shows the title on page 1, so the per-page title only appears
        ' from page 2 on.
        If _iPageNumber > 0 Then
            ' The label is only ever turned on here and never turned back off.
            lblTitlePerPage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Formats once, at the top of the first page, with whatever Title and SubTitle hold at that
    ''' point.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label so it does not show the designer's placeholder text.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Formats the row for the current fund. The eight local sums start at zero for each record, so
    ''' only the footer totals carry over between rows.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim iStart As Integer = 0
        Dim iEnd As Integer = 0
        Dim iCashIn As Integer = 0
        Dim iCashOut As Integer = 0
        Dim iSalesIn As Integer = 0
        Dim iResCredits As Integer = 0
        Dim iOtherIncome As Integer = 0
        Dim iOtherExpense As Integer = 0

        Dim acct As Account

        ' Nothing is set after the last fund, when FetchData sets EOF. Visibility is then left as
        ' it was.
        If _Fund IsNot Nothing Then
            If _Fund.IsActive = True Then
                ' Section visibility carries over between records, so it must be turned back on
                ' after an inactive fund hid it.
                Detail.Visible = True

                iStart = 0
                iEnd = 0
                iCashIn = 0

                ' For each bank account, a balance is the current balance minus the change since a
                ' date. For example, a balance of 10,000 with 1,500 changed since StartDate and
                ' 400 since SinceDate gives a start of 8,500 and an end of 9,600. Each flow column
                ' is the change since StartDate minus the change since SinceDate, here 1,100.
                For Each bank As BankAccount In _BankAccounts
                    ' Reset per bank account so that only this bank's commissary credits are moved
                    ' out of other income further down.
                    iCashOut = 0
                    ' The lookup is made per bank, so a fund with balance accounts at two banks
                    ' gets both balances added into iStart and iEnd.
                    acct = _Accounts.Find(AccountList.AccountType.LIAB_FUND_BALANCE, _Fund, Nothing, 0, bank.BankAccountID, False)
                    ' With no resident account for this fund at this bank, the bank is skipped
                    ' entirely. None of its other accounts count toward any column.
                    If acct Is Nothing Then Continue For
                    iStart += acct.Balance - _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    iEnd += acct.Balance - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    ' Each flow account below is optional. When Find returns Nothing, that account
                    ' adds nothing to its column for this bank.
                    acct = _Accounts.Find(AccountList.AccountType.EXPENSE_FUND_CASHRECEIPT, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        ' Fund balance and commissary balance accounts both feed the cash-in
                        ' column.
                        iCashIn += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If
                    acct = _Accounts.Find(AccountList.AccountType.EXPENSE_FUND_ACHRECEIPT, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        iCashIn += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If
                    ' Separate out the commissary-specific credits
                    For Each ac As Account In Accounts
                        ' These accounts are matched by bank account, account number and the
                        ' fund's ledger reference, not through _Accounts.Find.
                        If ac.BankAccountID <> bank.BankAccountID Then Continue For
                        If ac.AccountNumber <> AccountList.AccountType.EXPENSE_RESIDENT_CREDITS Then Continue For
                        If ac.SubAccountKey <> _Fund.LedgerReference Then Continue For
                        iCashOut += _StartAcctChanges.GetBalanceChangeByID(ac.AccountID, ac.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(ac.AccountID, ac.IsDebitBalance)
                    Next
                    ' The same amount is subtracted from other income below, so sales shows it and
                    ' other income does not. Only the cross-column total stays the same.
                    iSalesIn += iCashOut

                    ' For example, if this bank's four other-income accounts changed by 300 in
                    ' total and iCashOut is 120, sales gains 120 and other income gains 300 minus
                    ' 120, which is 180. The two columns still add up to 300.
                    acct = _Accounts.Find(AccountList.AccountType.EXPENSE_FUND_BANKCREDIT, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        iOtherIncome += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If
                    acct = _Accounts.Find(AccountList.AccountType.EXPENSE_FUND_COUNTERROR, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        iOtherIncome += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If
                    acct = _Accounts.Find(AccountList.AccountType.EXPENSE_FUND_XFER, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        iOtherIncome += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If
                    acct = _Accounts.Find(AccountList.AccountType.EXPENSE_FUND_PROFIT, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        iOtherIncome += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If

                    ' iOtherIncome accumulates across bank accounts, but iCashOut holds only this
                    ' bank's credits. Each bank therefore removes exactly what it added to
                    ' iSalesIn.
                    iOtherIncome = iOtherIncome - iCashOut
                    ' Separate out the commissary-specific credits
                    For Each ac As Account In Accounts
                        If ac.BankAccountID <> bank.BankAccountID Then Continue For
                        If ac.AccountNumber <> AccountList.AccountType.INCOME_FUND_DISBURSE_RESCREDITS Then Continue For
                        If ac.SubAccountKey <> _Fund.LedgerReference Then Continue For
                        iResCredits += _StartAcctChanges.GetBalanceChangeByID(ac.AccountID, ac.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(ac.AccountID, ac.IsDebitBalance)
                    Next

                    ' The six disbursement account types below are all summed into the single
                    ' other expense column.
                    acct = _Accounts.Find(AccountList.AccountType.INCOME_FUND_DISBURSE_PROFIT, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        iOtherExpense += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If
                    acct = _Accounts.Find(AccountList.AccountType.INCOME_FUND_DISBURSE_CHECK, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        iOtherExpense += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If
                    acct = _Accounts.Find(AccountList.AccountType.INCOME_FUND_DISBURSE_XFER, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        iOtherExpense += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If
                    acct = _Accounts.Find(AccountList.AccountType.INCOME_FUND_DISBURSE_BANKDEBIT, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        iOtherExpense += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If
                    acct = _Accounts.Find(AccountList.AccountType.INCOME_FUND_DISBURSE_CASH, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        iOtherExpense += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If
                    acct = _Accounts.Find(AccountList.AccountType.INCOME_FUND_DISBURSE_ACH, _Fund, Nothing, 0, bank.BankAccountID, False)
                    If acct IsNot Nothing Then
                        iOtherExpense += _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If

                Next bank

                ' Labels are written only for active funds. A hidden row keeps the previous fund's
                ' text, which does not print because the section is invisible.
                lblDetailName.Text = _Fund.DisplayName
                lblStart.Text = MoneyFormat(iStart)
                lblEnd.Text = MoneyFormat(iEnd)
                lblCashIn.Text = MoneyFormat(iCashIn)
                lblSales.Text = MoneyFormat(iSalesIn)
                lblOtherIncome.Text = MoneyFormat(iOtherIncome)
                ' Resident credits and other expenses are printed with the sign flipped.
                lblCredits.Text = MoneyFormat(-iResCredits)
                lblOtherExpense.Text = MoneyFormat(-iOtherExpense)

                ' Only funds that reach this point count toward the footer totals. Inactive funds
                ' are hidden and excluded.
                _TotalStart += iStart
                _TotalEnd += iEnd
                _TotalCashIn += iCashIn
                _TotalSalesIn += iSalesIn
                _TotalOtherIn += iOtherIncome
                _TotalResCredits += iResCredits
                _TotalOtherExpense += iOtherExpense
            Else
                ' An inactive fund still uses up a record from FetchData, but it prints no row and
                ' adds nothing to the totals.
                Detail.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' The report engine calls this for each record, and once more at the end to get EOF. It only
    ''' advances the enumerator and touches no totals.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each fund from the enumerator becomes one Detail record. Returning EOF ends the detail
        ' section and leads to the report footer.
        If _FundEnumerator.MoveNext Then
            eArgs.EOF = False
            ' Detail_Format for this record reads the fund set here.
            _Fund = _FundEnumerator.Current
        Else
            eArgs.EOF = True
            _Fund = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Formats once after FetchData reports EOF, by which point every active fund has been added to
    ''' the totals.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' For example, two active funds ending at 9,600 and 2,400 plus one inactive fund give an
        ' end total of 12,000, whatever the inactive fund holds.
        lblStartTotal.Text = MoneyFormat(_TotalStart)
        lblEndTotal.Text = MoneyFormat(_TotalEnd)
        lblCashInTotal.Text = MoneyFormat(_TotalCashIn)
        lblSalesTotal.Text = MoneyFormat(_TotalSalesIn)
        lblOtherIncomeTotal.Text = MoneyFormat(_TotalOtherIn)
        ' The sign flip here must match the one on the Detail rows, so the totals line up with
        ' their columns.
        lblCreditTotal.Text = MoneyFormat(-_TotalResCredits)
        lblOtherExpenseTotal.Text = MoneyFormat(-_TotalOtherExpense)
    End Sub
End Class
