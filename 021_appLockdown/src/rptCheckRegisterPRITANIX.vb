' Prints a landscape check register from an in-memory transaction list, with ActiveReports pulling
' rows through FetchData instead of a bound data source. FetchData moves the locked enumerator,
' caches the financial entity for the current transaction and writes the "Date" field that gpDate
' breaks on. Detail then reads the shared _Transaction and _Entity to fill one check row and add
' to the running totals. The date group footer prints and clears the daily subtotal, the report
' footer prints the grand total, and the page footer counts pages for the page header's visibility
' logic. Transactions must be assigned before the report runs.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section


''' <summary>
''' Unbound section report that pulls checks one at a time from Transactions in FetchData, groups
''' them by processing date and keeps running daily and grand totals.
''' </summary>
Public Class rptCheckRegisterPRITANIX
    Inherits GrapeCity.ActiveReports.SectionReport

    Dim _Transactions As libLockdown.TransactionList
    ''' <summary>
    ''' The current row. FetchData sets it and the group header and Detail handlers read it. It
    ''' stays Nothing until the first successful MoveNext, which is how those handlers detect an
    ''' empty list.
    ''' </summary>
    Dim _Transaction As libLockdown.Transaction
    ''' <summary>
    ''' Created by the Transactions setter and moved forward only in FetchData.
    ''' </summary>
    Dim _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' A single list that is reused for every entity lookup. After each DBFind, _Entity is taken
    ''' from its first row.
    ''' </summary>
    Dim _Entities As libLockdown.FinancialEntityList
    ''' <summary>
    ''' Holds the entity of the last PrimaryEntityID that was looked up. Because it starts as
    ''' Nothing, the first fetched transaction always triggers a query.
    ''' </summary>
    Dim _Entity As libLockdown.FinancialEntity
    ''' <summary>
    ''' Running totals are in WriteAmount units and are formatted only when printed by MoneyFormat.
    ''' </summary>
    Dim _DailySubTotal As Long
    Dim _GrandTotal As Long

    ''' <summary>
    ''' Counts page footers formatted so far. PageHeader_Format treats 0 as the first page.
    ''' </summary>
    Dim _iPageNumber As Long

    Dim _sTitle As String
    Dim _sSubTitle As String

    ''' <summary>
    ''' Assigning a new list replaces the enumerator, so the next run reads that list from its
    ''' start.
    ''' </summary>
    Public Property Transactions() As libLockdown.TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As libLockdown.TransactionList)
            _Transactions = value
            ' FetchData reads only from this enumerator. Transactions must be set before the
            ' report runs.
            _TransactionEnumerator = _Transactions.GetLockedEnumerator
        End Set
    End Property

    ''' <summary>
    ''' The setter also copies the value into Document.Name, so the generated document carries the
    ''' same name as the printed title.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            Document.Name = value
        End Set
    End Property

    ''' <summary>
    ''' Only stored here. ReportHeader_Format shows the subtitle label only when this text is
    ''' non-empty.
    ''' </summary>
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' The constructor creates the entity list once for the report's lifetime. It registers the
    ''' unbound "Date" field because gpDate's DataField names it and FetchData writes it for every
    ''' record.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        _Entities = New libLockdown.FinancialEntityList
        _iPageNumber = 0
        _sTitle = ""
        _sSubTitle = ""

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        Me.Fields.Add("Date")
    End Sub
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents gpDate As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents gpDateEnd As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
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
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label48 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label49 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label50 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblgpDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCheckNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVoided As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblIssueDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProcDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCheckPayToInfo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblComment As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label

    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrandTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCheckRegisterPRITANIX))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.gpDate = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.gpDateEnd = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label48 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label49 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label50 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblgpDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVoided = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblIssueDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProcDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckPayToInfo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblComment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrandTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblgpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoided, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIssueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProcDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckPayToInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCheckNo, Me.lblVoided, Me.lblIssueDate, Me.lblProcDate, Me.lblAmount, Me.lblCheckPayToInfo, Me.lblDescription, Me.lblComment})
        Me.Detail.Height = 0.6875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.040972!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label30, Me.lblGrandTotal, Me.Line5})
        Me.ReportFooter.Height = 0.81875!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label19, Me.Line3, Me.Line4, Me.lblTitlePerPage, Me.Label31, Me.Label32, Me.Label33, Me.Label34, Me.Label35, Me.Label37, Me.Label38, Me.Label48, Me.Label49})
        Me.PageHeader.Height = 1.114583!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.3333333!
        Me.PageFooter.Name = "PageFooter"
        '
        'gpDate
        '
        Me.gpDate.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label50, Me.lblgpDate})
        Me.gpDate.DataField = "Date"
        Me.gpDate.Height = 0.2291667!
        Me.gpDate.Name = "gpDate"
        '
        'gpDateEnd
        '
        Me.gpDateEnd.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label29, Me.lblDailyTotal})
        Me.gpDateEnd.Height = 0.5819445!
        Me.gpDateEnd.Name = "gpDateEnd"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.375!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.8125!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.3125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.5625!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
        Me.Shape14.Top = 0.5625!
        Me.Shape14.Width = 8.5625!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0.0625!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: left"
        Me.Label19.Text = "Check #"
        Me.Label19.Top = 0.9375!
        Me.Label19.Width = 0.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.5625!
        Me.Line3.Width = 8.5625!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.625!
        Me.Line3.Y1 = 0.5625!
        Me.Line3.Y2 = 0.5625!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.125!
        Me.Line4.Width = 8.5625!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 8.625!
        Me.Line4.Y1 = 1.125!
        Me.Line4.Y2 = 1.125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.822917!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label31
        '
        Me.Label31.Height = 0.2!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 1.0625!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "text-align: left"
        Me.Label31.Text = "Proc Date/"
        Me.Label31.Top = 0.75!
        Me.Label31.Width = 0.8125!
        '
        'Label32
        '
        Me.Label32.Height = 0.2!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 1.0625!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "text-align: left"
        Me.Label32.Text = "Issue Date"
        Me.Label32.Top = 0.9375!
        Me.Label32.Width = 0.8125!
        '
        'Label33
        '
        Me.Label33.Height = 0.2!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 2.0!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "text-align: left"
        Me.Label33.Text = "Void"
        Me.Label33.Top = 0.9375!
        Me.Label33.Width = 0.5625!
        '
        'Label34
        '
        Me.Label34.Height = 0.2!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 2.6875!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "text-align: right"
        Me.Label34.Text = "Amount"
        Me.Label34.Top = 0.9375!
        Me.Label34.Width = 0.8125!
        '
        'Label35
        '
        Me.Label35.Height = 0.1875!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 3.6875!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "text-align: left"
        Me.Label35.Text = "Issued To/"
        Me.Label35.Top = 0.5625!
        Me.Label35.Width = 1.3125!
        '
        'Label37
        '
        Me.Label37.Height = 0.2!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 6.9375!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "text-align: left"
        Me.Label37.Text = "Comment"
        Me.Label37.Top = 0.9375!
        Me.Label37.Width = 1.6875!
        '
        'Label38
        '
        Me.Label38.Height = 0.2!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 5.6875!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "text-align: left"
        Me.Label38.Text = "Description"
        Me.Label38.Top = 0.9375!
        Me.Label38.Width = 1.0!
        '
        'Label48
        '
        Me.Label48.Height = 0.1875!
        Me.Label48.HyperLink = Nothing
        Me.Label48.Left = 3.6875!
        Me.Label48.Name = "Label48"
        Me.Label48.Style = "text-align: left"
        Me.Label48.Text = "For Inmate/"
        Me.Label48.Top = 0.75!
        Me.Label48.Width = 1.3125!
        '
        'Label49
        '
        Me.Label49.Height = 0.1875!
        Me.Label49.HyperLink = Nothing
        Me.Label49.Left = 3.6875!
        Me.Label49.Name = "Label49"
        Me.Label49.Style = "text-align: left"
        Me.Label49.Text = "InmateID/TransID/BK#"
        Me.Label49.Top = 0.9375!
        Me.Label49.Width = 1.5!
        '
        'Label50
        '
        Me.Label50.Height = 0.2!
        Me.Label50.HyperLink = Nothing
        Me.Label50.Left = 0.0!
        Me.Label50.Name = "Label50"
        Me.Label50.Style = "font-weight: bold; text-align: left"
        Me.Label50.Text = "Checks Processed For:"
        Me.Label50.Top = 0.0!
        Me.Label50.Width = 1.625!
        '
        'lblgpDate
        '
        Me.lblgpDate.Height = 0.2!
        Me.lblgpDate.HyperLink = Nothing
        Me.lblgpDate.Left = 1.625!
        Me.lblgpDate.Name = "lblgpDate"
        Me.lblgpDate.Style = "font-weight: bold; text-align: left"
        Me.lblgpDate.Text = "12/20/08"
        Me.lblgpDate.Top = 0.0!
        Me.lblgpDate.Width = 1.25!
        '
        'lblCheckNo
        '
        Me.lblCheckNo.Height = 0.2!
        Me.lblCheckNo.HyperLink = Nothing
        Me.lblCheckNo.Left = 0.08333334!
        Me.lblCheckNo.Name = "lblCheckNo"
        Me.lblCheckNo.Style = "text-align: left"
        Me.lblCheckNo.Text = "Check #"
        Me.lblCheckNo.Top = 0.0!
        Me.lblCheckNo.Width = 0.8125!
        '
        'lblVoided
        '
        Me.lblVoided.Height = 0.2!
        Me.lblVoided.HyperLink = Nothing
        Me.lblVoided.Left = 2.020833!
        Me.lblVoided.Name = "lblVoided"
        Me.lblVoided.Style = "text-align: left"
        Me.lblVoided.Text = ""
        Me.lblVoided.Top = 0.0!
        Me.lblVoided.Width = 0.5625!
        '
        'lblIssueDate
        '
        Me.lblIssueDate.Height = 0.2!
        Me.lblIssueDate.HyperLink = Nothing
        Me.lblIssueDate.Left = 1.020833!
        Me.lblIssueDate.Name = "lblIssueDate"
        Me.lblIssueDate.Style = "text-align: left"
        Me.lblIssueDate.Text = "12/21/2010"
        Me.lblIssueDate.Top = 0.1875!
        Me.lblIssueDate.Width = 0.8125!
        '
        'lblProcDate
        '
        Me.lblProcDate.Height = 0.2!
        Me.lblProcDate.HyperLink = Nothing
        Me.lblProcDate.Left = 1.020833!
        Me.lblProcDate.Name = "lblProcDate"
        Me.lblProcDate.Style = "text-align: left"
        Me.lblProcDate.Text = "12/21/2010"
        Me.lblProcDate.Top = 0.0!
        Me.lblProcDate.Width = 0.8125!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 2.708333!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "$1323.23"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.8125!
        '
        'lblCheckPayToInfo
        '
        Me.lblCheckPayToInfo.Height = 0.625!
        Me.lblCheckPayToInfo.HyperLink = Nothing
        Me.lblCheckPayToInfo.Left = 3.645833!
        Me.lblCheckPayToInfo.Name = "lblCheckPayToInfo"
        Me.lblCheckPayToInfo.Style = "text-align: left"
        Me.lblCheckPayToInfo.Text = ""
        Me.lblCheckPayToInfo.Top = 0.0!
        Me.lblCheckPayToInfo.Width = 1.979167!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.625!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 5.6875!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "text-align: left"
        Me.lblDescription.Text = ""
        Me.lblDescription.Top = 0.0!
        Me.lblDescription.Width = 1.0!
        '
        'lblComment
        '
        Me.lblComment.Height = 0.625!
        Me.lblComment.HyperLink = Nothing
        Me.lblComment.Left = 6.9375!
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Style = "text-align: left"
        Me.lblComment.Text = ""
        Me.lblComment.Top = 0.0!
        Me.lblComment.Width = 1.708334!
        '
        'Label29
        '
        Me.Label29.Height = 0.2!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 6.885417!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "font-weight: bold; text-align: left"
        Me.Label29.Text = "Total:"
        Me.Label29.Top = 0.0!
        Me.Label29.Width = 0.5!
        '
        'lblDailyTotal
        '
        Me.lblDailyTotal.Height = 0.2!
        Me.lblDailyTotal.HyperLink = Nothing
        Me.lblDailyTotal.Left = 7.375!
        Me.lblDailyTotal.Name = "lblDailyTotal"
        Me.lblDailyTotal.Style = "font-weight: bold; text-align: right"
        Me.lblDailyTotal.Text = ""
        Me.lblDailyTotal.Top = 0.0!
        Me.lblDailyTotal.Width = 1.25!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.5625!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.1875!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.3125!
        Me.Line1.X1 = 0.1875!
        Me.Line1.X2 = 8.5!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.5!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.1875!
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
        Me.lblPrintDate.Left = 0.1875!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.625!
        '
        'Label30
        '
        Me.Label30.Height = 0.2!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 6.4375!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "font-weight: bold; text-align: left"
        Me.Label30.Text = "Grand Total:"
        Me.Label30.Top = 0.0!
        Me.Label30.Width = 0.9479167!
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.Height = 0.2!
        Me.lblGrandTotal.HyperLink = Nothing
        Me.lblGrandTotal.Left = 7.375!
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Style = "font-weight: bold; text-align: right"
        Me.lblGrandTotal.Text = ""
        Me.lblGrandTotal.Top = 0.0!
        Me.lblGrandTotal.Width = 1.25!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.0!
        Me.Line5.Width = 8.5625!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 8.625!
        Me.Line5.Y1 = 0.0!
        Me.Line5.Y2 = 0.0!
        '
        'rptCheckRegisterPRITANIX
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.6875!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.gpDate)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.gpDateEnd)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" &
            " font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" &
            " font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblgpDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoided, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIssueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProcDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckPayToInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' The counter is incremented before it is printed, so the first footer reads "Page 1 of". The
    ''' site name text is filled by ReportFooterSettings. The print time is taken from Date.Now each
    ''' time a footer formats.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The total after "of " comes from txtPageCount, which is a PageCount summary.
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Now
    End Sub

    ''' <summary>
    ''' Runs before any section formats, so both totals are zero before the first Detail row adds to
    ''' them. The per-page title is hidden again so that page one never repeats the report header's
    ''' title.
    ''' </summary>
    Private Sub CheckReg_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Reset here because the page footer counts pages on every run.
        _iPageNumber = 0
        lblTitlePerPage.Visible = False
        _DailySubTotal = 0
        _GrandTotal = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    ''' <summary>
    ''' Page header formatting runs before that page's footer increments _iPageNumber, so the value
    ''' seen here is the number of pages already completed.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' _iPageNumber is incremented in the page footer, so it is still 0 while the first page
        ' header formats. That header always shows, and later ones follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' The per-page title appears only from the second page on, because the report header
        ' already shows the title on page one.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    ''' <summary>
    ''' The report header appears once at the top of page one. It carries the large title and the
    ''' optional subtitle.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The grand total is the net of every Detail row. For example, checks of 5000 and 1500 on one
    ''' day and a void of 2000 on the next print 4500 here.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblGrandTotal.Text = MoneyFormat(_GrandTotal)
    End Sub

    ''' <summary>
    ''' The group header formats after FetchData has loaded the group's first record, so
    ''' _Transaction is that record and its DatePosted matches the group key.
    ''' </summary>
    Private Sub gpDateHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gpDate.Format
        If Not _Transaction Is Nothing Then
            lblgpDate.Text = _Transaction.DatePosted.ToShortDateString
        Else
            ' Hidden when no transaction was fetched, so an empty list prints no date heading.
            gpDate.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The footer formats once per "Date" group, after that group's last Detail row, so the
    ''' subtotal holds exactly that day's net amount.
    ''' </summary>
    Private Sub gpDateFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gpDateEnd.Format
        lblDailyTotal.Text = MoneyFormat(_DailySubTotal)
        ' Cleared after the footer prints, so the next date group starts from zero.
        _DailySubTotal = 0
    End Sub

    ''' <summary>
    ''' Each call supplies at most one record. Every step here must finish before the engine formats
    ''' the group header and Detail for that record.
    ''' </summary>
    Private Sub CheckReg_FetchData(ByVal sender As Object, ByVal e As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' When the enumerator is exhausted, e.EOF is left untouched and the report ends.
        ' _Transaction keeps pointing at the last check.
        If _TransactionEnumerator.MoveNext Then
            _Transaction = _TransactionEnumerator.Current
            ' Consecutive transactions for the same entity reuse the cached entity, so the
            ' database is queried only when PrimaryEntityID changes. _Entities(0) expects DBFind
            ' to return at least one row.
            If _Entity Is Nothing OrElse _Entity.EntityID <> _Transaction.PrimaryEntityID Then
                ' The lookup is keyed by PrimaryEntityID. Afterwards, _Entity reflects the owner
                ' of the current transaction, which Detail uses to build the pay-to block.
                _Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
                _Entity = _Entities(0)
            End If
            ' Setting EOF to False tells the engine a record was supplied and that it should call
            ' FetchData again after formatting it.
            e.EOF = False
            ' gpDate groups on this "Date" field and breaks whenever the short date string
            ' changes. Transactions must therefore arrive ordered by DatePosted, or one day will
            ' print as several groups.
            Me.Fields("Date").Value = _Transaction.DatePosted.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Formats one check row from the state FetchData left behind. Amounts go into the totals here,
    ''' not in FetchData, so every printed row is counted exactly once.
    ''' </summary>
    Private Sub CheckReg_Detail(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim tl As libLockdown.TransactionList

        If Not _Transaction Is Nothing Then

            ' Voids subtract from both totals. For example, a write of 5000 and a void of 2000 on
            ' the same day give a daily subtotal of 3000.
            If _Transaction.Type <> libLockdown.Transaction.TransactionType.CheckVoid Then
                lblAmount.Text = _Transaction.DisplayWriteAmount
                _DailySubTotal += _Transaction.WriteAmount
                _GrandTotal += _Transaction.WriteAmount
            Else
                ' A void's amount is shown negated, so it reads as a reversal in the column.
                lblAmount.Text = MoneyFormat(-1 * _Transaction.WriteAmount)
                _DailySubTotal -= _Transaction.WriteAmount
                _GrandTotal -= _Transaction.WriteAmount
            End If

            ' These columns come straight from the current transaction. For voids, the check
            ' number is overwritten further down with the original check's number.
            lblCheckNo.Text = _Transaction.CheckNumber
            lblComment.Text = _Transaction.CommentOrig
            lblDescription.Text = _Transaction.DisplayType
            lblProcDate.Text = _Transaction.DatePosted.ToShortDateString
            ' The third line matches the "InmateID/TransID/BK#" column header. Residents show
            ' their ID and booking ID. Other entities show "Fund" and an empty booking part.
            If _Entity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Resident Then
                lblCheckPayToInfo.Text = _Transaction.PayableTo & vbCrLf & _Entity.DisplayName & vbCrLf _
                & _Entity.ResidentIDString & "/" & _Transaction.TransactionID & "/" & _Entity.BookingID
            Else
                lblCheckPayToInfo.Text = _Transaction.PayableTo & vbCrLf & _Entity.DisplayName & vbCrLf _
                & "Fund/" & _Transaction.TransactionID & "/" & ""

            End If
            ' A plain check prints its own posted date as the issue date. The void column shows
            ' "Y" only when IsVoided is True.
            If _Transaction.Type = libLockdown.Transaction.TransactionType.Check Then
                If _Transaction.IsVoided = True Then
                    lblVoided.Text = "Y"
                Else
                    lblVoided.Text = ""
                End If
                lblIssueDate.Text = _Transaction.DatePosted.ToShortDateString
            Else
                ' Any transaction but a check is printed as a void. Its check number and issue date
                ' come from the original write found through OrigTransactionID, and tl.Item(0)
                ' expects that lookup to return a row.
                lblVoided.Text = "Y"
                ' A fresh list and a database query are made for every non-check row, since the
                ' original write is not cached the way entities are.
                tl = New libLockdown.TransactionList
                tl.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransactionByID, _Transaction.OrigTransactionID)
                lblCheckNo.Text = tl.Item(0).CheckNumber
                lblIssueDate.Text = tl.Item(0).DatePosted.ToShortDateString

            End If
        Else
            ' Hidden when no transaction was fetched, so an empty list prints no blank check line.
            Detail.Visible = False
        End If

    End Sub

End Class
