' Builds a landscape report of one account's forfeiture transactions, folding related payments
' made by other accounts into each forfeiture's row. The caller sets Entity or Entities, the title
' and Transactions before running. ReportStart then narrows the list to the chosen accounts. For
' each row, FetchData picks the next transaction not yet folded into an earlier row and sets a
' filter for its group. Detail_Format sums that filtered group, clears the filter, fills in the
' counterparty's name, ID, SSN and address, and adds the visible row to running Long totals that
' ReportFooter_Format prints.
Imports libLockdown

''' <summary>
''' Landscape report of forfeiture transactions, one row per forfeiture with its related debt
''' payments folded into that row. Rows are driven by FetchData over Transactions, and totals are
''' kept in Long fields and shown in the report footer.
''' </summary>
Public Class rptAccountForfeitures
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _DebtsPaid As New TransactionList
    ''' <summary>
    ''' Serves as both the row source that FetchData walks and, while a row's filter is active, the
    ''' group that Detail_Format sums. It stays an empty list until the Transactions property
    ''' replaces it.
    ''' </summary>
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' Holds the current row set by FetchData. It is Nothing once the data ends, which
    ''' Detail_Format checks before touching any field.
    ''' </summary>
    Private _Transaction As Transaction
    ''' <summary>
    ''' Only the Transactions setter creates this enumerator, so that property must be assigned
    ''' before the report runs, since FetchData calls MoveNext on it.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Reloaded on every row with that row's counterparty, and only its first item is read.
    ''' </summary>
    Private _tempResidents As New FinancialEntityList
    ''' <summary>
    ''' Names the account the report is for. Row amounts are taken from this entity's side of each
    ''' transaction through AdjustAmount.
    ''' </summary>
    Private _Entity As FinancialEntity
    Private _Entities As FinancialEntityList
    ''' <summary>
    ''' The footer totals below grow only while rows are formatted, and ReportStart does not reset
    ''' them.
    ''' </summary>
    Private _TotalCollected As Long
    Private _TotalDebtPaid As Long
    Private _TotalActualAmount As Long
    Private _ResidentActualAmount As Long
    ''' <summary>
    ''' Counts visible rows only, so it can be lower than the number of rows fetched.
    ''' </summary>
    Private _TotalItems As Long

    'Dim credit account variables
    Private _IsCreditReport As Boolean
    ''' <summary>
    ''' Resident-only mode skips the entity filter in ReportStart and hides rows whose counterparty
    ''' is not a Resident.
    ''' </summary>
    Dim _IsResidentOnly As Boolean
    Private _Shade As Boolean = False 'not shading by default
    ''' <summary>
    ''' Keyed by ForfeitureID, holding that forfeiture's transaction ID list for filters.
    ''' </summary>
    Dim _ForfeitureIDTransactions As New Hashtable 'get each forfeiture once
    ''' <summary>
    ''' IDs already summed into an earlier row. FetchData skips them.
    ''' </summary>
    Dim _TransactionIDs As New ArrayList

    'Report page counter
    Dim _iPageNumber As Long = 0


    Property IsResidentOnlyReport() As Boolean
        Get
            Return _IsResidentOnly
        End Get
        Set(ByVal Value As Boolean)
            _IsResidentOnly = Value
        End Set
    End Property
    Property Entity() As FinancialEntity
        Get
            Return _Entity
        End Get
        Set(ByVal Value As FinancialEntity)
            _Entity = Value
        End Set
    End Property
    Property Entities() As FinancialEntityList
        Get
            Return _Entities
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Entities = Value
        End Set
    End Property
    Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
            ' Setting the list loads its details and restarts enumeration, so it must be set
            ' before the report runs. ReportStart then applies its filter.
            _Transactions.LoadDetailList()
            _TransactionEnumerator = _Transactions.GetEnumerator
        End Set
    End Property
    Property DebtsPaid() As TransactionList
        Get
            Return _DebtsPaid
        End Get
        Set(ByVal Value As TransactionList)
            _DebtsPaid = Value
        End Set
    End Property

    Private WithEvents lblActualBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblDebtPaid As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalDebtPaid As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalActualBalance As GrapeCity.ActiveReports.SectionReportModel.Label

    Dim _sTitle As String = ""
    Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The title also names the generated document.
            Document.Name = Value
        End Set
    End Property

    Dim _sSubTitle As String = ""
    Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property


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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAccountHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDateHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAmountHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblIDHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSSNHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAddressHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSSN As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalCollect As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblItems As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Public Sub New()
        Me.InitializeComponent()
    End Sub
#Region "ActiveReports Designer generated code"

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAccountForfeitures))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblActualBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDebtPaid = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lblTotalCollect = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalDebtPaid = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalActualBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblIDHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSNHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddressHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblActualBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebtPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalDebtPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalActualBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSNHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddressHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDate, Me.lblID, Me.lblSSN, Me.lblAmount, Me.lblName, Me.lblAddress, Me.lblActualBalance, Me.lblDebtPaid})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center"
        Me.lblDate.Text = "12/12/2222"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.7495!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.8340001!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right"
        Me.lblID.Text = "000090000900"
        Me.lblID.Top = 0.0!
        Me.lblID.Width = 0.9580001!
        '
        'lblSSN
        '
        Me.lblSSN.Height = 0.2!
        Me.lblSSN.HyperLink = Nothing
        Me.lblSSN.Left = 3.949!
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Style = "text-align: right"
        Me.lblSSN.Text = "000-00-0000"
        Me.lblSSN.Top = 0.0!
        Me.lblSSN.Width = 0.8325004!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.1875!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 8.054001!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "($0,000.00)"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.8104992!
        '
        'lblName
        '
        Me.lblName.Height = 0.1875!
        Me.lblName.Left = 1.813!
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.0!
        Me.lblName.Width = 2.136!
        '
        'lblAddress
        '
        Me.lblAddress.Height = 0.1875!
        Me.lblAddress.Left = 4.825!
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Text = "Address"
        Me.lblAddress.Top = 0.0!
        Me.lblAddress.Width = 1.615!
        '
        'lblActualBalance
        '
        Me.lblActualBalance.DataField = ""
        Me.lblActualBalance.Height = 0.1875!
        Me.lblActualBalance.HyperLink = Nothing
        Me.lblActualBalance.Left = 6.440001!
        Me.lblActualBalance.Name = "lblActualBalance"
        Me.lblActualBalance.Style = "text-align: right"
        Me.lblActualBalance.Text = "($0,000.00)"
        Me.lblActualBalance.Top = 0.0!
        Me.lblActualBalance.Width = 0.8099999!
        '
        'lblDebtPaid
        '
        Me.lblDebtPaid.DataField = ""
        Me.lblDebtPaid.Height = 0.1875!
        Me.lblDebtPaid.HyperLink = Nothing
        Me.lblDebtPaid.Left = 7.25!
        Me.lblDebtPaid.Name = "lblDebtPaid"
        Me.lblDebtPaid.Style = "text-align: right"
        Me.lblDebtPaid.Text = "($0,000.00)"
        Me.lblDebtPaid.Top = 0.0!
        Me.lblDebtPaid.Width = 0.803!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.009722!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.4375!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.71875!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.557292!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.75!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.1875!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.1875!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3125!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.5!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3125!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.5!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.1875!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.5!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.3125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalCollect, Me.lblItems, Me.lblTotalDebtPaid, Me.lblTotalActualBalance})
        Me.ReportFooter.Height = 0.375!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalCollect
        '
        Me.lblTotalCollect.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCollect.Height = 0.2!
        Me.lblTotalCollect.HyperLink = Nothing
        Me.lblTotalCollect.Left = 8.054001!
        Me.lblTotalCollect.Name = "lblTotalCollect"
        Me.lblTotalCollect.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCollect.Text = "$000,000.00"
        Me.lblTotalCollect.Top = 0.062!
        Me.lblTotalCollect.Width = 0.8109989!
        '
        'lblItems
        '
        Me.lblItems.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblItems.Height = 0.2!
        Me.lblItems.HyperLink = Nothing
        Me.lblItems.Left = 0.0625!
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Style = "text-align: left; white-space: nowrap"
        Me.lblItems.Text = "Total Items"
        Me.lblItems.Top = 0.0625!
        Me.lblItems.Width = 6.377501!
        '
        'lblTotalDebtPaid
        '
        Me.lblTotalDebtPaid.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalDebtPaid.DataField = ""
        Me.lblTotalDebtPaid.Height = 0.2!
        Me.lblTotalDebtPaid.HyperLink = Nothing
        Me.lblTotalDebtPaid.Left = 7.25!
        Me.lblTotalDebtPaid.Name = "lblTotalDebtPaid"
        Me.lblTotalDebtPaid.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalDebtPaid.Text = "$000,000.00"
        Me.lblTotalDebtPaid.Top = 0.062!
        Me.lblTotalDebtPaid.Width = 0.803!
        '
        'lblTotalActualBalance
        '
        Me.lblTotalActualBalance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalActualBalance.DataField = ""
        Me.lblTotalActualBalance.Height = 0.2!
        Me.lblTotalActualBalance.HyperLink = Nothing
        Me.lblTotalActualBalance.Left = 6.440001!
        Me.lblTotalActualBalance.Name = "lblTotalActualBalance"
        Me.lblTotalActualBalance.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalActualBalance.Text = "$000,000.00"
        Me.lblTotalActualBalance.Top = 0.06200001!
        Me.lblTotalActualBalance.Width = 0.8099999!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.lblAccountHDR, Me.lblDateHDR, Me.lblAmountHDR, Me.Line3, Me.Line2, Me.lblIDHDR, Me.lblSSNHDR, Me.lblAddressHDR, Me.Label3, Me.Label1})
        Me.PageHeader.Height = 0.721!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.3440001!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 8.865!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.6875!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5625!
        '
        'lblAccountHDR
        '
        Me.lblAccountHDR.Height = 0.2!
        Me.lblAccountHDR.HyperLink = Nothing
        Me.lblAccountHDR.Left = 1.813!
        Me.lblAccountHDR.Name = "lblAccountHDR"
        Me.lblAccountHDR.Style = "font-weight: bold"
        Me.lblAccountHDR.Text = "Name"
        Me.lblAccountHDR.Top = 0.521!
        Me.lblAccountHDR.Width = 2.136!
        '
        'lblDateHDR
        '
        Me.lblDateHDR.Height = 0.2!
        Me.lblDateHDR.HyperLink = Nothing
        Me.lblDateHDR.Left = 0.0625!
        Me.lblDateHDR.Name = "lblDateHDR"
        Me.lblDateHDR.Style = "font-weight: bold; text-align: center"
        Me.lblDateHDR.Text = "Date"
        Me.lblDateHDR.Top = 0.521!
        Me.lblDateHDR.Width = 0.7495!
        '
        'lblAmountHDR
        '
        Me.lblAmountHDR.Height = 0.1875!
        Me.lblAmountHDR.HyperLink = Nothing
        Me.lblAmountHDR.Left = 8.054001!
        Me.lblAmountHDR.Name = "lblAmountHDR"
        Me.lblAmountHDR.Style = "font-weight: bold; text-align: right"
        Me.lblAmountHDR.Text = "Amount"
        Me.lblAmountHDR.Top = 0.521!
        Me.lblAmountHDR.Width = 0.8104992!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 8.865!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 8.865!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.719!
        Me.Line2.Width = 8.865!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 8.865!
        Me.Line2.Y1 = 0.719!
        Me.Line2.Y2 = 0.719!
        '
        'lblIDHDR
        '
        Me.lblIDHDR.Height = 0.188!
        Me.lblIDHDR.HyperLink = Nothing
        Me.lblIDHDR.Left = 0.8330001!
        Me.lblIDHDR.Name = "lblIDHDR"
        Me.lblIDHDR.Style = "font-weight: bold; text-align: right"
        Me.lblIDHDR.Text = "ID"
        Me.lblIDHDR.Top = 0.521!
        Me.lblIDHDR.Width = 0.9580001!
        '
        'lblSSNHDR
        '
        Me.lblSSNHDR.Height = 0.188!
        Me.lblSSNHDR.HyperLink = Nothing
        Me.lblSSNHDR.Left = 3.949!
        Me.lblSSNHDR.Name = "lblSSNHDR"
        Me.lblSSNHDR.Style = "font-weight: bold; text-align: right"
        Me.lblSSNHDR.Text = "SSN"
        Me.lblSSNHDR.Top = 0.521!
        Me.lblSSNHDR.Width = 0.8325005!
        '
        'lblAddressHDR
        '
        Me.lblAddressHDR.Height = 0.188!
        Me.lblAddressHDR.HyperLink = Nothing
        Me.lblAddressHDR.Left = 4.825!
        Me.lblAddressHDR.Name = "lblAddressHDR"
        Me.lblAddressHDR.Style = "font-weight: bold; text-align: left"
        Me.lblAddressHDR.Text = "Address"
        Me.lblAddressHDR.Top = 0.521!
        Me.lblAddressHDR.Width = 1.615!
        '
        'Label3
        '
        Me.Label3.Height = 0.3025001!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 6.440001!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-weight: bold; text-align: right"
        Me.Label3.Text = "Actual " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Balance"
        Me.Label3.Top = 0.406!
        Me.Label3.Width = 0.8104992!
        '
        'Label1
        '
        Me.Label1.Height = 0.3025001!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 7.25!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-weight: bold; text-align: right"
        Me.Label1.Text = "Debt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Paid"
        Me.Label1.Top = 0.406!
        Me.Label1.Width = 0.8045001!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2618056!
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
        Me.lblPrintDate.Width = 1.125!
        '
        'rptAccountForfeitures
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.865001!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" &
            "t-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt;" &
            " font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblActualBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebtPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalDebtPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalActualBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSNHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddressHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The footer formats after the header on each page, so the header sees the number of pages
        ' already finished. The first page header sees 0.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The total page count comes from txtPageCount placed after this label.
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Runs once before the first FetchData. It resets the page counter so the first page header
    ''' sees 0 again, applies shared section formatting, and narrows Transactions to the chosen
    ''' account or accounts. When Entity is unset and the report is not resident-only, Entities must
    ''' be assigned, because its Count is read.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        'TRANSACTIONS
        'filter out all but Account transactions
        If Not _IsResidentOnly AndAlso _Entity IsNot Nothing Then
            ' One entity filters on SecEntityID alone. With no single entity, an ID list is used
            ' instead. Resident-only mode leaves the list unfiltered.
            _Transactions.ActivateFilter("SecEntityID = " & _Entity.EntityID, "", System.Data.DataViewRowState.CurrentRows)
        ElseIf _Entity Is Nothing AndAlso Not _IsResidentOnly AndAlso _Entities.Count > 0 Then
            ' The string from BuildEntityIDListString goes directly after IN, so it has to be a
            ' parenthesised ID list.
            _Transactions.ActivateFilter("SecEntityID IN " & _Entities.BuildEntityIDListString(), "", System.Data.DataViewRowState.CurrentRows)
        End If

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' Row shading restarts at the top of each page.
        _Shade = False 'Start not shading
        lblTitlePerPage.Text = _sTitle
        ' The first page header is always shown. Later pages follow the user's header/footer
        ' option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        ' The report header carries the title on the first page, so the per-page title appears
        ' only from the second page on.
        If _iPageNumber > 0 Then
            'Show the title on each page after the first
            lblTitlePerPage.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Runs once at the start of output and copies the title and optional subtitle into the
    ''' first-page banner.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label, so no placeholder text prints.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills one row from _Transaction and _Entity, using the group filter that FetchData set just
    ''' before. Example: if AdjustAmount gives 5000 for the entity's own forfeiture and the filtered
    ''' group holds two rows valued -1000 and -500, the Debt Paid column shows -1500 and the Actual
    ''' Balance shows 3500. Both grouped IDs are recorded so they never appear as rows of their own.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        'Declare variables
        Dim lAmount As Long
        Dim lDebtPaid As Long
        Dim clist As ContactList
        Dim pContact As Contact

        ' Without an entity, or once the data has ended, no row data or totals are filled in.
        If _Transaction Is Nothing OrElse _Entity Is Nothing Then Exit Sub


        'TRANSACTION
        lblDate.Text = _Transaction.DatePosted.ToShortDateString
        ' Controls keep the previous row's text, so amounts are reset before each row.
        lAmount = 0
        lDebtPaid = 0
        lblAmount.Text = MoneyFormat(0)
        lblDebtPaid.Text = MoneyFormat(0)

        ' The amount shows only when the entity is a party to the transaction. Otherwise a debt
        ' payment shows only under Debt Paid.
        If _Entity.EntityID = _Transaction.PrimaryEntityID OrElse _Entity.EntityID = _Transaction.SecEntityID Then
            ' The entity is a party to this transaction, so its own amount fills the Amount
            ' column, and Actual Balance later adds any grouped payments to it.
            lAmount = _Transaction.AdjustAmount(_Entity)
            lblAmount.Text = MoneyFormat(lAmount)
        ElseIf _Transaction.Type = Transaction.TransactionType.Debt_Payment Then
            'debt payment - line is the account paying the debt. That account is paying the total debt too neds to get deducted from actual balance
            lDebtPaid += _Transaction.AdjustAmount(_Entity)
            'track this on credit report
            lblDebtPaid.Text = MoneyFormat(lDebtPaid)
        End If

        'should have debt paid transactions associated to this resident (not all the transaction of that debt paid transaction
        If _Transaction.Type <> Transaction.TransactionType.Debt_Payment AndAlso _Transactions.Count > 0 Then
            ' Rows of the current filter not booked to this entity are summed from their secondary
            ' entity's side. Their IDs are recorded so FetchData will not print them again as rows
            ' of their own.
            For Each tPaid As Transaction In _Transactions
                If tPaid.SecEntityID <> _Entity.EntityID Then
                    ' Each grouped row is valued from its own secondary entity's side, not from
                    ' the report entity's side.
                    lDebtPaid += tPaid.AdjustAmount(tPaid.SecondaryEntity)
                    _TransactionIDs.Add(tPaid.TransactionID)
                End If
            Next
            'track this on credit report
            lblDebtPaid.Text = MoneyFormat(lDebtPaid)
        End If
        'do not track how much was paid to others. This is a legacy decision

        'signify part of the transaction has been dispayed
        _Transactions.DeactivateFilter()

        'Calculate the actual amount based on the balance and debt paid
        lblActualBalance.Text = MoneyFormat(lAmount + lDebtPaid)


        'RESIDENT INFO
        If _Transaction.PrimaryEntityID = _Entity.EntityID Then
            ' The counterparty is whichever side is not the report entity: the secondary account
            ' when the entity is primary, and the primary account otherwise.
            _tempResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.SecEntityID)
        Else
            _tempResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
        End If

        ' ID and SSN print only for individuals. Other accounts show the name alone.
        If _tempResidents(0).EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            'resident located
            lblID.Text = _tempResidents(0).ResidentIDString
            lblSSN.Text = _tempResidents(0).SocialSecurityID
        Else
            'resident account not located
            lblID.Text = ""
            lblSSN.Text = ""
        End If

        ' The name prints for every counterparty, whether or not it is an individual.
        lblName.Text = _tempResidents(0).Name

        ' The address comes from the counterparty's first Primary contact. With no such contact,
        ' the field is blanked so the previous row's address does not carry over.
        clist = New ContactList()
        clist.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, _tempResidents(0).EntityID, Contact.ContactType.Primary)
        If clist.Count > 0 Then
            pContact = clist(0)
            lblAddress.Text = pContact.DisplayHomeAddress
        Else
            lblAddress.Text = ""
        End If


        ' The single Detail section is reused for every row, so its visibility is set explicitly
        ' each time. Otherwise a row hidden once would leave all later rows hidden too.
        If _IsResidentOnly Then
            'if resident only set to boolean
            If _tempResidents(0).EntityGroup <> FinancialEntity.EntityGroupEnum.Resident Then
                ' In resident-only mode, rows whose counterparty is not an individual are hidden.
                Me.Detail.Visible = False 'only print resident accounts
            Else
                Me.Detail.Visible = True
            End If
        Else
            Me.Detail.Visible = True
        End If

        ' Only visible rows count, so non-individual rows hidden in resident-only mode are kept
        ' out of the totals and the item count.
        If Detail.Visible = True Then
            If _Entity.EntityID = _Transaction.PrimaryEntityID OrElse _Entity.EntityID = _Transaction.SecEntityID Then
                ' The displayed amount is scaled by 100 into the same unit as the other Long
                ' totals, e.g. 12.34 becomes 1234. Conversion of the Double to Long rounds to the
                ' nearest whole number.
                _TotalCollected += CDbl(_Transaction.DisplayAdjustAmount(_Entity) * 100)
            End If
            ' Debt paid and actual balance are added in the same units as the row's own values,
            ' while the collected total follows the scaled amount above.
            _TotalDebtPaid += lDebtPaid
            _TotalActualAmount += (lAmount + lDebtPaid)
            _TotalItems += 1
        End If
        ' The helper picks the row color from _Shade, which each page header sets back to False.
        Me.Detail.BackColor = GetReportRowColor(Me.Detail, _Shade)

    End Sub

    ''' <summary>
    ''' Supplies the next row to the report engine. The loop runs until it finds a transaction whose
    ''' ID has not already been folded into an earlier row, or until the enumerator ends. For a
    ''' non-payment row, it also sets the filter that Detail_Format will sum and then clear. Setting
    ''' EOF to False before the ID check is harmless, because every exit from the loop either keeps
    ''' a row or sets EOF to True.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        'Declare variables
        Dim bTransactionFound As Boolean

        'Assume the transaction is found until proven otherwise
        bTransactionFound = True

        While bTransactionFound
            ' MoveNext returning False is the only way the report ends. Skipped IDs only make the
            ' loop try the next transaction.
            If _TransactionEnumerator.MoveNext Then
                'A transaction was found... Okay to show record
                eArgs.EOF = False
                _Transaction = _TransactionEnumerator.Current


                'gather list of all the transactions skip processing if transaction id is already printed
                If Not _TransactionIDs.Contains(_Transaction.TransactionID) Then

                    ' Ends the loop, so this transaction becomes the row. Transactions already
                    ' folded into an earlier row are passed over.
                    bTransactionFound = False
                    'skip over debt paid transactions
                    If _Transaction.Type = Transaction.TransactionType.Debt_Payment Then
                        ' EOF is already False, so the debt payment still goes to Detail_Format as
                        ' a row, only without a grouping filter being set.
                        Exit Sub
                    End If

                    ' Each forfeiture's transaction ID list is looked up once and cached, so later
                    ' rows of the same forfeiture reuse it without another DBFind.
                    If _Transaction.Detail IsNot Nothing AndAlso Not _ForfeitureIDTransactions.ContainsKey(_Transaction.Detail.ForfeitureID) Then
                        'Find all forfeitures involving the bill
                        Dim oforfeiture As New TransactionDetailList
                        ' Every detail sharing this ForfeitureID is loaded, and its transaction
                        ' IDs are stored as the list used in the IN filter below.
                        oforfeiture.DBFind(True, TransactionDetailList.DBFindEnum.ByForfeitureID, _Transaction.Detail.ForfeitureID)
                        _ForfeitureIDTransactions.Add(_Transaction.Detail.ForfeitureID, oforfeiture.BuildTransactionIDList)
                    End If

                    If Not _Transaction.Detail Is Nothing AndAlso _Transaction.Detail.ForfeitureID > 0 Then
                        ' The value stored per ForfeitureID goes straight after IN, so it must be
                        ' a parenthesised ID list. Rows come newest first, and Detail_Format sums
                        ' exactly this filtered set.
                        _Transactions.ActivateFilter(String.Format("PrimaryEntityID = {0} AND SecEntityID <> {1} AND TransactionID IN {2}", _Transaction.PrimaryEntityID, _Entity.EntityID, _ForfeitureIDTransactions(_Transaction.Detail.ForfeitureID)), "DatePosted DESC", System.Data.DataViewRowState.CurrentRows)
                    Else
                        'get all the seconday account transactions
                        _Transactions.ActivateFilter(String.Format("PrimaryEntityID = {0} AND SecEntityID <> {1}", _Transaction.PrimaryEntityID, _Entity.EntityID), "DatePosted DESC", System.Data.DataViewRowState.CurrentRows)
                    End If

                End If

            Else
                'No more transactions... Signal to end the report
                eArgs.EOF = True
                ' Clearing the current transaction makes any later Detail_Format call exit before
                ' filling fields or totals.
                _Transaction = Nothing
                bTransactionFound = False
            End If
        End While

    End Sub

    ''' <summary>
    ''' Runs after the last row, so the totals cover every visible row. They pass through the same
    ''' MoneyFormat as the row amounts, and the item count is shown unformatted.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        lblTotalCollect.Text = MoneyFormat(_TotalCollected)
        lblTotalDebtPaid.Text = MoneyFormat(_TotalDebtPaid)
        lblTotalActualBalance.Text = MoneyFormat(_TotalActualAmount)
        lblItems.Text = _TotalItems & " item(s)"

    End Sub


End Class
