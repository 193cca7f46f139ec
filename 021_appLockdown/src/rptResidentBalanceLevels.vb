' Builds a per-resident balance listing as an ActiveReports section report that pulls its own data
' instead of binding to a data source. FetchData advances an enumerator that the Residents setter
' creates, one resident per detail row. For that resident, Detail_Format filters the Accounts
' list, sums the balances and decides whether the row prints. It also adds the printed amount and
' the row count to running totals that ReportFooter_Format writes out. The caller must set
' Residents, Accounts and the filter properties before the report runs. ReportStart loads account
' changes once when an as-of date is in use, and the page header and footer share a page counter
' that the footer advances.
Option Explicit On
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown

''' <summary>
''' Section report with one detail row per resident. The row shows the resident's summed account
''' balance, filtered by ledger, bank account, as-of date, balance range and indigent status. The
''' report footer prints the grand total and the count of rows shown.
''' </summary>
Public Class rptResidentBalanceLevels
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' A public field that the Residents property also wraps. Assigning the field directly does not
    ''' create the enumerator that FetchData reads.
    ''' </summary>
    Public _Residents As New libLockdown.FinancialEntityList
    ''' <summary>
    ''' Keyed by EntityID. Detail_Format compares the values to bankruptcy transaction types. When
    ''' this is Nothing, that whole visibility check is skipped.
    ''' </summary>
    Private _ResidentHash As Hashtable
    Private _Resident As libLockdown.FinancialEntity
    ''' <summary>
    ''' Created only in the Residents setter and advanced only by FetchData.
    ''' </summary>
    Private _ResidentEnumerator As libLockdown.FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' Detail_Format narrows this list to the current resident with ActivateFilter on every row.
    ''' Its enumeration then gives the row total.
    ''' </summary>
    Private _Accounts As New libLockdown.AccountList
    ''' <summary>
    ''' Summed on every row into a separate local total. This class never filters it per resident.
    ''' </summary>
    Private _BalanceAccounts As New libLockdown.AccountList
    ''' <summary>
    ''' The grand total of printed amounts. It holds indigent balances in IndigentsOnly mode and
    ''' full account totals otherwise.
    ''' </summary>
    Private _TotalAmount As Int64
    Private _TotalAmountSecondary As Int64
    Private _TotalAmountSecSavings As Int64
    ''' <summary>
    ''' Counts only the detail rows whose final visibility is True.
    ''' </summary>
    Private _TotalResidents As Int64
    Private _IsResidentLevelsReport As Boolean = False
    Private _Balance As Int64
    ''' <summary>
    ''' Filled in ReportStart when UseSinceDate is set, then queried per account to turn current
    ''' balances into as-of balances.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges

    ''' <summary>
    ''' Gates the as-of subtraction. SinceDate is still passed to IsIndigent even when this flag is
    ''' off.
    ''' </summary>
    Private _bUseSinceDate As Boolean
    Private _SinceDate As Date

    ''' <summary>
    ''' When set, the row total must fall between MinBalance and MaxBalance, and both ends are
    ''' inclusive.
    ''' </summary>
    Private _bUseBalanceLimits As Boolean
    Private _iMinBalance As Int64
    Private _iMaxBalance As Int64

    ''' <summary>
    ''' When set, LedgerReference becomes a SubAccountKey clause in the per-row account filter.
    ''' </summary>
    Private _bUseLedgerReference As Boolean
    Private _iLedgerReference As Int64

    ''' <summary>
    ''' Switches the printed amount to the indigent balance. The IsIndigent check only runs inside
    ''' the balance-limits branch, so it needs UseBalanceLimits too.
    ''' </summary>
    Private _bIndigentsOnly As Boolean
    Private _tmpTransactions As New libLockdown.TransactionList
    ''' <summary>
    ''' With the default False, rows whose full account total is zero are dropped.
    ''' </summary>
    Private _ShowZeroAmounts As Boolean = False
    ''' <summary>
    ''' Zero or a negative value adds no BankAccountID clause to the account filter.
    ''' </summary>
    Private _BankAccountID As Integer = 0
    ''' <summary>
    ''' When True, the location column prints SocialSecurityID instead of DisplayLocation.
    ''' </summary>
    Private _SSNOnDebt As Boolean = False

    Public Property SSNOnDebt() As Boolean

        Get
            Return _SSNOnDebt

        End Get
        Set(ByVal Value As Boolean)
            _SSNOnDebt = Value
            ' This only ever shows the location column and relabels it SSN. Setting False does not
            ' hide it.
            If _SSNOnDebt = True Then
                lblLocationHeader.Visible = True
                lblLocation.Visible = True
                lblLocationHeader.Text = "SSN"
            End If

        End Set

    End Property

    ''' <summary>
    ''' Read fresh on every detail row, so a change made after the report starts affects only the
    ''' rows that follow.
    ''' </summary>
    Public Property BankAccountID() As Integer

        Get
            Return _BankAccountID

        End Get
        Set(ByVal Value As Integer)
            _BankAccountID = Value

        End Set

    End Property

    Public Property ShowZeroAmounts() As Boolean
        Get
            Return _ShowZeroAmounts
        End Get

        Set(ByVal Value As Boolean)
            _ShowZeroAmounts = Value
        End Set
    End Property
    Public Property ResidentHash() As Hashtable
        Get
            Return _ResidentHash
        End Get

        Set(ByVal Value As Hashtable)
            _ResidentHash = Value
            ' Setting ResidentHash also forces ShowZeroAmounts on. Assign ShowZeroAmounts after
            ' the hash if it should stay off.
            _ShowZeroAmounts = True
        End Set
    End Property

    ''' <summary>
    ''' Any assignment hides the amount column and total, whatever value is given.
    ''' </summary>
    Public WriteOnly Property DisableAmount() As Boolean

        Set(ByVal value As Boolean)
            lblAmountHeader.Visible = False
            lblAmount.Visible = False
            lblTotalAmount.Visible = False

        End Set

    End Property
    ''' <summary>
    ''' The getter reports the header label's visibility, so after SSNOnDebt is set to True it also
    ''' returns True. Setting this to False afterwards hides the SSN column.
    ''' </summary>
    Public Property ShowLocationColumn As Boolean
        Get
            Return lblLocationHeader.Visible
        End Get
        Set(ByVal value As Boolean)
            ' Column widths must not overlap. The name starts at 1.3125, so a width of 2.125 ends
            ' at 3.4375 where the location column begins. A width of 4.167 ends near 5.479, just
            ' before the amount at 5.5.
            If value Then
                lblLocationHeader.Visible = True
                lblLocation.Visible = True
                lblName.Size = New SizeF(2.125F, 0.2F)
            Else
                lblLocationHeader.Visible = False
                lblLocation.Visible = False
                lblName.Size = New SizeF(4.167F, 0.2F)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Toggles both the detail ID label and its page-header caption. The getter reads only the
    ''' detail label.
    ''' </summary>
    Public Property ShowIDColumn As Boolean
        Get
            Return lblID.Visible
        End Get
        Set(ByVal value As Boolean)
            lblID.Visible = value
            lblIDLabel.Visible = value
        End Set
    End Property
    Public Property UseLedgerReference() As Boolean

        Get

            Return _bUseLedgerReference

        End Get
        Set(ByVal value As Boolean)

            _bUseLedgerReference = value

        End Set

    End Property
    ''' <summary>
    ''' Appended to the filter as a numeric SubAccountKey value, and only while UseLedgerReference
    ''' is True.
    ''' </summary>
    Public Property LedgerReference() As Int64

        Get

            Return _iLedgerReference

        End Get

        Set(ByVal value As Int64)
            _iLedgerReference = value

        End Set

    End Property
    Public Property IndigentsOnly() As Boolean
        Get
            Return _bIndigentsOnly
        End Get
        Set(ByVal Value As Boolean)
            _bIndigentsOnly = Value
        End Set
    End Property
    Public Property UseBalanceLimits() As Boolean

        Get
            Return _bUseBalanceLimits

        End Get

        Set(ByVal Value As Boolean)

            _bUseBalanceLimits = Value

        End Set

    End Property
    ''' <summary>
    ''' Compared to the full row total, never to the indigent balance.
    ''' </summary>
    Public Property MinBalance() As Int64

        Get

            Return _iMinBalance

        End Get

        Set(ByVal Value As Int64)

            _iMinBalance = Value

        End Set

    End Property
    ''' <summary>
    ''' Compared to the row total, or to the indigent balance when IndigentsOnly is set. Passing
    ''' either comparison satisfies the upper bound.
    ''' </summary>
    Public Property MaxBalance() As Int64

        Get

            Return _iMaxBalance

        End Get

        Set(ByVal Value As Int64)

            _iMaxBalance = Value

        End Set

    End Property

    ''' <summary>
    ''' Used for the change lookup in ReportStart and also passed to IsIndigent, whether or not
    ''' UseSinceDate is set.
    ''' </summary>
    Public Property SinceDate() As Date
        Get
            Return _SinceDate
        End Get

        Set(ByVal Value As Date)
            _SinceDate = Value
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
    ''' <summary>
    ''' The privilege column at 4.875 starts just after the location column ends, which is 3.4375 +
    ''' 1.375 = 4.8125.
    ''' </summary>
    Public Property IsResidentLevelsReport() As Boolean
        Get
            Return _IsResidentLevelsReport
        End Get
        Set(ByVal Value As Boolean)
            _IsResidentLevelsReport = Value
            ' This only turns the privilege column on. Setting False leaves it as it was.
            If _IsResidentLevelsReport = True Then
                lblPrivilegeLevel.Visible = True
                lblPrivilegeAmount.Visible = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Detail_Format calls ActivateFilter on whatever object is assigned here, so the caller's list
    ''' is the one that gets filtered row by row.
    ''' </summary>
    Public Property Accounts() As libLockdown.AccountList
        Get
            Return _Accounts
        End Get

        Set(ByVal Value As libLockdown.AccountList)
            _Accounts = Value
        End Set
    End Property
    Public Property BalanceAccounts() As libLockdown.AccountList
        Get
            Return _BalanceAccounts
        End Get

        Set(ByVal Value As libLockdown.AccountList)
            _BalanceAccounts = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be assigned before the report runs, because FetchData reads the enumerator this setter
    ''' creates.
    ''' </summary>
    Public Property Residents() As libLockdown.FinancialEntityList
        Get
            Return _Residents
        End Get

        Set(ByVal Value As libLockdown.FinancialEntityList)
            _Residents = Value
            ' The enumerator is created here, once per assignment, and FetchData walks it to the
            ' end.
            _ResidentEnumerator = CType(_Residents.GetEnumerator, libLockdown.FinancialEntityList.EntityEnumerator)
        End Set
    End Property
    ''' <summary>
    ''' Reset in ReportStart and advanced in PageFooter_Format. Each page header reads it before
    ''' that page's footer advances it, so it holds the number of pages already finished.
    ''' </summary>
    Private _iPageNumber As Int64 = 0
    Private _sTitle As String = ""
    ''' <summary>
    ''' The labels are filled from _sTitle at format time, so a title set before the run reaches
    ''' both the report header and the page headers.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get

        Set(ByVal Value As String)
            _sTitle = Value
            ' Also names the document.
            Me.Document.Name = Value
        End Set
    End Property
    Private _sSubTitle As String = ""
    ''' <summary>
    ''' An empty subtitle hides lblSubTitle in ReportHeader_Format.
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
    ''' Declared WithEvents so the Handles clauses below can attach to the section Format events.
    ''' </summary>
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
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private lblIDLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAmountHeader As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblLocationHeader As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPrivilegeLevel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblClosed As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPrivilegeAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblResidentCount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing

    ''' <summary>
    ''' InitializeComponent must run before any property setter, since several setters touch the
    ''' labels it creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResidentBalanceLevels))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.lblIDLabel = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAmountHeader = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblLocationHeader = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblPrivilegeLevel = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblClosed = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblPrivilegeAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblResidentCount = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocationHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrivilegeLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrivilegeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblAmount, Me.lblClosed, Me.lblLocation, Me.lblPrivilegeAmount})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 1.239583!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblResidentCount})
        Me.ReportFooter.Height = 0.2909722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.lblIDLabel, Me.Label8, Me.lblAmountHeader, Me.Line2, Me.Line3, Me.lblLocationHeader, Me.lblPrivilegeLevel})
        Me.PageHeader.Height = 0.5625!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.625!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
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
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
        '
        'lblIDLabel
        '
        Me.lblIDLabel.Height = 0.2!
        Me.lblIDLabel.HyperLink = Nothing
        Me.lblIDLabel.Left = 0.3125!
        Me.lblIDLabel.Name = "lblIDLabel"
        Me.lblIDLabel.Style = "text-align: center"
        Me.lblIDLabel.Text = "ID"
        Me.lblIDLabel.Top = 0.375!
        Me.lblIDLabel.Width = 0.75!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.3125!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 2.125!
        '
        'lblAmountHeader
        '
        Me.lblAmountHeader.Height = 0.2!
        Me.lblAmountHeader.HyperLink = Nothing
        Me.lblAmountHeader.Left = 5.5!
        Me.lblAmountHeader.Name = "lblAmountHeader"
        Me.lblAmountHeader.Style = "text-align: right"
        Me.lblAmountHeader.Text = "Amount"
        Me.lblAmountHeader.Top = 0.375!
        Me.lblAmountHeader.Width = 0.875!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'lblLocationHeader
        '
        Me.lblLocationHeader.Height = 0.2!
        Me.lblLocationHeader.HyperLink = Nothing
        Me.lblLocationHeader.Left = 3.4375!
        Me.lblLocationHeader.Name = "lblLocationHeader"
        Me.lblLocationHeader.Style = ""
        Me.lblLocationHeader.Text = "Location"
        Me.lblLocationHeader.Top = 0.375!
        Me.lblLocationHeader.Visible = False
        Me.lblLocationHeader.Width = 1.375!
        '
        'lblPrivilegeLevel
        '
        Me.lblPrivilegeLevel.Height = 0.2!
        Me.lblPrivilegeLevel.HyperLink = Nothing
        Me.lblPrivilegeLevel.Left = 4.875!
        Me.lblPrivilegeLevel.Name = "lblPrivilegeLevel"
        Me.lblPrivilegeLevel.Style = "text-align: left"
        Me.lblPrivilegeLevel.Text = "Privilege"
        Me.lblPrivilegeLevel.Top = 0.375!
        Me.lblPrivilegeLevel.Visible = False
        Me.lblPrivilegeLevel.Width = 0.5625!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 1.3125!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.0!
        Me.lblName.Width = 4.166667!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.0625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0.0!
        Me.lblID.Width = 1.0!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.5!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.875!
        '
        'lblClosed
        '
        Me.lblClosed.Height = 0.2!
        Me.lblClosed.HyperLink = Nothing
        Me.lblClosed.Left = 1.0625!
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: center; ver" & _
            "tical-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.lblClosed.Text = "*"
        Me.lblClosed.Top = 0.0!
        Me.lblClosed.Width = 0.25!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 3.4375!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "white-space: nowrap"
        Me.lblLocation.Text = "Location"
        Me.lblLocation.Top = 0.0!
        Me.lblLocation.Visible = False
        Me.lblLocation.Width = 1.375!
        '
        'lblPrivilegeAmount
        '
        Me.lblPrivilegeAmount.Height = 0.2!
        Me.lblPrivilegeAmount.HyperLink = Nothing
        Me.lblPrivilegeAmount.Left = 4.875!
        Me.lblPrivilegeAmount.Name = "lblPrivilegeAmount"
        Me.lblPrivilegeAmount.Style = "text-align: center; white-space: nowrap"
        Me.lblPrivilegeAmount.Text = "Privilege Amount"
        Me.lblPrivilegeAmount.Top = 0.0!
        Me.lblPrivilegeAmount.Visible = False
        Me.lblPrivilegeAmount.Width = 0.563!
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
        Me.Line1.Height = 0.0!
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
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.0625!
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
        Me.lblTotalAmount.Left = 5.1875!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.1875!
        '
        'lblResidentCount
        '
        Me.lblResidentCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblResidentCount.Height = 0.2!
        Me.lblResidentCount.HyperLink = Nothing
        Me.lblResidentCount.Left = 1.0!
        Me.lblResidentCount.Name = "lblResidentCount"
        Me.lblResidentCount.Style = "text-align: left"
        Me.lblResidentCount.Text = "Total"
        Me.lblResidentCount.Top = 0.0625!
        Me.lblResidentCount.Width = 4.1875!
        '
        'rptResidentBalanceLevels
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.479167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" & _
                    "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight" & _
                    ": bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" & _
                    "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocationHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrivilegeLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrivilegeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Runs once per page, so the counter matches the current page when this label is built.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ' Passes the site-name label to the shared footer setup before this page's own labels are
        ' filled.
        modPrinting.ReportFooterSettings(lblSiteName)
        ' The total page count comes from txtPageCount, placed right after this text.
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' ReportStart fires before the first FetchData, so the change data is in place for every
    ''' Detail_Format call.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        If _bUseSinceDate = True Then
            ' Changes since the date are loaded once per run and looked up per account in
            ' Detail_Format.
            _AccountChanges.SinceDate = _SinceDate
            _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0)
        End If

        ' Hands each section to the shared formatting helpers once, at the start of the run.
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)

    End Sub

    ''' <summary>
    ''' Trace: on page 1 the counter is 0, so the header shows and the per-page title stays hidden
    ''' under the report header's title. On page 2 the counter is 1, so the user option decides and
    ''' the title appears.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The page number is bumped in the page footer, so 0 here means the first page. The first
        ' page always shows the header, and later pages follow the user option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' From the second page on, the report header is gone, so the title repeats in the page
        ' header.
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' An empty subtitle hides the label rather than printing the designer placeholder text.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Works in this order: hash-based visibility, labels, account filter, balance sums, zero-total
    ''' reveal, range and indigent tests, amount and total, zero-row drop, then the row count. Each
    ''' later step can override the visibility set by an earlier one.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim lngTempAmount As Int64
        Dim lngTempTotalAmount As Int64
        Dim iTempIndigentBalance As Int64
        Dim tmpAccount As libLockdown.Account

        With Me
            If Not _Resident Is Nothing Then

                If Not _ResidentHash Is Nothing Then
                    ' With a hash, bankruptcy transaction types hide the row and mark it closed.
                    ' Residents missing from the hash follow IsActive, and any other type shows
                    ' the row.
                    If _ResidentHash(_Resident.EntityID) = libLockdown.Transaction.TransactionType.BankruptcyFlagAdjustment Or _ResidentHash(_Resident.EntityID) = libLockdown.Transaction.TransactionType.BankruptcyClosure Then
                        Me.Detail.Visible = False
                        lblClosed.Visible = True
                    ElseIf _ResidentHash(_Resident.EntityID) Is Nothing Then
                        If _Resident.IsActive = True Then
                            Me.Detail.Visible = True
                            lblClosed.Visible = False
                        Else
                            Me.Detail.Visible = False
                            lblClosed.Visible = True
                        End If
                    Else
                        Me.Detail.Visible = True
                        lblClosed.Visible = False
                    End If
                End If

                ' The labels are filled even for rows that end up hidden.
                lblID.Text = _Resident.ResidentIDString
                lblName.Text = _Resident.Name

                If _SSNOnDebt = False Then
                    lblLocation.Text = _Resident.DisplayLocation
                Else
                    lblLocation.Text = _Resident.SocialSecurityID

                End If

                ' Always filled, but shown only when IsResidentLevelsReport has made the privilege
                ' labels visible.
                lblPrivilegeAmount.Text = CStr(_Resident.PrivilegeLevel)

                ' Without a hash, only the closed marker follows IsActive, and visibility is left
                ' to the balance steps.
                If _ResidentHash Is Nothing Then
                    lblClosed.Visible = Not _Resident.IsActive
                End If

                Dim SubAccountCriteria As String
                ' Example: EntityID 42 with ledger 1 and bank account 3 gives the filter "EntityID
                ' = 42 AND SubAccountKey = 1 AND BankAccountID = 3". With neither option set, only
                ' "EntityID = 42" remains.
                If _bUseLedgerReference = True Then
                    SubAccountCriteria = " AND SubAccountKey = " & _iLedgerReference
                Else
                    SubAccountCriteria = ""
                End If
                Dim BankAccountIDCriteria As String
                If _BankAccountID > 0 Then
                    BankAccountIDCriteria = " AND BankAccountID = " & _BankAccountID
                Else
                    BankAccountIDCriteria = ""

                End If
                ' Each resident row resets the filter to its own EntityID. The ledger and bank
                ' account clauses are appended only when those options are set.
                _Accounts.ActivateFilter("EntityID = " & _Resident.EntityID & SubAccountCriteria & BankAccountIDCriteria, "", DataViewRowState.CurrentRows)

                ' Both sums restart on every row, since they are locals built from the freshly
                ' filtered account list.
                lngTempTotalAmount = 0
                iTempIndigentBalance = 0

                ' The per-key subtotals stay within this row. The printed amount comes only from
                ' lngTempTotalAmount or iTempIndigentBalance.
                Dim iTempBaseBalance As Integer = 0
                Dim iTempTotalMedicalSavings As Integer = 0
                Dim iTempTotalVoluntarySavings As Integer = 0
                Dim iTempTotalBalanceAccounts As Int32 = 0
                Dim iTempExcludedAccountSubAccountKeyTotal As Integer = 0
                ' Becomes True as soon as the filtered Accounts list yields at least one account.
                Dim bHasBalanceAccount As Boolean = False
                For Each bAccount As libLockdown.Account In BalanceAccounts
                    If _bUseSinceDate = True Then
                        ' As-of balance is the current balance minus the change since SinceDate.
                        ' For example, a balance of 5000 with a change of 1200 gives 3800.
                        lngTempAmount = bAccount.Balance - _AccountChanges.GetBalanceChangeByID(bAccount.AccountID, bAccount.IsDebitBalance)

                    Else
                        lngTempAmount = bAccount.Balance

                    End If
                    iTempTotalBalanceAccounts += lngTempAmount

                Next

                ' Sums whatever Accounts enumerates, so the filter must be activated before this
                ' loop.
                For Each tmpAccount In Accounts
                    If _bUseSinceDate = True Then
                        ' Uses the same as-of rule as the loop above, so both sums agree on the
                        ' date.
                        lngTempAmount = tmpAccount.Balance - _AccountChanges.GetBalanceChangeByID(tmpAccount.AccountID, tmpAccount.IsDebitBalance)
                    Else
                        lngTempAmount = tmpAccount.Balance
                    End If

                    ' Example with both savings options on: key 1 = 300, key 2 = 200, key 5 = 100
                    ' and key 3 = 50 give a total of 650 and an indigent balance of 600. With both
                    ' options off, the indigent balance is 300.
                    lngTempTotalAmount += lngTempAmount
                    bHasBalanceAccount = True

                    ' Every key adds to the row total, but only keys 1, 2 and 5 can feed the
                    ' indigent balance. Key 1 always counts, and keys 2 and 5 count only when
                    ' their user options are on. Key 6 never counts toward it.
                    Select Case tmpAccount.SubAccountKey
                        Case 1
                            iTempBaseBalance += lngTempAmount

                            iTempIndigentBalance += lngTempAmount

                        Case 2
                            iTempTotalMedicalSavings += lngTempAmount

                            If Globals.GlobalSettings.UserOptions.IndigentBalanceIncludeMandatorySavings("") = True Then
                                iTempIndigentBalance += lngTempAmount
                            End If

                        Case 5
                            iTempTotalVoluntarySavings += lngTempAmount

                            If Globals.GlobalSettings.UserOptions.IndigentBalanceIncludeVoluntarySavings("") = True Then
                                iTempIndigentBalance += lngTempAmount

                            End If

                        Case 6
                            ' Key 6 is added to medical savings unless
                            ' ReplaceVolSavingsWithMedSavingsOnReports is on, in which case it
                            ' goes to voluntary savings.
                            If Not Globals.GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports("") = True Then
                                iTempTotalMedicalSavings += lngTempAmount
                            Else
                                If Globals.GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports("") = True Then

                                    iTempTotalVoluntarySavings += lngTempAmount

                                End If
                            End If

                        ' Key 3 goes into its own subtotal but has already been added to
                        ' lngTempTotalAmount.
                        Case 3
                            iTempExcludedAccountSubAccountKeyTotal += lngTempAmount

                    End Select
                Next

                ' Detail.Visible is a section property and keeps the previous row's value unless
                ' set. This step only ever turns it on, so a nonzero total shows the row even when
                ' the hash check above hid it.
                If lngTempTotalAmount <> 0 Then
                    Me.Detail.Visible = True
                End If

                If _bUseBalanceLimits = True Then

                    ' Range test: total must be at least MinBalance, and either the total or, when
                    ' IndigentsOnly is set, the indigent balance must be at most MaxBalance. With
                    ' min 0, max 1000, total 1500 and indigent balance 800, the row passes only in
                    ' indigent mode. IsIndigent then has the final say.
                    If (lngTempTotalAmount >= _iMinBalance) And ((lngTempTotalAmount <= _iMaxBalance) OrElse ((_bIndigentsOnly = True) And (iTempIndigentBalance <= _iMaxBalance))) Then
                        Me.Detail.Visible = True

                        ' IsIndigent gets the computed indigent balance and SinceDate, and it
                        ' overrides the visibility just set to True.
                        If _bIndigentsOnly = True Then
                            Me.Detail.Visible = _Resident.IsIndigent(SinceDate, iTempIndigentBalance)

                        End If

                    Else
                        Me.Detail.Visible = False
                    End If
                End If

                ' Set only for a visible row whose full total is zero. It controls both the
                ' grand-total addition and the final drop.
                Dim bHideAmount As Boolean = False

                If Me.Detail.Visible Then
                    If _bIndigentsOnly = True Then
                        ' The zero test uses the full total, not the indigent balance. For
                        ' example, key 1 = 100 and key 3 = -100 give a total of 0 with an indigent
                        ' balance of 100, so the row is dropped unless ShowZeroAmounts is on.
                        If lngTempTotalAmount = 0 Then
                            bHideAmount = True

                        End If

                        ' In indigent mode the printed amount and the grand total use the indigent
                        ' balance, not the full account total. A row hidden below for its zero
                        ' total adds nothing to the grand total.
                        lblAmount.Text = MoneyFormat(iTempIndigentBalance)
                        If _ShowZeroAmounts Or Not bHideAmount Then _TotalAmount += iTempIndigentBalance

                    Else
                        If lngTempTotalAmount = 0 Then
                            bHideAmount = True

                        End If
                        lblAmount.Text = MoneyFormat(lngTempTotalAmount)
                        ' Added without a zero check, because a zero total adds nothing.
                        _TotalAmount += lngTempTotalAmount

                    End If
                End If
                ' Zero-balance rows are dropped here unless ShowZeroAmounts is on. Their amounts are
                ' left out of the total above (outside indigent mode the amount is zero anyway).
                If _ShowZeroAmounts = False And bHideAmount Then
                    Me.Detail.Visible = False
                End If
            End If
        End With
        ' The count uses the final visibility, so it matches the rows actually printed.
        If Me.Detail.Visible = True Then
            _TotalResidents += 1
        End If

    End Sub
    ''' <summary>
    ''' Reads the enumerator built by the Residents setter, so Residents must be assigned before the
    ''' report runs. A null _Resident on the last call makes Detail_Format skip its body.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each True from MoveNext produces one detail row. The final call sets EOF and clears
        ' _Resident, which ends the data.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Reads the totals that Detail_Format accumulated, so it gives correct values only after every
    ''' detail row has been formatted.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        lblResidentCount.Text = (_TotalResidents.ToString & " Accounts")

    End Sub
End Class
