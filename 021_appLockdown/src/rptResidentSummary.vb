' Builds a one-row summary of resident fund activity as an ActiveReports section report, with
' running totals in a report footer and page numbering in the page footer. Callers set
' BankAccountID (which loads the bank accounts immediately), Accounts, StartDate, SinceDate and
' Title before running it. ReportStart loads two change sets, one since StartDate and one since
' SinceDate, plus the resident fund list. FetchData then yields a single record, so Detail_Format
' runs once and works every figure out from current balances minus those changes. Detail_Format
' also adds into the running totals that ReportFooter_Format prints, and _iPageNumber links the
' page footer, which counts pages, to the page header, which reads the count.
Imports System.ComponentModel
Imports libLockdown

''' <summary>
''' One-row report of resident fund activity, summed over the bank accounts loaded by BankAccountID.
''' Each figure is worked back from the current account balances using the changes loaded in
''' ReportStart.
''' </summary>
Public Class rptResidentSummary
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Detail picks accounts by BankAccountID and AccountNumber and treats Balance as the latest
    ''' balance. The period figures are derived backwards from it.
    ''' </summary>
    Public _Accounts As AccountList = New AccountList
    Private _Journal As JournalEntry
    ''' <summary>
    ''' Holds the changes posted since SinceDate. The instance is created once with the report and
    ''' reloaded at every ReportStart. Detail_Format subtracts its per-account change from the
    ''' current balance for the closing figure, and from the start-date change for period activity.
    ''' </summary>
    Private _AccountChanges As clDatabase.AccountChanges = New clDatabase.AccountChanges
    ''' <summary>
    ''' Holds the changes posted since StartDate. ReportStart replaces it with a new instance on
    ''' every run, so Detail_Format must not read it before ReportStart has fired.
    ''' </summary>
    Private _StartAcctChanges As clDatabase.AccountChanges
    Private _bUseSinceDate As Boolean
    Private _SinceDate As Date
    Private _bUseStartDate As Boolean = False
    Private _StartDate As Date

    Private _bShowDetails As Boolean

    ''' <summary>
    ''' Running totals that Detail_Format adds to and ReportFooter_Format prints. They start at zero
    ''' with the instance and ReportStart does not reset them.
    ''' </summary>
    Private _TotalStart As Integer
    Private _TotalEnd As Integer
    Private _TotalCashIn As Integer
    Private _TotalSales As Integer
    Private _TotalResCredits As Integer
    Private _TotalOtherExpense As Integer

    Private _BankAccountID As Integer
    ''' <summary>
    ''' Filled by the BankAccountID setter. Detail_Format's outer loop runs once for each bank
    ''' account in this list, so an empty list leaves every figure at zero.
    ''' </summary>
    Private _BankAccounts As BankAccountList = New BankAccountList


    ''' <summary>
    ''' Set by the first FetchData call. Nothing here clears it, so running the same instance a
    ''' second time produces no detail row.
    ''' </summary>
    Private _ReportRun As Boolean = False
    ''' <summary>
    ''' Resident fund entities loaded at ReportStart. Detail_Format uses it only to test whether an
    ''' account's EntityID is present.
    ''' </summary>
    Private _Funds As FinancialEntityList = New FinancialEntityList
    ''' <summary>
    ''' Advanced by PageFooter_Format; zero means the first page's footer has not formatted yet.
    ''' </summary>
    Private _iPageNumber As Long = 0

    ''' <summary>
    ''' Only read at ReportStart, where it is copied into _AccountChanges before the load, so
    ''' changing it after the run starts has no effect.
    ''' </summary>
    Public Property SinceDate() As Date
        Get

            Return _SinceDate

        End Get

        Set(ByVal Value As Date)

            _SinceDate = Value

        End Set
    End Property

    ''' <summary>
    ''' Only read at ReportStart, where it is copied into the new _StartAcctChanges before its load.
    ''' </summary>
    Public Property StartDate() As Date
        Get

            Return _StartDate

        End Get

        Set(ByVal Value As Date)

            _StartDate = Value

        End Set
    End Property

    Public Property UseSinceDate() As Boolean
        Get

            Return _bUseSinceDate

        End Get

        Set(ByVal Value As Boolean)

            _bUseSinceDate = Value

        End Set
    End Property

    Public Property UseStartDate() As Boolean
        Get

            Return _bUseStartDate

        End Get

        Set(ByVal Value As Boolean)

            _bUseStartDate = Value

        End Set
    End Property

    Public Property ShowDetails() As Boolean
        Get

            Return _bShowDetails

        End Get

        Set(ByVal Value As Boolean)

            _bShowDetails = Value

        End Set
    End Property

    ''' <summary>
    ''' Detail_Format scans this whole list once per bank account for each figure. Only accounts
    ''' whose BankAccountID matches a loaded bank account, and whose AccountNumber is one of those
    ''' tested there, contribute.
    ''' </summary>
    Public Property Accounts() As AccountList
        Get

            Return _Accounts

        End Get

        Set(ByVal Value As AccountList)

            _Accounts = Value
        End Set
    End Property

    ''' <summary>
    ''' Detail iterates only the bank accounts loaded here, so set this before the report runs. Zero
    ''' copies every bank account from the global settings; any other value loads just that account.
    ''' </summary>
    Public Property BankAccountID() As Integer
        Get

            Return _BankAccountID

        End Get

        Set(ByVal Value As Integer)

            _BankAccountID = Value
            ' The getter just returns the value stored on the line above. Loading happens here at
            ' assignment time, not at ReportStart.
            If (BankAccountID = 0) Then
                Globals.GlobalSettings.BankAccounts.CopyInto(_BankAccounts.BaseDataset, "", DataViewRowState.CurrentRows)
            Else
                ' The ID is boxed to Object because DBFind takes the search key as Object.
                _BankAccounts.DBFind(BankAccountList.DBFindEnum.ByID, CType(_BankAccountID, Object))
            End If

        End Set
    End Property

    Private _sTitle As String = ""

    Public Property Title() As String
        Get

            Return _sTitle

        End Get

        Set(ByVal Value As String)

            _sTitle = Value
            ' Also names the generated document, so the title follows it into the viewer and
            ' exports.
            Document.Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Read in ReportHeader_Format; an empty value hides lblSubTitle.
    ''' </summary>
    Private _sSubTitle As String = ""

    Public Property SubTitle() As String
        Get

            Return _sSubTitle

        End Get

        Set(ByVal Value As String)

            _sSubTitle = Value
        End Set
    End Property

    Sub New()

        MyBase.New()

        'REQUIRED FOR ACTIVEREPORTS DESIGNER SUPPORT
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The sections are declared WithEvents so that the Handles clauses on the Format handlers
    ''' below can attach to them.
    ''' </summary>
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
    Private Label44 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblStart As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDetailName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCashIn As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOtherExpense As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEnd As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCredits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblStartTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCashInTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCreditTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOtherExpenseTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEndTotal As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(rptResidentSummary))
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
        Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblStart = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashIn = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOtherExpense = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEnd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCredits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblStartTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashInTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStartTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashInTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherExpenseTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblStart, Me.lblDetailName, Me.lblCashIn, Me.lblOtherExpense, Me.lblEnd, Me.lblSales, Me.lblCredits})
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
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblStartTotal, Me.lblSalesTotal, Me.lblCashInTotal, Me.lblCreditTotal, Me.lblOtherExpenseTotal, Me.lblEndTotal})
        Me.ReportFooter.Height = 0.3125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label31, Me.Label33, Me.Label34, Me.Label35, Me.Label36, Me.Label37, Me.Label38, Me.Label39, Me.Label40, Me.Label44, Me.Line3, Me.Line4})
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.276042!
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
        Me.Label34.Left = 5.9375!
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
        Me.Label38.Left = 5.9375!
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
        Me.Label40.Left = 5.0!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label40.Text = "Sales/Fees"
        Me.Label40.Top = 0.375!
        Me.Label40.Width = 0.8125!
        '
        'Label44
        '
        Me.Label44.Height = 0.1875!
        Me.Label44.HyperLink = Nothing
        Me.Label44.Left = 6.875!
        Me.Label44.Name = "Label44"
        Me.Label44.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label44.Text = "Disbursements"
        Me.Label44.Top = 0.375!
        Me.Label44.Width = 0.9375!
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
        Me.lblOtherExpense.Left = 6.9375!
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
        Me.lblSales.Left = 4.875!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.lblSales.Text = "Balance"
        Me.lblSales.Top = 0.0!
        Me.lblSales.Width = 0.8125!
        '
        'lblCredits
        '
        Me.lblCredits.Height = 0.1875!
        Me.lblCredits.HyperLink = Nothing
        Me.lblCredits.Left = 5.9375!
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
        Me.lblStartTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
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
        Me.lblSalesTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblSalesTotal.Height = 0.2!
        Me.lblSalesTotal.HyperLink = Nothing
        Me.lblSalesTotal.Left = 4.75!
        Me.lblSalesTotal.Name = "lblSalesTotal"
        Me.lblSalesTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblSalesTotal.Text = "Total"
        Me.lblSalesTotal.Top = 0.0625!
        Me.lblSalesTotal.Width = 0.9375!
        '
        'lblCashInTotal
        '
        Me.lblCashInTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblCashInTotal.Height = 0.2!
        Me.lblCashInTotal.HyperLink = Nothing
        Me.lblCashInTotal.Left = 3.9375!
        Me.lblCashInTotal.Name = "lblCashInTotal"
        Me.lblCashInTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCashInTotal.Text = "Total"
        Me.lblCashInTotal.Top = 0.0625!
        Me.lblCashInTotal.Width = 0.8125!
        '
        'lblCreditTotal
        '
        Me.lblCreditTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblCreditTotal.Height = 0.2!
        Me.lblCreditTotal.HyperLink = Nothing
        Me.lblCreditTotal.Left = 5.6875!
        Me.lblCreditTotal.Name = "lblCreditTotal"
        Me.lblCreditTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCreditTotal.Text = "Total"
        Me.lblCreditTotal.Top = 0.0625!
        Me.lblCreditTotal.Width = 1.0625!
        '
        'lblOtherExpenseTotal
        '
        Me.lblOtherExpenseTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblOtherExpenseTotal.Height = 0.2!
        Me.lblOtherExpenseTotal.HyperLink = Nothing
        Me.lblOtherExpenseTotal.Left = 6.75!
        Me.lblOtherExpenseTotal.Name = "lblOtherExpenseTotal"
        Me.lblOtherExpenseTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblOtherExpenseTotal.Text = "Total"
        Me.lblOtherExpenseTotal.Top = 0.0625!
        Me.lblOtherExpenseTotal.Width = 1.015625!
        '
        'lblEndTotal
        '
        Me.lblEndTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblEndTotal.Height = 0.2!
        Me.lblEndTotal.HyperLink = Nothing
        Me.lblEndTotal.Left = 7.78125!
        Me.lblEndTotal.Name = "lblEndTotal"
        Me.lblEndTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblEndTotal.Text = "Total"
        Me.lblEndTotal.Top = 0.0625!
        Me.lblEndTotal.Width = 1.015625!
        '
        'rptResidentSummary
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: b" &
            "old; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-" &
            "weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: b" &
            "old; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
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
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStartTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashInTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherExpenseTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Runs once per page. It is the only place the page counter advances, so the page header of a
    ''' page sees the count from the page before.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        ' The trailing "of " is completed by txtPageCount, which prints the total page count
        ' beside this label.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' ToShortDateString follows the current culture's short date pattern and replaces the
        ' designer's placeholder text on every page.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    ''' <summary>
    ''' Fires once before any section formats, so all data the Detail section reads is loaded here.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart


        ' PageFooter_Format counts pages up from here, and PageHeader_Format reads the count. Both
        ' rely on it starting at zero for each run.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' Both change sets must be loaded before Detail formats, because every column is computed
        ' from them.
        _AccountChanges.SinceDate = _SinceDate
        ' The only difference from the start-date load below is this Boolean argument, which is
        ' True there.
        _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0)
        _AccountChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)


        'Get accounts just before start date.
        _StartAcctChanges = New clDatabase.AccountChanges
        ' SinceDate must be set before LoadChangesByAccountID, the same order used for
        ' _AccountChanges above.
        _StartAcctChanges.SinceDate = _StartDate
        _StartAcctChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, 0, 0)
        _StartAcctChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)

        '   Load resident accounts
        _Funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, CType(FinancialEntity.EntityGroupEnum.Resident, Object))
        ' The two calls search by resident group and then by resident group with sub-group None,
        ' with opposite first Booleans.
        _Funds.DBFind(False, FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, CType(FinancialEntity.EntityGroupEnum.Resident, Object), CType(FinancialEntity.FundSubGroups.None, Object))

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        ' Set on every page even while the label is still hidden, so it is ready once page two
        ' shows it.
        lblTitlePerPage.Text = _sTitle

        ' The page number only advances in the page footer, so it is still zero while the first
        ' page header formats. That first header is always shown; later ones follow the user's
        ' option.
        If (_iPageNumber = 0) Then
            PageHeader.Visible = True
        Else
            ' Returning False hides the whole page header, column captions and lines included, on
            ' that page.
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' The first page already shows the title in the report header, so the per-page title
        ' appears from page two on. Once made visible it stays visible.
        If (_iPageNumber > 0) Then lblTitlePerPage.Visible = True

    End Sub

    ''' <summary>
    ''' Formats once, at the top of the first page.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label rather than leaving a blank line.
        If (_sSubTitle.Length > 0) Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

        Dim n1 As Long
        Dim n0 As Long

    End Sub

    ''' <summary>
    ''' Runs once, because FetchData yields one record. Each figure is summed over every loaded bank
    ''' account and every account in Accounts that carries the tested account number. Opening and
    ''' closing balances subtract a change set from the current balance; the activity columns take
    ''' the start-date change minus the since-date change.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim nStart As Integer
        Dim nEnd As Integer
        Dim nSales As Integer = 0
        Dim lResidentTrust As Integer = 0
        Dim lCommCash As Integer = 0
        Dim lResidentCredits As Integer = 0
        Dim lOtherExpense As Integer = 0

        ' nStart and nEnd are declared outside the bank-account loop, so each sums every bank
        ' account's account 2000.
        nStart = 0
        nEnd = 0
        lResidentTrust = 0

        ' Each of the five inner loops rescans all of Accounts, so the work grows with bank
        ' accounts times accounts.
        For Each BankAcct As BankAccount In _BankAccounts

            ' Reset for each bank account, then added into nSales below. The other activity sums
            ' run across all bank accounts.
            lCommCash = 0

            ' An AccountNumber can occur under several bank accounts; each match is added, giving
            ' one combined figure.
            For Each FindAcct As Account In Accounts
                If (FindAcct.BankAccountID = BankAcct.BankAccountID) Then
                    If (FindAcct.AccountNumber = 2000) Then
                        ' An opening balance is the current balance minus everything posted since
                        ' StartDate. For example, a balance of 1000 with 300 posted since
                        ' StartDate opens at 700.
                        nStart += (FindAcct.Balance - _StartAcctChanges.GetBalanceChangeByID(FindAcct.AccountID, FindAcct.IsDebitBalance))
                        ' The closing balance uses the changes since SinceDate instead. With 100
                        ' posted since then, the same account closes at 900.
                        nEnd += (FindAcct.Balance - _AccountChanges.GetBalanceChangeByID(FindAcct.AccountID, FindAcct.IsDebitBalance))
                    End If
                End If
            Next

            For Each FindAcct As Account In Accounts
                If (FindAcct.BankAccountID = BankAcct.BankAccountID) Then
                    ' Account numbers 4200 and 4201 both feed the Cash In column.
                    If (FindAcct.AccountNumber = 4200 Or FindAcct.AccountNumber = 4201) Then
                        'No need to display residents and other expense (resident checks) both if the resident check was written to "RESIDENTS"
                        If (_Funds.Find(FindAcct.EntityID) Is Nothing) Then
                            ' Period activity is the change since StartDate minus the change since
                            ' SinceDate. With the numbers above that is 300 - 100 = 200, posted
                            ' between the two dates.
                            lResidentTrust += (_StartAcctChanges.GetBalanceChangeByID(FindAcct.AccountID, FindAcct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(FindAcct.AccountID, FindAcct.IsDebitBalance))
                        End If

                    End If
                End If
            Next

            ' Account number 4301 feeds the sales column through the per-bank lCommCash.
            For Each FindAcct As Account In Accounts
                If (FindAcct.BankAccountID = BankAcct.BankAccountID) Then
                    If (FindAcct.AccountNumber = 4301) Then
                        lCommCash += (_StartAcctChanges.GetBalanceChangeByID(FindAcct.AccountID, FindAcct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(FindAcct.AccountID, FindAcct.IsDebitBalance))
                    End If
                End If
            Next

            ' For example, differences of -50 and -20 under two bank accounts leave nSales at -70,
            ' which the detail line shows as 70.
            nSales += lCommCash


            ' Account number 4604 feeds resident credits, which are shown with the sign as
            ' computed, without the flip used for sales.
            For Each FindAcct As Account In Accounts
                If (FindAcct.BankAccountID = BankAcct.BankAccountID) Then
                    If (FindAcct.AccountNumber = 4604) Then
                        lResidentCredits += (_StartAcctChanges.GetBalanceChangeByID(FindAcct.AccountID, FindAcct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(FindAcct.AccountID, FindAcct.IsDebitBalance))
                    End If
                End If
            Next


            ' Account numbers 4350 and 4360 feed the disbursements column, which is flipped for
            ' display like sales.
            For Each FindAcct As Account In Accounts
                If (FindAcct.BankAccountID = BankAcct.BankAccountID) Then
                    If (FindAcct.AccountNumber = 4350 Or FindAcct.AccountNumber = 4360) Then
                        lOtherExpense += (_StartAcctChanges.GetBalanceChangeByID(FindAcct.AccountID, FindAcct.IsDebitBalance) - _AccountChanges.GetBalanceChangeByID(FindAcct.AccountID, FindAcct.IsDebitBalance))
                    End If
                End If
            Next
        Next


        ' Replaces the designer's placeholder text, as the single row always stands for all
        ' residents.
        lblDetailName.Text = "Residents"
        lblStart.Text = MoneyFormat(nStart)
        lblEnd.Text = MoneyFormat(nEnd)
        lblCashIn.Text = MoneyFormat(lResidentTrust)
        ' Sales and disbursements are accumulated with the sign GetBalanceChangeByID returns and
        ' flipped only for display. The running totals keep the unflipped value, and
        ' ReportFooter_Format flips them the same way.
        lblSales.Text = MoneyFormat(0 - nSales)
        ' Credits and Cash In keep the sign GetBalanceChangeByID gives, so a positive difference
        ' prints as positive.
        lblCredits.Text = MoneyFormat(lResidentCredits)
        lblOtherExpense.Text = MoneyFormat(0 - lOtherExpense)

        ' With a single detail row, the totals line shows the same figures as the detail line.
        _TotalStart += nStart
        _TotalEnd += nEnd
        _TotalCashIn += lResidentTrust
        _TotalSales += nSales
        _TotalResCredits += lResidentCredits
        _TotalOtherExpense += lOtherExpense

    End Sub

    ''' <summary>
    ''' Only the first fetch of this instance yields a record, so Detail formats exactly once and
    ''' the report has a single row.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' The first call reports a record; every later call reports end of data, which ends the
        ' Detail section.
        If (_ReportRun = False) Then

            _ReportRun = True
            eArgs.EOF = False

        Else

            eArgs.EOF = True

        End If

    End Sub

    ''' <summary>
    ''' Formats after the single detail row, so each total already includes that row's figures.
    ''' lblStartTotal runs from the left margin to the end of the Start column, taking the space of
    ''' the name column.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

        lblStartTotal.Text = MoneyFormat(_TotalStart)
        lblEndTotal.Text = MoneyFormat(_TotalEnd)
        lblCashInTotal.Text = MoneyFormat(_TotalCashIn)
        lblSalesTotal.Text = MoneyFormat(0 - _TotalSales)
        lblCreditTotal.Text = MoneyFormat(_TotalResCredits)
        lblOtherExpenseTotal.Text = MoneyFormat(0 - _TotalOtherExpense)


    End Sub


End Class
