' Builds a printable report that lists, for each resident, the amount still due, the line messages
' and every invoice line, then grand totals at the end. The caller assigns Residents,
' InvoiceDetails, Products and Title before running. ReportStart resets the counters and loads the
' full invoice list. The engine then alternates FetchData, which advances a shared resident
' enumerator, with Detail_Format, which filters InvoiceDetails to that resident and fills the
' section. Detail_Format adds into _TotalAmount and _NumOrders, which ReportFooter_Format prints,
' while _iPageNumber, counted in the page footer, lets the page header tell page 1 from later
' pages.
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' One Detail section per resident in Residents, driven by FetchData. Each section lists that
''' resident's invoice lines from InvoiceDetails. The report footer shows the sum of amounts due and
''' the count of distinct invoices.
''' </summary>
Public Class rptINVResidentDetails
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Assigning this field directly skips the Residents setter, so no enumerator is created for
    ''' FetchData to advance.
    ''' </summary>
    Public _Residents As New FinancialEntityList

    ''' <summary>
    ''' The resident being formatted: set by FetchData, read by Detail_Format, and Nothing once the
    ''' enumerator is exhausted.
    ''' </summary>
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Created by the Residents setter and advanced exactly once per FetchData call; this cursor
    ''' alone decides how many Detail sections are produced.
    ''' </summary>
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' Lines for all residents together; Detail_Format narrows it with a per-resident filter twice
    ''' and calls DeactivateFilter after each pass.
    ''' </summary>
    Private _InvoiceDetails As New InvoiceDetailList


    ''' <summary>
    ''' Filled with every invoice in ReportStart so that a credit line's CreditInvoiceID can be
    ''' resolved to its reference and finalized date.
    ''' </summary>
    Private _AllInvoices As New InvoiceList

    ''' <summary>
    ''' Has no default value, so Products must be assigned before the first Detail formats, because
    ''' Detail_Format calls Find on it for every line.
    ''' </summary>
    Private _Products As ProductList
    Public _InvoiceID As Long

    ''' <summary>
    ''' Running sum of each resident's amount due, added at the end of Detail_Format and printed by
    ''' the report footer.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Sum of per-resident distinct invoice counts; the set of seen invoices is rebuilt for each
    ''' resident, so an invoice that appears under two residents counts once for each.
    ''' </summary>
    Private _NumOrders As Long

    ''' <summary>
    ''' Pages whose footer has formatted so far, so it is 0 while the first page header formats.
    ''' </summary>
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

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
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtItemCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCredit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label

    Public Property InvoiceDetails() As InvoiceDetailList
        Get
            Return _InvoiceDetails
        End Get
        Set(ByVal value As InvoiceDetailList)
            _InvoiceDetails = value
        End Set
    End Property

    Public Property InvoiceID() As Long
        Get
            Return _InvoiceID
        End Get
        Set(ByVal value As Long)
            _InvoiceID = value
        End Set
    End Property

    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal value As FinancialEntityList)
            _Residents = value
            ' The enumerator is created only here, so Residents must be assigned before the report
            ' runs; FetchData reads it.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    Public Property Products() As ProductList
        Get
            Return _Products
        End Get
        Set(ByVal value As ProductList)
            _Products = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The title also names the generated document.
            Me.Document.Name = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        Me.ReportHeader = Nothing
        Me.PageHeader = Nothing
        Me.Detail = Nothing
        Me.PageFooter = Nothing
        Me.ReportFooter = Nothing
        Me.lblSubTitle = Nothing
        Me.lblTitle = Nothing
        Me.Shape2 = Nothing
        Me.Shape3 = Nothing
        Me.Shape4 = Nothing
        Me.Shape5 = Nothing
        Me.Shape8 = Nothing
        Me.Shape11 = Nothing
        Me.Shape12 = Nothing
        Me.Shape13 = Nothing
        Me.Shape1 = Nothing
        Me.lblTitlePerPage = Nothing
        Me.Shape14 = Nothing
        Me.Label6 = Nothing
        Me.Label8 = Nothing
        Me.Label9 = Nothing
        Me.Line2 = Nothing
        Me.Line3 = Nothing
        Me.lblName = Nothing
        Me.lblID = Nothing
        Me.lblAmount = Nothing
        Me.txtComment = Nothing
        Me.txtItemCode = Nothing
        Me.Line4 = Nothing
        Me.txtDescription = Nothing
        Me.txtQty = Nothing
        Me.txtAmount = Nothing
        Me.txtCredit = Nothing
        Me.lblSiteName = Nothing
        Me.Line1 = Nothing
        Me.lblPage = Nothing
        Me.txtPageCount = Nothing
        Me.lblPrintDate = Nothing
        Me.lblTotalAmount = Nothing
        Me.lblNumResidents = Nothing
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVResidentDetails))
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
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtItemCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCredit = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblAmount, Me.txtComment, Me.txtItemCode, Me.Line4, Me.txtDescription, Me.txtQty, Me.txtAmount, Me.txtCredit})
        Me.Detail.Height = 0.5729167!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8631945!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblNumResidents})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Label6, Me.Label8, Me.Label9, Me.Line2, Me.Line3})
        Me.PageHeader.Height = 0.6041667!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center"
        Me.Label6.Text = "ID"
        Me.Label6.Top = 0.375!
        Me.Label6.Width = 0.75!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.75!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 4.1875!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.875!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Amount"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.75!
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
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 1.75!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "vertical-align: top; white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0!
        Me.lblName.Width = 2.625!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.0625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0!
        Me.lblID.Width = 0.8125!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 0.875!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.75!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 4.4375!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 8.25pt; vertical-align: top"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0!
        Me.txtComment.Width = 1.9375!
        '
        'txtItemCode
        '
        Me.txtItemCode.Height = 0.15!
        Me.txtItemCode.Left = 1.6875!
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Style = "font-size: 8.5pt; ddo-char-set: 1"
        Me.txtItemCode.Text = "Code"
        Me.txtItemCode.Top = 0.3125!
        Me.txtItemCode.Width = 0.375!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 1.3125!
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.25!
        Me.Line4.Width = 5.0625!
        Me.Line4.X1 = 1.3125!
        Me.Line4.X2 = 6.375!
        Me.Line4.Y1 = 0.25!
        Me.Line4.Y2 = 0.25!
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.15!
        Me.txtDescription.Left = 2.625!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-size: 8.5pt; ddo-char-set: 1"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0.3125!
        Me.txtDescription.Width = 3.75!
        '
        'txtQty
        '
        Me.txtQty.Height = 0.15!
        Me.txtQty.Left = 1.3125!
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Style = "font-size: 8.5pt; text-align: left; ddo-char-set: 1"
        Me.txtQty.Text = "Qty"
        Me.txtQty.Top = 0.3125!
        Me.txtQty.Width = 0.3125!
        '
        'txtAmount
        '
        Me.txtAmount.Height = 0.15!
        Me.txtAmount.Left = 2.0625!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 1"
        Me.txtAmount.Text = "Amount"
        Me.txtAmount.Top = 0.3125!
        Me.txtAmount.Width = 0.5!
        '
        'txtCredit
        '
        Me.txtCredit.Height = 0.15!
        Me.txtCredit.Left = 0.125!
        Me.txtCredit.Name = "txtCredit"
        Me.txtCredit.Style = "font-size: 8.5pt; text-align: left; ddo-char-set: 1"
        Me.txtCredit.Text = "Credit"
        Me.txtCredit.Top = 0.3125!
        Me.txtCredit.Width = 1.125!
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
        Me.lblSiteName.Width = 4!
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
        Me.lblTotalAmount.Left = 0.0625!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.5625!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 1.625!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: center"
        Me.lblNumResidents.Text = "200 Resident Orders"
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 4.75!
        '
        'rptINVResidentDetails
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" &
                "; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
                        "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
                        "ze: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As System.EventArgs) Handles PageFooter.Format
        ' Page 1's header formats before its footer, so the header still sees 0 here on the first
        ' page.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        ' The total page count comes from txtPageCount, a PageCount summary placed right after
        ' this label.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Taken when each footer formats, so every page shows the day that page was rendered.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
        ' Counters are reset so a rerun does not continue the previous run's page and order
        ' numbers.
        _NumOrders = 0
        _iPageNumber = 0
        _TotalAmount = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)


        ' Default view of the lines before any resident filter: all current rows, ordered by
        ' OrderEntityID.
        _InvoiceDetails.ActivateFilter("", "OrderEntityID ASC", DataViewRowState.CurrentRows)

        ' Credit lines are looked up in this list in Detail_Format, so it must be loaded before
        ' the first Detail.
        _AllInvoices.DBFind(InvoiceList.DBFindEnum.All, 0)
    End Sub


    ''' <summary>
    ''' Runs before the same page's footer, so _iPageNumber is the count of finished pages: 0 on
    ''' page 1, 1 on page 2.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always gets its header; later pages follow the user's header/footer
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' The small per-page title appears only from page 2 on, since page 1 carries the large
        ' report header title.
        If _iPageNumber > 0 Then
            ' Never set back to hidden, since every page after the first keeps _iPageNumber above
            ' 0.
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As System.EventArgs) Handles ReportHeader.Format
        ' Title is read here at format time, so setting it any time before the report runs is
        ' enough.
        lblTitle.Text = _sTitle
        ' An empty subtitle stays hidden rather than showing the designer placeholder.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Makes two passes over this resident's lines: the first, sorted by message, builds the
    ''' comment text and counts distinct invoices; the second, sorted by product code, builds the
    ''' line columns. The running totals are updated only after both passes.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
        Dim lngTotalAmount As Long, lngTotalPaid As Long, lngDue As Long, lngTotalInsurance As Long
        Dim oProduct As Product
        Dim oOrder As Invoice
        Dim oDetail As InvoiceDetail
        Dim sMessage As String
        Dim sPreviousMessage As String
        Dim loc As Integer
        ' Keys are the invoice IDs already counted for the current resident; a new table is made
        ' for each resident.
        Dim checked As Hashtable
        ' Nothing once FetchData has run past the last resident.
        If _Resident IsNot Nothing Then
            lblID.Text = _Resident.ResidentIDString
            lblName.Text = _Resident.Name

            ' Totals are taken over the resident's lines; only the amount due is shown and added
            ' to the grand total.
            _InvoiceDetails.GetTotals("OrderEntityID = " & _Resident.EntityID, 0, lngTotalAmount, lngTotalPaid, lngDue, lngTotalInsurance, True, False)

            ' Sorting by message puts equal messages next to each other, so the check below only
            ' has to compare with the previous one.
            _InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID, "LineMessage ASC", DataViewRowState.CurrentRows)

            ' For sorted messages Late, Late, Paid the comment box gets two lines, Late and Paid.
            sMessage = ""
            sPreviousMessage = ""
            loc = 0
            checked = New Hashtable

            ' Counts distinct invoices rather than lines. For example, lines on invoices 10, 10
            ' and 11 give 2.
            For Each oDetail In _InvoiceDetails
                If Not checked.ContainsKey(oDetail.InvoiceID) Then
                    checked.Add(oDetail.InvoiceID, oDetail)
                    loc = loc + 1
                End If

                ' Blank or space-only messages add nothing and leave sPreviousMessage unchanged.
                If oDetail.LineMessage.Trim.Length > 0 Then
                    ' Repeats are compared after trimming, so messages differing only in outer
                    ' spaces print once.
                    If oDetail.LineMessage.Trim <> sPreviousMessage Then
                        If sMessage.Length > 0 Then
                            sMessage = sMessage & vbNewLine
                        End If
                        sMessage = sMessage & oDetail.LineMessage.Trim()
                    End If
                    sPreviousMessage = oDetail.LineMessage.Trim
                End If
            Next
            ' With no non-blank messages this is empty, so the designer placeholder text never
            ' shows.
            txtComment.Text = sMessage

            ' The filter is cleared before it is reapplied with a different sort order.
            _InvoiceDetails.DeactivateFilter()

            ' The columns below are built by appending, so they must start empty for each
            ' resident.
            txtItemCode.Text = ""
            txtQty.Text = ""
            txtDescription.Text = ""
            txtAmount.Text = ""
            txtCredit.Text = ""

            ' Second pass over the same resident's lines, now ordered by product code for the
            ' printed columns.
            _InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID, "ProductOrderCode ASC", DataViewRowState.CurrentRows)

            ' Every line appends exactly one line break to each column, so row n lines up across
            ' all five columns.
            For Each oDetail In _InvoiceDetails
                ' A ProductID that is not in Products prints UNKNOWN instead of stopping the
                ' report.
                oProduct = _Products.Find(ProductList.FindEnum.ByProductID, oDetail.ProductID)
                If oProduct Is Nothing Then
                    txtDescription.Text = txtDescription.Text & "UNKNOWN" & vbCrLf
                Else
                    txtDescription.Text = txtDescription.Text & oProduct.ShortDescription & vbCrLf
                End If

                txtItemCode.Text = txtItemCode.Text & oDetail.ProductOrderCode & vbCrLf
                txtQty.Text = txtQty.Text & oDetail.QtyShipped & vbCrLf
                ' Per-line prices are shown as they are; the section's amount label comes from
                ' GetTotals, not from adding these.
                txtAmount.Text = txtAmount.Text & MoneyFormat(oDetail.ResidentPrice) & vbCrLf

                ' Only a positive CreditInvoiceID marks a credit line; zero or a negative value
                ' gets a blank credit row.
                If oDetail.CreditInvoiceID > 0 Then
                    ' Resolved against the invoice list loaded in ReportStart.
                    oOrder = _AllInvoices.Find(oDetail.CreditInvoiceID)
                    If oOrder Is Nothing Then
                        ' A missing credit invoice still appends a blank line to keep the columns
                        ' aligned.
                        MsgBox("Missing original invoice.", MsgBoxStyle.Critical)
                        txtCredit.Text = txtCredit.Text & vbCrLf
                    Else
                        txtCredit.Text = txtCredit.Text & "Ref: " & oOrder.Reference & "  " & oOrder.DateFinalized.ToShortDateString() & vbCrLf
                    End If

                Else
                    ' Blank line for a non-credit item, again to keep row alignment.
                    txtCredit.Text = txtCredit.Text & vbCrLf
                End If
            Next

            ' Cleared so that the next resident's filter starts from the full list rather than
            ' this resident's subset.
            _InvoiceDetails.DeactivateFilter()

            ' The shown amount and the grand total both use lngDue from GetTotals, so the footer
            ' equals the sum of the printed amounts.
            lblAmount.Text = MoneyFormat(lngDue)
            _TotalAmount += lngDue
            _NumOrders += loc


        End If
    End Sub

    ''' <summary>
    ''' The engine calls this before each Detail section. When MoveNext fails, _Resident is cleared
    ''' so that Detail_Format's guard fills nothing, and with an empty Residents list the first call
    ''' already reports EOF.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Setting EOF to False makes the engine format one more Detail for the current resident.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If

    End Sub


    ''' <summary>
    ''' Formats after every resident has been fetched, so both counters hold their final values. For
    ''' example, residents with 2 and 1 distinct invoices and dues of 50 and 25 give 3 Resident
    ''' Order(s) and MoneyFormat(75).
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As System.EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        lblNumResidents.Text = _NumOrders.ToString + " Resident Order(s)"
    End Sub
End Class
