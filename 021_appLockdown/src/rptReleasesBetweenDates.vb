' Builds a landscape report of resident releases, with one detail row per release transaction.
' Each row splits the money paid out into Check, Cash, Donation and Debit Cards columns, and also
' shows the resident's balance and debt as they stood at release. The caller fills Residents,
' Accounts, ReleaseTransactionsChildren and ReleaseTransactions before the report runs. FetchData
' walks the release list, finds each release's resident and prepares two change readers anchored
' at that transaction. Detail_Format reads this per-row state, filters the shared account and
' child lists, fills the labels and adds to running totals that ReportFooter_Format prints once. A
' page counter advanced in PageFooter_Format decides whether later page headers show.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports

Public Class rptReleasesBetweenDates
  Inherits GrapeCity.ActiveReports.SectionReport
  Private _dtStart As Date
  ''' <summary>
  ''' The report keeps these dates as given. Rows come from ReleaseTransactions exactly as supplied,
  ''' and the row code below filters by transaction type only, so any date range has to be applied
  ''' to that list already.
  ''' </summary>
  Public Property DateStart() As Date
    Get
      Return _dtStart
    End Get
    Set(ByVal Value As Date)
      _dtStart = Value
    End Set
  End Property
  Private _dtEnd As Date
  Public Property DateEnd() As Date
    Get
      Return _dtEnd
    End Get
    Set(ByVal Value As Date)
      _dtEnd = Value
    End Set
  End Property
  ''' <summary>
  ''' Looked up by the release's PrimaryEntityID in FetchData. The found entity is held in _Resident
  ''' until the next row is fetched.
  ''' </summary>
  Private _Residents As New libLockdown.FinancialEntityList
  Private _Resident As libLockdown.FinancialEntity
  ''' <summary>
  ''' Shared by every row. Detail_Format narrows it with a filter by EntityID and account type, then
  ''' clears the filter again, so only one filter is ever active at a time.
  ''' </summary>
  Private _Accounts As New libLockdown.AccountList
  Private _Account As libLockdown.Account
  ''' <summary>
  ''' Both change readers are replaced with new objects in FetchData for each release that has a
  ''' resident. No change data carries over from the previous row.
  ''' </summary>
  Private _BalanceAccountChanges As clDatabase.AccountChanges
  Private _DebtAccountChanges As clDatabase.AccountChanges
  Private _ReleaseTransactions As New libLockdown.TransactionList
  Private _ReleaseTransaction As libLockdown.Transaction
  ''' <summary>
  ''' Stays Nothing until the ReleaseTransactions setter runs. FetchData calls MoveNext on it
  ''' directly.
  ''' </summary>
  Private _ReleaseTransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
  Public Property ReleaseTransactions() As libLockdown.TransactionList
    Get
      Return _ReleaseTransactions
    End Get
    Set(ByVal Value As libLockdown.TransactionList)
      _ReleaseTransactions = Value
      ' Reassigning the list also restarts the row cursor, so FetchData walks the new list from
      ' its start. The report has no cursor until this property is set, so set it before the
      ' report runs.
      _ReleaseTransactionEnumerator = _ReleaseTransactions.GetEnumerator
    End Set
  End Property
  ''' <summary>
  ''' Holds the money movements for all releases together. Detail_Format picks out one release's
  ''' children by filtering on ParentTransactionID.
  ''' </summary>
  Private _ReleaseTransactionsChildren As New libLockdown.TransactionList
  Public Property ReleaseTransactionsChildren() As libLockdown.TransactionList
    Get
      Return _ReleaseTransactionsChildren
    End Get
    Set(ByVal Value As libLockdown.TransactionList)
      _ReleaseTransactionsChildren = Value
    End Set
  End Property

  ''' <summary>
  ''' Running sums over shown rows only. Detail_Format adds to them and ReportFooter_Format prints
  ''' them, so a new report instance is needed to start again from zero.
  ''' </summary>
  Private CheckTotal As Integer = 0
  Private CashTotal As Integer = 0
  Private DonationTotal As Integer = 0
  Private DebitCardsTotal As Integer = 0
  Private BalanceTotal As Integer = 0
  Private DebtBalanceTotal As Integer = 0
  Private NumOfResidents As Integer = 0
  ''' <summary>
  ''' Starts False, so the first shown row is white.
  ''' </summary>
  Private _Shade As Boolean = False

  Private _ResidentSortOrder As ucResBalancePrinting.SortOrder

  Public Property Accounts() As libLockdown.AccountList
    Get
      Return _Accounts
    End Get
    Set(ByVal Value As libLockdown.AccountList)
      _Accounts = Value
    End Set
  End Property
  Public Property Residents() As libLockdown.FinancialEntityList
    Get
      Return _Residents
    End Get
    Set(ByVal Value As libLockdown.FinancialEntityList)
      _Residents = Value
    End Set
  End Property
  Private _RestrictSearch As Boolean = False
  Private _SearchRestrictions As libLockdown.RestrictionList
  Private _GroupOperation As clDatabase.SearchParameterGroup.LogicalOperationEnum
  ''' <summary>
  ''' Advanced only in PageFooter_Format and read in PageHeader_Format. It stays 0 while the first
  ''' page header is formatted.
  ''' </summary>
  Private _iPageNumber As Long = 0
  Private _sTitle As String = ""
  Private _sSubTitle As String = ""
  ''' <summary>
  ''' ReportHeader_Format copies this value into lblTitle when it formats, so set it before the
  ''' report runs.
  ''' </summary>
  Public Property Title() As String
    Get
      Return _sTitle
    End Get
    Set(ByVal Value As String)
      _sTitle = Value
      ' The document name follows the title, so the title also names the generated document.
      Me.Document.Name = Value
    End Set
  End Property
  ''' <summary>
  ''' An empty subtitle leaves lblSubTitle hidden in ReportHeader_Format.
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
  ''' InitializeComponent builds the sections and labels. The data properties are set after
  ''' construction and are read only once the report runs.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
  End Sub

