' Builds a two-column trust fund report of receipts and disbursements, with a Selected Period
' column and a Current Month column, using ActiveReports' unbound data mode. ReportStart loads the
' account change sets and lookup lists and computes the beginning balance. FetchData then feeds
' one account per row, first from _ReceiptAccounts and then from _DisburseAccounts, and sets the
' Type, AccountNumber and SubAccountKey fields that drive the nested type, account and sub-account
' groups. Detail_Format turns each account's current balance into its amounts as of the report
' dates and adds them to the sub-account totals, and each group footer prints its total, passes it
' up one level and resets it. The report footer combines the beginning balance with the
' accumulated receipts and disbursements to give the ending balance.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown
Imports clDatabase
''' <summary>
''' Trust fund report with one row per account. Receipts are listed before disbursements. Period and
''' current-month amounts print in parallel columns, and totals are built up in the group footers.
''' </summary>
Public Class rptExpenseReport
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The caller sets _ReceiptAccounts and _DisburseAccounts. FetchData reads every printable row
    ''' of the first list before switching to the second, and the identity test _Accounts Is
    ''' _ReceiptAccounts decides whether a row counts as a receipt.
    ''' </summary>
    Public _ReceiptAccounts As AccountList
    Public _DisburseAccounts As AccountList

    ''' <summary>
    ''' _Accounts points at whichever of the two public lists is being read. Headers and footers
    ''' also use it for name lookups, so a footer formatted just after the switch looks its name up
    ''' in the disbursement list.
    ''' </summary>
    Private _Accounts As New AccountList
    Private _Account As Account
    ''' <summary>
    ''' Position in _Accounts. NextAccount advances it past rows that are not printed, and FetchData
    ''' reads Current from it.
    ''' </summary>
    Private _AccountEnumerator As AccountList.AccountsEnumerator
    Private _Journal As JournalEntry
    ''' <summary>
    ''' One running total per group level. Each footer adds its level into the next level up and
    ''' then zeroes its own. CR fields hold receipt amounts and DB fields hold disbursement amounts.
    ''' </summary>
    Private _SubAccountTotal As Long
    Private _AccountTotal As Long
    Private _TypeDBTotal As Long
    Private _TypeCRTotal As Long
    Private _DBTotal As Long
    Private _CRTotal As Long

    ''' <summary>
    ''' The same chain of totals for the Current Month column, kept in step with the fields above.
    ''' </summary>
    Private _SubAccountTotalCM As Long
    Private _AccountTotalCM As Long
    Private _TypeDBTotalCM As Long
    Private _TypeCRTotalCM As Long
    Private _DBTotalCM As Long
    Private _CRTotalCM As Long

    ''' <summary>
    ''' Copies of the last formatted row, taken in Detail_Format. Group footers read these because,
    ''' by the time they format, _Account already holds the next row or Nothing.
    ''' </summary>
    Private _IsDBAccount As Boolean
    Private _LastAcctNumber As Long
    Private _LastSubAcctKey As Long
    Private _LastEntityID As Long
    Private _LastBankAccountID As Integer
    ''' <summary>
    ''' This is saved per row and not tested when the footer runs. FetchData switches to
    ''' disbursements before the last receipt account's footer formats, so a test at that point
    ''' would already see the new list.
    ''' </summary>
    Private _LastAcctWasReceipt As Boolean = True
    Private BankAccounts As New BankAccountList
    Private CashDrawers As New CashDrawerList
    Private SiteFunds As New FinancialEntityList
    Private Vendors As New FinancialEntityList
    Private CustomerSites As New FinancialEntityList
    Private AllEntities As FinancialEntityList
    Private Products As New ProductList

    ''' <summary>
    ''' End of the reporting period. The report header prints it, and with UseSinceDate both
    ''' since-date change sets use it as their cutoff.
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
    ''' Start of the selected period. The header prints it, and with UseStartDate each account's
    ''' balance as of this date is found from it.
    ''' </summary>
    Public Property StartDate As DateTime
        Get
            Return _StartDate
        End Get
        Set(value As DateTime)
            _StartDate = value
        End Set
    End Property

    Public Property StartDateCM As DateTime
        Get
            Return _StartDateCM
        End Get
        Set(value As DateTime)      '   30 days back from start date
            ' The stored value is 30 days before the one assigned. Setting 3/31 stores 3/1, which
            ' becomes the start of the Current Month column.
            _StartDateCM = value.Subtract(New TimeSpan(30, 0, 0, 0))
        End Set
    End Property

    ''' <summary>
    ''' _AccountChanges and _AccountChangesCM are both loaded with SinceDate, so before
    ''' PseudoCloseBalance they yield the same figure. The two columns differ only through the
    ''' start-date sets, which stay Nothing unless UseStartDate is set.
    ''' </summary>
    Private _AccountChanges As New AccountChanges
    Private _StartAcctChanges As AccountChanges
    Private _AccountChangesCM As New AccountChanges
    Private _StartAcctChangesCM As AccountChanges
    Private _bShowSubAccounts As Boolean = True

    ''' <summary>
    ''' When False, ReportStart does not load the since-date change sets.
    ''' </summary>
    Public Property UseSinceDate As Boolean
        Get
            Return _bUseSinceDate
        End Get
        Set(value As Boolean)
            _bUseSinceDate = value
        End Set
    End Property

    Private _bUseSinceDate As Boolean

    ''' <summary>
    ''' When False, no start-date change sets are loaded, PseudoCloseBalance leaves every balance
    ''' unchanged and the beginning balance stays 0.
    ''' </summary>
    Public Property UseStartDate As Boolean
        Get
            Return _bUseStartDate
        End Get
        Set(value As Boolean)
            _bUseStartDate = value
        End Set
    End Property

    Private _bUseStartDate As Boolean = False
    Private _SinceDate As DateTime
    Private _StartDate As DateTime
    Private _StartDateCM As DateTime

    ''' <summary>
    ''' Retained-earnings roll-up keyed by sub-account key, with key 0 used for a few pooled
    ''' accounts. PseudoCloseBalance fills it as Expense and Income rows are formatted.
    ''' </summary>
    Private _REAdjust As New System.Collections.Hashtable
    Private _UnrealREAdjust As New System.Collections.Hashtable

    ''' <summary>
    ''' Decides whether detail rows can print and whether AllEntities is loaded. Totals are
    ''' accumulated either way.
    ''' </summary>
    Public Property ShowDetails As Boolean
        Get
            Return _bShowDetails
        End Get
        Set(value As Boolean)
            _bShowDetails = value
        End Set
    End Property

    Private _bShowDetails As Boolean
    ''' <summary>
    ''' ReportStart computes these. The report header prints them as the beginning balance, and the
    ''' report footer adds them into the ending balance.
    ''' </summary>
    Private _StartBalance As Integer
    Private _StartBalanceCM As Integer

    ''' <summary>
    ''' Caption printed by ghType. FetchData replaces it when the source switches to disbursements.
    ''' </summary>
    Private _CurrentType As String = "Receipts for the Period:"

    ''' <summary>
    ''' When False, the sub-account footers and the account header are hidden, and each account
    ''' footer shows its number in place of the "Total:" caption.
    ''' </summary>
    Public Property ShowSubAccounts As Boolean
        Get
            Return _bShowSubAccounts
        End Get
        Set(value As Boolean)
            _bShowSubAccounts = value
        End Set
    End Property

    ''' <summary>
    ''' Counts formatted page footers. PageHeader_Format treats 0 as the first page.
    ''' </summary>
    Private _iPageNumber As Long = 0            '   keep track of page numbers

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also names the generated document.
            Me.Document.Name = value
        End Set
    End Property

    Private _sTitle As String = ""

    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Private _sSubTitle As String = ""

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
    ''' <summary>
    ''' Y2D controls sit under the Selected Period caption and CM controls under the Current Month
    ''' caption. Detail and sub-account amounts are placed one column further left than account,
    ''' type and grand totals.
    ''' </summary>
    Private lblBegBalanceY2D As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPeriod As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBegBalanceCM As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label48 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label49 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTypeName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountCRTotalHDRY2D As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountCRTotalHDRCM As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDetailBalanceY2D As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDetailName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDetailBalanceCM As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubTotalY2D As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountNumber2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountName2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubTotalCM As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountCRTotalY2D As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountName2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblAccountCRTotalCM As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTypeCRTotalY2D As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTypeCRTotalCM As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDBTotalY2D As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCRTotalY2D As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNetIncomeY2D As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDBTotalCM As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCRTotalCM As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNetIncomeCM As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' The section order added in InitializeComponent nests the groups as type, then account, then
    ''' sub-account, around the detail.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptExpenseReport))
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
        Me.lblBegBalanceY2D = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPeriod = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBegBalanceCM = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label48 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label49 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTypeName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountCRTotalHDRY2D = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountCRTotalHDRCM = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailBalanceY2D = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailBalanceCM = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTotalY2D = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountNumber2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTotalCM = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountCRTotalY2D = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblAccountCRTotalCM = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTypeCRTotalY2D = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTypeCRTotalCM = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDBTotalY2D = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCRTotalY2D = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNetIncomeY2D = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDBTotalCM = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCRTotalCM = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNetIncomeCM = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBegBalanceY2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBegBalanceCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotalHDRY2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotalHDRCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailBalanceY2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailBalanceCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTotalY2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountNumber2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTotalCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotalY2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotalCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeCRTotalY2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeCRTotalCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDBTotalY2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCRTotalY2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetIncomeY2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDBTotalCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCRTotalCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetIncomeCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDetailBalanceY2D, Me.lblDetailName, Me.lblDetailBalanceCM})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label37, Me.lblBegBalanceY2D, Me.Label38, Me.lblPeriod, Me.lblBegBalanceCM, Me.Label48, Me.Label49})
        Me.ReportHeader.Height = 1.125!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDBTotalY2D, Me.lblCRTotalY2D, Me.lblNetIncomeY2D, Me.Label33, Me.Label35, Me.Label36, Me.lblDBTotalCM, Me.lblCRTotalCM, Me.lblNetIncomeCM})
        Me.ReportFooter.Height = 0.7916667!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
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
        Me.gfType.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTypeCRTotalY2D, Me.Label34, Me.lblTypeCRTotalCM})
        Me.gfType.Height = 0.2388889!
        Me.gfType.Name = "gfType"
        '
        'ghAccount
        '
        Me.ghAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountNumber, Me.lblAccountName, Me.lblAccountCRTotalHDRY2D, Me.lblAccountCRTotalHDRCM})
        Me.ghAccount.DataField = "AccountNumber"
        Me.ghAccount.Height = 0.2!
        Me.ghAccount.Name = "ghAccount"
        '
        'gfAccount
        '
        Me.gfAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountCRTotalY2D, Me.lblAccountName2, Me.lblTotalLabel, Me.Line2, Me.lblAccountCRTotalCM})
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
        Me.gfSubAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTotalY2D, Me.lblSubAccountNumber2, Me.lblSubAccountName2, Me.lblSubTotalCM})
        Me.gfSubAccount.Height = 0.1875!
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
        Me.Label37.Top = 0.84375!
        Me.Label37.Width = 1.625!
        '
        'lblBegBalanceY2D
        '
        Me.lblBegBalanceY2D.Height = 0.2!
        Me.lblBegBalanceY2D.HyperLink = Nothing
        Me.lblBegBalanceY2D.Left = 5.5625!
        Me.lblBegBalanceY2D.Name = "lblBegBalanceY2D"
        Me.lblBegBalanceY2D.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblBegBalanceY2D.Text = "AcctCRTotal"
        Me.lblBegBalanceY2D.Top = 0.84375!
        Me.lblBegBalanceY2D.Width = 0.8125!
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
        'lblBegBalanceCM
        '
        Me.lblBegBalanceCM.Height = 0.2!
        Me.lblBegBalanceCM.HyperLink = Nothing
        Me.lblBegBalanceCM.Left = 3.921875!
        Me.lblBegBalanceCM.Name = "lblBegBalanceCM"
        Me.lblBegBalanceCM.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblBegBalanceCM.Text = "AcctCRTotal"
        Me.lblBegBalanceCM.Top = 0.84375!
        Me.lblBegBalanceCM.Width = 0.8125!
        '
        'Label48
        '
        Me.Label48.Height = 0.2!
        Me.Label48.HyperLink = Nothing
        Me.Label48.Left = 5.5!
        Me.Label48.Name = "Label48"
        Me.Label48.Style = "font-size: 9pt; text-align: center; white-space: nowrap; ddo-char-set: 1"
        Me.Label48.Text = "Selected Period"
        Me.Label48.Top = 0.59375!
        Me.Label48.Width = 1.0!
        '
        'Label49
        '
        Me.Label49.Height = 0.2!
        Me.Label49.HyperLink = Nothing
        Me.Label49.Left = 4.03125!
        Me.Label49.Name = "Label49"
        Me.Label49.Style = "font-size: 9pt; text-align: center; white-space: nowrap; ddo-char-set: 1"
        Me.Label49.Text = "Current Month"
        Me.Label49.Top = 0.59375!
        Me.Label49.Width = 0.875!
        '
        'lblTypeName
        '
        Me.lblTypeName.Height = 0.2!
        Me.lblTypeName.HyperLink = Nothing
        Me.lblTypeName.Left = 0.0!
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
        Me.lblAccountNumber.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
                "o-char-set: 0"
        Me.lblAccountNumber.Text = "Number"
        Me.lblAccountNumber.Top = 0.0!
        Me.lblAccountNumber.Width = 0.625!
        '
        'lblAccountName
        '
        Me.lblAccountName.Height = 0.1875!
        Me.lblAccountName.HyperLink = Nothing
        Me.lblAccountName.Left = 0.6875!
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
                "o-char-set: 0"
        Me.lblAccountName.Text = "Account Name"
        Me.lblAccountName.Top = 0.0!
        Me.lblAccountName.Width = 3.927083!
        '
        'lblAccountCRTotalHDRY2D
        '
        Me.lblAccountCRTotalHDRY2D.Height = 0.2!
        Me.lblAccountCRTotalHDRY2D.HyperLink = Nothing
        Me.lblAccountCRTotalHDRY2D.Left = 5.5625!
        Me.lblAccountCRTotalHDRY2D.Name = "lblAccountCRTotalHDRY2D"
        Me.lblAccountCRTotalHDRY2D.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotalHDRY2D.Text = "AcctCRTotal"
        Me.lblAccountCRTotalHDRY2D.Top = 0.0!
        Me.lblAccountCRTotalHDRY2D.Visible = False
        Me.lblAccountCRTotalHDRY2D.Width = 0.8125!
        '
        'lblAccountCRTotalHDRCM
        '
        Me.lblAccountCRTotalHDRCM.Height = 0.2!
        Me.lblAccountCRTotalHDRCM.HyperLink = Nothing
        Me.lblAccountCRTotalHDRCM.Left = 3.921875!
        Me.lblAccountCRTotalHDRCM.Name = "lblAccountCRTotalHDRCM"
        Me.lblAccountCRTotalHDRCM.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotalHDRCM.Text = "AcctCRTotal"
        Me.lblAccountCRTotalHDRCM.Top = 0.0!
        Me.lblAccountCRTotalHDRCM.Visible = False
        Me.lblAccountCRTotalHDRCM.Width = 0.8125!
        '
        'lblSubAccountName
        '
        Me.lblSubAccountName.Height = 0.1875!
        Me.lblSubAccountName.HyperLink = Nothing
        Me.lblSubAccountName.Left = 0.9375!
        Me.lblSubAccountName.Name = "lblSubAccountName"
        Me.lblSubAccountName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
                "o-char-set: 0"
        Me.lblSubAccountName.Text = "SubAccount Name"
        Me.lblSubAccountName.Top = 0.0!
        Me.lblSubAccountName.Width = 3.927083!
        '
        'lblSubAccountNumber
        '
        Me.lblSubAccountNumber.Height = 0.1875!
        Me.lblSubAccountNumber.HyperLink = Nothing
        Me.lblSubAccountNumber.Left = 0.3125!
        Me.lblSubAccountNumber.Name = "lblSubAccountNumber"
        Me.lblSubAccountNumber.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
                "o-char-set: 0"
        Me.lblSubAccountNumber.Text = "Number"
        Me.lblSubAccountNumber.Top = 0.0!
        Me.lblSubAccountNumber.Visible = False
        Me.lblSubAccountNumber.Width = 0.625!
        '
        'lblDetailBalanceY2D
        '
        Me.lblDetailBalanceY2D.Height = 0.1875!
        Me.lblDetailBalanceY2D.HyperLink = Nothing
        Me.lblDetailBalanceY2D.Left = 4.75!
        Me.lblDetailBalanceY2D.Name = "lblDetailBalanceY2D"
        Me.lblDetailBalanceY2D.Style = "font-size: 8pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblDetailBalanceY2D.Text = "Balance"
        Me.lblDetailBalanceY2D.Top = 0.0!
        Me.lblDetailBalanceY2D.Width = 0.8125!
        '
        'lblDetailName
        '
        Me.lblDetailName.Height = 0.1875!
        Me.lblDetailName.HyperLink = Nothing
        Me.lblDetailName.Left = 1.0!
        Me.lblDetailName.Name = "lblDetailName"
        Me.lblDetailName.Style = "font-size: 8pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-c" &
                "har-set: 1"
        Me.lblDetailName.Text = "Fund Balance - Commissary"
        Me.lblDetailName.Top = 0.0!
        Me.lblDetailName.Width = 3.0!
        '
        'lblDetailBalanceCM
        '
        Me.lblDetailBalanceCM.Height = 0.1875!
        Me.lblDetailBalanceCM.HyperLink = Nothing
        Me.lblDetailBalanceCM.Left = 3.0625!
        Me.lblDetailBalanceCM.Name = "lblDetailBalanceCM"
        Me.lblDetailBalanceCM.Style = "font-size: 8pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblDetailBalanceCM.Text = "Balance"
        Me.lblDetailBalanceCM.Top = 0.0!
        Me.lblDetailBalanceCM.Width = 0.8125!
        '
        'lblSubTotalY2D
        '
        Me.lblSubTotalY2D.Height = 0.1875!
        Me.lblSubTotalY2D.HyperLink = Nothing
        Me.lblSubTotalY2D.Left = 4.75!
        Me.lblSubTotalY2D.Name = "lblSubTotalY2D"
        Me.lblSubTotalY2D.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblSubTotalY2D.Text = "TypeDBTotal"
        Me.lblSubTotalY2D.Top = 0.0!
        Me.lblSubTotalY2D.Width = 0.8125!
        '
        'lblSubAccountNumber2
        '
        Me.lblSubAccountNumber2.Height = 0.1875!
        Me.lblSubAccountNumber2.HyperLink = Nothing
        Me.lblSubAccountNumber2.Left = 0.3125!
        Me.lblSubAccountNumber2.Name = "lblSubAccountNumber2"
        Me.lblSubAccountNumber2.Style = "font-size: 9.75pt; font-weight: normal; text-align: right; white-space: nowrap; d" &
                "do-char-set: 0"
        Me.lblSubAccountNumber2.Text = "Number"
        Me.lblSubAccountNumber2.Top = 0.0!
        Me.lblSubAccountNumber2.Visible = False
        Me.lblSubAccountNumber2.Width = 0.625!
        '
        'lblSubAccountName2
        '
        Me.lblSubAccountName2.Height = 0.1875!
        Me.lblSubAccountName2.HyperLink = Nothing
        Me.lblSubAccountName2.Left = 0.9375!
        Me.lblSubAccountName2.Name = "lblSubAccountName2"
        Me.lblSubAccountName2.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
                "o-char-set: 0"
        Me.lblSubAccountName2.Text = "SubAccount Name"
        Me.lblSubAccountName2.Top = 0.0!
        Me.lblSubAccountName2.Width = 3.0625!
        '
        'lblSubTotalCM
        '
        Me.lblSubTotalCM.Height = 0.1875!
        Me.lblSubTotalCM.HyperLink = Nothing
        Me.lblSubTotalCM.Left = 3.0625!
        Me.lblSubTotalCM.Name = "lblSubTotalCM"
        Me.lblSubTotalCM.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblSubTotalCM.Text = "TypeDBTotal"
        Me.lblSubTotalCM.Top = 0.0!
        Me.lblSubTotalCM.Width = 0.8125!
        '
        'lblAccountCRTotalY2D
        '
        Me.lblAccountCRTotalY2D.Height = 0.2!
        Me.lblAccountCRTotalY2D.HyperLink = Nothing
        Me.lblAccountCRTotalY2D.Left = 5.5625!
        Me.lblAccountCRTotalY2D.Name = "lblAccountCRTotalY2D"
        Me.lblAccountCRTotalY2D.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotalY2D.Text = "AcctCRTotal"
        Me.lblAccountCRTotalY2D.Top = 0.0!
        Me.lblAccountCRTotalY2D.Width = 0.8125!
        '
        'lblAccountName2
        '
        Me.lblAccountName2.Height = 0.2!
        Me.lblAccountName2.HyperLink = Nothing
        Me.lblAccountName2.Left = 1.4375!
        Me.lblAccountName2.Name = "lblAccountName2"
        Me.lblAccountName2.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
                "o-char-set: 0"
        Me.lblAccountName2.Text = "Account Name"
        Me.lblAccountName2.Top = 0.0!
        Me.lblAccountName2.Width = 3.3125!
        '
        'lblTotalLabel
        '
        Me.lblTotalLabel.Height = 0.2!
        Me.lblTotalLabel.HyperLink = Nothing
        Me.lblTotalLabel.Left = 0.9375!
        Me.lblTotalLabel.Name = "lblTotalLabel"
        Me.lblTotalLabel.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
                "o-char-set: 0"
        Me.lblTotalLabel.Text = "Total:"
        Me.lblTotalLabel.Top = 0.0!
        Me.lblTotalLabel.Width = 0.5!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.9375!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.0!
        Me.Line2.Width = 5.4375!
        Me.Line2.X1 = 0.9375!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.0!
        Me.Line2.Y2 = 0.0!
        '
        'lblAccountCRTotalCM
        '
        Me.lblAccountCRTotalCM.Height = 0.2!
        Me.lblAccountCRTotalCM.HyperLink = Nothing
        Me.lblAccountCRTotalCM.Left = 3.895833!
        Me.lblAccountCRTotalCM.Name = "lblAccountCRTotalCM"
        Me.lblAccountCRTotalCM.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotalCM.Text = "AcctCRTotal"
        Me.lblAccountCRTotalCM.Top = 0.0!
        Me.lblAccountCRTotalCM.Width = 0.8125!
        '
        'lblTypeCRTotalY2D
        '
        Me.lblTypeCRTotalY2D.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTypeCRTotalY2D.Height = 0.2!
        Me.lblTypeCRTotalY2D.HyperLink = Nothing
        Me.lblTypeCRTotalY2D.Left = 5.5625!
        Me.lblTypeCRTotalY2D.Name = "lblTypeCRTotalY2D"
        Me.lblTypeCRTotalY2D.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblTypeCRTotalY2D.Text = "TypeCRTotal"
        Me.lblTypeCRTotalY2D.Top = 0.03125!
        Me.lblTypeCRTotalY2D.Width = 0.8125!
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
        'lblTypeCRTotalCM
        '
        Me.lblTypeCRTotalCM.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTypeCRTotalCM.Height = 0.2!
        Me.lblTypeCRTotalCM.HyperLink = Nothing
        Me.lblTypeCRTotalCM.Left = 3.90625!
        Me.lblTypeCRTotalCM.Name = "lblTypeCRTotalCM"
        Me.lblTypeCRTotalCM.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblTypeCRTotalCM.Text = "TypeCRTotal"
        Me.lblTypeCRTotalCM.Top = 0.03125!
        Me.lblTypeCRTotalCM.Width = 0.8125!
        '
        'lblDBTotalY2D
        '
        Me.lblDBTotalY2D.Height = 0.2!
        Me.lblDBTotalY2D.HyperLink = Nothing
        Me.lblDBTotalY2D.Left = 5.5625!
        Me.lblDBTotalY2D.Name = "lblDBTotalY2D"
        Me.lblDBTotalY2D.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblDBTotalY2D.Text = "TypeDBTotal"
        Me.lblDBTotalY2D.Top = 0.3125!
        Me.lblDBTotalY2D.Width = 0.8125!
        '
        'lblCRTotalY2D
        '
        Me.lblCRTotalY2D.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCRTotalY2D.Height = 0.2!
        Me.lblCRTotalY2D.HyperLink = Nothing
        Me.lblCRTotalY2D.Left = 4.75!
        Me.lblCRTotalY2D.Name = "lblCRTotalY2D"
        Me.lblCRTotalY2D.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCRTotalY2D.Text = "TypeCRTotal"
        Me.lblCRTotalY2D.Top = 0.0625!
        Me.lblCRTotalY2D.Width = 1.625!
        '
        'lblNetIncomeY2D
        '
        Me.lblNetIncomeY2D.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNetIncomeY2D.Height = 0.2!
        Me.lblNetIncomeY2D.HyperLink = Nothing
        Me.lblNetIncomeY2D.Left = 5.5625!
        Me.lblNetIncomeY2D.Name = "lblNetIncomeY2D"
        Me.lblNetIncomeY2D.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblNetIncomeY2D.Text = "NetIncome"
        Me.lblNetIncomeY2D.Top = 0.5625!
        Me.lblNetIncomeY2D.Width = 0.8125!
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
        'lblDBTotalCM
        '
        Me.lblDBTotalCM.Height = 0.2!
        Me.lblDBTotalCM.HyperLink = Nothing
        Me.lblDBTotalCM.Left = 3.90625!
        Me.lblDBTotalCM.Name = "lblDBTotalCM"
        Me.lblDBTotalCM.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblDBTotalCM.Text = "TypeDBTotal"
        Me.lblDBTotalCM.Top = 0.3125!
        Me.lblDBTotalCM.Width = 0.8125!
        '
        'lblCRTotalCM
        '
        Me.lblCRTotalCM.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCRTotalCM.Height = 0.2!
        Me.lblCRTotalCM.HyperLink = Nothing
        Me.lblCRTotalCM.Left = 3.09375!
        Me.lblCRTotalCM.Name = "lblCRTotalCM"
        Me.lblCRTotalCM.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCRTotalCM.Text = "TypeCRTotal"
        Me.lblCRTotalCM.Top = 0.0625!
        Me.lblCRTotalCM.Width = 1.625!
        '
        'lblNetIncomeCM
        '
        Me.lblNetIncomeCM.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNetIncomeCM.Height = 0.2!
        Me.lblNetIncomeCM.HyperLink = Nothing
        Me.lblNetIncomeCM.Left = 3.90625!
        Me.lblNetIncomeCM.Name = "lblNetIncomeCM"
        Me.lblNetIncomeCM.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblNetIncomeCM.Text = "NetIncome"
        Me.lblNetIncomeCM.Top = 0.5625!
        Me.lblNetIncomeCM.Width = 0.8125!
        '
        'rptExpenseReport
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" &
            "e: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" &
            "e: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBegBalanceY2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBegBalanceCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotalHDRY2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotalHDRCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailBalanceY2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailBalanceCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTotalY2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountNumber2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTotalCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotalY2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotalCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeCRTotalY2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeCRTotalCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDBTotalY2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCRTotalY2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetIncomeY2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDBTotalCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCRTotalCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetIncomeCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Runs once per page even though the footer has zero height, which lets it act as the page
    ''' counter.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1

    End Sub

    ''' <summary>
    ''' Runs before the first row is fetched, so everything the format events read is prepared here:
    ''' the row source, the lookup lists, the change sets and the beginning balance. Resetting
    ''' _iPageNumber makes page numbering restart at the first page.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.ReportStart

        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' The adjustment tables are filled while rows are formatted, so they must start empty on
        ' every run.
        _REAdjust.Clear()
        _UnrealREAdjust.Clear()

        ' _ReceiptAccounts and _DisburseAccounts must be assigned before the report runs. Rows are
        ' read from _ReceiptAccounts first.
        _Accounts = _ReceiptAccounts
        _AccountEnumerator = _Accounts.GetLockedEnumerator

        ' These lists are passed to GetAccountSubGroupName to build the sub-account names printed
        ' in the headers and footers.
        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0, True)
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.All, 0, True)
        SiteFunds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 2)
        Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 3)
        CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 5)
        Products.DBFind(True, ProductList.DBFindEnum.All, 0)
        If _bShowDetails Then
            AllEntities = New FinancialEntityList
            AllEntities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        End If

        If _bUseSinceDate Then

            '   since report date
            _AccountChanges.SinceDate = _SinceDate
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, False, 0, 0)
            _AccountChanges.LoadChangesByAccountNumber(GlobalSettings.Database)
            '   since comparison month
            _AccountChangesCM.SinceDate = _SinceDate
            _AccountChangesCM.LoadChangesByAccountID(GlobalSettings.Database, False, 0, 0)
            _AccountChangesCM.LoadChangesByAccountNumber(GlobalSettings.Database)

        End If

        If _bUseStartDate Then

            ' Each run creates new start-date sets, so changes loaded on an earlier run are not
            ' mixed in.
            _StartAcctChanges = New AccountChanges
            _StartAcctChanges.SinceDate = _StartDate
            _StartAcctChanges.LoadChangesByAccountID(GlobalSettings.Database, True, 0, 0)
            _StartAcctChanges.LoadChangesByAccountNumber(GlobalSettings.Database)

            _StartAcctChangesCM = New AccountChanges
            ' _StartDateCM already holds a date 30 days before the value assigned to StartDateCM.
            _StartAcctChangesCM.SinceDate = _StartDateCM
            _StartAcctChangesCM.LoadChangesByAccountID(GlobalSettings.Database, True, 0, 0)
            _StartAcctChangesCM.LoadChangesByAccountNumber(GlobalSettings.Database)

        End If

        ' ghAccount_Format applies the hidden state again on each account break.
        If _bShowSubAccounts = True Then
            gfSubAccount.Visible = True
            gfAccount.Visible = True
        Else
            ' With sub-accounts hidden, only one total line per account remains.
            gfSubAccount.Visible = False    'don't show subaccount totals
            ghAccount.Visible = False       'don't show account number and name
            gfAccount.Visible = True        'show account total
        End If

        '   2) Get starting balance total for expense accounts

        Dim aList As New AccountList
        Dim bAccount As Account
        ' The beginning balance is taken only from the accounts these three lookups place in
        ' aList, for account numbers 1000, 1100 and 1050.
        aList.DBFindByEntityAcctNumber(True, Nothing, 1000)
        aList.DBFindByEntityAcctNumber(False, Nothing, 1100)
        aList.DBFindByEntityAcctNumber(False, Nothing, 1050)
        _StartBalance = 0
        _StartBalanceCM = 0
        ' Each account's balance at a date is its current balance minus its change since that
        ' date. Example: a balance of 1,000 with 300 of change since StartDate adds 700 to
        ' _StartBalance. Without UseStartDate both sums stay 0.
        If _bUseStartDate Then
            For Each bAccount In aList
                _StartBalance += bAccount.Balance - _StartAcctChanges.GetBalanceChangeByID(bAccount.AccountID, bAccount.IsDebitBalance)
                _StartBalanceCM += bAccount.Balance - _StartAcctChangesCM.GetBalanceChangeByID(bAccount.AccountID, bAccount.IsDebitBalance)
            Next
        End If


    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The first page always shows the page header. Later pages follow the user's option.
        ' _iPageNumber is advanced in PageFooter_Format, so it is still 0 while page one is being
        ' formatted.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

    End Sub

    ''' <summary>
    ''' Runs after ReportStart, so both beginning balances are already computed. The period text
    ''' uses StartDate and SinceDate whether or not the Use flags are set.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblPeriod.Text = "For the Period " & StartDate.ToShortDateString & " to " & SinceDate.ToShortDateString
        lblBegBalanceY2D.Text = MoneyFormat(_StartBalance)
        lblBegBalanceCM.Text = MoneyFormat(_StartBalanceCM)

    End Sub

    ''' <summary>
    ''' Turns the current account into its two column amounts, decides whether the row prints, and
    ''' saves the row's keys for the footers that follow.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        Dim lTemp As Long       'will hold balance change
        Dim lTemp2 As Long      'will hold balance change

        ' _Account is Nothing only after FetchData has signalled the end of data.
        If _Account Is Nothing Then
            Return
        End If

        ' Current balance minus the change since a date gives the balance at that date. Example: a
        ' balance of 500 with 120 of change since SinceDate gives 380.
        lTemp = _Account.Balance - _AccountChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
        lTemp2 = _Account.Balance - _AccountChangesCM.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)

        ' Only Expense and Income accounts are changed here, and only with UseStartDate. Other
        ' rows show the balance at SinceDate in both columns. Example: an expense of 350 at
        ' SinceDate, 200 at StartDate and 300 at the current-month start prints 150 and 50.
        PseudoCloseBalance(lTemp, True)     'True = report year
        PseudoCloseBalance(lTemp2, False)   'False = report month

        ' With ShowDetails, a row prints only if the account has an entity found in AllEntities
        ' and at least one column is positive. AllEntities is loaded only when ShowDetails is set,
        ' and it is only read inside this condition.
        If lTemp = 0 And lTemp2 = 0 And _bShowDetails = True Then
            Me.Detail.Visible = False
        ElseIf (lTemp > 0 Or lTemp2 > 0) And _bShowDetails = True Then
            If _Account.EntityID > 0 Then
                Dim oEntity As FinancialEntity = AllEntities.Find(_Account.EntityID)
                If Not oEntity Is Nothing Then
                    lblDetailName.Text = oEntity.DisplayName
                    Me.Detail.Visible = True
                Else
                    Me.Detail.Visible = False
                End If
            Else
                Me.Detail.Visible = False
            End If
        Else
            Me.Detail.Visible = False
        End If

        ' Each amount label is hidden on its own when its value is zero, so a printed row can show
        ' just one column.
        If lTemp <> 0 And _bShowDetails = True Then
            lblDetailBalanceY2D.Text = MoneyFormat(lTemp)
            lblDetailBalanceY2D.Visible = True
        Else
            lblDetailBalanceY2D.Visible = False
        End If

        If lTemp2 <> 0 And _bShowDetails = True Then
            lblDetailBalanceCM.Text = MoneyFormat(lTemp2)
            lblDetailBalanceCM.Visible = True
        Else
            lblDetailBalanceCM.Visible = False
        End If

        ' Totals include every row, even when the detail line is hidden, so subtotals still match
        ' the accounts.
        _SubAccountTotal += lTemp
        _SubAccountTotalCM += lTemp2

        ' Group footers are formatted after the next row has been fetched. At the end of data
        ' _Account is Nothing, so the footers read these saved values instead of _Account.
        _IsDBAccount = _Account.IsDebitBalance
        _LastAcctNumber = _Account.AccountNumber
        _LastSubAcctKey = _Account.SubAccountKey
        _LastEntityID = _Account.EntityID
        _LastBankAccountID = _Account.BankAccountID
        If _Accounts Is _ReceiptAccounts Then
            _LastAcctWasReceipt = True
        Else
            _LastAcctWasReceipt = False
        End If

    End Sub

    ''' <summary>
    ''' For Expense and Income accounts when UseStartDate is set, this turns a balance into activity
    ''' within the period. It subtracts the account's balance as of the start date and carries that
    ''' amount toward retained earnings. Example: an expense balance of 200 at the start and 350 at
    ''' the end shows 150, and 200 is added to _REAdjust under its sub-account. Income is added with
    ''' the opposite sign.
    ''' </summary>
    Private Sub PseudoCloseBalance(ByRef Balance As Long, ByVal IsYearReport As Boolean)

        Dim lBalChange As Long

        If _bUseStartDate Then
            ' Each branch first finds the account's balance as of a start date, the same way
            ' ReportStart finds the beginning balance. IsYearReport chooses between the period
            ' start set and the current-month start set.
            Select Case _Account.Type
                Case Account.AccountType.Expense

                    ' figure out change for acct this year
                    If IsYearReport = True Then
                        ' lBalChange holds the account's balance at the start date, not its
                        ' activity.
                        lBalChange = _Account.Balance - _StartAcctChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
                    Else    'false = report month
                        lBalChange = _Account.Balance - _StartAcctChangesCM.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
                    End If

                    ' A zero starting balance leaves Balance and both tables untouched.
                    If lBalChange <> 0 Then
                        Balance -= lBalChange
                        ' Account 4300 goes to _UnrealREAdjust, which only the 9001 row reads.
                        ' Every other expense account goes to _REAdjust, which the 9000 row reads.
                        If _Account.AccountNumber = 4300 Then
                            ' adjust retained earnings
                            If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then
                                _UnrealREAdjust(_Account.SubAccountKey) += lBalChange
                            Else
                                _UnrealREAdjust.Add(_Account.SubAccountKey, lBalChange)
                            End If
                        ElseIf _Account.AccountNumber = 4700 Or _Account.AccountNumber = 4900 Then
                            ' adjust retained earnings
                            If _REAdjust.ContainsKey(0) Then
                                ' Accounts 4700 and 4900 pool their amounts under key 0, not under
                                ' their own sub-account key.
                                _REAdjust(0) += lBalChange
                            Else
                                _REAdjust.Add(0, lBalChange)
                            End If
                        Else
                            ' adjust retained earnings
                            If _REAdjust.ContainsKey(_Account.SubAccountKey) Then
                                ' The first amount for a key is added as a new entry, and later
                                ' amounts accumulate into it.
                                _REAdjust(_Account.SubAccountKey) += lBalChange
                            Else
                                _REAdjust.Add(_Account.SubAccountKey, lBalChange)
                            End If
                        End If      'accountnumber 4300/4900
                    End If

                Case Account.AccountType.Income

                    If IsYearReport = True Then
                        'figure out change for acct this year
                        lBalChange = _Account.Balance - _StartAcctChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
                    Else    'false = report month
                        lBalChange = _Account.Balance - _StartAcctChangesCM.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
                    End If

                    If lBalChange <> 0 Then
                        Balance -= lBalChange
                        ' Accounts 5302 and 5350 go to _UnrealREAdjust, 5900 is pooled under key 0
                        ' in _REAdjust, and all other income goes to _REAdjust by sub-account key.
                        If _Account.AccountNumber = 5302 Or _Account.AccountNumber = 5350 Then
                            ' adjust retained earnings
                            If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then
                                ' Income enters the tables negated. Example: a start-date income
                                ' balance of 80 records -80, while the row's own amount drops by
                                ' 80.
                                _UnrealREAdjust(_Account.SubAccountKey) -= lBalChange
                            Else
                                _UnrealREAdjust.Add(_Account.SubAccountKey, -1 * lBalChange)
                            End If
                        ElseIf _Account.AccountNumber = 5900 Then
                            ' adjust retained earnings
                            If _REAdjust.ContainsKey(0) Then
                                _REAdjust(0) -= lBalChange
                            Else
                                _REAdjust.Add(0, -1 * lBalChange)
                            End If
                        Else
                            ' adjust retained earnings
                            If _REAdjust.ContainsKey(_Account.SubAccountKey) Then
                                _REAdjust(_Account.SubAccountKey) -= lBalChange
                            Else
                                _REAdjust.Add(_Account.SubAccountKey, -1 * lBalChange)
                            End If
                        End If      '5302/5350
                    End If

                ' The 9000 and 9001 rows add back what earlier Expense and Income rows moved out.
                ' They only see adjustments from rows formatted before them, so those accounts
                ' must come earlier in the account lists for the roll-up to be complete.
                Case Account.AccountType.Expense
                    If _Account.AccountNumber = 9000 Then
                        If _REAdjust.ContainsKey(_Account.SubAccountKey) Then
                            Balance += _REAdjust(_Account.SubAccountKey)
                        End If

                    ElseIf _Account.AccountNumber = 9001 Then
                        If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then
                            Balance += _UnrealREAdjust(_Account.SubAccountKey)
                        End If
                    End If


            End Select
        End If  'pseudo close...

    End Sub
    ''' <summary>
    ''' Receipts are fed first, then the source switches once to disbursements. The changed "Type"
    ''' field value makes ghType break and print the disbursement header from _CurrentType.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyClass.FetchData
        ' NextAccount already skips excluded accounts, so False here means the current list has no
        ' printable rows left.
        Dim moreRows As Boolean = NextAccount()

        ' The switch happens at most once, because afterwards _Accounts is no longer
        ' _ReceiptAccounts. If the receipt list has no printable rows, the first fetch goes
        ' straight to disbursements and no receipts group prints.
        If Not moreRows Then
            If _Accounts Is _ReceiptAccounts Then
                _Accounts = _DisburseAccounts
                _CurrentType = "Disbursements for the Period:"
                _AccountEnumerator = _Accounts.GetLockedEnumerator
                moreRows = NextAccount()
            End If
        End If

        ' If there is no more data, tell the printing mechanism that we are done
        ' by setting the EOF property to True; otherwise, send back the next line

        '   moreRows will be true unless all data has been retrieved...
        Dim s As String
        ' s is computed after any switch, so the first disbursement row already carries the new
        ' Type value that breaks ghType.
        If _Accounts Is _ReceiptAccounts Then
            s = "Receipts"
        Else
            s = "Disbursements"
        End If

        If moreRows Then
            eArgs.EOF = False
            ' NextAccount left the enumerator on this row. _Account is set here for Detail_Format
            ' and the group headers.
            _Account = _AccountEnumerator.Current
            Me.Fields("Type").Value = s
            Me.Fields("AccountNumber").Value = _Account.AccountNumber
            Me.Fields("SubAccountKey").Value = _Account.SubAccountKey
            Me.Fields("EntityID").Value = _Account.EntityID
        Else
            If _Accounts Is _ReceiptAccounts Then
                _Accounts = _DisburseAccounts
            End If
            ' Ending the data with _Account cleared makes the closing footers run from the saved
            ' _Last values.
            eArgs.EOF = True
            _Account = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Skips rows that should not print and leaves _AccountEnumerator on the next one that should.
    ''' Returns False once the list is exhausted.
    ''' </summary>
    Private Function NextAccount() As Boolean

        Dim bDone As Boolean = False

        ' The loop runs until a printable account is found, and bDone stays False if MoveNext runs
        ' out first. _Account is overwritten even for skipped rows, so FetchData reassigns it from
        ' Current.
        Do While _AccountEnumerator.MoveNext And Not bDone
            '   exclude total checking and savings accounts
            _Account = _AccountEnumerator.Current
            ' Account numbers 1999 and 2999, and the Inventory and CollectCommissary types, are
            ' never fed to the report.
            If _Account.AccountNumber <> 1999 And _Account.AccountNumber <> 2999 _
            And _Account.Type <> Account.AccountType.Inventory And _Account.Type <> Account.AccountType.CollectCommissary Then
                bDone = True
                Exit Do
            End If
        Loop

        Return bDone

    End Function

    ''' <summary>
    ''' These field names must match the DataField of ghType, ghAccount and ghSubAccount. A group
    ''' breaks whenever its field value changes between rows.
    ''' </summary>
    Private Sub rptReconcile_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.DataInitialize
        Me.Fields.Add("Type")
        Me.Fields.Add("AccountNumber")
        Me.Fields.Add("SubAccountKey")
        ' EntityID is filled on every row, but no group uses it as its DataField.
        Me.Fields.Add("EntityID")
    End Sub


    Private Sub ghType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghType.Format

        ' Skipped at end of data, when there is no row to label.
        If _Account Is Nothing Then Return
        lblTypeName.Text = _CurrentType

    End Sub
    Private Sub ghAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghAccount.Format
        If _Account Is Nothing Then Return
        ' The name is looked up from the account number through the current list.
        lblAccountNumber.Text = _Account.AccountNumber
        lblAccountName.Text = _Accounts.GetAccountTypeGroupName(_Account.AccountNumber)
        ' Keeps the account header hidden on every group break when sub-accounts are off.
        If _bShowSubAccounts = False Then ghAccount.Visible = False
    End Sub


    ''' <summary>
    ''' Formats after the next row has been fetched, so every value here comes from the _Last
    ''' fields. Example: a sub-account total of 150 adds 150 to _AccountTotal and then resets to 0.
    ''' </summary>
    Private Sub gfSubAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfSubAccount.Format
        lblSubAccountNumber2.Text = _LastSubAcctKey
        lblSubAccountName2.Text = _Accounts.GetAccountSubGroupName(_LastAcctNumber, _LastSubAcctKey _
                                                                  , _LastEntityID, _LastBankAccountID, CashDrawers, SiteFunds, Vendors _
                                                                  , CustomerSites, Products)
        lblSubTotalY2D.Text = MoneyFormat(_SubAccountTotal)
        lblSubTotalCM.Text = MoneyFormat(_SubAccountTotalCM)

        '   add subaccount total to account total
        _AccountTotal += _SubAccountTotal
        _AccountTotalCM += _SubAccountTotalCM

        ' Sub-account totals for accounts 5900, 4700, 4900 and 1900 are never printed. Their
        ' amounts still flow into the account total above.
        If (_SubAccountTotal = 0 And _SubAccountTotalCM = 0) Or _bShowSubAccounts = False _
        Or _LastAcctNumber = 5900 Or _LastAcctNumber = 4700 Or _LastAcctNumber = 4900 Or _LastAcctNumber = 1900 Then 'don't show if zero and condition
            'False of subaccount totals set for this report
            gfSubAccount.Visible = False
        Else
            gfSubAccount.Visible = True
        End If
        '   Reset for next total
        _SubAccountTotal = 0
        _SubAccountTotalCM = 0

    End Sub

    ''' <summary>
    ''' Uses _LastAcctNumber because _Account has already moved on. Example: receipt account totals
    ''' of 400 and 150 raise _TypeCRTotal to 550.
    ''' </summary>
    Private Sub gfAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfAccount.Format
        lblAccountName2.Text = _Accounts.GetAccountTypeGroupName(_LastAcctNumber)
        ' When sub-accounts are hidden, the account number takes the place of the "Total:" caption
        ' and the footer shrinks to a single plain line.
        If _bShowSubAccounts = False Then
            lblTotalLabel.Text = _LastAcctNumber
            Line2.Visible = False
            ' Fixed height, in the report's inch units, for the single-line form of the footer.
            gfAccount.Height = 0.198
        End If
        lblAccountCRTotalY2D.Text = MoneyFormat(_AccountTotal)
        lblAccountCRTotalCM.Text = MoneyFormat(_AccountTotalCM)
        lblAccountCRTotalY2D.Visible = True
        lblAccountCRTotalCM.Visible = True

        ' Receipt account totals go to the CR totals and disbursement account totals go to the DB
        ' totals. The report footer relies on this split.
        If _LastAcctWasReceipt Then
            _TypeCRTotal += _AccountTotal
            _TypeCRTotalCM += _AccountTotalCM
        Else
            _TypeDBTotal += _AccountTotal
            _TypeDBTotalCM += _AccountTotalCM
        End If

        ' Cleared so the next account starts from zero.
        _AccountTotal = 0
        _AccountTotalCM = 0

    End Sub

    Private Sub gfType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfType.Format

        ' Within one type group only one of the CR or DB totals is nonzero, so their sum is that
        ' group's total.
        lblTypeCRTotalY2D.Text = MoneyFormat(_TypeCRTotal + _TypeDBTotal)
        lblTypeCRTotalCM.Text = MoneyFormat(_TypeCRTotalCM + _TypeDBTotalCM)

        ' Grand totals grow once per type group. Because receipts are fed first, _CRTotal is
        ' filled by the first group and _DBTotal by the second.
        _DBTotal += _TypeDBTotal
        _DBTotalCM += _TypeDBTotalCM
        _CRTotal += _TypeCRTotal
        _CRTotalCM += _TypeCRTotalCM
        '   reset totals
        _TypeDBTotal = 0
        _TypeCRTotal = 0
        _TypeDBTotalCM = 0
        _TypeCRTotalCM = 0

    End Sub


    ''' <summary>
    ''' Fills the sub-account labels from the current row, because a header formats with its group's
    ''' first row. The section starts hidden in the designer.
    ''' </summary>
    Private Sub ghSubAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghSubAccount.Format

        If _Account Is Nothing Then Return
        lblSubAccountNumber.Text = _Account.SubAccountKey
        lblSubAccountName.Text = _Accounts.GetAccountSubGroupName(_Account.AccountNumber, _Account.SubAccountKey _
                                                                 , _Account.EntityID, _Account.BankAccountID, CashDrawers, SiteFunds, Vendors _
                                                                 , CustomerSites, Products)

    End Sub

    ''' <summary>
    ''' Runs after the last gfType, when all four grand totals are final.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        ' Disbursements are kept as positive amounts and are shown with a leading minus only here.
        lblDBTotalY2D.Text = "- " & MoneyFormat(_DBTotal)
        lblDBTotalCM.Text = "- " & MoneyFormat(_DBTotalCM)
        lblCRTotalY2D.Text = MoneyFormat(_CRTotal)
        lblCRTotalCM.Text = MoneyFormat(_CRTotalCM)
        ' Ending balance is beginning balance plus receipts minus disbursements. Example: 1,000 +
        ' 400 - 250 = 1,150.
        lblNetIncomeY2D.Text = MoneyFormat(_CRTotal - _DBTotal + _StartBalance)
        ' The current-month ending balance uses _StartBalanceCM, the balance as of _StartDateCM.
        lblNetIncomeCM.Text = MoneyFormat(_CRTotalCM - _DBTotalCM + _StartBalanceCM)

    End Sub

End Class
