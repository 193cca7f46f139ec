' Builds a receipts-and-disbursements section report by handing account records to the engine one
' at a time, with no bound data source. ReportStart loads lookup lists and account-change
' histories and works out the beginning balance. FetchData and NextAccount then walk the receipt
' list and then the disbursement list, setting the grouping fields. Detail_Format works out each
' account's balance, can shift revenue and expense into net asset accounts, and saves that
' account's identifiers, because group footers format only after the next record is fetched.
' Totals roll up from sub-account to account to type to report, each level reset after it is added
' upward.
#Region "Namespaces"

Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown
Imports libLockdown.Globals
Imports GrapeCity.ActiveReports.Viewer.Win
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Export.Html
Imports DDCssLib

#End Region
''' <summary>
''' Section report fed by FetchData rather than a data source. _ReceiptAccounts and
''' _DisburseAccounts must be assigned before the report runs. Receipts are read first, then
''' disbursements, and rows are grouped by Type, account number and sub-account key.
''' </summary>
Public Class rptISBA380
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Objects"

    Public _ReceiptAccounts As AccountList
    Public _DisburseAccounts As AccountList
    ''' <summary>
    ''' During a run this points at either _ReceiptAccounts or _DisburseAccounts. FetchData,
    ''' Detail_Format and NextAccount compare it with Is to tell which phase is running, so it must
    ''' hold the same instance and not a copy.
    ''' </summary>
    Private _Accounts As AccountList = New AccountList   'these contain "rollup" accounts for each Type
    Private _Account As Account
    ''' <summary>
    ''' Walks _Accounts, and is replaced when FetchData switches to the disbursement list.
    ''' </summary>
    Private _AccountEnumerator As AccountList.AccountsEnumerator
    Private _Journal As JournalEntry
    ''' <summary>
    ''' Running sum of detail balances for the current sub-account group. gfSubAccount adds it to
    ''' _AccountTotal and then clears it.
    ''' </summary>
    Private _SubAccountTotal As Long
    ''' <summary>
    ''' Sum of sub-account totals for the current account. gfAccount moves it into one of the two
    ''' type totals and then clears it.
    ''' </summary>
    Private _AccountTotal As Long
    ''' <summary>
    ''' Per-type totals that gfType adds into _DBTotal and _CRTotal and then clears. Only the bucket
    ''' matching the current type gets amounts.
    ''' </summary>
    Private _TypeDBTotal As Long
    Private _TypeCRTotal As Long
    ''' <summary>
    ''' Report-wide totals, read only by ReportFooter_Format.
    ''' </summary>
    Private _DBTotal As Long
    Private _CRTotal As Long
    ''' <summary>
    ''' These _Last fields are copies of the most recent detail account, taken because footers run
    ''' after _Account has moved on.
    ''' </summary>
    Private _IsDBAccount As Boolean
    Private _LastAcctNumber As Long
    Private _LastSubAcctKey As Long
    Private _LastEntityID As Long
    Private _LastBankAccountID As Integer
    ''' <summary>
    ''' Starts True because receipts are always read first.
    ''' </summary>
    Private _LastAcctWasReceipt As Boolean = True
    Private BankAccounts As New BankAccountList
    ''' <summary>
    ''' CashDrawers, SiteFunds, Vendors, CustomerSites and Products are passed to
    ''' GetAccountSubGroupName to build sub-account names, and ReportStart reloads them for each
    ''' run.
    ''' </summary>
    Private CashDrawers As New CashDrawerList
    Private SiteFunds As New FinancialEntityList
    Private Vendors As New FinancialEntityList
    Private CustomerSites As New FinancialEntityList
    Private AllEntities As FinancialEntityList
    Private Products As New ProductList
    ''' <summary>
    ''' Holds changes after SinceDate, loaded only when UseSinceDate is set. Detail_Format calls it
    ''' for every account either way.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges
    ''' <summary>
    ''' Holds changes after StartDate. It stays Nothing unless UseStartDate is set, and
    ''' PseudoCloseBalance and the beginning-balance loop use it only under that same flag.
    ''' </summary>
    Private _StartAcctChanges As clDatabase.AccountChanges
    Private _bShowSubAccounts As Boolean = True
    Private _bUseSinceDate As Boolean
    Private _SinceDate As Date
    Private _bUseStartDate As Boolean = False
    Private _StartDate As Date
    ''' <summary>
    ''' Keyed by sub-account key, holding Long sums of expenses (added) and revenues (subtracted),
    ''' which account 9000 takes. _UnrealREAdjust does the same for the unrealized accounts and is
    ''' taken by account 9001.
    ''' </summary>
    Private _REAdjust As New Hashtable
    Private _UnrealREAdjust As New Hashtable
    Private _bShowDetails As Boolean
    ''' <summary>
    ''' Declared Integer while the amounts added into it are Long, so a sum outside Integer range
    ''' throws OverflowException when assigned.
    ''' </summary>
    Private _StartBalance As Integer
    ''' <summary>
    ''' ghType_Format prints this. It holds the receipts caption until FetchData switches lists.
    ''' </summary>
    Private _CurrentType As String = "Receipts for the Period:"
    ''' <summary>
    ''' Counts formatted page footers, so it tells PageHeader_Format whether the first page is still
    ''' being laid out.
    ''' </summary>
    Private _iPageNumber As Long = 0

    '11-07-2019 -  title and subtitle
    '1/6/2021 - added subtitle field
    Private _sTitle As String = "" 'report title passed in by logon
    Private _sSubTitle As String = "" 'report subtitle passed in by logon

    ''' <summary>
    ''' Declared WithEvents so the section Format handlers below can use Handles.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents ghType As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents ghAccount As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents ghSubAccount As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents gfSubAccount As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents gfAccount As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents gfType As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBegBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPeriod As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAffirmation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTypeName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountCRTotalHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDetailBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDetailName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountNumber2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountName2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountCRTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountName2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTypeCRTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDBTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCRTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNetIncome As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label41 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label42 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' End of the reported period. It is always printed, but changes after it are loaded only when
    ''' UseSinceDate is set.
    ''' </summary>
    Public Property SinceDate() As Date
        Get
            Return Me._SinceDate
        End Get
        Set(ByVal value As Date)
            Me._SinceDate = value
        End Set
    End Property

    ''' <summary>
    ''' Start of the reported period. It feeds the beginning balance and the pseudo-close only when
    ''' UseStartDate is set.
    ''' </summary>
    Public Property StartDate() As Date
        Get
            Return Me._StartDate
        End Get
        Set(ByVal value As Date)
            Me._StartDate = value
        End Set
    End Property

    Public Property UseSinceDate() As Boolean
        Get
            Return Me._bUseSinceDate
        End Get
        Set(ByVal value As Boolean)
            Me._bUseSinceDate = value
        End Set
    End Property

    Public Property UseStartDate() As Boolean
        Get
            Return Me._bUseStartDate
        End Get
        Set(ByVal value As Boolean)
            Me._bUseStartDate = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the report runs, since ReportStart decides from it whether to load
    ''' AllEntities.
    ''' </summary>
    Public Property ShowDetails() As Boolean
        Get
            Return Me._bShowDetails
        End Get
        Set(ByVal value As Boolean)
            Me._bShowDetails = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the run. ReportStart, ghAccount_Format, gfSubAccount_Format and
    ''' gfAccount_Format all read it to choose between the grouped and the one-line layout.
    ''' </summary>
    Public Property ShowSubAccounts() As Boolean
        Get
            Return Me._bShowSubAccounts
        End Get

        Set(ByVal value As Boolean)
            Me._bShowSubAccounts = value
        End Set
    End Property

    '11-07-2019
    ''' <summary>
    ''' Report title.  This is typically the form name.
    ''' </summary>
    Public Property Title() As String
        Get
            Return Me._sTitle
        End Get
        Set(ByVal value As String)
            Me._sTitle = value
            Me.Document.Name = value 'use to print the report title on the group tree
        End Set
    End Property

    '1/6/2021
    ''' <summary>
    ''' Report subtitle.
    ''' </summary>
    Public Property SubTitle() As String
        Get
            Return Me._sSubTitle
        End Get
        Set(ByVal value As String)
            Me._sSubTitle = value
        End Set
    End Property

#End Region

#Region "Class Procedures"

    ''' <summary>
    ''' InitializeComponent builds every section and control and adds the sections in the order the
    ''' engine nests them.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptISBA380))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ghType = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.gfType = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.ghAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.gfAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.ghSubAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.gfSubAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBegBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPeriod = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAffirmation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTypeName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountCRTotalHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountNumber2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountCRTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTypeCRTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDBTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCRTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNetIncome = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBegBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAffirmation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountNumber2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDBTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDetailBalance, Me.lblDetailName})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label37, Me.lblBegBalance, Me.Label38, Me.lblPeriod, Me.lblAffirmation})
        Me.ReportHeader.Height = 1.427083!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDBTotal, Me.lblCRTotal, Me.lblNetIncome, Me.Label33, Me.Label35, Me.Label36, Me.Label41, Me.Label42, Me.Line3, Me.Line4})
        Me.ReportFooter.Height = 1.125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        '
        'ghType
        '
        Me.ghType.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTypeName})
        Me.ghType.DataField = "Type"
        Me.ghType.Height = 0.2708333!
        Me.ghType.Name = "ghType"
        '
        'gfType
        '
        Me.gfType.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTypeCRTotal, Me.Label34})
        Me.gfType.Height = 0.2388889!
        Me.gfType.Name = "gfType"
        '
        'ghAccount
        '
        Me.ghAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountNumber, Me.lblAccountName, Me.lblAccountCRTotalHDR})
        Me.ghAccount.DataField = "AccountNumber"
        Me.ghAccount.Height = 0.1979167!
        Me.ghAccount.Name = "ghAccount"
        '
        'gfAccount
        '
        Me.gfAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountCRTotal, Me.lblAccountName2, Me.lblTotalLabel, Me.Line2})
        Me.gfAccount.Height = 0.2388889!
        Me.gfAccount.Name = "gfAccount"
        '
        'ghSubAccount
        '
        Me.ghSubAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubAccountName, Me.lblSubAccountNumber})
        Me.ghSubAccount.DataField = "SubAccountKey"
        Me.ghSubAccount.Height = 0.1763889!
        Me.ghSubAccount.Name = "ghSubAccount"
        Me.ghSubAccount.Visible = False
        '
        'gfSubAccount
        '
        Me.gfSubAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTotal, Me.lblSubAccountNumber2, Me.lblSubAccountName2})
        Me.gfSubAccount.Height = 0.1763889!
        Me.gfSubAccount.Name = "gfSubAccount"
        '
        'Label37
        '
        Me.Label37.Height = 0.2!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 0.0625!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; ddo-char-set: 0"
        Me.Label37.Text = "Beginning Balance"
        Me.Label37.Top = 1.21875!
        Me.Label37.Width = 1.625!
        '
        'lblBegBalance
        '
        Me.lblBegBalance.Height = 0.2!
        Me.lblBegBalance.HyperLink = Nothing
        Me.lblBegBalance.Left = 5.5625!
        Me.lblBegBalance.Name = "lblBegBalance"
        Me.lblBegBalance.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblBegBalance.Text = "AcctCRTotal"
        Me.lblBegBalance.Top = 1.21875!
        Me.lblBegBalance.Width = 0.8125!
        '
        'Label38
        '
        Me.Label38.Height = 0.375!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 1.9375!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "font-size: 9.75pt; font-weight: normal; text-align: center; ddo-char-set: 0"
        Me.Label38.Text = "County Sheriff's Report of Receipts and Disbursements of the Inmate Trust Fund"
        Me.Label38.Top = 0!
        Me.Label38.Width = 2.5!
        '
        'lblPeriod
        '
        Me.lblPeriod.Height = 0.1875!
        Me.lblPeriod.HyperLink = Nothing
        Me.lblPeriod.Left = 1.828125!
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Style = "font-size: 9.75pt; font-weight: normal; text-align: center; ddo-char-set: 0"
        Me.lblPeriod.Text = "For the Period X/X/XXXX to X/X/XXXX"
        Me.lblPeriod.Top = 0.375!
        Me.lblPeriod.Width = 2.6875!
        '
        'lblAffirmation
        '
        Me.lblAffirmation.Height = 0.5625!
        Me.lblAffirmation.HyperLink = Nothing
        Me.lblAffirmation.Left = 0.0625!
        Me.lblAffirmation.Name = "lblAffirmation"
        Me.lblAffirmation.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; ddo-char-set: 0"
        Me.lblAffirmation.Text = resources.GetString("lblAffirmation.Text")
        Me.lblAffirmation.Top = 0.625!
        Me.lblAffirmation.Width = 6.3125!
        '
        'lblTypeName
        '
        Me.lblTypeName.Height = 0.2!
        Me.lblTypeName.HyperLink = Nothing
        Me.lblTypeName.Left = 0!
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.lblTypeName.Text = "Assets"
        Me.lblTypeName.Top = 0.03125!
        Me.lblTypeName.Width = 2.875!
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.Height = 0.1875!
        Me.lblAccountNumber.HyperLink = Nothing
        Me.lblAccountNumber.Left = 0.0625!
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblAccountNumber.Text = "Number"
        Me.lblAccountNumber.Top = 0!
        Me.lblAccountNumber.Width = 0.625!
        '
        'lblAccountName
        '
        Me.lblAccountName.Height = 0.1875!
        Me.lblAccountName.HyperLink = Nothing
        Me.lblAccountName.Left = 0.6875!
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblAccountName.Text = "Account Name"
        Me.lblAccountName.Top = 0!
        Me.lblAccountName.Width = 3.927083!
        '
        'lblAccountCRTotalHDR
        '
        Me.lblAccountCRTotalHDR.Height = 0.2!
        Me.lblAccountCRTotalHDR.HyperLink = Nothing
        Me.lblAccountCRTotalHDR.Left = 5.5625!
        Me.lblAccountCRTotalHDR.Name = "lblAccountCRTotalHDR"
        Me.lblAccountCRTotalHDR.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotalHDR.Text = "AcctCRTotal"
        Me.lblAccountCRTotalHDR.Top = 0!
        Me.lblAccountCRTotalHDR.Visible = False
        Me.lblAccountCRTotalHDR.Width = 0.8125!
        '
        'lblSubAccountName
        '
        Me.lblSubAccountName.Height = 0.1875!
        Me.lblSubAccountName.HyperLink = Nothing
        Me.lblSubAccountName.Left = 0.9375!
        Me.lblSubAccountName.Name = "lblSubAccountName"
        Me.lblSubAccountName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblSubAccountName.Text = "SubAccount Name"
        Me.lblSubAccountName.Top = 0!
        Me.lblSubAccountName.Width = 3.927083!
        '
        'lblSubAccountNumber
        '
        Me.lblSubAccountNumber.Height = 0.1875!
        Me.lblSubAccountNumber.HyperLink = Nothing
        Me.lblSubAccountNumber.Left = 0.3125!
        Me.lblSubAccountNumber.Name = "lblSubAccountNumber"
        Me.lblSubAccountNumber.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblSubAccountNumber.Text = "Number"
        Me.lblSubAccountNumber.Top = 0!
        Me.lblSubAccountNumber.Visible = False
        Me.lblSubAccountNumber.Width = 0.625!
        '
        'lblDetailBalance
        '
        Me.lblDetailBalance.Height = 0.1875!
        Me.lblDetailBalance.HyperLink = Nothing
        Me.lblDetailBalance.Left = 4.0!
        Me.lblDetailBalance.Name = "lblDetailBalance"
        Me.lblDetailBalance.Style = "font-size: 8pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblDetailBalance.Text = "Balance"
        Me.lblDetailBalance.Top = 0!
        Me.lblDetailBalance.Width = 0.8125!
        '
        'lblDetailName
        '
        Me.lblDetailName.Height = 0.1875!
        Me.lblDetailName.HyperLink = Nothing
        Me.lblDetailName.Left = 1.0!
        Me.lblDetailName.Name = "lblDetailName"
        Me.lblDetailName.Style = "font-size: 8pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblDetailName.Text = "Fund Balance - Commissary"
        Me.lblDetailName.Top = 0!
        Me.lblDetailName.Width = 3.0!
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Height = 0.1875!
        Me.lblSubTotal.HyperLink = Nothing
        Me.lblSubTotal.Left = 4.0!
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblSubTotal.Text = "TypeDBTotal"
        Me.lblSubTotal.Top = 0!
        Me.lblSubTotal.Width = 0.8125!
        '
        'lblSubAccountNumber2
        '
        Me.lblSubAccountNumber2.Height = 0.1875!
        Me.lblSubAccountNumber2.HyperLink = Nothing
        Me.lblSubAccountNumber2.Left = 0.3125!
        Me.lblSubAccountNumber2.Name = "lblSubAccountNumber2"
        Me.lblSubAccountNumber2.Style = "font-size: 9.75pt; font-weight: normal; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.lblSubAccountNumber2.Text = "Number"
        Me.lblSubAccountNumber2.Top = 0!
        Me.lblSubAccountNumber2.Visible = False
        Me.lblSubAccountNumber2.Width = 0.625!
        '
        'lblSubAccountName2
        '
        Me.lblSubAccountName2.Height = 0.1875!
        Me.lblSubAccountName2.HyperLink = Nothing
        Me.lblSubAccountName2.Left = 0.9375!
        Me.lblSubAccountName2.Name = "lblSubAccountName2"
        Me.lblSubAccountName2.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblSubAccountName2.Text = "SubAccount Name"
        Me.lblSubAccountName2.Top = 0!
        Me.lblSubAccountName2.Width = 3.0625!
        '
        'lblAccountCRTotal
        '
        Me.lblAccountCRTotal.Height = 0.2!
        Me.lblAccountCRTotal.HyperLink = Nothing
        Me.lblAccountCRTotal.Left = 5.5625!
        Me.lblAccountCRTotal.Name = "lblAccountCRTotal"
        Me.lblAccountCRTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotal.Text = "AcctCRTotal"
        Me.lblAccountCRTotal.Top = 0!
        Me.lblAccountCRTotal.Width = 0.8125!
        '
        'lblAccountName2
        '
        Me.lblAccountName2.Height = 0.2!
        Me.lblAccountName2.HyperLink = Nothing
        Me.lblAccountName2.Left = 1.4375!
        Me.lblAccountName2.Name = "lblAccountName2"
        Me.lblAccountName2.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblAccountName2.Text = "Account Name"
        Me.lblAccountName2.Top = 0!
        Me.lblAccountName2.Width = 3.3125!
        '
        'lblTotalLabel
        '
        Me.lblTotalLabel.Height = 0.2!
        Me.lblTotalLabel.HyperLink = Nothing
        Me.lblTotalLabel.Left = 0.9375!
        Me.lblTotalLabel.Name = "lblTotalLabel"
        Me.lblTotalLabel.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblTotalLabel.Text = "Total:"
        Me.lblTotalLabel.Top = 0!
        Me.lblTotalLabel.Width = 0.5!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.9375!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0!
        Me.Line2.Width = 3.875!
        Me.Line2.X1 = 0.9375!
        Me.Line2.X2 = 4.8125!
        Me.Line2.Y1 = 0!
        Me.Line2.Y2 = 0!
        '
        'lblTypeCRTotal
        '
        Me.lblTypeCRTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTypeCRTotal.Height = 0.2!
        Me.lblTypeCRTotal.HyperLink = Nothing
        Me.lblTypeCRTotal.Left = 5.5625!
        Me.lblTypeCRTotal.Name = "lblTypeCRTotal"
        Me.lblTypeCRTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblTypeCRTotal.Text = "TypeCRTotal"
        Me.lblTypeCRTotal.Top = 0.03125!
        Me.lblTypeCRTotal.Width = 0.8125!
        '
        'Label34
        '
        Me.Label34.Height = 0.2!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 0.0625!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; ddo-char-set: 0"
        Me.Label34.Text = "Total"
        Me.Label34.Top = 0.03125!
        Me.Label34.Width = 1.25!
        '
        'lblDBTotal
        '
        Me.lblDBTotal.Height = 0.2!
        Me.lblDBTotal.HyperLink = Nothing
        Me.lblDBTotal.Left = 5.5625!
        Me.lblDBTotal.Name = "lblDBTotal"
        Me.lblDBTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblDBTotal.Text = "TypeDBTotal"
        Me.lblDBTotal.Top = 0.3125!
        Me.lblDBTotal.Width = 0.8125!
        '
        'lblCRTotal
        '
        Me.lblCRTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblCRTotal.Height = 0.2!
        Me.lblCRTotal.HyperLink = Nothing
        Me.lblCRTotal.Left = 4.75!
        Me.lblCRTotal.Name = "lblCRTotal"
        Me.lblCRTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCRTotal.Text = "TypeCRTotal"
        Me.lblCRTotal.Top = 0.0625!
        Me.lblCRTotal.Width = 1.625!
        '
        'lblNetIncome
        '
        Me.lblNetIncome.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNetIncome.Height = 0.2!
        Me.lblNetIncome.HyperLink = Nothing
        Me.lblNetIncome.Left = 5.5625!
        Me.lblNetIncome.Name = "lblNetIncome"
        Me.lblNetIncome.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblNetIncome.Text = "NetIncome"
        Me.lblNetIncome.Top = 0.5625!
        Me.lblNetIncome.Width = 0.8125!
        '
        'Label33
        '
        Me.Label33.Height = 0.2!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 0.0625!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; ddo-char-set: 0"
        Me.Label33.Text = "Ending Balance"
        Me.Label33.Top = 0.5625!
        Me.Label33.Width = 1.25!
        '
        'Label35
        '
        Me.Label35.Height = 0.2!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 0.0625!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; ddo-char-set: 0"
        Me.Label35.Text = "Total Disbursements"
        Me.Label35.Top = 0.3125!
        Me.Label35.Width = 1.8125!
        '
        'Label36
        '
        Me.Label36.Height = 0.2!
        Me.Label36.HyperLink = Nothing
        Me.Label36.Left = 0.0625!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; ddo-char-set: 0"
        Me.Label36.Text = "Total Receipts"
        Me.Label36.Top = 0.0625!
        Me.Label36.Width = 1.25!
        '
        'Label41
        '
        Me.Label41.Height = 0.2!
        Me.Label41.HyperLink = Nothing
        Me.Label41.Left = 0.25!
        Me.Label41.Name = "Label41"
        Me.Label41.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; ddo-char-set: 0"
        Me.Label41.Text = "Date:"
        Me.Label41.Top = 0.875!
        Me.Label41.Width = 0.5625!
        '
        'Label42
        '
        Me.Label42.Height = 0.2!
        Me.Label42.HyperLink = Nothing
        Me.Label42.Left = 2.0!
        Me.Label42.Name = "Label42"
        Me.Label42.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; ddo-char-set: 0"
        Me.Label42.Text = "County Sheriff:"
        Me.Label42.Top = 0.875!
        Me.Label42.Width = 1.0625!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.0625!
        Me.Line3.Width = 1.1875!
        Me.Line3.X1 = 0.625!
        Me.Line3.X2 = 1.8125!
        Me.Line3.Y1 = 1.0625!
        Me.Line3.Y2 = 1.0625!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 2.9375!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.0625!
        Me.Line4.Width = 3.4375!
        Me.Line4.X1 = 2.9375!
        Me.Line4.X2 = 6.375!
        Me.Line4.Y1 = 1.0625!
        Me.Line4.Y2 = 1.0625!
        '
        'rptISBA380
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.458333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.ghType)
        Me.Sections.Add(Me.ghAccount)
        Me.Sections.Add(Me.ghSubAccount)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.gfSubAccount)
        Me.Sections.Add(Me.gfAccount)
        Me.Sections.Add(Me.gfType)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBegBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAffirmation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountNumber2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDBTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    ''' <summary>
    ''' PageFooter has zero height but still formats once per page, which makes it the page counter.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
    End Sub

    ''' <summary>
    ''' Runs once before the first FetchData. Everything FetchData, the format handlers and the
    ''' beginning balance need is prepared here.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        _iPageNumber = 0
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)

        ' The adjustment tables accumulate across all detail rows, so they start empty for each
        ' run.
        _REAdjust.Clear()
        _UnrealREAdjust.Clear()

        ' Reading always starts with the receipt list, and FetchData switches lists only from this
        ' state.
        _Accounts = _ReceiptAccounts
        _AccountEnumerator = _Accounts.GetLockedEnumerator
        ' The lookup lists are reloaded from the database on each run.
        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0, True)
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.All, 0, True)
        SiteFunds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)
        Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)
        CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)
        Products.DBFind(True, ProductList.DBFindEnum.All, 0)
        ' AllEntities is loaded only when ShowDetails is set, and it is read only inside the
        ' ShowDetails branch of Detail_Format.
        If _bShowDetails Then
            AllEntities = New FinancialEntityList
            AllEntities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        End If

        If _bUseSinceDate Then 'If a sincedate, then load the account change information
            _AccountChanges.SinceDate = _SinceDate
            ' Both loads fill the same object: one by account ID and one by account number.
            ' Detail_Format reads it by ID.
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, False, 0, 0)
            _AccountChanges.LoadChangesByAccountNumber(GlobalSettings.Database)
        End If

        If _bUseStartDate Then
            ' A new object is created for each run, so start-date changes from an earlier run do
            ' not carry over.
            _StartAcctChanges = New clDatabase.AccountChanges
            _StartAcctChanges.SinceDate = _StartDate
            _StartAcctChanges.LoadChangesByAccountID(GlobalSettings.Database, True, 0, 0)
            _StartAcctChanges.LoadChangesByAccountNumber(GlobalSettings.Database)
        End If

        ' The sub-account header stays hidden from design. This switches the sub-account footer
        ' and account header to match ShowSubAccounts.
        If _bShowSubAccounts Then
            gfSubAccount.Visible = True
            gfAccount.Visible = True
        Else
            gfSubAccount.Visible = False
            ' With sub-accounts off, the account header is hidden and only gfAccount shows.
            ' gfAccount_Format then turns it into a one-line row that carries the account number.
            ghAccount.Visible = False
            gfAccount.Visible = True
        End If

        'need to determine what the beginning balance should be
        Dim Accounts As New AccountList
        ' The beginning balance is the sum of accounts 1000, 1100 and 1050.
        With Accounts
            ' The three lookups fill the single list that is summed below.
            .DBFindByEntityAcctNumber(True, Nothing, 1000)
            .DBFindByEntityAcctNumber(False, Nothing, 1100)
            .DBFindByEntityAcctNumber(False, Nothing, 1050)
        End With

        ' When UseStartDate is off, _StartBalance is not added to here and the header prints
        ' whatever it already holds.
        If _bUseStartDate Then
        For Each itm As Account In Accounts
            ' Each item adds its balance as of StartDate, which is its current balance less the
            ' changes since then; 50000 with 12000 of later changes adds 38000. This reads
            ' _StartAcctChanges, which is created only when UseStartDate is set.
            _StartBalance += (itm.Balance - Me._StartAcctChanges.GetBalanceChangeByID(itm.AccountID, itm.IsDebitBalance))
        Next
        End If

    End Sub

    ''' <summary>
    ''' The page header has zero height, so this only changes whether it takes part in layout.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' _iPageNumber counts page footers, so it is still 0 while the first page header formats,
        ' and that page always shows its header.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            ' Pages after the first follow the user option passed an empty string.
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' The period is printed from StartDate and SinceDate even when UseStartDate or
        ' UseSinceDate is off.
        lblPeriod.Text = "For the Period " & StartDate.ToShortDateString & " to " & SinceDate.ToShortDateString
        ' Fills the [Site Name] placeholder in the affirmation text from the resource file. Once
        ' it is replaced, a later format finds nothing to replace.
        lblAffirmation.Text = lblAffirmation.Text.Replace("[Site Name]", GlobalSettings.Site.Name)
        ' Set after ReportStart, so it shows the summed beginning balance.
        Me.lblBegBalance.Text = MoneyFormat(_StartBalance)
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        If _Account Is Nothing Then Exit Sub 'we need to have alredy fired and account to use in this code

        ' Balance as of SinceDate is the current balance less the changes recorded after it.
        ' Example: a balance of 900 with 100 of later changes gives 800.
        Dim Balance As Long = _Account.Balance - _AccountChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
        ' Passed ByRef, so Balance can change in place. It is left alone unless UseStartDate is
        ' set.
        PseudoCloseBalance(Balance)

        ' A detail row prints only for a nonzero balance with ShowDetails on, and an account with
        ' no entity ID prints none.
        If Balance <> 0 And _bShowDetails Then
            lblDetailBalance.Text = MoneyFormat(Balance)
            If _Account.EntityID > 0 Then
                ' AllEntities is loaded whenever this branch can run, because both depend on
                ' ShowDetails. An entity ID that is not found hides the row.
                Dim itm As FinancialEntity = AllEntities.Find(_Account.EntityID)
                If Not itm Is Nothing Then
                    lblDetailName.Text = itm.DisplayName
                    Me.Detail.Visible = True
                Else
                    Me.Detail.Visible = False
                End If
            Else
                Me.Detail.Visible = False 'hide if no id
            End If
        Else
            Me.Detail.Visible = False
        End If

        ' The balance is added even when the row is hidden, so sub-account and account totals
        ' include every account that was read.
        _SubAccountTotal += Balance
        ' Group footers format only after the next record has been fetched, when _Account already
        ' holds the following account or Nothing. The footers therefore read these copies.
        _IsDBAccount = _Account.IsDebitBalance
        _LastAcctNumber = _Account.AccountNumber
        _LastSubAcctKey = _Account.SubAccountKey
        _LastEntityID = _Account.EntityID
        _LastBankAccountID = _Account.BankAccountID
        ' This is taken from the list being read at detail time because FetchData switches
        ' _Accounts to the disbursements before the last receipt account's footers format.
        ' gfAccount uses the flag to pick the receipt or disbursement total.
        If _Accounts Is _ReceiptAccounts Then
            _LastAcctWasReceipt = True
        Else
            _LastAcctWasReceipt = False
        End If
    End Sub

    ''' <summary>
    ''' Turns a cumulative balance into activity from StartDate to SinceDate. Revenue and expense
    ''' accounts lose their balance as of StartDate, and that amount is collected per sub-account
    ''' key so net asset accounts 9000 and 9001 can take it. Example: revenue of 800 at SinceDate
    ''' and 300 at StartDate shows 500, and 300 is subtracted from the adjustment for its key.
    ''' Adjustments are gathered only as detail rows format, so a net asset account read before the
    ''' revenue and expense accounts of its key gets no adjustment.
    ''' </summary>
    Private Sub PseudoCloseBalance(ByRef Balance As Long)  'if we are doing a since start date, then pseudo close in memory
        Dim PseudoBalance As Long 'this is the balance from start date to since date

        If Not _bUseStartDate Then Exit Sub 'use only if start date specified

        ' Only Expense, Income and Equity accounts are handled; balances of every other type pass
        ' through unchanged.
        If _Account.Type = Account.AccountType.Expense Then

            ' This is the account's balance as of StartDate: its current balance less the changes
            ' recorded after StartDate.
            PseudoBalance = _Account.Balance - _StartAcctChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)

            If PseudoBalance = 0 Then 'if no change, don't do anything
                Exit Sub
            End If

            'otherwise adjust expense to zero and store the balance to move in a hashtable
            Balance = Balance - PseudoBalance

            ' Expense amounts go in with a plus sign and revenue amounts with a minus sign. 4300
            ' goes to the unrealized table, 4700 and 4900 go to key 0, and the rest go to their
            ' own sub-account key.
            Select Case _Account.AccountNumber
                Case 4300 'Unrealized Gains Expenses for sites
                    If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then
                        _UnrealREAdjust(_Account.SubAccountKey) += PseudoBalance
                    Else
                        _UnrealREAdjust.Add(_Account.SubAccountKey, PseudoBalance)
                    End If
                Case 4700, 4900 'Resource Expense goes to the company key over to the site.  OLD Expense to Corporate directly to the corp
                    If _REAdjust.ContainsKey(0) Then
                        _REAdjust(0) += PseudoBalance
                    Else
                        _REAdjust.Add(0, PseudoBalance)
                    End If
                Case Else 'Other expenses go to the site level
                    If _REAdjust.ContainsKey(_Account.SubAccountKey) Then
                        _REAdjust(_Account.SubAccountKey) += PseudoBalance
                    Else
                        _REAdjust.Add(_Account.SubAccountKey, PseudoBalance)
                    End If
            End Select

        ElseIf _Account.Type = Account.AccountType.Income Then

            PseudoBalance = _Account.Balance - _StartAcctChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)

            If PseudoBalance = 0 Then 'if no change, don't do anything
                Exit Sub
            End If

            Balance = Balance - PseudoBalance

            Select Case _Account.AccountNumber
                Case 5302, 5350 '5302, 5350 are the unrealized gains acounts for cash and securities
                    If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then
                        ' Revenue is stored negated against expense. Example: revenue of 300 and
                        ' expense of 120 under the same key leave -180, which the matching net
                        ' asset account then adds to its balance.
                        _UnrealREAdjust(_Account.SubAccountKey) -= PseudoBalance  'subtract to move REs to the new start date
                    Else
                        _UnrealREAdjust.Add(_Account.SubAccountKey, -1 * PseudoBalance)
                    End If
                Case 5900 'Revenues in Unresticted net assets
                    If _REAdjust.ContainsKey(0) Then
                        _REAdjust(0) -= PseudoBalance
                    Else
                        _REAdjust.Add(0, -1 * PseudoBalance)
                    End If
                Case Else 'Other revenues go to the site level
                    If _REAdjust.ContainsKey(_Account.SubAccountKey) Then
                        _REAdjust(_Account.SubAccountKey) -= PseudoBalance
                    Else
                        _REAdjust.Add(_Account.SubAccountKey, -1 * PseudoBalance)
                    End If
            End Select

        ElseIf _Account.Type = Account.AccountType.Equity Then 'adjust the resources by the REplug
            ' Only 9000 takes the realized table and only 9001 the unrealized one. Other equity
            ' accounts keep their balance.
            If _Account.AccountNumber = 9000 Then
                If _REAdjust.ContainsKey(_Account.SubAccountKey) Then
                    Balance += _REAdjust(_Account.SubAccountKey)
                End If
            ElseIf _Account.AccountNumber = 9001 Then
                If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then
                    Balance += _UnrealREAdjust(_Account.SubAccountKey)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Feeds one account per call: all receipt accounts, then all disbursement accounts. The change
    ''' of the Type field from Receipts to Disbursements breaks the ghType group, and the new
    ''' group's header reads the _CurrentType set here.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' The first try is on the current list. The switch below happens at most once, because it
        ' applies only while the receipt list is current.
        Dim bFound As Boolean = NextAccount()
        If Not bFound Then
            ' When the disbursement list runs out there is no further switch, so the report ends
            ' there.
            If _Accounts Is _ReceiptAccounts Then
                _Accounts = _DisburseAccounts
                _CurrentType = "Disbursements for the Period:"
                _AccountEnumerator = _Accounts.GetLockedEnumerator
                bFound = NextAccount()
            End If
        End If

        ' Type is the ghType break value. Its change from Receipts to Disbursements closes the
        ' receipts footers and opens the disbursements header.
        Dim Type As String
        If _Accounts Is _ReceiptAccounts Then
            Type = "Receipts"
        Else
            Type = "Disbursements"
        End If

        If bFound Then
            eArgs.EOF = False
            _Account = _AccountEnumerator.Current
            ' These values must match the fields added in DataInitialize and the DataField names
            ' of the group headers. AccountNumber and SubAccountKey drive the inner breaks.
            Fields("Type").Value = Type
            Fields("AccountNumber").Value = _Account.AccountNumber
            Fields("SubAccountKey").Value = _Account.SubAccountKey
            Fields("EntityID").Value = _Account.EntityID
        Else
            If _Accounts Is _ReceiptAccounts Then
                _Accounts = _DisburseAccounts
            End If
            ' Setting EOF lets the engine format the last footers and the report footer.
            eArgs.EOF = True
            ' Clearing _Account makes the header and detail handlers that format after the last
            ' record skip their work.
            _Account = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Advances to the next account that belongs on the report, skipping accounts 1999 and 2999 as
    ''' well as pick-list and corporate accounts. Returns False once the enumerator is exhausted.
    ''' </summary>
    Private Function NextAccount() As Boolean

        Dim Found As Boolean = False

        ' Exit Do leaves the loop as soon as an account is accepted, so Found never stops it.
        Do While _AccountEnumerator.MoveNext And Not Found
            _Account = _AccountEnumerator.Current
            ' _Account is overwritten for every account examined, including skipped ones; accounts
            ' of the two types tested here and numbers 1999 and 2999 are never returned. An
            ' exhausted list leaves it on the last account seen until FetchData clears it.
            If _Account.AccountNumber <> 1999 And _Account.AccountNumber <> 2999 And _Account.Type <> Account.AccountType.CollectCommissary And _Account.Type <> Account.AccountType.Inventory Then
                Found = True
                Exit Do
            End If
        Loop
        Return Found

    End Function

    ''' <summary>
    ''' These fields carry the group-break values named by the DataField settings of ghType,
    ''' ghAccount and ghSubAccount.
    ''' </summary>
    Private Sub rptReconcile_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize

        ' Fields must exist before FetchData assigns them. EntityID is set on each record, but no
        ' group breaks on it.
        Fields.Add("Type")
        Fields.Add("AccountNumber")
        Fields.Add("SubAccountKey")
        Fields.Add("EntityID")

    End Sub

    Private Sub ghType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghType.Format
        If _Account Is Nothing Then Exit Sub
        ' The group header formats after FetchData has set the first record of the new type, so
        ' the caption already matches it.
        Me.lblTypeName.Text = _CurrentType
    End Sub

    Private Sub ghAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghAccount.Format
        If _Account Is Nothing Then Exit Sub
        Me.lblAccountNumber.Text = CType(_Account.AccountNumber, String)
        ' The name comes from whichever list is current.
        Me.lblAccountName.Text = _Accounts.GetAccountTypeGroupName(_Account.AccountNumber)
        ' This repeats the hide from ReportStart each time the header formats.
        If Not _bShowSubAccounts Then
            ghAccount.Visible = False
        End If
    End Sub

    Private Sub gfSubAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfSubAccount.Format

        '3/1/08 changed from _Account.AccountNumber to _LastAcctNumber
        Me.lblSubAccountNumber2.Text = CType(_LastSubAcctKey, String)
        ' The _Last values are used because _Account already points at the next record.
        Me.lblSubAccountName2.Text = CType(_Accounts.GetAccountSubGroupName(_LastAcctNumber, _LastSubAcctKey, _LastEntityID, _LastBankAccountID, _
                                                                            CashDrawers, _
                                                                            SiteFunds, _
                                                                            Vendors, _
                                                                            CustomerSites, _
                                                                            Products), String)
        Me.lblSubTotal.Text = MoneyFormat(_SubAccountTotal)
        ' The sub-total is added even when this footer is hidden below.
        _AccountTotal += _SubAccountTotal

        ' The footer is hidden when its total is zero, when sub-accounts are off, and for accounts
        ' 5900, 4700, 4900 and 1900. Its total has already gone into the account total above.
        If _SubAccountTotal = 0 Or Not _bShowSubAccounts Or _LastAcctNumber = 5900 Or _LastAcctNumber = 4700 Or _LastAcctNumber = 4900 Or _LastAcctNumber = 1900 Then
            Me.gfSubAccount.Visible = False
        Else
            Me.gfSubAccount.Visible = True
        End If
        ' Reset only after adding to _AccountTotal, so the next sub-account group starts from
        ' zero.
        _SubAccountTotal = 0
    End Sub

    Private Sub gfAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfAccount.Format

        ' The account is identified by _LastAcctNumber, since the next record has already been
        ' fetched.
        Me.lblAccountName2.Text = _Accounts.GetAccountTypeGroupName(_LastAcctNumber)

        ' Without sub-accounts the footer becomes a single line: the account number replaces the
        ' Total: caption, the rule line is dropped and the height shrinks to one row.
        If Not _bShowSubAccounts Then
            Me.lblTotalLabel.Text = CType(_LastAcctNumber, String)
            Me.Line2.Visible = False
            ' This height matches one detail row, in the report's inch units.
            Me.gfAccount.Height = 0.198
        End If

        ' The account total is shown whatever its value, unlike the sub-account footer.
        Me.lblAccountCRTotal.Text = MoneyFormat(_AccountTotal)
        Me.lblAccountCRTotal.Visible = True
        ' Every account total goes to exactly one bucket, so within a type group only one of
        ' _TypeCRTotal and _TypeDBTotal is nonzero.
        If _LastAcctWasReceipt Then
            _TypeCRTotal += _AccountTotal
        Else
            _TypeDBTotal += _AccountTotal
        End If

        _AccountTotal = 0

    End Sub

    Private Sub gfType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfType.Format
        ' Adding both gives the total of whichever type just ended, since the other bucket holds
        ' zero.
        Me.lblTypeCRTotal.Text = MoneyFormat(_TypeCRTotal + _TypeDBTotal)
        ' Each type group moves its totals into the report totals once and then clears them for
        ' the next group.
        _DBTotal += _TypeDBTotal
        _CRTotal += _TypeCRTotal
        _TypeDBTotal = 0
        _TypeCRTotal = 0
    End Sub

    Private Sub ghSubAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghSubAccount.Format

        ' Runs for the header of each sub-account group. At that point _Account is the group's
        ' first record, so it can read _Account directly, unlike the footers.
        If _Account Is Nothing Then Exit Sub 'needs to have fired already

        Me.lblSubAccountNumber.Text = CType(_Account.SubAccountKey, String)
        Me.lblSubAccountName.Text = CType(_Accounts.GetAccountSubGroupName(_Account.AccountNumber, _Account.SubAccountKey, _Account.EntityID, _Account.BankAccountID,
                                                                            CashDrawers,
                                                                            SiteFunds,
                                                                            Vendors,
                                                                            CustomerSites,
                                                                            Products), String)
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Shown with a leading minus because this amount is subtracted for the ending balance.
        Me.lblDBTotal.Text = "- " & MoneyFormat(_DBTotal)
        ' _CRTotal holds all receipt account totals and _DBTotal all disbursement account totals,
        ' as split by _LastAcctWasReceipt.
        Me.lblCRTotal.Text = MoneyFormat(_CRTotal)
        ' Ending balance is receipts less disbursements plus the beginning balance; a beginning
        ' balance of 1000 with 400 of receipts and 150 of disbursements gives 1250.
        Me.lblNetIncome.Text = MoneyFormat(_CRTotal - _DBTotal + _StartBalance)
    End Sub

End Class
