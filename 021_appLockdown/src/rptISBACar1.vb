' Builds a landscape section report with one detail row per bank account, showing a beginning
' balance, two period totals and an ending balance, under a header of site and contact details and
' above a fixed certification block. Setting BankAccountID loads the bank accounts and creates the
' enumerator that FetchData advances, so that property must be set before the report runs. For
' each bank account, FetchData loads its ledger accounts into the shared _Accounts list and
' filters them to a fixed set of account numbers. Detail_Format then totals those accounts using
' the two change sets that ReportStart loaded, one for SinceDate and one for StartDate.
Imports clDatabase
Imports libLockdown

Public Class rptISBACar1
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Shared ledger-account list that is reused for every detail row: FetchData reloads and
    ''' refilters it for the current bank account, and Detail_Format iterates it.
    ''' </summary>
    Public _Accounts As AccountList = New AccountList
    Private _Journal As JournalEntry
    ''' <summary>
    ''' Cursor over _BankAccounts, created by the BankAccountID setter and advanced once for each
    ''' FetchData call.
    ''' </summary>
    Private _BankAccountEnumerator As BankAccountList.BankAccountsEnumerator
    ''' <summary>
    ''' Balance changes measured from SinceDate; Detail_Format subtracts them from current balances
    ''' to get end-of-period figures.
    ''' </summary>
    Private _AccountChanges As AccountChanges = New AccountChanges
    ''' <summary>
    ''' Balance changes measured from StartDate, rebuilt on each ReportStart; these give the
    ''' beginning-of-period figures.
    ''' </summary>
    Private _StartAcctChanges As AccountChanges
    Private _bUseSinceDate As Boolean
    Private _SinceDate As Date
    Private _bUseStartDate As Boolean = False
    Private _StartDate As Date
    Private _bShowDetails As Boolean
    Private _BankAccount As BankAccount
    Private _BankAccountID As Integer
    Private _BankAccounts As BankAccountList = New BankAccountList
    Private _Contacts As ContactList
    Private _Contact As Contact
    ''' <summary>
    ''' Counts formatted page footers, so it is still 0 while the first page header is formatted.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private lblContactName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPhoneNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblEmailAddress As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblOfficeName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label46 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCountyName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label47 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label48 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblYear As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label49 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label50 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label51 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label52 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label53 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label54 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label55 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line9 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line10 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line11 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label56 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Label31 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label36 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label37 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label39 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label45 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label62 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label63 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblStart As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDetailName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCashIn As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblOtherExpense As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblEnd As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label57 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label58 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line12 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label59 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line13 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label60 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line14 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label61 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line15 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing

    Public Property SinceDate() As Date
        Get
            SinceDate = _SinceDate
        End Get

        Set(ByVal value As Date)
            _SinceDate = value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            StartDate = _StartDate
        End Get

        Set(ByVal value As Date)
            _StartDate = value
        End Set
    End Property

    Public Property UseSinceDate() As Boolean
        Get
            UseSinceDate = _bUseSinceDate
        End Get

        Set(ByVal value As Boolean)
            _bUseSinceDate = value
        End Set
    End Property

    Public Property UseStartDate() As Boolean
        Get
            UseStartDate = _bUseStartDate
        End Get

        Set(ByVal value As Boolean)
            _bUseStartDate = value
        End Set
    End Property

    Public Property ShowDetails() As Boolean
        Get
            ShowDetails = _bShowDetails
        End Get

        Set(ByVal value As Boolean)
            _bShowDetails = value
        End Set
    End Property

    Public Property Contact() As Contact
        Get
            Contact = _Contact
        End Get

        Set(ByVal value As Contact)
            _Contact = value
        End Set
    End Property

    Public Property BankAccountID() As Integer
        Get
            BankAccountID = _BankAccountID
        End Get

        Set(ByVal Value As Integer)
            _BankAccountID = Value
            ' Zero selects every bank account: the current rows of the global list are copied in.
            ' Any other value loads only the matching record.
            If BankAccountID = 0 Then
                Globals.GlobalSettings.BankAccounts.CopyInto(_BankAccounts.BaseDataset, "", System.Data.DataViewRowState.CurrentRows)
            Else
                _BankAccounts.DBFind(BankAccountList.DBFindEnum.ByID, _BankAccountID)
            End If
            ' The enumerator is taken after loading so that it covers the rows just selected;
            ' setting the property again replaces it and starts over.
            _BankAccountEnumerator = _BankAccounts.GetLockedEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Title = _sTitle
        End Get

        Set(ByVal value As String)
            _sTitle = value
            ' Also names the generated document, so the title set here follows the output.
            Document.Name = value
        End Set
    End Property

    Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get

        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptISBACar1))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblContactName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPhoneNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEmailAddress = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOfficeName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label46 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCountyName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label47 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label48 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYear = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label49 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label50 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label51 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label52 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label53 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label54 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label55 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label56 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label62 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label63 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStart = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashIn = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOtherExpense = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEnd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label57 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label58 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label59 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label60 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label61 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.lblContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPhoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmailAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOfficeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblStart, Me.lblDetailName, Me.lblCashIn, Me.lblOtherExpense, Me.lblEnd})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblContactName, Me.lblPhoneNumber, Me.lblEmailAddress, Me.lblOfficeName, Me.Label46, Me.lblCountyName, Me.Label47, Me.Label48, Me.lblYear, Me.Label49, Me.Label50, Me.Label51, Me.Label52, Me.Label53, Me.Label54, Me.Label55, Me.Line9, Me.Line10, Me.Line11, Me.Label56})
        Me.ReportHeader.Height = 2.332639!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label57, Me.Label58, Me.Line12, Me.Label59, Me.Line13, Me.Label60, Me.Line14, Me.Label61, Me.Line15})
        Me.ReportFooter.Height = 1.53125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label31, Me.Label35, Me.Label36, Me.Label37, Me.Label39, Me.Label45, Me.Line3, Me.Line4, Me.Label62, Me.Label63})
        Me.PageHeader.Height = 0.5!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.03125!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblContactName
        '
        Me.lblContactName.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblContactName.Height = 0.2!
        Me.lblContactName.HyperLink = Nothing
        Me.lblContactName.Left = 6.1875!
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.Style = ""
        Me.lblContactName.Text = ""
        Me.lblContactName.Top = 0.25!
        Me.lblContactName.Width = 2.1875!
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPhoneNumber.Height = 0.2!
        Me.lblPhoneNumber.HyperLink = Nothing
        Me.lblPhoneNumber.Left = 6.1875!
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Style = ""
        Me.lblPhoneNumber.Text = ""
        Me.lblPhoneNumber.Top = 0.5625!
        Me.lblPhoneNumber.Width = 2.1875!
        '
        'lblEmailAddress
        '
        Me.lblEmailAddress.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblEmailAddress.Height = 0.2!
        Me.lblEmailAddress.HyperLink = Nothing
        Me.lblEmailAddress.Left = 6.1875!
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.Style = ""
        Me.lblEmailAddress.Text = ""
        Me.lblEmailAddress.Top = 0.875!
        Me.lblEmailAddress.Width = 2.1875!
        '
        'lblOfficeName
        '
        Me.lblOfficeName.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblOfficeName.Height = 0.2!
        Me.lblOfficeName.HyperLink = Nothing
        Me.lblOfficeName.Left = 1.125!
        Me.lblOfficeName.Name = "lblOfficeName"
        Me.lblOfficeName.Style = ""
        Me.lblOfficeName.Text = ""
        Me.lblOfficeName.Top = 0.5625!
        Me.lblOfficeName.Width = 2.875!
        '
        'Label46
        '
        Me.Label46.Height = 0.2!
        Me.Label46.HyperLink = Nothing
        Me.Label46.Left = 0.125!
        Me.Label46.Name = "Label46"
        Me.Label46.Style = ""
        Me.Label46.Text = "County Name:"
        Me.Label46.Top = 0.25!
        Me.Label46.Width = 1.0!
        '
        'lblCountyName
        '
        Me.lblCountyName.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCountyName.Height = 0.2!
        Me.lblCountyName.HyperLink = Nothing
        Me.lblCountyName.Left = 1.125!
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Style = ""
        Me.lblCountyName.Text = "County Jail"
        Me.lblCountyName.Top = 0.25!
        Me.lblCountyName.Width = 2.875!
        '
        'Label47
        '
        Me.Label47.Height = 0.2!
        Me.Label47.HyperLink = Nothing
        Me.Label47.Left = 0.125!
        Me.Label47.Name = "Label47"
        Me.Label47.Style = ""
        Me.Label47.Text = "Office Name:"
        Me.Label47.Top = 0.5625!
        Me.Label47.Width = 1.0!
        '
        'Label48
        '
        Me.Label48.Height = 0.2!
        Me.Label48.HyperLink = Nothing
        Me.Label48.Left = 0.125!
        Me.Label48.Name = "Label48"
        Me.Label48.Style = ""
        Me.Label48.Text = "Period:"
        Me.Label48.Top = 0.875!
        Me.Label48.Width = 1.0!
        '
        'lblYear
        '
        Me.lblYear.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblYear.Height = 0.2!
        Me.lblYear.HyperLink = Nothing
        Me.lblYear.Left = 1.125!
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Style = ""
        Me.lblYear.Text = "2000"
        Me.lblYear.Top = 0.875!
        Me.lblYear.Width = 2.875!
        '
        'Label49
        '
        Me.Label49.Height = 0.2!
        Me.Label49.HyperLink = Nothing
        Me.Label49.Left = 5.125!
        Me.Label49.Name = "Label49"
        Me.Label49.Style = ""
        Me.Label49.Text = "Contact Person"
        Me.Label49.Top = 0.25!
        Me.Label49.Width = 1.0!
        '
        'Label50
        '
        Me.Label50.Height = 0.2!
        Me.Label50.HyperLink = Nothing
        Me.Label50.Left = 5.125!
        Me.Label50.Name = "Label50"
        Me.Label50.Style = ""
        Me.Label50.Text = "Phone Number:"
        Me.Label50.Top = 0.5625!
        Me.Label50.Width = 1.0625!
        '
        'Label51
        '
        Me.Label51.Height = 0.2!
        Me.Label51.HyperLink = Nothing
        Me.Label51.Left = 5.125!
        Me.Label51.Name = "Label51"
        Me.Label51.Style = ""
        Me.Label51.Text = "Email Address:"
        Me.Label51.Top = 0.875!
        Me.Label51.Width = 1.0!
        '
        'Label52
        '
        Me.Label52.Height = 0.2!
        Me.Label52.HyperLink = Nothing
        Me.Label52.Left = 0.125!
        Me.Label52.Name = "Label52"
        Me.Label52.Style = ""
        Me.Label52.Text = "Are there any new accounts or funds managed by this office this year?"
        Me.Label52.Top = 1.1875!
        Me.Label52.Width = 4.5625!
        '
        'Label53
        '
        Me.Label53.Height = 0.2!
        Me.Label53.HyperLink = Nothing
        Me.Label53.Left = 5.875!
        Me.Label53.Name = "Label53"
        Me.Label53.Style = ""
        Me.Label53.Text = "Yes"
        Me.Label53.Top = 1.1875!
        Me.Label53.Width = 0.4375!
        '
        'Label54
        '
        Me.Label54.Height = 0.2!
        Me.Label54.HyperLink = Nothing
        Me.Label54.Left = 7.4375!
        Me.Label54.Name = "Label54"
        Me.Label54.Style = ""
        Me.Label54.Text = "No"
        Me.Label54.Top = 1.1875!
        Me.Label54.Width = 0.4375!
        '
        'Label55
        '
        Me.Label55.Height = 0.2!
        Me.Label55.HyperLink = Nothing
        Me.Label55.Left = 0.125!
        Me.Label55.Name = "Label55"
        Me.Label55.Style = ""
        Me.Label55.Text = "If so, list the account or fund name and describe its function:"
        Me.Label55.Top = 1.4375!
        Me.Label55.Width = 3.8125!
        '
        'Line9
        '
        Me.Line9.Height = 0!
        Me.Line9.Left = 4.0625!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 1.625!
        Me.Line9.Width = 4.3125!
        Me.Line9.X1 = 4.0625!
        Me.Line9.X2 = 8.375!
        Me.Line9.Y1 = 1.625!
        Me.Line9.Y2 = 1.625!
        '
        'Line10
        '
        Me.Line10.Height = 0!
        Me.Line10.Left = 0.1875!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 1.9375!
        Me.Line10.Width = 8.1875!
        Me.Line10.X1 = 0.1875!
        Me.Line10.X2 = 8.375!
        Me.Line10.Y1 = 1.9375!
        Me.Line10.Y2 = 1.9375!
        '
        'Line11
        '
        Me.Line11.Height = 0!
        Me.Line11.Left = 0.1875!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 2.25!
        Me.Line11.Width = 8.1875!
        Me.Line11.X1 = 0.1875!
        Me.Line11.X2 = 8.375!
        Me.Line11.Y1 = 2.25!
        Me.Line11.Y2 = 2.25!
        '
        'Label56
        '
        Me.Label56.Height = 0.2!
        Me.Label56.HyperLink = Nothing
        Me.Label56.Left = 0.125!
        Me.Label56.Name = "Label56"
        Me.Label56.Style = "font-size: 8.25pt"
        Me.Label56.Text = "Supplemental CAR-1"
        Me.Label56.Top = 0.0625!
        Me.Label56.Width = 1.375!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.0625!
        Me.Shape14.Width = 8.75!
        '
        'Label31
        '
        Me.Label31.Height = 0.1875!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 3.25!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label31.Text = "Beginning"
        Me.Label31.Top = 0.0625!
        Me.Label31.Width = 0.8125!
        '
        'Label35
        '
        Me.Label35.Height = 0.1875!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 6.4375!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label35.Text = "Ending"
        Me.Label35.Top = 0.0625!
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
        Me.Label36.Top = 0.25!
        Me.Label36.Width = 0.8125!
        '
        'Label37
        '
        Me.Label37.Height = 0.1875!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 4.1875!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label37.Text = "Receipts"
        Me.Label37.Top = 0.25!
        Me.Label37.Width = 0.6875!
        '
        'Label39
        '
        Me.Label39.Height = 0.1875!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 6.4375!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label39.Text = "Balance"
        Me.Label39.Top = 0.25!
        Me.Label39.Width = 0.6875!
        '
        'Label45
        '
        Me.Label45.Height = 0.1875!
        Me.Label45.HyperLink = Nothing
        Me.Label45.Left = 5.125!
        Me.Label45.Name = "Label45"
        Me.Label45.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label45.Text = "Disbursements"
        Me.Label45.Top = 0.25!
        Me.Label45.Width = 1.0!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.4375!
        Me.Line3.Width = 8.75!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.8125!
        Me.Line3.Y1 = 0.4375!
        Me.Line3.Y2 = 0.4375!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0625!
        Me.Line4.Width = 8.75!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 8.8125!
        Me.Line4.Y1 = 0.0625!
        Me.Line4.Y2 = 0.0625!
        '
        'Label62
        '
        Me.Label62.Height = 0.1875!
        Me.Label62.HyperLink = Nothing
        Me.Label62.Left = 1.125!
        Me.Label62.Name = "Label62"
        Me.Label62.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label62.Text = "Fund"
        Me.Label62.Top = 0.0625!
        Me.Label62.Width = 0.8125!
        '
        'Label63
        '
        Me.Label63.Height = 0.1875!
        Me.Label63.HyperLink = Nothing
        Me.Label63.Left = 1.125!
        Me.Label63.Name = "Label63"
        Me.Label63.Style = "font-size: 9.75pt; text-align: center; text-decoration: none; ddo-char-set: 0"
        Me.Label63.Text = "Name"
        Me.Label63.Top = 0.25!
        Me.Label63.Width = 0.8125!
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
        Me.lblCashIn.Left = 4.0625!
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
        Me.lblOtherExpense.Left = 5.25!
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
        Me.lblEnd.Left = 6.3125!
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.lblEnd.Text = "Balance"
        Me.lblEnd.Top = 0.0!
        Me.lblEnd.Width = 0.8125!
        '
        'Label57
        '
        Me.Label57.Height = 0.4375!
        Me.Label57.HyperLink = Nothing
        Me.Label57.Left = 0.0625!
        Me.Label57.Name = "Label57"
        Me.Label57.Style = ""
        Me.Label57.Text = "Certification:  This is to certify that the data contained in this report is accur" &
    "ate and agrees with the financial records, to the best of my knowledge and belie" &
    "f."
        Me.Label57.Top = 0.375!
        Me.Label57.Width = 5.75!
        '
        'Label58
        '
        Me.Label58.Height = 0.2!
        Me.Label58.HyperLink = Nothing
        Me.Label58.Left = 0.0625!
        Me.Label58.Name = "Label58"
        Me.Label58.Style = ""
        Me.Label58.Text = "Signature of Official:"
        Me.Label58.Top = 0.9375!
        Me.Label58.Width = 1.5!
        '
        'Line12
        '
        Me.Line12.Height = 0!
        Me.Line12.Left = 1.625!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 1.125!
        Me.Line12.Width = 3.25!
        Me.Line12.X1 = 1.625!
        Me.Line12.X2 = 4.875!
        Me.Line12.Y1 = 1.125!
        Me.Line12.Y2 = 1.125!
        '
        'Label59
        '
        Me.Label59.Height = 0.2!
        Me.Label59.HyperLink = Nothing
        Me.Label59.Left = 5.0625!
        Me.Label59.Name = "Label59"
        Me.Label59.Style = ""
        Me.Label59.Text = "Title:"
        Me.Label59.Top = 0.9375!
        Me.Label59.Width = 0.5!
        '
        'Line13
        '
        Me.Line13.Height = 0!
        Me.Line13.Left = 5.625!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 1.125!
        Me.Line13.Width = 2.75!
        Me.Line13.X1 = 5.625!
        Me.Line13.X2 = 8.375!
        Me.Line13.Y1 = 1.125!
        Me.Line13.Y2 = 1.125!
        '
        'Label60
        '
        Me.Label60.Height = 0.2!
        Me.Label60.HyperLink = Nothing
        Me.Label60.Left = 0.0625!
        Me.Label60.Name = "Label60"
        Me.Label60.Style = ""
        Me.Label60.Text = "Printed Name of Official:"
        Me.Label60.Top = 1.25!
        Me.Label60.Width = 1.625!
        '
        'Line14
        '
        Me.Line14.Height = 0!
        Me.Line14.Left = 1.625!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 1.4375!
        Me.Line14.Width = 3.25!
        Me.Line14.X1 = 1.625!
        Me.Line14.X2 = 4.875!
        Me.Line14.Y1 = 1.4375!
        Me.Line14.Y2 = 1.4375!
        '
        'Label61
        '
        Me.Label61.Height = 0.2!
        Me.Label61.HyperLink = Nothing
        Me.Label61.Left = 5.0625!
        Me.Label61.Name = "Label61"
        Me.Label61.Style = ""
        Me.Label61.Text = "Date:"
        Me.Label61.Top = 1.25!
        Me.Label61.Width = 0.5!
        '
        'Line15
        '
        Me.Line15.Height = 0!
        Me.Line15.Left = 5.625!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 1.4375!
        Me.Line15.Width = 2.75!
        Me.Line15.X1 = 5.625!
        Me.Line15.X2 = 8.375!
        Me.Line15.Y1 = 1.4375!
        Me.Line15.Y2 = 1.4375!
        '
        'rptISBACar1
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.864583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
            "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPhoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmailAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOfficeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' PageHeader_Format reads this count to tell the first page from later pages.
        _iPageNumber += 1
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Resets the page counter so that a rerun treats its first page as page one again.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' The end-of-period changes must be loaded before any detail row is formatted, because
        ' Detail_Format reads them on every row.
        _AccountChanges.SinceDate = _SinceDate
        _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0)
        _AccountChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)

        ' A fresh instance for each run keeps changes from an earlier StartDate out of the new
        ' totals.
        _StartAcctChanges = New AccountChanges
        _StartAcctChanges.SinceDate = _StartDate
        _StartAcctChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, 0, 0)
        _StartAcctChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)

        ' With no contact supplied, the site's primary contact fills the header fields.
        If _Contact Is Nothing Then
            _Contact = Globals.GlobalSettings.Site.GetPrimaryContact
        End If
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The first page always shows the column headings; later pages follow the user's option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' The period label reads as the start date, a hyphen, then the since date, each in short
        ' date format.
        lblYear.Text = Me.StartDate.ToShortDateString & " - " & Me.SinceDate.ToShortDateString
        lblCountyName.Text = Globals.GlobalSettings.Site.Name

        ' Without a contact, the four contact labels keep their blank designer text.
        If Not _Contact Is Nothing Then
            lblContactName.Text = _Contact.FirstName & " " & _Contact.LastName
            lblPhoneNumber.Text = _Contact.BusinessPhone
            lblEmailAddress.Text = _Contact.Email
            lblOfficeName.Text = _Contact.Title
        End If

    End Sub

    ''' <summary>
    ''' Rolls each account's current balance back by the changes recorded since each date. For
    ''' example, with a balance of 500, a change of 120 since SinceDate and 300 since StartDate, an
    ''' asset adds 380 to the end total and 200 to the start total. An income or expense account
    ''' adds (500-120)-(500-300)=180, the movement between the two dates.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim iReceiptBegin As Integer = 0
        Dim iDisburseBegin As Integer = 0
        Dim iBalanceBegin As Integer
        Dim iBalanceEnd As Integer

        Dim Account As libLockdown.Account

        ' When FetchData has reached the end, _BankAccount is Nothing and the labels are left
        ' untouched.
        If Not _BankAccount Is Nothing Then

            iBalanceBegin = 0
            iBalanceEnd = 0
            iReceiptBegin = 0
            iDisburseBegin = 0

            _BankAccount.LoadAccounts()

            ' Iterates _Accounts as FetchData left it, restricted to the filtered account numbers
            ' and sorted by type, number, sub-account and entity.
            For Each Account In _Accounts
                Select Case Account.Type
                    ' Asset accounts make up the beginning and ending balance columns.
                    Case Account.AccountType.Asset
                        iBalanceBegin += (Account.Balance - _StartAcctChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance))
                        iBalanceEnd += (Account.Balance - _AccountChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance))

                    ' Income-account movement accumulates into iDisburseBegin, which is shown in
                    ' lblOtherExpense.
                    Case Account.AccountType.Income
                        iDisburseBegin += (Account.Balance - _AccountChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)) - (Account.Balance - _StartAcctChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance))

                    ' Expense-account movement accumulates into iReceiptBegin, which is shown in
                    ' lblCashIn.
                    Case Account.AccountType.Expense
                        iReceiptBegin += (Account.Balance - _AccountChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)) - (Account.Balance - _StartAcctChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance))

                End Select
            Next

            ' Each total is formatted as money and written to its column, and the row is labelled
            ' with the bank account's name.
            lblStart.Text = modGeneral.MoneyFormat(iBalanceBegin)
            lblCashIn.Text = modGeneral.MoneyFormat(iReceiptBegin)
            lblOtherExpense.Text = MoneyFormat(iDisburseBegin)
            lblEnd.Text = MoneyFormat(iBalanceEnd)
            lblDetailName.Text = _BankAccount.AccountName
        End If
    End Sub

    ''' <summary>
    ''' Supplies one record per bank account; the report keeps requesting records until EOF is set.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _BankAccountEnumerator.MoveNext() Then
            eArgs.EOF = False
            _BankAccount = _BankAccountEnumerator.Current
            ' Loads every ledger account that belongs to the current bank account into the shared
            ' list before the filter is applied.
            _Accounts.DBFind(True, AccountList.DBFindEnum.AllByBankAccountID, _BankAccount.BankAccountID)

            Dim sFilter As String
            ' Restricts the rows to a fixed list of account numbers joined with OR, so only these
            ' accounts contribute to the row totals.
            sFilter = "AccountNumber = " & CStr(1000L) & " OR " &
                "AccountNumber = " & CStr(1100L) & " OR " &
                "AccountNumber = " & CStr(1050L) & " OR " &
                "AccountNumber = " & CStr(2100L) & " OR " &
                "AccountNumber = " & CStr(2000L) & " OR " &
                "AccountNumber = " & CStr(5301L) & " OR " &
                "AccountNumber = " & CStr(5600L) & " OR " &
                "AccountNumber = " & CStr(5606L) & " OR " &
                "AccountNumber = " & CStr(5303L) & " OR " &
                "AccountNumber = " & CStr(5602L) & " OR " &
                "AccountNumber = " & CStr(5603L) & " OR " &
                "AccountNumber = " & CStr(5360L) & " OR " &
                "AccountNumber = " & CStr(4603L) & " OR " &
                "AccountNumber = " & CStr(4601L) & " OR " &
                "AccountNumber = " & CStr(4600L) & " OR " &
                "AccountNumber = " & CStr(4606L) & " OR " &
                "AccountNumber = " & CStr(4350L) & " OR " &
                "AccountNumber = " & CStr(4360L)
            ' Sorting by Type first groups the assets, income and expenses together within each
            ' bank account.
            Dim sSort As String = "Type ASC, AccountNumber ASC, SubAccountKey ASC, EntityID ASC"

            ' Filter and sort are applied to _Accounts here, before Detail_Format formats the
            ' matching row.
            _Accounts.ActivateFilter(sFilter, sSort, System.Data.DataViewRowState.CurrentRows)
        Else
            ' Clearing the current bank account makes Detail_Format skip the final call after the
            ' last record.
            _BankAccount = Nothing
            eArgs.EOF = True
        End If
    End Sub

    ''' <summary>
    ''' Nothing is set at run time; the footer prints only the designer's certification text and
    ''' signature lines.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

    End Sub
End Class
