' Builds a section report with one row per resident and the resident's account balances split into
' Main, Savings, Vol Saving and Total columns. FetchData steps an enumerator over Residents, and
' Detail_Format formats the resident it left in _Resident. For each row, Detail_Format decides
' visibility from ResidentHash, the active flag, the row total and ShowZeroAmounts, then adds the
' printed sums to fields that ReportFooter_Format shows at the end. When UseSinceDate is on,
' ReportStart loads account changes once, and every row subtracts them to get balances as of
' SinceDate. Residents and the filter properties must therefore be set before the report runs.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Document

Imports clDatabase

''' <summary>
''' This is a section report that walks the resident list one row at a time. Each row sums that
''' resident's account balances into columns, and running totals are kept for the footer.
''' </summary>
Public Class rptResidentBalancesDOC
    Inherits SectionReport

    ''' <summary>
    ''' This field is public as well as wrapped by Residents. Assigning the field directly skips the
    ''' setter, so the enumerator keeps walking whichever list the setter last received.
    ''' </summary>
    Public _Residents As New FinancialEntityList
    ''' <summary>
    ''' Maps each entity ID to a transaction-type value that Detail_Format compares against
    ''' WriteOffAccount and CloseEntity, including the plus and minus 2000 variants. While it is
    ''' Nothing, no hash rules apply.
    ''' </summary>
    Private _ResidentHash As Hashtable
    ''' <summary>
    ''' Holds the resident being formatted. FetchData sets it, Detail_Format reads it, and it
    ''' becomes Nothing once the enumerator is exhausted.
    ''' </summary>
    Private _Resident As FinancialEntity
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator

    ''' <summary>
    ''' Detail_Format refilters this list to the current resident on every row. Its balances are the
    ''' only ones that reach the printed columns.
    ''' </summary>
    Private _Accounts As New AccountList
    Private _BalanceAccounts As New AccountList

    ''' <summary>
    ''' Running footer totals. This one holds main plus medical savings per printed row; the next
    ''' two hold the secondary and vol savings sums.
    ''' </summary>
    Private _TotalAmount As Long
    Private _TotalAmountSecondary As Long
    Private _TotalAmountSecSavings As Long
    ''' <summary>
    ''' Counts printed rows only, and is shown in the footer as the number of accounts.
    ''' </summary>
    Private _TotalResidents As Long

    Private _Balance As Long

    ''' <summary>
    ''' Filled once in ReportStart when UseSinceDate is on. Detail_Format then asks it, per account,
    ''' for the balance change since SinceDate.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges
    Private _bUseSinceDate As Boolean
    Private _SinceDate As Date

    ''' <summary>
    ''' Alternates between grey and white for each printed row.
    ''' </summary>
    Private _Shade As Boolean = False

    Private _bUseBalanceLimits As Boolean

    Private _iMinBalance As Long
    Private _iMaxBalance As Long

    ''' <summary>
    ''' When on, each row's account filter also requires SubAccountKey to equal _iLedgerReference.
    ''' </summary>
    Private _bUseLedgerReference As Boolean
    Private _iLedgerReference As Long

    Private _bIndigentsOnly As Boolean

    Private _tmpTransactions As New libLockdown.TransactionList

    ''' <summary>
    ''' Selects which of the two ResidentHash rule sets Detail_Format applies.
    ''' </summary>
    Private _bHistoric As Boolean
    Private _ShowLine As Boolean = False
    Private _ShowZeroAmounts As Boolean = False
    ''' <summary>
    ''' Zero or a negative value leaves bank accounts unfiltered. A positive value restricts each
    ''' row to accounts with that BankAccountID.
    ''' </summary>
    Private _BankAccountID As Integer = 0

    ''' <summary>
    ''' Counts formatted page footers. It is still zero while the first page header is formatted,
    ''' and PageHeader_Format relies on that.
    ''' </summary>
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Title As String
        Get
            Return (_sTitle)
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also becomes the document name.
            Document.Name = value
        End Set
    End Property

    ''' <summary>
    ''' An empty subtitle keeps lblSubTitle hidden when the report header formats.
    ''' </summary>
    Public Property SubTitle As String
        Get
            Return (_sSubTitle)
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent creates every section and label. It must run before any property setter
    ''' that touches a label, such as ShowLine or ShowIDColumn.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResidentBalancesDOC))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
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
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.lblIDLabel = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblSecondaryAmountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSavingsHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblMainHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblBlankLine = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblClosed = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSecondaryAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSavings = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblMain = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblResidentCount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblMainTTL = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalSavings = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalSecSavings = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSecondaryAmountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSavingsHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMainHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBlankLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSecondaryAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMainTTL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalSecSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBlankLine, Me.lblName, Me.lblID, Me.lblTotal, Me.lblClosed, Me.lblSecondaryAmount, Me.lblSavings, Me.lblMain})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8125!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentCount, Me.lblMainTTL, Me.lblTotalSavings, Me.lblTotalAmount, Me.lblTotalSecSavings})
        Me.ReportFooter.Height = 0.2618056!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.lblIDLabel, Me.Label8, Me.lblTotalHDR, Me.Line3, Me.lblSecondaryAmountHDR, Me.lblSavingsHDR, Me.lblMainHDR})
        Me.PageHeader.Height = 0.5743055!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2618056!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5625!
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
        Me.lblTitle.Left = 0.5625!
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
        Me.Shape2.Left = 0.1875!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.1875!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.3125!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.1875!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.3125!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.3125!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.1875!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.3125!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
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
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Label8.Width = 1.8125!
        '
        'lblTotalHDR
        '
        Me.lblTotalHDR.Height = 0.2!
        Me.lblTotalHDR.HyperLink = Nothing
        Me.lblTotalHDR.Left = 5.625!
        Me.lblTotalHDR.Name = "lblTotalHDR"
        Me.lblTotalHDR.Style = "text-align: right"
        Me.lblTotalHDR.Text = "Total"
        Me.lblTotalHDR.Top = 0.375!
        Me.lblTotalHDR.Width = 0.75!
        '
        'Line3
        '
        Me.Line3.Height = 0!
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
        'lblSecondaryAmountHDR
        '
        Me.lblSecondaryAmountHDR.Height = 0.2!
        Me.lblSecondaryAmountHDR.HyperLink = Nothing
        Me.lblSecondaryAmountHDR.Left = 4.875!
        Me.lblSecondaryAmountHDR.Name = "lblSecondaryAmountHDR"
        Me.lblSecondaryAmountHDR.Style = "text-align: right"
        Me.lblSecondaryAmountHDR.Text = "Vol Saving"
        Me.lblSecondaryAmountHDR.Top = 0.375!
        Me.lblSecondaryAmountHDR.Width = 0.75!
        '
        'lblSavingsHDR
        '
        Me.lblSavingsHDR.Height = 0.2!
        Me.lblSavingsHDR.HyperLink = Nothing
        Me.lblSavingsHDR.Left = 4.0625!
        Me.lblSavingsHDR.Name = "lblSavingsHDR"
        Me.lblSavingsHDR.Style = "text-align: right"
        Me.lblSavingsHDR.Text = "Savings"
        Me.lblSavingsHDR.Top = 0.375!
        Me.lblSavingsHDR.Width = 0.8125!
        '
        'lblMainHDR
        '
        Me.lblMainHDR.Height = 0.2!
        Me.lblMainHDR.HyperLink = Nothing
        Me.lblMainHDR.Left = 3.125!
        Me.lblMainHDR.Name = "lblMainHDR"
        Me.lblMainHDR.Style = "text-align: right"
        Me.lblMainHDR.Text = "Main"
        Me.lblMainHDR.Top = 0.375!
        Me.lblMainHDR.Width = 0.9375!
        '
        'lblBlankLine
        '
        Me.lblBlankLine.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBlankLine.Height = 0.2!
        Me.lblBlankLine.HyperLink = Nothing
        Me.lblBlankLine.Left = 4.375!
        Me.lblBlankLine.MultiLine = False
        Me.lblBlankLine.Name = "lblBlankLine"
        Me.lblBlankLine.Style = "text-align: left"
        Me.lblBlankLine.Text = ""
        Me.lblBlankLine.Top = 0!
        Me.lblBlankLine.Visible = False
        Me.lblBlankLine.Width = 2.0625!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 1.3125!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0!
        Me.lblName.Width = 1.8125!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.0625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0!
        Me.lblID.Width = 1.0!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 5.625!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 0!
        Me.lblTotal.Width = 0.75!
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
        Me.lblClosed.Top = 0!
        Me.lblClosed.Width = 0.25!
        '
        'lblSecondaryAmount
        '
        Me.lblSecondaryAmount.Height = 0.2!
        Me.lblSecondaryAmount.HyperLink = Nothing
        Me.lblSecondaryAmount.Left = 4.875!
        Me.lblSecondaryAmount.Name = "lblSecondaryAmount"
        Me.lblSecondaryAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblSecondaryAmount.Text = "Vol Savings"
        Me.lblSecondaryAmount.Top = 0!
        Me.lblSecondaryAmount.Width = 0.75!
        '
        'lblSavings
        '
        Me.lblSavings.Height = 0.2!
        Me.lblSavings.HyperLink = Nothing
        Me.lblSavings.Left = 4.0625!
        Me.lblSavings.Name = "lblSavings"
        Me.lblSavings.Style = "text-align: right; white-space: nowrap"
        Me.lblSavings.Text = "Savings"
        Me.lblSavings.Top = 0!
        Me.lblSavings.Width = 0.8125!
        '
        'lblMain
        '
        Me.lblMain.Height = 0.2!
        Me.lblMain.HyperLink = Nothing
        Me.lblMain.Left = 3.125!
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Style = "text-align: right; white-space: nowrap"
        Me.lblMain.Text = "Main"
        Me.lblMain.Top = 0!
        Me.lblMain.Width = 0.9166667!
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
        'lblResidentCount
        '
        Me.lblResidentCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblResidentCount.Height = 0.2!
        Me.lblResidentCount.HyperLink = Nothing
        Me.lblResidentCount.Left = 1.1875!
        Me.lblResidentCount.Name = "lblResidentCount"
        Me.lblResidentCount.Style = "text-align: left"
        Me.lblResidentCount.Text = "Total"
        Me.lblResidentCount.Top = 0.0625!
        Me.lblResidentCount.Width = 2.8125!
        '
        'lblMainTTL
        '
        Me.lblMainTTL.Height = 0.2!
        Me.lblMainTTL.HyperLink = Nothing
        Me.lblMainTTL.Left = 2.8125!
        Me.lblMainTTL.Name = "lblMainTTL"
        Me.lblMainTTL.Style = "text-align: right; white-space: nowrap"
        Me.lblMainTTL.Text = "Total"
        Me.lblMainTTL.Top = 0.0625!
        Me.lblMainTTL.Width = 1.0625!
        '
        'lblTotalSavings
        '
        Me.lblTotalSavings.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalSavings.Height = 0.2!
        Me.lblTotalSavings.HyperLink = Nothing
        Me.lblTotalSavings.Left = 3.875!
        Me.lblTotalSavings.Name = "lblTotalSavings"
        Me.lblTotalSavings.Style = "text-align: right"
        Me.lblTotalSavings.Text = "Total"
        Me.lblTotalSavings.Top = 0.0625!
        Me.lblTotalSavings.Width = 0.875!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.5625!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 0.8125!
        '
        'lblTotalSecSavings
        '
        Me.lblTotalSecSavings.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalSecSavings.Height = 0.2!
        Me.lblTotalSecSavings.HyperLink = Nothing
        Me.lblTotalSecSavings.Left = 4.75!
        Me.lblTotalSecSavings.Name = "lblTotalSecSavings"
        Me.lblTotalSecSavings.Style = "text-align: right"
        Me.lblTotalSecSavings.Text = "Total"
        Me.lblTotalSecSavings.Top = 0.0625!
        Me.lblTotalSecSavings.Width = 0.8125!
        '
        'rptResidentBalancesDOC
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight" & _
                    ": bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Hea" & _
                    "ding2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSecondaryAmountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSavingsHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMainHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBlankLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSecondaryAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMainTTL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalSecSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' The sections are declared WithEvents so that the Handles clauses on their Format events can
    ''' bind to them.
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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblIDLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblSecondaryAmountHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSavingsHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMainHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBlankLine As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblClosed As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSecondaryAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSavings As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMain As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMainTTL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalSavings As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalSecSavings As GrapeCity.ActiveReports.SectionReportModel.Label

    Public Property BankAccountID As Integer
        Get
            Return _BankAccountID
        End Get
        Set(value As Integer)
            _BankAccountID = value
        End Set
    End Property

    ''' <summary>
    ''' When False, a printed row whose four column sums are all zero is hidden. Setting
    ''' ResidentHash turns this on.
    ''' </summary>
    Public Property ShowZeroAmounts As Boolean
        Get
            Return _ShowZeroAmounts
        End Get
        Set(value As Boolean)
            _ShowZeroAmounts = value
        End Set
    End Property

    Public Property ResidentHash As Hashtable
        Get
            Return _ResidentHash
        End Get
        Set(value As Hashtable)
            _ResidentHash = value
            ' Assigning a hash switches zero-balance rows on, so set ShowZeroAmounts after
            ' ResidentHash if zero rows should stay hidden.
            _ShowZeroAmounts = True
        End Set
    End Property

    ''' <summary>
    ''' The setter changes lblBlankLine straight away, so it takes effect on every row formatted
    ''' afterwards.
    ''' </summary>
    Public Property ShowLine As Boolean
        Get
            Return _ShowLine
        End Get
        Set(value As Boolean)
            _ShowLine = value
            If value = True Then
                lblBlankLine.Visible = True
            Else
                lblBlankLine.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' The ID value and its header are hidden or shown together.
    ''' </summary>
    Public Property ShowIDColumn As Boolean
        Get
            Return (lblID.Visible())
        End Get
        Set(value As Boolean)
            lblID.Visible = value
            lblIDLabel.Visible = value
        End Set
    End Property

    Public Property UseLedgerReference As Boolean
        Get
            Return _bUseLedgerReference
        End Get
        Set(value As Boolean)
            _bUseLedgerReference = value
        End Set
    End Property

    Public Property LedgerReference As Long
        Get
            Return _iLedgerReference
        End Get
        Set(value As Long)
            _iLedgerReference = value
        End Set
    End Property

    Public Property IndigentsOnly As Boolean
        Get
            Return _bIndigentsOnly
        End Get
        Set(value As Boolean)
            _bIndigentsOnly = value
        End Set
    End Property

    Public Property UseBalanceLimits As Boolean
        Get
            Return _bUseBalanceLimits
        End Get
        Set(value As Boolean)
            _bUseBalanceLimits = value
        End Set
    End Property

    Public Property MinBalance As Long
        Get
            Return _iMinBalance
        End Get
        Set(value As Long)
            _iMinBalance = value
        End Set
    End Property

    Public Property MaxBalance As Long
        Get
            Return _iMaxBalance
        End Get
        Set(value As Long)
            _iMaxBalance = value
        End Set
    End Property

    ''' <summary>
    ''' SinceDate is copied into _AccountChanges only in ReportStart, so a change after the report
    ''' has started is not picked up.
    ''' </summary>
    Public Property SinceDate As Date
        Get
            Return _SinceDate
        End Get
        Set(value As Date)
            _SinceDate = value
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

    Public Property Accounts As libLockdown.AccountList
        Get
            Return _Accounts
        End Get
        Set(value As libLockdown.AccountList)
            _Accounts = value
        End Set
    End Property

    ''' <summary>
    ''' Each row sums these balances into a local total that is kept apart from the printed columns.
    ''' </summary>
    Public Property BalanceAccounts As libLockdown.AccountList
        Get
            Return _BalanceAccounts
        End Get
        Set(value As libLockdown.AccountList)
            _BalanceAccounts = value
        End Set
    End Property

    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            ' The enumerator is only created here, so Residents must be assigned before the report
            ' runs, and reassigning it restarts the walk from the first resident.
            _ResidentEnumerator = CType(_Residents.GetEnumerator(), FinancialEntityList.EntityEnumerator)
        End Set
    End Property

    ''' <summary>
    ''' Only matters while ResidentHash is set.
    ''' </summary>
    Public Property Historic As Boolean
        Get
            Return _bHistoric
        End Get
        Set(value As Boolean)
            _bHistoric = value
        End Set
    End Property

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        ' The counter only advances once a footer is formatted, so the page header sees zero while
        ' the first page is laid out.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        ' The page total is appended by txtPageCount, a PageCount summary placed directly after
        ' this label.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The print date is today's date in the current culture's short format, taken when each
        ' page footer formats.
        lblPrintDate.Text = "Printed " & Date.Today().ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' The page counter is reset at report start so page numbers begin at 1.
        _iPageNumber = 0

        ' The section formatting helpers run at report start, before any section's Format event
        ' fires.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' The changes must be loaded once before any row is formatted, because each row's
        ' since-date balance is read from them.
        If _bUseSinceDate = True Then

            _AccountChanges.SinceDate = _SinceDate
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, False, 0, 0)

        End If

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header. Later pages follow the user option.
        If _iPageNumber = 0 Then

            PageHeader.Visible = True

        Else

            ' On later pages, the user option alone decides whether the page header prints.
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter

        End If

        ' The per-page title is only turned on from the second page onward, because the report
        ' header already shows the title on page one.
        If _iPageNumber > 0 Then

            lblTitlePerPage.Visible = True

        End If

        If GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports = True And _iPageNumber > 0 Then

            ReportHeader.Visible = True

        End If

    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

        ' The title is refreshed from _sTitle every time the report header formats.
        lblTitle.Text = _sTitle

        If _sSubTitle.Length() > 0 Then

            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True

        Else

            lblSubTitle.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Decides whether the current resident's row prints, fills its labels from the resident's
    ''' accounts, and adds the printed sums to the running footer totals. The steps must run in
    ''' order, because later checks override earlier ones: hash rules, then a positive total, then
    ''' zero suppression.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        Dim tmp As Long
        Dim sLedgerText As String
        Dim sBankAccText As String

        ' After the last fetch _Resident is Nothing, so there is nothing to format.
        If _Resident Is Nothing Then

            Exit Sub

        End If

        If _ResidentHash Is Nothing = False Then

            ' In this branch a plain WriteOffAccount or CloseEntity value shows the row without
            ' the closed marker. That is the reverse of the non-historic branch further down.
            If _bHistoric = True Then

                ' The historic branch looks up an Integer key. A Hashtable matches boxed keys by
                ' type as well as value, so the keys must be stored as Integer for these lookups
                ' to hit.
                If _ResidentHash(CInt(_Resident.EntityID)) = Transaction.TransactionType.WriteOffAccount Or _ResidentHash(CInt(_Resident.EntityID)) = Transaction.TransactionType.CloseEntity Then

                    Detail.Visible = True
                    lblClosed.Visible = False

                Else

                    ' A value of WriteOffAccount + 2000 or CloseAccount - 2000 shows the row with
                    ' the closed marker. Any other value hides the row.
                    If _ResidentHash(CInt(_Resident.EntityID)) = Transaction.TransactionType.WriteOffAccount + 2000 Or _ResidentHash(CInt(_Resident.EntityID)) = Transaction.TransactionType.CloseEntity - 2000 Then

                        Detail.Visible = True
                        lblClosed.Visible = True

                    Else

                        Detail.Visible = False
                        lblClosed.Visible = True

                    End If

                End If

            Else

                ' This lookup uses EntityID as it is, so the hash keys must have EntityID's own
                ' type. A written-off or closed resident is hidden here but still marked closed.
                If _ResidentHash(_Resident.EntityID) = Transaction.TransactionType.WriteOffAccount Or _ResidentHash(_Resident.EntityID) = Transaction.TransactionType.CloseEntity Then

                    Detail.Visible = False
                    lblClosed.Visible = True

                Else

                    ' A resident missing from the hash falls back to its own active flag.
                    If _ResidentHash(_Resident.EntityID) Is Nothing = True Then

                        If _Resident.IsActive = True Then

                            Detail.Visible = True
                            lblClosed.Visible = False

                        Else

                            Detail.Visible = False
                            lblClosed.Visible = True

                        End If

                    Else

                        Detail.Visible = True
                        lblClosed.Visible = False

                    End If

                End If

            End If

        End If

        ' ID and name are filled even when the row is hidden, because a positive total later can
        ' still make it visible.
        lblID.Text = _Resident.ResidentIDString
        lblName.Text = _Resident.Name

        If _ResidentHash Is Nothing Then

            ' Without a hash, the closed marker simply mirrors the active flag. With a hash, the
            ' branches above have already set it.
            lblClosed.Visible = Not _Resident.IsActive

        End If

        ' For example, a resident with EntityID 42, ledger reference 3 and bank account 7 gets the
        ' filter EntityID = 42 AND SubAccountKey = 3 AND BankAccountID = 7.
        If _bUseLedgerReference = True Then

            sLedgerText = " AND SubAccountKey = " & _iLedgerReference

        Else

            sLedgerText = ""

        End If

        If _BankAccountID > 0 Then

            sBankAccText = " AND BankAccountID = " & _BankAccountID

        Else

            sBankAccText = ""

        End If

        ' Only numeric values are concatenated into the filter. A BankAccountID of zero or less
        ' leaves the bank account unfiltered.
        _Accounts.ActivateFilter("EntityID = " & _Resident.EntityID & sLedgerText & sBankAccText, "", DataViewRowState.CurrentRows)

        ' tmpTotal adds every filtered account, whatever its SubAccountKey. It decides whether a
        ' positive total forces the row visible.
        Dim tmpTotal As Long
        ' These per-resident sums are Integer while each balance is Long. A sum outside the
        ' Integer range throws OverflowException, because Visual Basic checks integer overflow by
        ' default.
        Dim tmpMedSavings As Integer = 0
        Dim tmpVolSavings As Integer = 0
        Dim tmpMain As Integer = 0
        Dim tmpBalance As Integer = 0
        Dim tmpSecondary As Integer = 0

        Dim bHasAccounts As Boolean

        tmpTotal = 0

        bHasAccounts = False

        ' When UseSinceDate is on, each balance here is reduced by its change since SinceDate, the
        ' same way as in the Accounts loop below.
        For Each account In BalanceAccounts

            If _bUseSinceDate = True Then

                ' Subtracting the change since SinceDate gives the balance as of that date. For
                ' example, a balance of 500 with 120 of later changes reports 380.
                tmp = account.Balance - _AccountChanges.GetBalanceChangeByID(account.AccountID, account.IsDebitBalance)

            Else

                tmp = account.Balance

            End If

            tmpBalance += tmp

        Next

        ' Each account's balance, or its balance as of SinceDate, goes into tmpTotal and into at
        ' most one column sum chosen by SubAccountKey. A key that matches no Case only raises
        ' tmpTotal. Because lblTotal is built from the four sums, such an account never shows in
        ' the printed total.
        For Each account In Accounts

            If _bUseSinceDate = True Then

                tmp = account.Balance - _AccountChanges.GetBalanceChangeByID(account.AccountID, account.IsDebitBalance)

            Else

                tmp = account.Balance

            End If

            tmpTotal += tmp

            bHasAccounts = True

            ' Select Case runs only the first Case whose value matches SubAccountKey.
            Select Case account.SubAccountKey

                Case ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical

                    tmpMedSavings += tmp

                Case ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary

                    tmpSecondary += tmp

                Case ResidentBalanceType.ResidentBalanceTypeEnum.Savings

                    ' The option decides the column for Savings accounts. When it is off they join
                    ' the secondary sum; when it is on they join the vol savings sum.
                    If GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports = False Then

                        tmpSecondary += tmp

                    ElseIf GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports = True Then

                        tmpVolSavings += tmp

                    End If

                Case ResidentBalanceType.ResidentBalanceTypeEnum.Main

                    tmpMain += tmp

                Case ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary

                    tmpVolSavings += tmp

            End Select

        Next

        ' This runs after the hash checks, so a positive total shows the row even when a check
        ' above hid it.
        If tmpTotal > 0 Then

            Detail.Visible = True

        End If

        Dim bNoActivity As Boolean = False

        If Detail.Visible = True Then

            ' For example, with Main 300, SavingsMedical 50 and SavingsSecondary 20, lblMain shows
            ' 350 in either mode. With vol savings enabled, lblSecondaryAmount shows 20 and
            ' lblSavings shows the vol savings sum. With it disabled, lblSavings shows 20 and
            ' lblSecondaryAmount is blank.
            If GlobalSettings.UserOptions.VoluntarySavingsEnabled = True Then

                ' The Main column always combines Medicaid savings with main.
                lblMain.Text = MoneyFormat(tmpMedSavings + tmpMain)
                lblSavings.Text = MoneyFormat(tmpVolSavings)
                lblSecondaryAmount.Text = MoneyFormat(tmpSecondary)
                _TotalAmountSecSavings += tmpVolSavings
                _TotalAmountSecondary += tmpSecondary
                _TotalAmount += (tmpMedSavings + tmpMain)

            Else

                ' In this mode tmpVolSavings is added to no footer total, though lblTotal below
                ' still includes it.
                lblSavings.Text = MoneyFormat(tmpSecondary)
                lblMain.Text = MoneyFormat(tmpMedSavings + tmpMain)
                lblSecondaryAmount.Text = ""
                _TotalAmount += tmpMedSavings + tmpMain
                _TotalAmountSecondary += tmpSecondary

            End If

            ' This flag is only set for a visible row whose four sums are all zero. Such a row is
            ' then hidden unless ShowZeroAmounts is on.
            If tmpMedSavings = 0 And tmpSecondary = 0 And tmpVolSavings = 0 And tmpMain = 0 Then

                bNoActivity = True

            End If

            ' The row total is recomputed from the four column sums rather than taken from
            ' tmpTotal.
            lblTotal.Text = MoneyFormat(tmpMedSavings + tmpSecondary + tmpVolSavings + tmpMain)

        End If

        ' A hidden zero row has already added zero to the footer totals, so hiding it here leaves
        ' them unchanged.
        If _ShowZeroAmounts = False And bNoActivity = True Then

            Detail.Visible = False

        End If

        ' Visibility is final at this point, so the count and shading only reflect rows that
        ' actually print.
        If Detail.Visible = True Then

            ' The footer count covers printed rows only, not every resident in the list.
            _TotalResidents += 1

            If _Shade = True Then

                Detail.BackColor = Color.FromArgb(220, 220, 220)

            Else

                Detail.BackColor = Color.White

            End If

            ' Shading flips only for printed rows, so hidden residents do not break the
            ' alternation.
            _Shade = Not _Shade

        End If

    End Sub

    ''' <summary>
    ''' Each fetch moves to the next resident. EOF ends the detail band once the list is exhausted.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Setting EOF to True here is what stops further detail rows. An empty Residents list
        ' produces no rows at all.
        If _ResidentEnumerator.MoveNext() = True Then

            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current

        Else

            eArgs.EOF = True
            _Resident = Nothing

        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

        ' The grand total is the sum of the three column totals accumulated from printed rows.
        lblTotalAmount.Text = MoneyFormat(_TotalAmountSecondary + _TotalAmountSecSavings + _TotalAmount)

        ' Each footer label shows the running total built only from printed rows in Detail_Format.
        lblTotalSavings.Text = MoneyFormat(_TotalAmountSecondary)
        lblTotalSecSavings.Text = MoneyFormat(_TotalAmountSecSavings)
        lblMainTTL.Text = MoneyFormat(_TotalAmount)
        ' The count shows the number of printed rows, followed by the word Accounts.
        lblResidentCount.Text = _TotalResidents.ToString & " Accounts"

    End Sub

End Class
