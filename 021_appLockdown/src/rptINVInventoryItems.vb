' Prints a product list from an in-memory ProductList using an ActiveReports section report
' instead of a bound data source. The caller sets Products, Title, SubTitle and the display flags
' before running it. ReportStart resets the page count and the enumerator and records the first
' product's group. After that, each FetchData moves the enumerator onto the next product, and
' Detail_Format writes that product into the row labels and can ask for a page break when the
' group changes. The header and footer Format handlers fill in the titles, page numbers and print
' date from the shared fields.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document.Section
''' <summary>
''' Unbound inventory product list: the caller sets Products, Title and the display options, then
''' runs the report.
''' </summary>
Public Class rptINVInventoryItems
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Read unguarded by ReportStart for Count and the first item, so it must be set before the
    ''' report runs.
    ''' </summary>
    Private _Products As ProductList
    ''' <summary>
    ''' Current row. FetchData sets it and Detail_Format reads it, and it is Nothing once the
    ''' enumerator is exhausted.
    ''' </summary>
    Private _Product As Product
    ''' <summary>
    ''' Created in the Products setter and created again in ReportStart, so a second run of the same
    ''' instance starts again from the first product.
    ''' </summary>
    Private _ProductEnumerator As ProductList.ProductsEnumerator

    ''' <summary>
    ''' When True, Detail_Format starts a new page before each row whose GroupID differs from the
    ''' previous row's. For example, groups 1, 1, 2, 2 give one break, before the third row.
    ''' </summary>
    Public Property NewPageOnProductGroupChange() As Boolean
        Get
            Return _NewPageOnProductGroupChange
        End Get
        Set(ByVal value As Boolean)
            _NewPageOnProductGroupChange = value
        End Set
    End Property
    Private _NewPageOnProductGroupChange As Boolean = False

    Private _CountSheet As Boolean = False
    Private _ShowSalesUnit As Boolean = False
    ''' <summary>
    ''' GroupID of the previously formatted row, which Detail_Format compares against the current
    ''' product.
    ''' </summary>
    Private _LastProductGroup As Integer
    ''' <summary>
    ''' Incremented in PageFooter_Format and read by PageHeader_Format to tell the first page from
    ''' later ones.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property ShowSalesUnit() As Boolean
        Get
            Return _ShowSalesUnit
        End Get
        Set(ByVal value As Boolean)
            'Turn On outputs on report here
            _ShowSalesUnit = value
            ' Both the column heading in the page header and the row label are switched, so
            ' heading and values appear or disappear together.
            lblSalesUnitLBL.Visible = _ShowSalesUnit
            lblSalesUnit.Visible = _ShowSalesUnit
            ' Sales unit and count sheet are exclusive. Turning one on turns the other off.
            ' Turning one off leaves the other alone, so the two setters do not call each other
            ' endlessly.
            If _ShowSalesUnit Then CountSheet = False
        End Set
    End Property
    Public Property CountSheet() As Boolean
        Get
            Return _CountSheet
        End Get
        Set(ByVal value As Boolean)
            'Turn on Outputs here for a count sheet
            _CountSheet = value
            ' The four row cells switched below are bordered labels with empty text, so a count
            ' sheet prints blank boxes under Case Qty, # Cases, # Uncased and Total.
            lineCountLine.Visible = _CountSheet

            lblCaseQtyLabel.Visible = _CountSheet
            lblCaseQty.Visible = _CountSheet
            lblCaseCountLabel.Visible = _CountSheet
            lblCaseCount.Visible = _CountSheet
            lblUncasedLabel.Visible = _CountSheet
            lblUncased.Visible = _CountSheet
            lblTotalLabel.Visible = _CountSheet
            lblTotal.Visible = _CountSheet
            ' Counterpart of the rule in ShowSalesUnit.
            If _CountSheet Then ShowSalesUnit = False
        End Set
    End Property

    Public Property Products() As ProductList
        Get
            Return _Products
        End Get
        Set(ByVal value As ProductList)
            _Products = value
            ' Products must be set before the report runs, because FetchData reads from this
            ' enumerator and ReportStart reads Count. Assigning Nothing throws here.
            _ProductEnumerator = _Products.GetEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The document name follows the title.
            Document.Name = Value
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

    ''' <summary>
    ''' The control fields are real only after InitializeComponent, so the setters that touch labels
    ''' (ShowSalesUnit, CountSheet) work only on a constructed instance.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Me.ReportHeader = Nothing
        Me.PageHeader = Nothing
        Me.Detail = Nothing
        Me.PageFooter = Nothing
        Me.ReportFooter = Nothing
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
        Label6 = Nothing
        Label8 = Nothing
        Line2 = Nothing
        Line3 = Nothing
        lblTitlePerPage = Nothing
        lblCaseQtyLabel = Nothing
        lblCaseCountLabel = Nothing
        lblUncasedLabel = Nothing
        lblTotalLabel = Nothing
        lblSalesUnitLBL = Nothing
        lblHDROnHand = Nothing
        lblSalesUnit = Nothing
        lblCode = Nothing
        lblProduct = Nothing
        lineCountLine = Nothing
        lblCaseQty = Nothing
        lblCaseCount = Nothing
        lblUncased = Nothing
        lblTotal = Nothing
        lblOnHand = Nothing
        lblSiteName = Nothing
        Line1 = Nothing
        lblPage = Nothing
        txtPageCount = Nothing
        lblPrintDate = Nothing

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind each section's Format event.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVInventoryItems))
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
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCaseQtyLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCaseCountLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUncasedLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesUnitLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHDROnHand = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesUnit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lineCountLine = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCaseQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCaseCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUncased = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOnHand = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCaseQtyLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCaseCountLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUncasedLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesUnitLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHDROnHand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCaseQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCaseCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUncased, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOnHand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSalesUnit, Me.lblCode, Me.lblProduct, Me.lineCountLine, Me.lblCaseQty, Me.lblCaseCount, Me.lblUncased, Me.lblTotal, Me.lblOnHand})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8541667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.5506945!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.lblCaseQtyLabel, Me.lblCaseCountLabel, Me.lblUncasedLabel, Me.lblTotalLabel, Me.lblSalesUnitLBL, Me.lblHDROnHand})
        Me.PageHeader.Height = 0.7618055!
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
        Me.lblSubTitle.Left = 0.6875!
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
        Me.lblTitle.Left = 0.6875!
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
        Me.Shape2.Left = 0.3125!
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
        Me.Shape3.Left = 0.3125!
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
        Me.Shape4.Left = 0.4375!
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
        Me.Shape5.Left = 0.3125!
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
        Me.Shape8.Left = 6.4375!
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
        Me.Shape11.Left = 6.4375!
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
        Me.Shape12.Left = 6.3125!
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
        Me.Shape13.Left = 6.4375!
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
        Me.Shape1.Left = 0.25!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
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
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.875!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.3125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.3125!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.3125!
        Me.Label8.Width = 3.8125!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5!
        Me.Line2.Width = 6.875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.9375!
        Me.Line2.Y1 = 0.5!
        Me.Line2.Y2 = 0.5!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 6.875!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.9375!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.3125!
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
        'lblCaseQtyLabel
        '
        Me.lblCaseQtyLabel.Height = 0.2!
        Me.lblCaseQtyLabel.HyperLink = Nothing
        Me.lblCaseQtyLabel.Left = 3.375!
        Me.lblCaseQtyLabel.Name = "lblCaseQtyLabel"
        Me.lblCaseQtyLabel.Style = "text-align: center"
        Me.lblCaseQtyLabel.Text = "Case Qty"
        Me.lblCaseQtyLabel.Top = 0.3125!
        Me.lblCaseQtyLabel.Visible = False
        Me.lblCaseQtyLabel.Width = 0.75!
        '
        'lblCaseCountLabel
        '
        Me.lblCaseCountLabel.Height = 0.2!
        Me.lblCaseCountLabel.HyperLink = Nothing
        Me.lblCaseCountLabel.Left = 4.125!
        Me.lblCaseCountLabel.Name = "lblCaseCountLabel"
        Me.lblCaseCountLabel.Style = "text-align: center"
        Me.lblCaseCountLabel.Text = "# Cases"
        Me.lblCaseCountLabel.Top = 0.3125!
        Me.lblCaseCountLabel.Visible = False
        Me.lblCaseCountLabel.Width = 0.75!
        '
        'lblUncasedLabel
        '
        Me.lblUncasedLabel.Height = 0.2!
        Me.lblUncasedLabel.HyperLink = Nothing
        Me.lblUncasedLabel.Left = 4.875!
        Me.lblUncasedLabel.Name = "lblUncasedLabel"
        Me.lblUncasedLabel.Style = "text-align: center"
        Me.lblUncasedLabel.Text = "# Uncased"
        Me.lblUncasedLabel.Top = 0.3125!
        Me.lblUncasedLabel.Visible = False
        Me.lblUncasedLabel.Width = 0.75!
        '
        'lblTotalLabel
        '
        Me.lblTotalLabel.Height = 0.2!
        Me.lblTotalLabel.HyperLink = Nothing
        Me.lblTotalLabel.Left = 5.625!
        Me.lblTotalLabel.Name = "lblTotalLabel"
        Me.lblTotalLabel.Style = "text-align: center"
        Me.lblTotalLabel.Text = "Total"
        Me.lblTotalLabel.Top = 0.3125!
        Me.lblTotalLabel.Visible = False
        Me.lblTotalLabel.Width = 0.75!
        '
        'lblSalesUnitLBL
        '
        Me.lblSalesUnitLBL.Height = 0.2!
        Me.lblSalesUnitLBL.HyperLink = Nothing
        Me.lblSalesUnitLBL.Left = 5.25!
        Me.lblSalesUnitLBL.Name = "lblSalesUnitLBL"
        Me.lblSalesUnitLBL.Style = "text-align: right"
        Me.lblSalesUnitLBL.Text = "Sales Unit"
        Me.lblSalesUnitLBL.Top = 0.3125!
        Me.lblSalesUnitLBL.Visible = False
        Me.lblSalesUnitLBL.Width = 1.125!
        '
        'lblHDROnHand
        '
        Me.lblHDROnHand.Height = 0.2!
        Me.lblHDROnHand.HyperLink = Nothing
        Me.lblHDROnHand.Left = 6.375!
        Me.lblHDROnHand.Name = "lblHDROnHand"
        Me.lblHDROnHand.Style = "text-align: center"
        Me.lblHDROnHand.Text = "OnHand"
        Me.lblHDROnHand.Top = 0.3125!
        Me.lblHDROnHand.Visible = False
        Me.lblHDROnHand.Width = 0.5625!
        '
        'lblSalesUnit
        '
        Me.lblSalesUnit.Height = 0.2!
        Me.lblSalesUnit.HyperLink = Nothing
        Me.lblSalesUnit.Left = 5.1875!
        Me.lblSalesUnit.Name = "lblSalesUnit"
        Me.lblSalesUnit.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesUnit.Text = "Unit"
        Me.lblSalesUnit.Top = 0.0!
        Me.lblSalesUnit.Visible = False
        Me.lblSalesUnit.Width = 1.1875!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.2!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.3125!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "text-align: right; white-space: nowrap"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.0!
        Me.lblCode.Width = 0.5!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.875!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "white-space: nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 2.5!
        '
        'lineCountLine
        '
        Me.lineCountLine.Height = 0!
        Me.lineCountLine.Left = 0.3125!
        Me.lineCountLine.LineWeight = 1.0!
        Me.lineCountLine.Name = "lineCountLine"
        Me.lineCountLine.Top = 0.2!
        Me.lineCountLine.Visible = False
        Me.lineCountLine.Width = 6.0625!
        Me.lineCountLine.X1 = 0.3125!
        Me.lineCountLine.X2 = 6.375!
        Me.lineCountLine.Y1 = 0.2!
        Me.lineCountLine.Y2 = 0.2!
        '
        'lblCaseQty
        '
        Me.lblCaseQty.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCaseQty.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCaseQty.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCaseQty.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCaseQty.Height = 0.2!
        Me.lblCaseQty.HyperLink = Nothing
        Me.lblCaseQty.Left = 3.375!
        Me.lblCaseQty.Name = "lblCaseQty"
        Me.lblCaseQty.Style = "text-align: right"
        Me.lblCaseQty.Text = ""
        Me.lblCaseQty.Top = 0.0!
        Me.lblCaseQty.Visible = False
        Me.lblCaseQty.Width = 0.75!
        '
        'lblCaseCount
        '
        Me.lblCaseCount.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCaseCount.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCaseCount.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCaseCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCaseCount.Height = 0.2!
        Me.lblCaseCount.HyperLink = Nothing
        Me.lblCaseCount.Left = 4.125!
        Me.lblCaseCount.Name = "lblCaseCount"
        Me.lblCaseCount.Style = "text-align: right"
        Me.lblCaseCount.Text = ""
        Me.lblCaseCount.Top = 0.0!
        Me.lblCaseCount.Visible = False
        Me.lblCaseCount.Width = 0.75!
        '
        'lblUncased
        '
        Me.lblUncased.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblUncased.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblUncased.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblUncased.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblUncased.Height = 0.2!
        Me.lblUncased.HyperLink = Nothing
        Me.lblUncased.Left = 4.875!
        Me.lblUncased.Name = "lblUncased"
        Me.lblUncased.Style = "text-align: right"
        Me.lblUncased.Text = ""
        Me.lblUncased.Top = 0.0!
        Me.lblUncased.Visible = False
        Me.lblUncased.Width = 0.75!
        '
        'lblTotal
        '
        Me.lblTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 5.625!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: right"
        Me.lblTotal.Text = ""
        Me.lblTotal.Top = 0.0!
        Me.lblTotal.Visible = False
        Me.lblTotal.Width = 0.75!
        '
        'lblOnHand
        '
        Me.lblOnHand.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblOnHand.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblOnHand.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblOnHand.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblOnHand.Height = 0.2!
        Me.lblOnHand.HyperLink = Nothing
        Me.lblOnHand.Left = 6.375!
        Me.lblOnHand.Name = "lblOnHand"
        Me.lblOnHand.Style = "text-align: right"
        Me.lblOnHand.Text = ""
        Me.lblOnHand.Top = 0.0!
        Me.lblOnHand.Visible = False
        Me.lblOnHand.Width = 0.5625!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.5!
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
        Me.Line1.Width = 6.5625!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.625!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.625!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.3125!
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
        Me.lblPrintDate.Left = 0.3125!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'rptINVInventoryItems
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.75!
        Me.PageSettings.Margins.Right = 0.75!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.958333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCaseQtyLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCaseCountLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUncasedLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesUnitLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHDROnHand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCaseQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCaseCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUncased, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOnHand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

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
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCaseQtyLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCaseCountLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUncasedLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesUnitLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHDROnHand As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesUnit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lineCountLine As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblCaseQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCaseCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUncased As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOnHand As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The designer sets its SummaryType to PageCount, so it shows the total page count after the
    ''' "of " written by PageFooter_Format.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' Pages are counted as each footer formats. ReportStart resets the count, so running the
        ' report again starts at 1.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The trailing "of " is followed by txtPageCount, which holds the page count summary.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the current culture's short date format, evaluated each time a footer formats.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Runs once per run before any section formats. Because it handles MyBase.ReportStart, it
    ''' fires for this report whatever its name says.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        ' Without a fresh enumerator, a second run would begin at the end of the list and print no
        ' rows.
        _ProductEnumerator = _Products.GetEnumerator
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        ' Starting from the first product's group means the first row never forces a page break.
        ' With an empty list the value stays 0, and no rows are fetched anyway.
        If _Products.Count > 0 Then
            _LastProductGroup = _Products.Item(0).GroupID
        End If
        ' The on-hand column is shown only for the FutureTech interface, and only on a count
        ' sheet. Detail_Format fills it under the same two conditions.
        If Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface() = TFFileIOBase.Interfaces.FutureTech Then
            If _CountSheet Then
                lblOnHand.Visible = True
                lblHDROnHand.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs at the top of every page, so the per-page title always reflects the Title value current
    ''' at run time.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The page header formats before the page footer counts the page, so 0 means the first
        ' page. The first page always gets a header, and later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' On later pages, the user option decides whether the column headings repeat.
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        ' The report header already shows the title on page one, so the per-page title appears
        ' only from page two. Once shown, it stays visible for the rest of the run.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    ''' <summary>
    ''' Formats once, at the start of the first page.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        ' Title is read here rather than in its setter, so it only has to be set before the report
        ' runs.
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label, so the designer placeholder "Subtitle" never prints.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Called for each row after FetchData. The Nothing guard covers the case where FetchData has
    ''' reported EOF.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        If _Product IsNot Nothing Then
            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription
            ' The sales unit text is filled even while its label is hidden, so turning
            ' ShowSalesUnit on needs no change here.
            lblSalesUnit.Text = ProductUnits.DisplayUnitType(_Product.SalesUnit)
            If Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface() = TFFileIOBase.Interfaces.FutureTech Then
                If _CountSheet Then
                    ' Quantity is taken at the first configured inventory location, as of the
                    ' moment the row is formatted.
                    lblOnHand.Text = _Product.GetQtyOnHand(Nothing, Globals.GlobalSettings.InventoryLocations(0), Date.Now, True)
                End If
            End If
            ' NewPage keeps its value from one row to the next, so it is reset to None whenever
            ' the group is unchanged. Otherwise every row after a group change would also start a
            ' page.
            If _NewPageOnProductGroupChange Then
                ' Example with grouping on and groups 3, 3, 5: ReportStart sets the last group to
                ' 3, row one gets None, row two gets None, and row three gets Before and then
                ' stores 5.
                If _LastProductGroup <> _Product.GroupID Then
                    Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
                Else
                    Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
                End If
                ' Updated only while grouping is on. With it off, the value stays at the first
                ' product's group.
                _LastProductGroup = _Product.GroupID
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rows come from the product enumerator rather than a data source. EOF ends the report, and
    ''' _Product is cleared so Detail_Format has nothing to print after the last row.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' With an empty list the first MoveNext returns False, so EOF is set at once and only the
        ' report header, page header and footer print.
        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            ' Current is captured only after a successful MoveNext, which keeps _Product valid for
            ' the Detail_Format that follows.
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If

    End Sub

End Class