#Region " ActiveReports Designer generated code "
  ''' <summary>
  ''' The sections are declared WithEvents so that the Format handlers below can bind to them with
  ''' Handles.
  ''' </summary>
  Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
  Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
  Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
  Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
  Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
  Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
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
  Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
  Private lblNameHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblIDHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblDebtBalanceHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
  Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
  Private lblBalanceHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblDateReleasedHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblReopenedHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblCheckNoHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblCheckHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblCashHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblDonationHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblDebitCardsHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblBalance As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblDebtBalance As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblDateReleased As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblReopened As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblCheckNo As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  ''' <summary>
  ''' lblCheck, lblCash, lblDonation and lblDebitCards use Value as a numeric accumulator while a
  ''' row is formatted. Text is then set from the final Value.
  ''' </summary>
  Private lblCheck As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblCash As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblDonation As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblDebitCards As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
  Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
  Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblResidentReleases As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
  Private lblCheckTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblCashTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblDonationTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblDebitCardsTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblBalanceTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  Private lblDebtBalanceTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
  'NOTE: The following procedure is required by the ActiveReports Designer
  'It can be modified using the ActiveReports Designer.
  Private Sub InitializeComponent()
    Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(rptReleasesBetweenDates))
    Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.lblBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDebtBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDateReleased = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblReopened = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCheckNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCheck = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCash = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDonation = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDebitCards = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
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
    Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
    Me.lblResidentReleases = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblCheckTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCashTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDonationTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDebitCardsTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblBalanceTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDebtBalanceTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
    Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.lblNameHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblIDHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDebtBalanceHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblBalanceHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDateReleasedHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblReopenedHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCheckNoHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCheckHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCashHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDonationHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDebitCardsHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
    Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
    CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDateReleased, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblReopened, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCheckNo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCheck, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCash, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDonation, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebitCards, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblResidentReleases, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCheckTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCashTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDonationTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebitCardsTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblBalanceTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebtBalanceTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblNameHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblIDHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebtBalanceHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblBalanceHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDateReleasedHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblReopenedHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCheckNoHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCheckHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCashHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDonationHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebitCardsHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBalance, Me.lblDebtBalance, Me.lblName, Me.lblID, Me.lblDateReleased, Me.lblReopened, Me.lblCheckNo, Me.lblCheck, Me.lblCash, Me.lblDonation, Me.lblDebitCards})
    Me.Detail.Height = 0.2!
    Me.Detail.Name = "Detail"
    '
    'lblBalance
    '
    Me.lblBalance.Height = 0.2!
    Me.lblBalance.HyperLink = Nothing
    Me.lblBalance.Left = 8.1875!
    Me.lblBalance.Name = "lblBalance"
    Me.lblBalance.Style = "text-align: right"
    Me.lblBalance.Text = "Release Money"
    Me.lblBalance.Top = 0!
    Me.lblBalance.Width = 0.8125!
    '
    'lblDebtBalance
    '
    Me.lblDebtBalance.Height = 0.2!
    Me.lblDebtBalance.HyperLink = Nothing
    Me.lblDebtBalance.Left = 9.0625!
    Me.lblDebtBalance.Name = "lblDebtBalance"
    Me.lblDebtBalance.Style = "text-align: right"
    Me.lblDebtBalance.Text = "$100000.00"
    Me.lblDebtBalance.Top = 0!
    Me.lblDebtBalance.Width = 0.8125!
    '
    'lblName
    '
    Me.lblName.Height = 0.2!
    Me.lblName.HyperLink = Nothing
    Me.lblName.Left = 2.0625!
    Me.lblName.Name = "lblName"
    Me.lblName.Style = ""
    Me.lblName.Text = "Name"
    Me.lblName.Top = 0!
    Me.lblName.Width = 1.791667!
    '
    'lblID
    '
    Me.lblID.Height = 0.2!
    Me.lblID.HyperLink = Nothing
    Me.lblID.Left = 1.140625!
    Me.lblID.Name = "lblID"
    Me.lblID.Style = "text-align: right"
    Me.lblID.Text = "ID"
    Me.lblID.Top = 0!
    Me.lblID.Width = 0.890625!
    '
    'lblDateReleased
    '
    Me.lblDateReleased.Height = 0.2!
    Me.lblDateReleased.HyperLink = Nothing
    Me.lblDateReleased.Left = 0.375!
    Me.lblDateReleased.Name = "lblDateReleased"
    Me.lblDateReleased.Style = "text-align: center"
    Me.lblDateReleased.Text = "Date"
    Me.lblDateReleased.Top = 0!
    Me.lblDateReleased.Width = 0.75!
    '
    'lblReopened
    '
    Me.lblReopened.Height = 0.2!
    Me.lblReopened.HyperLink = Nothing
    Me.lblReopened.Left = 0.0625!
    Me.lblReopened.Name = "lblReopened"
    Me.lblReopened.Style = "text-align: center"
    Me.lblReopened.Text = ""
    Me.lblReopened.Top = 0!
    Me.lblReopened.Width = 0.25!
    '
    'lblCheckNo
    '
    Me.lblCheckNo.Height = 0.2!
    Me.lblCheckNo.HyperLink = Nothing
    Me.lblCheckNo.Left = 3.875!
    Me.lblCheckNo.Name = "lblCheckNo"
    Me.lblCheckNo.Style = "text-align: right"
    Me.lblCheckNo.Text = "Check #"
    Me.lblCheckNo.Top = 0!
    Me.lblCheckNo.Width = 0.6875!
    '
    'lblCheck
    '
    Me.lblCheck.Height = 0.2!
    Me.lblCheck.HyperLink = Nothing
    Me.lblCheck.Left = 4.625!
    Me.lblCheck.Name = "lblCheck"
    Me.lblCheck.Style = "text-align: right"
    Me.lblCheck.Text = "Release Money"
    Me.lblCheck.Top = 0!
    Me.lblCheck.Width = 0.8125!
    '
    'lblCash
    '
    Me.lblCash.Height = 0.2!
    Me.lblCash.HyperLink = Nothing
    Me.lblCash.Left = 5.5!
    Me.lblCash.Name = "lblCash"
    Me.lblCash.Style = "text-align: right"
    Me.lblCash.Text = "Release Money"
    Me.lblCash.Top = 0!
    Me.lblCash.Width = 0.8125!
    '
    'lblDonation
    '
    Me.lblDonation.Height = 0.2!
    Me.lblDonation.HyperLink = Nothing
    Me.lblDonation.Left = 6.375!
    Me.lblDonation.Name = "lblDonation"
    Me.lblDonation.Style = "text-align: right"
    Me.lblDonation.Text = "Release Money"
    Me.lblDonation.Top = 0!
    Me.lblDonation.Width = 0.8125!
    '
    'lblDebitCards
    '
    Me.lblDebitCards.Height = 0.2!
    Me.lblDebitCards.HyperLink = Nothing
    Me.lblDebitCards.Left = 7.3125!
    Me.lblDebitCards.Name = "lblDebitCards"
    Me.lblDebitCards.Style = "text-align: right"
    Me.lblDebitCards.Text = "Release Money"
    Me.lblDebitCards.Top = 0!
    Me.lblDebitCards.Width = 0.8125!
    '
    'ReportHeader
    '
    Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
    Me.ReportHeader.Height = 0.958333!
    Me.ReportHeader.Name = "ReportHeader"
    '
    'lblSubTitle
    '
    Me.lblSubTitle.Height = 0.625!
    Me.lblSubTitle.HyperLink = Nothing
    Me.lblSubTitle.Left = 2.25!
    Me.lblSubTitle.Name = "lblSubTitle"
    Me.lblSubTitle.Style = "text-align: center"
    Me.lblSubTitle.Text = "Subtitle"
    Me.lblSubTitle.Top = 0.5!
    Me.lblSubTitle.Visible = False
    Me.lblSubTitle.Width = 5.5!
    '
    'lblTitle
    '
    Me.lblTitle.Height = 0.5!
    Me.lblTitle.HyperLink = Nothing
    Me.lblTitle.Left = 2.25!
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
    Me.lblTitle.Text = "Title"
    Me.lblTitle.Top = 0!
    Me.lblTitle.Width = 5.5!
    '
    'Shape2
    '
    Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape2.Height = 0.075!
    Me.Shape2.Left = 1.875!
    Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape2.Name = "Shape2"
    Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
    Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape2.Top = 0.0625!
    Me.Shape2.Width = 0.0625!
    '
    'Shape3
    '
    Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape3.Height = 0.075!
    Me.Shape3.Left = 1.875!
    Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape3.Name = "Shape3"
    Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
    Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape3.Top = 0.1875!
    Me.Shape3.Width = 0.0625!
    '
    'Shape4
    '
    Me.Shape4.Height = 0.075!
    Me.Shape4.Left = 2!
    Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape4.Name = "Shape4"
    Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
    Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape4.Top = 0.1875!
    Me.Shape4.Width = 0.0625!
    '
    'Shape5
    '
    Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape5.Height = 0.075!
    Me.Shape5.Left = 1.875!
    Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape5.Name = "Shape5"
    Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
    Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape5.Top = 0.3125!
    Me.Shape5.Width = 0.0625!
    '
    'Shape8
    '
    Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape8.Height = 0.075!
    Me.Shape8.Left = 8!
    Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape8.Name = "Shape8"
    Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
    Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape8.Top = 0.3125!
    Me.Shape8.Width = 0.075!
    '
    'Shape11
    '
    Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape11.Height = 0.075!
    Me.Shape11.Left = 8!
    Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape11.Name = "Shape11"
    Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
    Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape11.Top = 0.1875!
    Me.Shape11.Width = 0.0625!
    '
    'Shape12
    '
    Me.Shape12.Height = 0.075!
    Me.Shape12.Left = 7.875!
    Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape12.Name = "Shape12"
    Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
    Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape12.Top = 0.1875!
    Me.Shape12.Width = 0.0625!
    '
    'Shape13
    '
    Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape13.Height = 0.075!
    Me.Shape13.Left = 8!
    Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape13.Name = "Shape13"
    Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
    Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape13.Top = 0.0625!
    Me.Shape13.Width = 0.0625!
    '
    'Shape1
    '
    Me.Shape1.Height = 0.5!
    Me.Shape1.Left = 1.8125!
    Me.Shape1.Name = "Shape1"
    Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
    Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape1.Top = 0!
    Me.Shape1.Width = 6.3125!
    '
    'ReportFooter
    '
    Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentReleases, Me.Line4, Me.lblCheckTotal, Me.lblCashTotal, Me.lblDonationTotal, Me.lblDebitCardsTotal, Me.lblBalanceTotal, Me.lblDebtBalanceTotal})
    Me.ReportFooter.Height = 0.3222222!
    Me.ReportFooter.Name = "ReportFooter"
    '
    'lblResidentReleases
    '
    Me.lblResidentReleases.Height = 0.2!
    Me.lblResidentReleases.HyperLink = Nothing
    Me.lblResidentReleases.Left = 0.0625!
    Me.lblResidentReleases.Name = "lblResidentReleases"
    Me.lblResidentReleases.Style = ""
    Me.lblResidentReleases.Text = "# Residents Released"
    Me.lblResidentReleases.Top = 0.0625!
    Me.lblResidentReleases.Width = 2.125!
    '
    'Line4
    '
    Me.Line4.Height = 0!
    Me.Line4.Left = 0!
    Me.Line4.LineWeight = 1.0!
    Me.Line4.Name = "Line4"
    Me.Line4.Top = 0!
    Me.Line4.Width = 9.958!
    Me.Line4.X1 = 0!
    Me.Line4.X2 = 9.958!
    Me.Line4.Y1 = 0!
    Me.Line4.Y2 = 0!
    '
    'lblCheckTotal
    '
    Me.lblCheckTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblCheckTotal.Height = 0.2!
    Me.lblCheckTotal.HyperLink = Nothing
    Me.lblCheckTotal.Left = 4.5625!
    Me.lblCheckTotal.Name = "lblCheckTotal"
    Me.lblCheckTotal.Style = "text-align: right; white-space: nowrap"
    Me.lblCheckTotal.Text = "Total"
    Me.lblCheckTotal.Top = 0.0625!
    Me.lblCheckTotal.Width = 0.875!
    '
    'lblCashTotal
    '
    Me.lblCashTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblCashTotal.Height = 0.2!
    Me.lblCashTotal.HyperLink = Nothing
    Me.lblCashTotal.Left = 5.4375!
    Me.lblCashTotal.Name = "lblCashTotal"
    Me.lblCashTotal.Style = "text-align: right; white-space: nowrap"
    Me.lblCashTotal.Text = "Total"
    Me.lblCashTotal.Top = 0.0625!
    Me.lblCashTotal.Width = 0.875!
    '
    'lblDonationTotal
    '
    Me.lblDonationTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblDonationTotal.Height = 0.2!
    Me.lblDonationTotal.HyperLink = Nothing
    Me.lblDonationTotal.Left = 6.3125!
    Me.lblDonationTotal.Name = "lblDonationTotal"
    Me.lblDonationTotal.Style = "text-align: right; white-space: nowrap"
    Me.lblDonationTotal.Text = "Total"
    Me.lblDonationTotal.Top = 0.0625!
    Me.lblDonationTotal.Width = 0.875!
    '
    'lblDebitCardsTotal
    '
    Me.lblDebitCardsTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblDebitCardsTotal.Height = 0.2!
    Me.lblDebitCardsTotal.HyperLink = Nothing
    Me.lblDebitCardsTotal.Left = 7.1875!
    Me.lblDebitCardsTotal.Name = "lblDebitCardsTotal"
    Me.lblDebitCardsTotal.Style = "text-align: right; white-space: nowrap"
    Me.lblDebitCardsTotal.Text = "Total"
    Me.lblDebitCardsTotal.Top = 0.0625!
    Me.lblDebitCardsTotal.Width = 0.9375!
    '
    'lblBalanceTotal
    '
    Me.lblBalanceTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblBalanceTotal.Height = 0.2!
    Me.lblBalanceTotal.HyperLink = Nothing
    Me.lblBalanceTotal.Left = 8.125!
    Me.lblBalanceTotal.Name = "lblBalanceTotal"
    Me.lblBalanceTotal.Style = "text-align: right; white-space: nowrap"
    Me.lblBalanceTotal.Text = "Total"
    Me.lblBalanceTotal.Top = 0.0625!
    Me.lblBalanceTotal.Width = 0.875!
    '
    'lblDebtBalanceTotal
    '
    Me.lblDebtBalanceTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblDebtBalanceTotal.Height = 0.2!
    Me.lblDebtBalanceTotal.HyperLink = Nothing
    Me.lblDebtBalanceTotal.Left = 9!
    Me.lblDebtBalanceTotal.Name = "lblDebtBalanceTotal"
    Me.lblDebtBalanceTotal.Style = "text-align: right; white-space: nowrap"
    Me.lblDebtBalanceTotal.Text = "Total"
    Me.lblDebtBalanceTotal.Top = 0.0625!
    Me.lblDebtBalanceTotal.Width = 0.875!
    '
    'PageHeader
    '
    Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblNameHDR, Me.lblTitlePerPage, Me.lblIDHDR, Me.lblDebtBalanceHDR, Me.Line2, Me.Line3, Me.lblBalanceHDR, Me.lblDateReleasedHDR, Me.lblReopenedHDR, Me.lblCheckNoHDR, Me.lblCheckHDR, Me.lblCashHDR, Me.lblDonationHDR, Me.lblDebitCardsHDR})
    Me.PageHeader.Height = 0.585!
    Me.PageHeader.Name = "PageHeader"
    '
    'Shape14
    '
    Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
    Me.Shape14.Height = 0.1875!
    Me.Shape14.Left = 0!
    Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
    Me.Shape14.Name = "Shape14"
    Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
    Me.Shape14.Top = 0.375!
    Me.Shape14.Width = 9.896001!
    '
    'lblNameHDR
    '
    Me.lblNameHDR.Height = 0.2!
    Me.lblNameHDR.HyperLink = Nothing
    Me.lblNameHDR.Left = 2.0625!
    Me.lblNameHDR.Name = "lblNameHDR"
    Me.lblNameHDR.Style = "font-weight: bold"
    Me.lblNameHDR.Text = "Name"
    Me.lblNameHDR.Top = 0.375!
    Me.lblNameHDR.Width = 1.8125!
    '
    'lblTitlePerPage
    '
    Me.lblTitlePerPage.Height = 0.25!
    Me.lblTitlePerPage.HyperLink = Nothing
    Me.lblTitlePerPage.Left = 2.239583!
    Me.lblTitlePerPage.Name = "lblTitlePerPage"
    Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
    Me.lblTitlePerPage.Text = "Title"
    Me.lblTitlePerPage.Top = 0!
    Me.lblTitlePerPage.Visible = False
    Me.lblTitlePerPage.Width = 5.5!
    '
    'lblIDHDR
    '
    Me.lblIDHDR.Height = 0.2!
    Me.lblIDHDR.HyperLink = Nothing
    Me.lblIDHDR.Left = 1.3125!
    Me.lblIDHDR.Name = "lblIDHDR"
    Me.lblIDHDR.Style = "font-weight: bold; text-align: center"
    Me.lblIDHDR.Text = "ID"
    Me.lblIDHDR.Top = 0.375!
    Me.lblIDHDR.Width = 0.75!
    '
    'lblDebtBalanceHDR
    '
    Me.lblDebtBalanceHDR.Height = 0.2!
    Me.lblDebtBalanceHDR.HyperLink = Nothing
    Me.lblDebtBalanceHDR.Left = 9.0625!
    Me.lblDebtBalanceHDR.Name = "lblDebtBalanceHDR"
    Me.lblDebtBalanceHDR.Style = "font-weight: bold; text-align: right"
    Me.lblDebtBalanceHDR.Text = "Debt"
    Me.lblDebtBalanceHDR.Top = 0.375!
    Me.lblDebtBalanceHDR.Width = 0.8125!
    '
    'Line2
    '
    Me.Line2.Height = 0.01050001!
    Me.Line2.Left = 0.021!
    Me.Line2.LineWeight = 1.0!
    Me.Line2.Name = "Line2"
    Me.Line2.Top = 0.5745!
    Me.Line2.Width = 9.875!
    Me.Line2.X1 = 0.021!
    Me.Line2.X2 = 9.896!
    Me.Line2.Y1 = 0.585!
    Me.Line2.Y2 = 0.5745!
    '
    'Line3
    '
    Me.Line3.Height = 0!
    Me.Line3.Left = 0!
    Me.Line3.LineWeight = 1.0!
    Me.Line3.Name = "Line3"
    Me.Line3.Top = 0.375!
    Me.Line3.Width = 9.896001!
    Me.Line3.X1 = 0!
    Me.Line3.X2 = 9.896001!
    Me.Line3.Y1 = 0.375!
    Me.Line3.Y2 = 0.375!
    '
    'lblBalanceHDR
    '
    Me.lblBalanceHDR.Height = 0.2!
    Me.lblBalanceHDR.HyperLink = Nothing
    Me.lblBalanceHDR.Left = 8.1875!
    Me.lblBalanceHDR.Name = "lblBalanceHDR"
    Me.lblBalanceHDR.Style = "font-weight: bold; text-align: right"
    Me.lblBalanceHDR.Text = "Balance"
    Me.lblBalanceHDR.Top = 0.375!
    Me.lblBalanceHDR.Width = 0.8125!
    '
    'lblDateReleasedHDR
    '
    Me.lblDateReleasedHDR.Height = 0.2!
    Me.lblDateReleasedHDR.HyperLink = Nothing
    Me.lblDateReleasedHDR.Left = 0.375!
    Me.lblDateReleasedHDR.Name = "lblDateReleasedHDR"
    Me.lblDateReleasedHDR.Style = "font-weight: bold; text-align: center"
    Me.lblDateReleasedHDR.Text = "Date"
    Me.lblDateReleasedHDR.Top = 0.375!
    Me.lblDateReleasedHDR.Width = 0.75!
    '
    'lblReopenedHDR
    '
    Me.lblReopenedHDR.Height = 0.2!
    Me.lblReopenedHDR.HyperLink = Nothing
    Me.lblReopenedHDR.Left = 0.0625!
    Me.lblReopenedHDR.Name = "lblReopenedHDR"
    Me.lblReopenedHDR.Style = "text-align: center"
    Me.lblReopenedHDR.Text = ""
    Me.lblReopenedHDR.Top = 0.375!
    Me.lblReopenedHDR.Width = 0.25!
    '
    'lblCheckNoHDR
    '
    Me.lblCheckNoHDR.Height = 0.2!
    Me.lblCheckNoHDR.HyperLink = Nothing
    Me.lblCheckNoHDR.Left = 3.875!
    Me.lblCheckNoHDR.Name = "lblCheckNoHDR"
    Me.lblCheckNoHDR.Style = "font-weight: bold; text-align: right"
    Me.lblCheckNoHDR.Text = "Check #"
    Me.lblCheckNoHDR.Top = 0.375!
    Me.lblCheckNoHDR.Width = 0.6875!
    '
    'lblCheckHDR
    '
    Me.lblCheckHDR.Height = 0.2!
    Me.lblCheckHDR.HyperLink = Nothing
    Me.lblCheckHDR.Left = 4.625!
    Me.lblCheckHDR.Name = "lblCheckHDR"
    Me.lblCheckHDR.Style = "font-weight: bold; text-align: right"
    Me.lblCheckHDR.Text = "Check"
    Me.lblCheckHDR.Top = 0.375!
    Me.lblCheckHDR.Width = 0.8125!
    '
    'lblCashHDR
    '
    Me.lblCashHDR.Height = 0.2!
    Me.lblCashHDR.HyperLink = Nothing
    Me.lblCashHDR.Left = 5.5!
    Me.lblCashHDR.Name = "lblCashHDR"
    Me.lblCashHDR.Style = "font-weight: bold; text-align: right"
    Me.lblCashHDR.Text = "Cash"
    Me.lblCashHDR.Top = 0.375!
    Me.lblCashHDR.Width = 0.8125!
    '
    'lblDonationHDR
    '
    Me.lblDonationHDR.Height = 0.2!
    Me.lblDonationHDR.HyperLink = Nothing
    Me.lblDonationHDR.Left = 6.375!
    Me.lblDonationHDR.Name = "lblDonationHDR"
    Me.lblDonationHDR.Style = "font-weight: bold; text-align: right"
    Me.lblDonationHDR.Text = "Donation"
    Me.lblDonationHDR.Top = 0.375!
    Me.lblDonationHDR.Width = 0.8125!
    '
    'lblDebitCardsHDR
    '
    Me.lblDebitCardsHDR.Height = 0.2!
    Me.lblDebitCardsHDR.HyperLink = Nothing
    Me.lblDebitCardsHDR.Left = 7.3125!
    Me.lblDebitCardsHDR.Name = "lblDebitCardsHDR"
    Me.lblDebitCardsHDR.Style = "font-weight: bold; text-align: right"
    Me.lblDebitCardsHDR.Text = "Debit Cards"
    Me.lblDebitCardsHDR.Top = 0.375!
    Me.lblDebitCardsHDR.Width = 0.8125!
    '
    'PageFooter
    '
    Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
    Me.PageFooter.Height = 0.2909722!
    Me.PageFooter.Name = "PageFooter"
    '
    'lblSiteName
    '
    Me.lblSiteName.Height = 0.2!
    Me.lblSiteName.HyperLink = Nothing
    Me.lblSiteName.Left = 2.9375!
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
    Me.Line1.Width = 9.896001!
    Me.Line1.X1 = 0!
    Me.Line1.X2 = 9.896001!
    Me.Line1.Y1 = 0.062!
    Me.Line1.Y2 = 0.062!
    '
    'lblPage
    '
    Me.lblPage.Height = 0.2!
    Me.lblPage.HyperLink = Nothing
    Me.lblPage.Left = 8.875!
    Me.lblPage.Name = "lblPage"
    Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
    Me.lblPage.Text = "1"
    Me.lblPage.Top = 0.0625!
    Me.lblPage.Width = 0.6875!
    '
    'txtPageCount
    '
    Me.txtPageCount.Height = 0.2!
    Me.txtPageCount.Left = 9.5625!
    Me.txtPageCount.Name = "txtPageCount"
    Me.txtPageCount.Style = "font-size: 8.25pt"
    Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
    Me.txtPageCount.Text = Nothing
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
    Me.lblPrintDate.Width = 2.0525!
    '
    'rptReleasesBetweenDates
    '
    Me.MasterReport = False
    Me.PageSettings.Margins.Left = 0.5!
    Me.PageSettings.Margins.Right = 0.5!
    Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 9.896!
    Me.Sections.Add(Me.ReportHeader)
    Me.Sections.Add(Me.PageHeader)
    Me.Sections.Add(Me.Detail)
    Me.Sections.Add(Me.PageFooter)
    Me.Sections.Add(Me.ReportFooter)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: " & _
            "bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight" & _
            ": bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: " & _
            "bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
    CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebtBalance, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDateReleased, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblReopened, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCheckNo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCheck, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCash, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDonation, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebitCards, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblResidentReleases, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCheckTotal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCashTotal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDonationTotal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebitCardsTotal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblBalanceTotal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebtBalanceTotal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblNameHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblIDHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebtBalanceHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblBalanceHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDateReleasedHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblReopenedHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCheckNoHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCheckHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCashHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDonationHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebitCardsHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub
