' Builds a printable list of orders, one detail row per CustomerEntity, showing the user recorded
' for each start-over, the verification status and the box, followed by verified and not-verified
' totals. The caller assigns CustomerEntities, which sorts the list, takes its enumerator and
' loads all users. The report then pulls its rows through FetchData instead of binding to a data
' source. Detail_Format fills each row from the current order and a user lookup and adds to the
' order and verified counters, which ReportFooter_Format prints at the end. ReportStart resets
' those counters and the page counter that PageFooter_Format raises and PageHeader_Format reads.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports DDCssLib
Imports libLockdown

Public Class rptAuthorizedStartOvers
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Current order, set by FetchData and read by Detail_Format; it is Nothing before the first
    ''' fetch and after the list runs out.
    ''' </summary>
    Private _Order As CustomerEntity
    Private _OrderEnumerator As CustomerEntityList.CustomerEntitiesEnumerator
    ''' <summary>
    ''' Counts rows whose order IsVerified. It is reset in ReportStart, raised in Detail_Format and
    ''' printed in ReportFooter_Format.
    ''' </summary>
    Private _TotalVerified As Long
    ''' <summary>
    ''' Counts every detail row that had an order, so by the time the report footer formats it
    ''' equals the number of orders fetched.
    ''' </summary>
    Private _NumOrders As Long
    ''' <summary>
    ''' Assigning this field directly skips the sort, the enumerator and the user load done by the
    ''' CustomerEntities setter, so callers should go through the property.
    ''' </summary>
    Public _CustomerEntities As CustomerEntityList = New CustomerEntityList()
    ''' <summary>
    ''' Printed centred under the title by ReportHeader_Format.
    ''' </summary>
    Public Property InvoiceReference As String
    ''' <summary>
    ''' Filled once by the CustomerEntities setter; Detail_Format searches it by UserID for each
    ''' row.
    ''' </summary>
    Private _Users As UserList = New UserList
    Private _User As User
    ''' <summary>
    ''' Pages finished so far. It is 0 while the first page's header formats, which is how
    ''' PageHeader_Format tells page one apart.
    ''' </summary>
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' Each assignment replaces the enumerator, so a newly set list is read from its first order.
    ''' </summary>
    Public Property CustomerEntities As CustomerEntityList
        Get
            Return _CustomerEntities
        End Get
        Set(value As CustomerEntityList)
            _CustomerEntities = value

            ' Orders are sorted by CustomerEntityID before the enumerator is taken, so rows print
            ' in receipt number order.
            _CustomerEntities.ActivateFilter("", "CustomerEntityID ASC", System.Data.DataViewRowState.CurrentRows)


            _OrderEnumerator = _CustomerEntities.GetEnumerator()

            ' All users are loaded once here, so each detail row can look up its authorizing user
            ' in memory.
            _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The document name follows the title, so the printed or exported document carries the
            ' same title.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            ' A subtitle of zero length hides lblSubTitle in ReportHeader_Format; any other text
            ' shows it.
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent builds every section and control; the event handlers below only change
    ''' text and visibility on them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#Region "ActiveReports Designer generated code"

    ''' <summary>
    ''' The five sections are declared WithEvents so that the Handles clauses further down can
    ''' receive their Format events.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape16 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape17 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape18 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape19 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape20 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape21 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblResidentIDHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentNameHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStatusHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVerifiedByHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReceiptNumberHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVerifiedBy As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStatus As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReceiptNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBox As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' With SummaryType PageCount this box shows the total number of pages, which completes the
    ''' "Page n of " text set on lblPage.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVerified As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnverified As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAuthorizedStartOvers))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape16 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape17 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape18 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape19 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape20 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape21 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblResidentIDHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentNameHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStatusHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVerifiedByHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceiptNumberHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVerifiedBy = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStatus = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceiptNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBox = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVerified = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnverified = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentIDHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentNameHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatusHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVerifiedByHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiptNumberHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVerifiedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiptNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVerified, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnverified, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblVerifiedBy, Me.lblStatus, Me.lblReceiptNumber, Me.lblBox, Me.lblResidentName, Me.lblResidentID})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape13, Me.lblSubTitle, Me.lblTitle, Me.Shape14, Me.Shape15, Me.Shape16, Me.Shape17, Me.Shape18, Me.Shape19, Me.Shape12, Me.Shape20, Me.Shape1, Me.lblCustomerName})
        Me.ReportHeader.Height = 1.103472!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblVerified, Me.lblNumResidents, Me.lblUnverified})
        Me.ReportFooter.Height = 0.5118055!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape21, Me.lblResidentIDHDR, Me.lblResidentNameHDR, Me.lblStatusHDR, Me.lblVerifiedByHDR, Me.lblReceiptNumberHDR, Me.Line3, Me.Line2, Me.Label1, Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.5826389!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2597222!
        Me.PageFooter.Name = "PageFooter"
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
        Me.Shape2.Top = 0.0625!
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
        Me.Shape3.Top = 0.1875!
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
        Me.Shape4.Top = 0.1875!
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
        Me.Shape5.Top = 0.3125!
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
        Me.Shape8.Top = 0.3125!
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
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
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
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.4375!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.875!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.4375!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape14.Height = 0.075!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape14.Top = 0.125!
        Me.Shape14.Width = 0.0625!
        '
        'Shape15
        '
        Me.Shape15.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape15.Height = 0.075!
        Me.Shape15.Left = 0.0625!
        Me.Shape15.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape15.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape15.Top = 0.25!
        Me.Shape15.Width = 0.0625!
        '
        'Shape16
        '
        Me.Shape16.Height = 0.075!
        Me.Shape16.Left = 0.1875!
        Me.Shape16.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape16.Name = "Shape16"
        Me.Shape16.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape16.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape16.Top = 0.25!
        Me.Shape16.Width = 0.0625!
        '
        'Shape17
        '
        Me.Shape17.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape17.Height = 0.075!
        Me.Shape17.Left = 0.0625!
        Me.Shape17.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape17.Name = "Shape17"
        Me.Shape17.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape17.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape17.Top = 0.375!
        Me.Shape17.Width = 0.0625!
        '
        'Shape18
        '
        Me.Shape18.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape18.Height = 0.075!
        Me.Shape18.Left = 6.1875!
        Me.Shape18.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape18.Name = "Shape18"
        Me.Shape18.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape18.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape18.Top = 0.375!
        Me.Shape18.Width = 0.075!
        '
        'Shape19
        '
        Me.Shape19.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape19.Height = 0.075!
        Me.Shape19.Left = 6.1875!
        Me.Shape19.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape19.Name = "Shape19"
        Me.Shape19.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape19.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape19.Top = 0.25!
        Me.Shape19.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.0625!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape20
        '
        Me.Shape20.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape20.Height = 0.075!
        Me.Shape20.Left = 6.1875!
        Me.Shape20.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape20.Name = "Shape20"
        Me.Shape20.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape20.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape20.Top = 0.125!
        Me.Shape20.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.25!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.4375!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-size: 14.25pt; text-align: center"
        Me.lblCustomerName.Text = "Invoice Reference"
        Me.lblCustomerName.Top = 0.625!
        Me.lblCustomerName.Width = 5.5!
        '
        'Shape21
        '
        Me.Shape21.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape21.Height = 0.1875!
        Me.Shape21.Left = 0.0625!
        Me.Shape21.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape21.Name = "Shape21"
        Me.Shape21.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape21.Top = 0.375!
        Me.Shape21.Width = 6.3125!
        '
        'lblResidentIDHDR
        '
        Me.lblResidentIDHDR.Height = 0.1875!
        Me.lblResidentIDHDR.HyperLink = Nothing
        Me.lblResidentIDHDR.Left = 0.9375!
        Me.lblResidentIDHDR.Name = "lblResidentIDHDR"
        Me.lblResidentIDHDR.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblResidentIDHDR.Text = "Resident ID"
        Me.lblResidentIDHDR.Top = 0.375!
        Me.lblResidentIDHDR.Width = 0.875!
        '
        'lblResidentNameHDR
        '
        Me.lblResidentNameHDR.Height = 0.1875!
        Me.lblResidentNameHDR.HyperLink = Nothing
        Me.lblResidentNameHDR.Left = 1.875!
        Me.lblResidentNameHDR.Name = "lblResidentNameHDR"
        Me.lblResidentNameHDR.Style = ""
        Me.lblResidentNameHDR.Text = "Resident Name"
        Me.lblResidentNameHDR.Top = 0.375!
        Me.lblResidentNameHDR.Width = 1.1875!
        '
        'lblStatusHDR
        '
        Me.lblStatusHDR.Height = 0.2!
        Me.lblStatusHDR.HyperLink = Nothing
        Me.lblStatusHDR.Left = 5.5625!
        Me.lblStatusHDR.Name = "lblStatusHDR"
        Me.lblStatusHDR.Style = "text-align: right"
        Me.lblStatusHDR.Text = "Status"
        Me.lblStatusHDR.Top = 0.375!
        Me.lblStatusHDR.Width = 0.8125!
        '
        'lblVerifiedByHDR
        '
        Me.lblVerifiedByHDR.Height = 0.2!
        Me.lblVerifiedByHDR.HyperLink = Nothing
        Me.lblVerifiedByHDR.Left = 3.125!
        Me.lblVerifiedByHDR.Name = "lblVerifiedByHDR"
        Me.lblVerifiedByHDR.Style = ""
        Me.lblVerifiedByHDR.Text = "Authorized Start Over"
        Me.lblVerifiedByHDR.Top = 0.375!
        Me.lblVerifiedByHDR.Width = 1.5!
        '
        'lblReceiptNumberHDR
        '
        Me.lblReceiptNumberHDR.Height = 0.2!
        Me.lblReceiptNumberHDR.HyperLink = Nothing
        Me.lblReceiptNumberHDR.Left = 0.125!
        Me.lblReceiptNumberHDR.Name = "lblReceiptNumberHDR"
        Me.lblReceiptNumberHDR.Style = "text-align: left"
        Me.lblReceiptNumberHDR.Text = "Receipt #"
        Me.lblReceiptNumberHDR.Top = 0.375!
        Me.lblReceiptNumberHDR.Width = 0.75!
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
        'Line2
        '
        Me.Line2.Height = 0!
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
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 4.6875!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = "Box"
        Me.Label1.Top = 0.375!
        Me.Label1.Width = 0.8125!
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
        'lblVerifiedBy
        '
        Me.lblVerifiedBy.Height = 0.2!
        Me.lblVerifiedBy.HyperLink = Nothing
        Me.lblVerifiedBy.Left = 3.125!
        Me.lblVerifiedBy.Name = "lblVerifiedBy"
        Me.lblVerifiedBy.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblVerifiedBy.Text = "Name"
        Me.lblVerifiedBy.Top = 0.0!
        Me.lblVerifiedBy.Width = 1.5!
        '
        'lblStatus
        '
        Me.lblStatus.Height = 0.2!
        Me.lblStatus.HyperLink = Nothing
        Me.lblStatus.Left = 5.5625!
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblStatus.Text = "ID"
        Me.lblStatus.Top = 0.0!
        Me.lblStatus.Width = 0.8125!
        '
        'lblReceiptNumber
        '
        Me.lblReceiptNumber.Height = 0.2!
        Me.lblReceiptNumber.HyperLink = Nothing
        Me.lblReceiptNumber.Left = 0.125!
        Me.lblReceiptNumber.Name = "lblReceiptNumber"
        Me.lblReceiptNumber.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblReceiptNumber.Text = "Location"
        Me.lblReceiptNumber.Top = 0.0!
        Me.lblReceiptNumber.Width = 0.75!
        '
        'lblBox
        '
        Me.lblBox.Height = 0.2!
        Me.lblBox.HyperLink = Nothing
        Me.lblBox.Left = 4.6875!
        Me.lblBox.Name = "lblBox"
        Me.lblBox.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblBox.Text = "Box"
        Me.lblBox.Top = 0.0!
        Me.lblBox.Width = 0.8125!
        '
        'lblResidentName
        '
        Me.lblResidentName.Height = 0.2!
        Me.lblResidentName.HyperLink = Nothing
        Me.lblResidentName.Left = 1.875!
        Me.lblResidentName.Name = "lblResidentName"
        Me.lblResidentName.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblResidentName.Text = "Name"
        Me.lblResidentName.Top = 0.0!
        Me.lblResidentName.Width = 1.1875!
        '
        'lblResidentID
        '
        Me.lblResidentID.Height = 0.2!
        Me.lblResidentID.HyperLink = Nothing
        Me.lblResidentID.Left = 0.9375!
        Me.lblResidentID.Name = "lblResidentID"
        Me.lblResidentID.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblResidentID.Text = "Resident ID"
        Me.lblResidentID.Top = 0.0!
        Me.lblResidentID.Width = 0.875!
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
        'lblVerified
        '
        Me.lblVerified.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblVerified.Height = 0.2!
        Me.lblVerified.HyperLink = Nothing
        Me.lblVerified.Left = 4.8125!
        Me.lblVerified.Name = "lblVerified"
        Me.lblVerified.Style = "text-align: right"
        Me.lblVerified.Text = "Total"
        Me.lblVerified.Top = 0.0625!
        Me.lblVerified.Width = 1.5625!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 0.125!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: left"
        Me.lblNumResidents.Text = "200 Resident Orders"
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 4.6875!
        '
        'lblUnverified
        '
        Me.lblUnverified.Height = 0.2!
        Me.lblUnverified.HyperLink = Nothing
        Me.lblUnverified.Left = 4.8125!
        Me.lblUnverified.Name = "lblUnverified"
        Me.lblUnverified.Style = "text-align: right"
        Me.lblUnverified.Text = "Name"
        Me.lblUnverified.Top = 0.3125!
        Me.lblUnverified.Width = 1.5625!
        '
        'rptAuthorizedStartOvers
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.385417!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
                    "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentIDHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentNameHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatusHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVerifiedByHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiptNumberHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVerifiedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiptNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVerified, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnverified, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    Private Sub PageFooter_Format(sender As Object, e As System.EventArgs) Handles PageFooter.Format
        ' The counter rises when the footer formats, after the header of the same page has
        ' formatted. PageHeader_Format therefore sees 0 on the first page and 1 on the second.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        ' The total after "of " comes from txtPageCount, which sums the page count, for example
        ' "Page 2 of 5".
        lblPage.Text = "Page " & _iPageNumber & " of "

        ' Today's date in the machine's short date format, set again on every page.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub


    ''' <summary>
    ''' Runs once before any data is fetched, so each run starts its counters at zero, and the three
    ''' Format helpers receive the sections before any of them formats.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart

        ' The order and page counters restart here so that running the report again does not carry
        ' over old numbers.
        _NumOrders = 0
        _TotalVerified = 0
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As System.EventArgs) Handles PageHeader.Format
        ' The per-page title always receives the current title, but on page one it stays hidden
        ' because its designer setting is Visible = False and the check below does not change it
        ' there.
        Me.lblTitlePerPage.Text = _sTitle

        ' The first page always shows the column headings. Later pages show them only when the
        ' user option allows.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            ' From page two on, the whole heading band follows the user option; when the option
            ' returns False, the column headings and the per-page title are hidden together.
            Me.PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If


        ' The per-page title appears from page two on, where the report header no longer shows the
        ' title.
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The report header formats once, at the start, so Title, SubTitle and InvoiceReference must
    ''' be set before the report runs.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        Me.lblCustomerName.Text = InvoiceReference
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
        Me.Detail.Visible = True

        If _Order IsNot Nothing AndAlso Me.Detail.Visible Then
            ' A start-over user ID that matches no loaded user leaves the authorizer column blank.
            _User = _Users.Find(UserList.FindEnum.UserID, _Order.StartOverUserID)

            ' The receipt number printed is the CustomerEntityID.
            lblReceiptNumber.Text = CStr(_Order.CustomerEntityID)
            lblResidentID.Text = _Order.SSNString
            lblResidentName.Text = _Order.Name

            If _User IsNot Nothing Then
                lblVerifiedBy.Text = _User.FirstName & " " & _User.LastName
            Else
                lblVerifiedBy.Text = ""
            End If

            ' Each verified row adds one to _TotalVerified and unverified rows add nothing;
            ' ReportFooter_Format relies on this when it subtracts.
            If _Order.IsVerified Then
                lblStatus.Text = "Verified"
                _TotalVerified += 1
            Else
                lblStatus.Text = "Not Verified"
            End If

            lblBox.Text = _Order.BoxCode

            ' Rises for every row, verified or not, so it is never less than _TotalVerified.
            _NumOrders += 1
        End If

    End Sub

    ''' <summary>
    ''' The report is unbound, so each FetchData call moves the enumerator one order forward and
    ''' reports EOF only once the list runs out. The enumerator is only created by the
    ''' CustomerEntities setter, so that setter must run before the report starts.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' MoveNext walks the view sorted by the setter. For an empty list the first call returns
        ' False, EOF is set at once, and the footer prints 0 Order(s).
        If _OrderEnumerator.MoveNext Then
            eArgs.EOF = False
            _Order = _OrderEnumerator.Current
        Else
            eArgs.EOF = True
            ' Clearing the current order lets Detail_Format skip the extra pass after the last
            ' row, so no order is counted twice.
            _Order = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Formats after the last detail row, so both counters hold the final totals for the run.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblVerified.Text = "Verified:  " & _TotalVerified
        ' The unverified count is derived, not counted. For example, 12 orders with 9 verified
        ' gives "Not Verified:  3".
        lblUnverified.Text = "Not Verified:  " & _NumOrders - _TotalVerified
        ' The count is not pluralised by number, so one order prints "1 Order(s)".
        lblNumResidents.Text = _NumOrders.ToString & " Order(s)"
    End Sub

End Class
