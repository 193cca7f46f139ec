' Builds a paged report of resident sale rows from a list of invoices, with the amount and tax for
' each row, and grand totals at the end. ReportStart decides once whether tax is shown and resets
' page numbering. FetchData then walks two nested enumerators, invoices on the outside and the
' current invoice's residents inside, and reloads that invoice's detail lines on each call.
' Detail_Format totals those lines for the current resident and adds them to running sums, which
' ReportFooter_Format prints. The page header and page footer share a page counter, and the
' header, detail rows and footer share the tax flag.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' Lists one row per resident per invoice with that resident's total and tax, then grand totals and
''' an order count. Invoices must be set before the report runs, because ReportStart and FetchData
''' both use it.
''' </summary>
Public Class rptResidentInvoiceTaxTotal
    Inherits SectionReport
    ''' <summary>
    ''' The invoice FetchData is currently on. Detail_Format reads its date and TransactionID for
    ''' every resident row of that invoice.
    ''' </summary>
    Private _Invoice As Transaction
    Private _Invoices As TransactionList
    ''' <summary>
    ''' Created by the Invoices setter. FetchData advances it only after the current invoice's
    ''' residents are used up.
    ''' </summary>
    Private _InvoiceEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Holds the current invoice's detail lines, loaded by FetchData. Every resident row of the
    ''' same invoice reads this same list, and Detail_Format narrows it to one resident with a
    ''' filter string.
    ''' </summary>
    Private _Details As New InventoryDetailList
    ''' <summary>
    ''' Reused for every invoice. FetchData loads it with the residents linked to the current
    ''' TransactionID.
    ''' </summary>
    Private _CustomerResidents As New CustomerEntityList
    ''' <summary>
    ''' Nothing marks an invoice that has no residents, and Detail_Format then hides the row.
    ''' </summary>
    Private _CustomerResident As CustomerEntity
    Private _CustomerResidentEnumerator As CustomerEntityList.CustomerEntitiesEnumerator
    ''' <summary>
    ''' Running sums that only Detail_Format adds to and only ReportFooter_Format reads. They start
    ''' at zero when the instance is created, and ReportStart does not reset them.
    ''' </summary>
    Private _OrderCount As Integer
    Private _TotalAmount As Long
    Private _TotalTaxAmount As Long
    ''' <summary>
    ''' Set in ReportStart by OR-ing the price lists' IsTaxable flags. It then controls the tax
    ''' header, each row's tax cell and the tax total.
    ''' </summary>
    Private _ShowTax As Boolean = False
    ''' <summary>
    ''' Counts page footers formatted so far. PageHeader_Format reads it to tell the first page from
    ''' later ones, and PageFooter_Format prints it.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sSubTitle As String = ""
    Public Property Invoices As TransactionList
        Get
            Return _Invoices
        End Get
        Set(ByVal value As TransactionList)
            ' Setting this also creates a new enumerator, so assigning a list again restarts the
            ' walk from the first invoice.
            _Invoices = value
            _InvoiceEnumerator = CType(_Invoices.GetEnumerator(), TransactionList.TransactionsEnumerator)
        End Set
    End Property

    ''' <summary>
    ''' Read by both ReportHeader_Format and PageHeader_Format, so the title appears in both places.
    ''' </summary>
    Public Property Title As String

    ''' <summary>
    ''' An empty subtitle leaves lblSubTitle hidden in ReportHeader_Format.
    ''' </summary>
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
            ' The subtitle also becomes the document name.
            Document.Name = value
        End Set
    End Property

    ''' <summary>
    ''' The sections are declared WithEvents so the Handles clauses below can attach their Format
    ''' handlers.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As Shape
    Private Shape3 As Shape
    Private Shape4 As Shape
    Private Shape5 As Shape
    Private Shape8 As Shape
    Private Shape11 As Shape
    Private Shape12 As Shape
    Private Shape13 As Shape
    Private Shape1 As Shape
    Private Shape14 As Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As Line
    Private Line3 As Line
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInvoiceID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblIDName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalOrders As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Clears every control field, then builds the layout, sections and style sheet in
    ''' InitializeComponent.
    ''' </summary>
    Public Sub New()
        ReportHeader = Nothing
        PageHeader = Nothing
        Detail = Nothing
        PageFooter = Nothing
        ReportFooter = Nothing
        lblSubTitle = Nothing
        lblTitle = Nothing
        Shape2 = Nothing
        Shape3 = Nothing
        Shape4 = Nothing
        Shape5 = Nothing
        Shape8 = Nothing
        Shape11 = Nothing
        Shape12 = Nothing
        Shape13 = Nothing
        Shape1 = Nothing
        Shape14 = Nothing
        lblTitlePerPage = Nothing
        Label6 = Nothing
        Label8 = Nothing
        Label9 = Nothing
        Line2 = Nothing
        Line3 = Nothing
        Label13 = Nothing
        Label17 = Nothing
        lblTaxHDR = Nothing
        lblInvoiceID = Nothing
        lblLocation = Nothing
        lblDate = Nothing
        lblIDName = Nothing
        lblTax = Nothing
        lblAmount = Nothing
        lblSiteName = Nothing
        Line1 = Nothing
        lblPage = Nothing
        txtPageCount = Nothing
        lblPrintDate = Nothing
        lblTotalAmount = Nothing
        lblTotalTax = Nothing
        Label15 = Nothing
        lblTotalOrders = Nothing
        Label18 = Nothing
        InitializeComponent()
    End Sub
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResidentInvoiceTaxTotal))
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
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblIDName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalOrders = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblInvoiceID, Me.lblLocation, Me.lblDate, Me.lblIDName, Me.lblTax, Me.lblAmount})
        Me.Detail.Height = 0.25!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.072222!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblTotalTax, Me.Label15, Me.lblTotalOrders, Me.Label18})
        Me.ReportFooter.Height = 0.3645833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label6, Me.Label8, Me.Label9, Me.Line2, Me.Line3, Me.Label13, Me.Label17, Me.lblTaxHDR})
        Me.PageHeader.Height = 0.6131945!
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
        Me.lblSubTitle.Height = 0.4375!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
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
        Me.lblTitle.Top = 0.125!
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
        Me.Shape2.Top = 0.1875!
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
        Me.Shape3.Top = 0.3125!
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
        Me.Shape4.Top = 0.3125!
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
        Me.Shape5.Top = 0.4375!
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
        Me.Shape8.Top = 0.4375!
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
        Me.Shape11.Top = 0.3125!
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
        Me.Shape12.Top = 0.3125!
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
        Me.Shape13.Top = 0.1875!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.125!
        Me.Shape1.Width = 6.3125!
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
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Receipt"
        Me.Label6.Top = 0.375!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.3125!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Date"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 0.75!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.625!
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
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.5625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center"
        Me.Label13.Text = "Location"
        Me.Label13.Top = 0.375!
        Me.Label13.Width = 0.75!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 2.0625!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = ""
        Me.Label17.Text = "Resident"
        Me.Label17.Top = 0.375!
        Me.Label17.Width = 2.875!
        '
        'lblTaxHDR
        '
        Me.lblTaxHDR.Height = 0.2!
        Me.lblTaxHDR.HyperLink = Nothing
        Me.lblTaxHDR.Left = 4.9375!
        Me.lblTaxHDR.Name = "lblTaxHDR"
        Me.lblTaxHDR.Style = "text-align: right"
        Me.lblTaxHDR.Text = "Tax"
        Me.lblTaxHDR.Top = 0.375!
        Me.lblTaxHDR.Width = 0.6875!
        '
        'lblInvoiceID
        '
        Me.lblInvoiceID.Height = 0.2!
        Me.lblInvoiceID.HyperLink = Nothing
        Me.lblInvoiceID.Left = 0.0625!
        Me.lblInvoiceID.Name = "lblInvoiceID"
        Me.lblInvoiceID.Style = "text-align: right"
        Me.lblInvoiceID.Text = "999999"
        Me.lblInvoiceID.Top = 0.0!
        Me.lblInvoiceID.Width = 0.5!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.5625!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "text-align: center"
        Me.lblLocation.Text = "HCF"
        Me.lblLocation.Top = 0.0!
        Me.lblLocation.Width = 0.75!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 1.3125!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = ""
        Me.lblDate.Text = "09/09/2016"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.75!
        '
        'lblIDName
        '
        Me.lblIDName.Height = 0.2!
        Me.lblIDName.HyperLink = Nothing
        Me.lblIDName.Left = 2.0625!
        Me.lblIDName.Name = "lblIDName"
        Me.lblIDName.Style = ""
        Me.lblIDName.Text = "123456798: Testing, Account Test"
        Me.lblIDName.Top = 0.0!
        Me.lblIDName.Width = 2.875!
        '
        'lblTax
        '
        Me.lblTax.Height = 0.2!
        Me.lblTax.HyperLink = Nothing
        Me.lblTax.Left = 4.9375!
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Style = "text-align: right"
        Me.lblTax.Text = "$9,999.99"
        Me.lblTax.Top = 0.0!
        Me.lblTax.Width = 0.6875!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.625!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "$10,999.99"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.75!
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
        Me.lblTotalAmount.Left = 5.625!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 0.75!
        '
        'lblTotalTax
        '
        Me.lblTotalTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTax.Height = 0.2!
        Me.lblTotalTax.HyperLink = Nothing
        Me.lblTotalTax.Left = 4.9375!
        Me.lblTotalTax.Name = "lblTotalTax"
        Me.lblTotalTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTax.Text = "Total"
        Me.lblTotalTax.Top = 0.0625!
        Me.lblTotalTax.Width = 0.6879997!
        '
        'Label15
        '
        Me.Label15.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0.5625!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: right; white-space: nowrap"
        Me.Label15.Text = "Orders:"
        Me.Label15.Top = 0.0625!
        Me.Label15.Width = 0.5625!
        '
        'lblTotalOrders
        '
        Me.lblTotalOrders.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalOrders.Height = 0.2!
        Me.lblTotalOrders.HyperLink = Nothing
        Me.lblTotalOrders.Left = 0.125!
        Me.lblTotalOrders.Name = "lblTotalOrders"
        Me.lblTotalOrders.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalOrders.Text = "999"
        Me.lblTotalOrders.Top = 0.0625!
        Me.lblTotalOrders.Width = 0.4375!
        '
        'Label18
        '
        Me.Label18.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 1.125!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: right; white-space: nowrap"
        Me.Label18.Text = ""
        Me.Label18.Top = 0.0625!
        Me.Label18.Width = 3.8125!
        '
        'rptResidentInvoiceTaxTotal
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.458333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
                        "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bol" &
                        "d; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                        "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Runs once for each page. For example, the first footer moves the counter from 0 to 1 and
    ''' shows "Page 1 of ", and txtPageCount then shows the total, such as 3.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The counter rises only when a footer is formatted, so each page header sees the number
        ' of earlier pages. A value of 0 means the first page.
        _iPageNumber += 1
        ' The site name label is passed to ReportFooterSettings, which fills it.
        ReportFooterSettings(lblSiteName)
        ' The trailing "of " is followed by txtPageCount, which holds the total page count.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The print date is today's date when the footer is formatted, in the short date format of
        ' the current culture.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub
    ''' <summary>
    ''' Runs before any FetchData call. It needs Invoices to be set, because it reads the invoices'
    ''' primary entity IDs.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        Dim Prices As New PriceListList
        ' Loads the price lists whose IDs come from the invoices' primary entity IDs. These lists
        ' drive the tax decision.
        Prices.DBFind(True, PriceListList.DBFindEnum.ByID_OrderBy_Description, Invoices.BuildPrimaryEntityIDList, True)
        For Each pList In Prices
            ' Tax is shown if at least one price list used by these invoices is taxable.
            _ShowTax = _ShowTax OrElse pList.IsTaxable
        Next
        ' Resetting the counter makes the first page header see 0 and always show.
        _iPageNumber = 0
        ' The three sections get their formatting once per run, before their own Format events
        ' fire.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub

    ''' <summary>
    ''' On page one the report header carries the title. On later pages lblTitlePerPage repeats it,
    ''' and the user option may hide the whole header.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = Title
        ' On the first page the header is always shown. Later pages follow the user's header and
        ' footer option.
        If _iPageNumber = 0 Then
            'First Page always shows the header
            Me.PageHeader.Visible = True
        Else
            ' 2nd Page and so on
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        ' From page two on, the title is repeated here because the report header appears only on
        ' the first page.
        If _iPageNumber > 0 Then
            ' Nothing shown sets this back to False, so once page two is reached the per-page
            ' title stays visible.
            lblTitlePerPage.Visible = True
        End If
        ' Column Headers
        If Globals.GlobalSettings.UserOptions.UseCustomTaxLabel Then
            ' With the custom label option off, the header keeps the designer text "Tax".
            lblTaxHDR.Text = Globals.GlobalSettings.UserOptions.CustomTaxLabel

        End If
        'Hide tax header unless you have tax items on the invoice
        lblTaxHDR.Visible = _ShowTax

    End Sub


    ''' <summary>
    ''' Fills the header that appears only on the first page. An empty subtitle keeps its label
    ''' hidden rather than leaving a blank line.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = Title
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Each visible row adds 1 to the order count and adds the resident's total and tax to the
    ''' running sums. For example, glTotal 1250 and glTax 75 raise _TotalAmount and _TotalTaxAmount
    ''' by those amounts.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim glFleetTax As Long
        Dim glTax As Long
        Dim glTotal As Long
        Dim glFleetTotal As Long

        ' FetchData can yield a row for an invoice that has no residents or no detail lines. This
        ' check hides that row, so it adds nothing to the totals.
        If _CustomerResident IsNot Nothing AndAlso _Details IsNot Nothing AndAlso _Details.Count > 0 Then
            Detail.Visible = True
            ' The filter selects this resident's lines, for example "CustomerEntityID = 42". Of
            ' the four values passed, only glTotal and glTax are read afterwards.
            _Details.GetResidentTotals("CustomerEntityID = " & _CustomerResident.CustomerEntityID, glFleetTax, glTax, glTotal, glFleetTotal, True)
            ' This counts resident rows, not invoices. An invoice with two residents adds 2.
            _OrderCount += 1
            _TotalAmount += glTotal
            _TotalTaxAmount += glTax
            lblAmount.Text = MoneyFormat(glTotal)
            lblTax.Text = MoneyFormat(glTax)
            lblDate.Text = _Invoice.DatePosted.ToShortDateString
            lblIDName.Text = _CustomerResident.DisplayName
            lblLocation.Text = _CustomerResident.Location1
            ' The first column is filled with the invoice's TransactionID.
            lblInvoiceID.Text = _Invoice.TransactionID
            ' The row's tax cell follows the header's visibility, but its tax is still added to
            ' _TotalTaxAmount.
            lblTax.Visible = _ShowTax
        Else
            Detail.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Trace for invoice A with residents r1 and r2 and invoice B with none: call 1 gives A with
    ''' r1, call 2 gives A with r2, call 3 gives B with Nothing, and call 4 sets EOF.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData
        ' EOF is cleared first, so only running out of invoices ends the report.
        eArgs.EOF = False
        ' Each invoice's residents are used up before the next invoice is read. Every call yields
        ' one row, until the invoices run out.
        If _CustomerResidentEnumerator IsNot Nothing AndAlso _CustomerResidentEnumerator.MoveNext Then
            _CustomerResident = _CustomerResidentEnumerator.Current
        Else
            If _InvoiceEnumerator.MoveNext Then
                _Invoice = _InvoiceEnumerator.Current
                ' Loads the residents linked to this invoice's TransactionID.
                _CustomerResidents.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, _Invoice.TransactionID)
                ' A new enumerator replaces the exhausted one, so the next call continues with
                ' this invoice's remaining residents.
                _CustomerResidentEnumerator = _CustomerResidents.GetEnumerator()
                If _CustomerResidentEnumerator.MoveNext() Then
                    _CustomerResident = _CustomerResidentEnumerator.Current
                Else
                    ' An invoice with no residents still yields one row, which Detail_Format
                    ' hides.
                    _CustomerResident = Nothing
                End If
            Else
                eArgs.EOF = True
            End If
        End If
        ' The details are reloaded on every call, even for a later resident of the same invoice,
        ' so _Details always matches _Invoice.
        If _Invoice IsNot Nothing Then
            ' Detail lines with a nonzero cost are preferred. If there are none, all lines of the
            ' invoice are used instead, so an invoice with only zero-cost lines still appears.
            _Details.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, _Invoice.TransactionID)
            If _Details.Count < 1 Then
                _Details.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, _Invoice.TransactionID)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs after the last detail row, so the sums cover every visible row.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        If _ShowTax Then
            lblTotalTax.Text = MoneyFormat(_TotalTaxAmount)
        Else
            ' When no price list is taxable, the tax total is left blank to match the hidden tax
            ' column.
            lblTotalTax.Text = String.Empty
        End If
        ' The count is of resident rows, not distinct invoices.
        lblTotalOrders.Text = _OrderCount
    End Sub
End Class