#End Region 'Active Reports Designer generated code

  Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
    ' This counts pages as their footers are formatted. On the first page the header is formatted
    ' before this runs, so the header still sees 0.
    _iPageNumber += 1
    ReportFooterSettings(lblSiteName)
    ' The text ends with "of " because txtPageCount, a PageCount summary placed just to the right,
    ' fills in the total.
    lblPage.Text = "Page " & _iPageNumber & " of " 'Track PageCount    
    ' Date.Today and the current user are read each time a page footer is formatted.
    lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString & " by " & libLockdown.Globals.GlobalSettings.CurrentUser.UserName
  End Sub
  ''' <summary>
  ''' Runs once before any section formats, so the three format helpers apply their settings ahead
  ''' of the first header.
  ''' </summary>
  Private Sub rptReleasesBetweenDates_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
    FormatHeader(ReportHeader)
    FormatPageFooter(PageFooter)
    FormatPageHeader(PageHeader)
  End Sub
  Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
    ' The page header always shows on the first page. On later pages it follows the user's report
    ' header/footer option.
    If _iPageNumber = 0 Then
      PageHeader.Visible = True
    Else
      PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
    End If
  End Sub

  Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
    lblTitle.Text = _sTitle
    ' An empty subtitle keeps the label hidden, so its placeholder text never prints.
    If _sSubTitle.Length > 0 Then
      lblSubTitle.Text = _sSubTitle
      lblSubTitle.Visible = True
    Else
      lblSubTitle.Visible = False
    End If
  End Sub

  ''' <summary>
  ''' Fills one row from the _Resident and _ReleaseTransaction that FetchData just set. It adds the
  ''' row's figures to the report totals and flips the shading flag.
  ''' </summary>
  Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
    Dim iDebtLessBalance As Long
    Dim iDebtTotal As Long
    ' Rows start hidden. Only a release with a matched resident that has no MergeEntityID is
    ' shown, counted, totalled and shaded.
    Detail.Visible = False
    ' These four labels build up with += over the child transactions, so they must start at zero
    ' on every row.
    lblCheck.Value = 0
    lblCash.Value = 0
    lblDonation.Value = 0
    lblDebitCards.Value = 0
    ' A row that fails either test stays hidden and leaves the totals, the resident count and the
    ' shading unchanged.
    If Not _Resident Is Nothing And Not _ReleaseTransaction Is Nothing Then
      If _Resident.MergeEntityID = 0 Then
        iDebtLessBalance = 0
        iDebtTotal = 0
        Detail.Visible = True
        ' The check number column starts hidden on each row. It is shown only when a child, or the
        ' parent of a debit child, carries a check number above zero.
        lblCheckNo.Visible = False
        lblID.Text = _Resident.ResidentIDString
        lblName.Text = _Resident.Name
        lblDateReleased.Text = _ReleaseTransaction.DatePosted.ToShortDateString()
        ' An active resident on a release report is marked with an asterisk in the narrow first
        ' column.
        If _Resident.IsActive Then
          lblReopened.Text = "*"
        Else
          lblReopened.Text = " "
        End If

        ' Type=1 accounts feed the Debt column through iDebtLessBalance. The last argument to
        ' LoadChangesByAccountID matches the filtered type.
        _Accounts.ActivateFilter("EntityID=" & _Resident.EntityID & " and Type=1", "", System.Data.DataViewRowState.CurrentRows)
        For Each _Account In _Accounts
          _DebtAccountChanges.LoadChangesByAccountID(libLockdown.Globals.GlobalSettings.Database, False, CInt(_Account.AccountID), 1)
          ' Each Type=1 account adds its current balance less the change since the release. For
          ' example, accounts at 200 with 50 changed since and at 100 with nothing changed give
          ' 150 + 100 = 250 in Debt.
          iDebtLessBalance = iDebtLessBalance + (_Account.Balance - _DebtAccountChanges.GetBalanceChangeByID(_Account.AccountID, True))
        Next
        ' The same account list is filtered again for the next type and the next row. It must be
        ' cleared after each loop, or a later filter would start from a narrowed view.
        _Accounts.DeactivateFilter()
        ' Type=2 accounts feed the Balance column through iDebtTotal.
        _Accounts.ActivateFilter("EntityID=" & _Resident.EntityID & " and Type=2", "", System.Data.DataViewRowState.CurrentRows)
        For Each _Account In _Accounts
          _BalanceAccountChanges.LoadChangesByAccountID(libLockdown.Globals.GlobalSettings.Database, False, CInt(_Account.AccountID), 2)
          ' The same subtraction runs for Type=2 accounts, and the sum goes to the Balance column.
          iDebtTotal = iDebtTotal + (_Account.Balance - _BalanceAccountChanges.GetBalanceChangeByID(_Account.AccountID, False))
        Next
        _Accounts.DeactivateFilter()

        Dim ChildTransaction As libLockdown.Transaction

        ' Only the money movements posted under this release are read here. The filter is removed
        ' after the loop because the list is shared by every row.
        _ReleaseTransactionsChildren.ActivateFilter("ParentTransactionID =" & CStr(_ReleaseTransaction.TransactionID), "", System.Data.DataViewRowState.CurrentRows)

        If _ReleaseTransactionsChildren.Count > 0 Then
          For Each ChildTransaction In _ReleaseTransactionsChildren
            'this release transaction is a debit of a deposit transaction
            If ChildTransaction.Type <> libLockdown.Transaction.TransactionType.ttBalanceTransactions Then
              ' When more than one child carries a check number, the last one wins.
              If ChildTransaction.CheckNumber > 0 Then
                lblCheckNo.Visible = True
                lblCheckNo.Text = ChildTransaction.CheckNumber
              End If
              ' Cash and check children add their WriteAmount straight to their own column. For
              ' example, two cash children of 20 and 30 make the Cash column 50.
              If ChildTransaction.Type = libLockdown.Transaction.TransactionType.ttCashBalanceTransaction Then
                lblCash.Value += ChildTransaction.WriteAmount
              ElseIf ChildTransaction.Type = libLockdown.Transaction.TransactionType.ttCheckBalanceTransaction Then
                lblCheck.Value += ChildTransaction.WriteAmount
              ElseIf ChildTransaction.Type = libLockdown.Transaction.TransactionType.ttDebitBalanceTransactions Then
                ' A debit child under a correction takes its money type from the parent
                ' transaction or transactions. The child's own amount is added once for each
                ' parent found.
                If _ReleaseTransaction.ParentTransactionID > 0 Then 'this release transaction is the child of a deposit correction, so we need to look at the parent for the money type
                  Dim ParentTransactions As libLockdown.TransactionList
                  Dim ParentTransaction As libLockdown.Transaction
                  ' A new list is built and DBFind is called for every debit child that reaches
                  ' this branch. A release with three such children therefore runs three lookups
                  ' of the same parent ID.
                  ParentTransactions = New libLockdown.TransactionList
                  ParentTransactions.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransactionByID, _ReleaseTransaction.ParentTransactionID)
                  For Each ParentTransaction In ParentTransactions
                    ' The parent's type picks the column, but the amount added is always the
                    ' child's. For example, a debit child of 40 under a cash parent adds 40 to
                    ' Cash.
                    If ParentTransaction.Type = libLockdown.Transaction.TransactionType.ttCashBalanceTransaction Then
                      lblCash.Value += ChildTransaction.WriteAmount
                    ElseIf ParentTransaction.Type = libLockdown.Transaction.TransactionType.ttCheckBalanceTransaction Then
                      ' A parent check number with a value above zero replaces any check number
                      ' already set from an earlier child.
                      If ParentTransaction.CheckNumber > 0 Then
                        lblCheckNo.Visible = True
                        lblCheckNo.Text = ParentTransaction.CheckNumber
                      End If
                      lblCheck.Value += ChildTransaction.WriteAmount
                    ElseIf ParentTransaction.Type = libLockdown.Transaction.TransactionType.ttDebitBalanceTransactions Then
                      ' A debit parent whose BillType is neither cdDebitCard nor Donation adds
                      ' nothing to any column.
                      If ParentTransaction.BillType = libLockdown.Transaction.BillTypeEnum.cdDebitCard Then
                        lblDebitCards.Value += ChildTransaction.WriteAmount
                      ElseIf ParentTransaction.BillType = libLockdown.Transaction.BillTypeEnum.Donation Then
                        lblDonation.Value += ChildTransaction.WriteAmount
                      End If
                    End If
                  Next
                Else
                  ' When there is no parent, the child's own BillType picks the column. A debit
                  ' with any other BillType adds to no column.
                  If ChildTransaction.BillType = libLockdown.Transaction.BillTypeEnum.cdDebitCard Then
                    lblDebitCards.Value += ChildTransaction.WriteAmount
                  ElseIf ChildTransaction.BillType = libLockdown.Transaction.BillTypeEnum.Donation Then
                    lblDonation.Value += ChildTransaction.WriteAmount
                  End If
                End If
              End If
            End If
          Next
        Else
          lblCheckNo.Visible = False
        End If
        ' Clearing the filter here, before the totals, leaves the children list unfiltered for the
        ' next row's filter.
        _ReleaseTransactionsChildren.DeactivateFilter()
        lblBalance.Text = MoneyFormat(iDebtTotal + lblBalance.Value)
        BalanceTotal += (iDebtTotal + lblBalance.Value)
        lblDebtBalance.Text = MoneyFormat(iDebtLessBalance)
        DebtBalanceTotal += iDebtLessBalance
        ' Value is read back through CLng because MoneyFormat is called with a whole-number amount
        ' here.
        lblCash.Text = MoneyFormat(CLng(lblCash.Value))
        ' Each running total takes the row's value after all children are added. The footer shows
        ' these totals once every row is done.
        CashTotal += lblCash.Value
        lblCheck.Text = MoneyFormat(CLng(lblCheck.Value))
        CheckTotal += lblCheck.Value
        lblDonation.Text = MoneyFormat(CLng(lblDonation.Value))
        DonationTotal += lblDonation.Value
        lblDebitCards.Text = MoneyFormat(CLng(lblDebitCards.Value))
        DebitCardsTotal += lblDebitCards.Value
        ' This counts shown rows only, so merged residents and non-release rows do not appear in
        ' the footer count.
        NumOfResidents += 1
        ' Because the flag flips after each shown row, shown rows alternate white, gainsboro,
        ' white. Hidden rows in between do not change the pattern.
        If _Shade Then
          Detail.BackColor = System.Drawing.Color.Gainsboro
        Else
          Detail.BackColor = System.Drawing.Color.White
        End If
        ' The flag flips only on shown rows, so hidden rows do not break the alternate shading.
        _Shade = Not _Shade
      End If
    End If
  End Sub

  ''' <summary>
  ''' Supplies one row per transaction in ReleaseTransactions. EOF stays False for rows that are not
  ''' releases, so those rows still reach Detail_Format, where they are hidden.
  ''' </summary>
  Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
    ' Each successful MoveNext gives the report one more detail row. Non-release transactions
    ' still produce a row here.
    If _ReleaseTransactionEnumerator.MoveNext Then
      _ReleaseTransaction = _ReleaseTransactionEnumerator.Current
      eArgs.EOF = False
      If _ReleaseTransaction.Type = libLockdown.Transaction.TransactionType.ResidentRelease Then
        ' If no resident is found for the release, _Resident is left as Find returned it, no
        ' change readers are prepared, and Detail_Format hides the row.
        _Resident = _Residents.Find(_ReleaseTransaction.PrimaryEntityID)
        ' The change readers start at this release's ID and posting date. Detail_Format subtracts
        ' the change they report from the current balance, to show the balance as it stood at
        ' release. For example, 5000 now minus 1500 changed since gives 3500.
        If Not _Resident Is Nothing Then
          _DebtAccountChanges = New clDatabase.AccountChanges
          _BalanceAccountChanges = New clDatabase.AccountChanges
          ' Both readers get the same anchor, the release's ID and posting date. They differ only
          ' in the account type and flag that Detail_Format later passes to them.
          _DebtAccountChanges.SinceTransactionID = _ReleaseTransaction.TransactionID
          _DebtAccountChanges.SinceDate = _ReleaseTransaction.DatePosted
          _BalanceAccountChanges.SinceTransactionID = _ReleaseTransaction.TransactionID
          _BalanceAccountChanges.SinceDate = _ReleaseTransaction.DatePosted
        End If
      Else
        ' A cleared resident is what hides a non-release row, because Detail_Format checks it
        ' first.
        _Resident = Nothing
      End If
    Else
      ' Setting EOF ends the detail rows, after which the report footer is formatted.
      eArgs.EOF = True
    End If
  End Sub

  Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
    ' The count and totals are only complete here, because the report footer formats after the
    ' last detail row.
    lblResidentReleases.Text = NumOfResidents & " Resident Releases"
    lblCheckTotal.Text = MoneyFormat(CheckTotal)
    lblCashTotal.Text = MoneyFormat(CashTotal)
    lblDonationTotal.Text = MoneyFormat(DonationTotal)
    lblDebitCardsTotal.Text = MoneyFormat(DebitCardsTotal)
    lblBalanceTotal.Text = MoneyFormat(BalanceTotal)
    lblDebtBalanceTotal.Text = MoneyFormat(DebtBalanceTotal)
  End Sub
End Class
