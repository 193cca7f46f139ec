' Builds a paged report listing each out-of-stock price with its product code, description and
' price-list name. Setting Products starts a product enumerator and loads a first batch of prices.
' FetchData then walks the current product's prices and moves to the next product when they run
' out, reloading prices when the product counter reaches the batch boundary. FetchPrices sizes
' each batch by counting out-of-stock prices through CountLessThanLimit, shrinking it until the
' count is under the limit, and UpdateProductsToUse plans the next batch size. The footer counts
' pages, and the page header reads that count to pick its layout.
Imports DDCssLib
Imports GrapeCity.ActiveReports

Public Class rptINVOutOfStock
    Inherits ActiveReports.SectionReport

    ''' <summary>
    ''' Holds prices only for products in the current batch, so FetchData must reload it before
    ''' filtering for a product outside that range.
    ''' </summary>
    Private _Prices As New libLockdown.ProductPriceList
    ''' <summary>
    ''' The price row Detail_Format prints next, set by FetchData just before each Detail section is
    ''' formatted.
    ''' </summary>
    Private _Price As libLockdown.ProductPrice
    ''' <summary>
    ''' Loaded once with all price lists in the Products setter, and only searched by ID afterwards.
    ''' </summary>
    Private _PriceLists As New libLockdown.PriceListList
    Private _ProductAccounts As New libLockdown.AccountList
    Private _Products As libLockdown.ProductList
    Private _Product As libLockdown.Product
    Private _ProductEnumerator As libLockdown.ProductList.ProductsEnumerator
    ''' <summary>
    ''' Nothing until FetchData reaches the first product, so the first FetchData call falls through
    ''' to the product loop. It is recreated over the filtered view for each product.
    ''' </summary>
    Private _PricesEnumerator As libLockdown.ProductPriceList.ProductPriceEnumerator
    ''' <summary>
    ''' Starts False, so the first printed row is white and the second is light gray.
    ''' </summary>
    Private _Shade As Boolean
    ''' <summary>
    ''' Raised only in PageFooter_Format, so while page N's header is formatted it still holds N -
    ''' 1.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPriceList As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label

    Private _LastProductID As Integer
    ''' <summary>
    ''' Counts products taken from the enumerator and is also the start of the range for the next
    ''' batch of product IDs.
    ''' </summary>
    Private _ProductsCounter As Integer = 0
    ''' <summary>
    ''' Batch size in products. It starts at the full product count, FetchPrices shrinks it, and
    ''' UpdateProductsToUse plans the next value.
    ''' </summary>
    Private _ProductsToUse As Integer
    ''' <summary>
    ''' Product counter value at which FetchData loads the next batch.
    ''' </summary>
    Private _RefetchPrices As Integer
    ''' <summary>
    ''' Together with _TimesFetched, this gives the average batch size used by UpdateProductsToUse.
    ''' </summary>
    Private _SumForAvgProductsUsed As Integer
    ''' <summary>
    ''' Products not yet covered by a batch. It is lowered by each batch's final size.
    ''' </summary>
    Private _ProductsRemaining As Integer
    Private _TimesFetched As Integer

    Public Property Products As libLockdown.ProductList
        Get
            Return _Products
        End Get
        Set(value As libLockdown.ProductList)
            ' Must be set before the report runs. It primes the first price batch, and it loads
            ' the price lists that Detail_Format uses to look up names.
            _Products = value
            _ProductEnumerator = _Products.GetEnumerator
            _ProductsToUse = _Products.Count
            _ProductsRemaining = _ProductsToUse
            FetchPrices()
            _PriceLists.DBFind(libLockdown.PriceListList.DBFindEnum.All, 0)
        End Set
    End Property

    ''' <summary>
    ''' Both headers read the title when they are formatted, so it must be set before the report
    ''' runs.
    ''' </summary>
    Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            Document.Name = value
        End Set
    End Property
    ''' <summary>
    ''' An empty subtitle hides its label in ReportHeader_Format.
    ''' </summary>
    Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVOutOfStock))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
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
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPriceList = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPriceList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblPriceList})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13})
        Me.ReportHeader.Height = 0.8541667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.Label9})
        Me.PageHeader.Height = 0.5416667!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.25!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.1875!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.1875!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.0625!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.1875!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.25!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: left"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.3125!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.5625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.3125!
        Me.Label8.Width = 2.75!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5!
        Me.Line2.Width = 6.25!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.3125!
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
        Me.Line3.Width = 6.25!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.3125!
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
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 3.4375!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: left"
        Me.Label9.Text = "Price List"
        Me.Label9.Top = 0.3125!
        Me.Label9.Width = 1.9375!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.2!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0625!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "text-align: left; white-space: nowrap"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0!
        Me.lblCode.Width = 0.5!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.5625!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "white-space: nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0!
        Me.lblProduct.Width = 2.75!
        '
        'lblPriceList
        '
        Me.lblPriceList.Height = 0.2!
        Me.lblPriceList.HyperLink = Nothing
        Me.lblPriceList.Left = 3.416667!
        Me.lblPriceList.Name = "lblPriceList"
        Me.lblPriceList.Style = "white-space: nowrap"
        Me.lblPriceList.Text = "Price List"
        Me.lblPriceList.Top = 0!
        Me.lblPriceList.Width = 2.75!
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
        Me.Line1.Width = 6.25!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.3125!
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
        Me.txtPageCount.Width = 0.25!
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
        'rptINVOutOfStock
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.364583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weig" &
            "ht: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; fo" &
            "nt-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inhe" &
            "rit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weig" &
            "ht: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPriceList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' The designer layout is built here. Data arrives only through the Products setter, so that
    ''' must be set before the report runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Pages are counted here, so headers formatted before the first footer see zero.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' txtPageCount prints the total after " of ".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Shows the day of printing, not a date taken from the data, formatted by the current
        ' culture.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Reset so a rerun numbers pages from 1 again.
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header. Later pages follow the user option and repeat
        ' the title, because the report header carries it only on page one.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' Page one already carries the large title in the report header, so this title appears
        ' only from page two on.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim _PriceList As libLockdown.PriceList

        ' Only out-of-stock prices print. Shading flips only for visible rows, so alternation
        ' follows the printed rows rather than the fetched ones.
        If (_Product IsNot Nothing) And _Price IsNot Nothing Then
            If _Price.OutOfStock Then
                Detail.Visible = True
                If _Shade Then
                    Detail.BackColor = Color.LightGray
                Else
                    Detail.BackColor = Color.White
                End If
                _Shade = Not _Shade

                ' Searches the price lists loaded by the Products setter, using the price's own
                ' list ID.
                _PriceList = _PriceLists.Find(libLockdown.PriceListList.FindEnum.ByID, _Price.PriceListID)
                lblCode.Text = _Product.OrderCode
                lblProduct.Text = _Product.ShortDescription
                lblPriceList.Text = _PriceList.Name
            Else
                Detail.Visible = False
            End If
        End If
    End Sub
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Dim bFound As Boolean
        If _PricesEnumerator IsNot Nothing AndAlso _PricesEnumerator.MoveNext Then
            _Price = _PricesEnumerator.Current
            eArgs.EOF = False
        Else
            ' When a product's prices run out, advance to the next product. Products with no
            ' matching prices are skipped inside this loop, so every returned row has a price. At
            ' the end, _Product is Nothing, so Detail_Format leaves the section unchanged.
            Do
                If _ProductEnumerator.MoveNext Then
                    eArgs.EOF = False
                    _Product = _ProductEnumerator.Current
                    _ProductsCounter += 1
                    If _ProductsCounter = _RefetchPrices Then
                        ' Runs before the filter below, so the current product's prices come from
                        ' the newly loaded batch and not from the old one.
                        FetchPrices()
                    End If
                    ' Prices are sorted by price list so each product's rows are grouped in a
                    ' stable order.
                    _Prices.ActivateFilter("ProductID = " & _Product.ProductID, "PriceListID ASC", DataViewRowState.CurrentRows)
                    _PricesEnumerator = _Prices.GetLockedEnumerator
                    If _PricesEnumerator.MoveNext Then
                        _Price = _PricesEnumerator.Current
                        bFound = True
                    End If
                Else
                    ' Ends the data source. The report stops asking for rows after this.
                    eArgs.EOF = True
                    _Product = Nothing
                    bFound = True
                End If
            Loop Until bFound = True
        End If
    End Sub
    Private Sub FetchPrices()

        Dim bSuccess As Boolean = False
        Dim dblDivider As Double = 2
        Dim sProductIDsList As String
        ' Repeats only after an out-of-memory failure, using a batch half the size of the one that
        ' failed.
        While bSuccess = False
            ' The range starts at the current product counter and spans the planned batch size.
            sProductIDsList = _Products.BuildProductIDListForRange(_ProductsCounter, _ProductsCounter + _ProductsToUse)

            ' Shrink the batch until the out-of-stock price count for its product IDs is under the
            ' limit. The divider comes from the last count. CInt rounds the quotient to nearest
            ' even, so 7 / 2 gives 4 and 5 / 2 gives 2, and the batch always loses at least one
            ' product, so 2 / 1.25 gives 1. The loop stops at one product even if that product
            ' alone is over the limit.
            While Not CountLessThanLimit(sProductIDsList, dblDivider) AndAlso _ProductsToUse > 1
                _ProductsToUse = Math.Min(_ProductsToUse - 1, CInt(_ProductsToUse / dblDivider))
                If _ProductsToUse < 1 Then _ProductsToUse = 1
                sProductIDsList = _Products.BuildProductIDListForRange(_ProductsCounter, _ProductsCounter + _ProductsToUse)
            End While

            Try
                ' Loads prices for the batch's product IDs. Rows that aren't out of stock are
                ' hidden later, in Detail_Format.
                _Prices.DBFind(True, libLockdown.ProductPriceList.DBFindEnum.ByProductIDInList, sProductIDsList)
                bSuccess = True
            Catch ex As OutOfMemoryException
                If _ProductsToUse > 1 Then
                    ' The halved value is rounded back to an Integer, so a batch of 3 becomes 2.
                    ' The shrink loop above runs again on the next pass.
                    _ProductsToUse = _ProductsToUse / 2
                    _Prices.Clear()
                    bSuccess = False
                Else
                    ' A single product can't be split any further, so the user is told and the
                    ' exception goes to the caller.
                    bSuccess = True
                    MsgBox($"An out of memory exception occured fetching the prices for product {_Product?.ShortDescription}. Please contact technical support to optimize data storage and usage. For a temporary solution you can mark this product as inacitve.", vbCritical, "Error")
                    Throw ex
                End If
            Catch ex As Exception
                Throw ex
            End Try
        End While
        ' FetchData increments the counter before comparing it, so the next batch loads when the
        ' counter equals this value. For example, counter 0 with 100 products gives a refetch at
        ' 101.
        _RefetchPrices = _ProductsCounter + _ProductsToUse + 1
        ' Adds the batch size that finally succeeded, not the size that was first planned.
        _SumForAvgProductsUsed += _ProductsToUse
        ' Passes on the divider from the last count, which shows how far over the limit the
        ' previous batch was.
        UpdateProductsToUse(dblDivider)

    End Sub
    Private Sub UpdateProductsToUse(previousDivider As Double)
        Dim iAvgProductsUsed As Integer
        _TimesFetched += 1
        ' Removes this batch from the remaining products before the next size is planned.
        _ProductsRemaining -= _ProductsToUse
        ' Integer average of all batch sizes so far. Batches of 200 and 100 give 150.
        iAvgProductsUsed = _SumForAvgProductsUsed / _TimesFetched
        If previousDivider < 1 Then
            _ProductsToUse += _ProductsToUse
        Else
            ' Never plan more products than remain. Once batches reach 10 and the average is 50 or
            ' more, reuse the average. Otherwise spread the remainder by the divider.
            If _ProductsToUse > _ProductsRemaining Then
                _ProductsToUse = _ProductsRemaining
            ElseIf _ProductsToUse >= 10 AndAlso iAvgProductsUsed >= 50 Then
                _ProductsToUse = iAvgProductsUsed
            Else
                ' For example, 500 products left with a divider of 1.25 gives 400. The Double
                ' result is rounded to an Integer.
                _ProductsToUse = _ProductsRemaining / previousDivider
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the count is below 10000. Divider is set even on True so the caller
    ''' can size the next batch. For example, 45000 prices exceed 40000, giving a divider of 4, so
    ''' 400 products become 100.
    ''' </summary>
    Private Function CountLessThanLimit(ProductIDsList As String, ByRef Divider As Double) As Boolean
        Dim PriceCounter As Integer
        Dim productsPerMillion As Integer

        ' 10000 is both the limit that decides the result and the unit for the divider thresholds
        ' below.
        productsPerMillion = 10000

        Dim xDB As clDatabase.Database = libLockdown.Globals.GlobalSettings.Database
        Dim xDA As IDbDataAdapter = libLockdown.Globals.GlobalSettings.Database.TableAdapters.ProductPricing.DataAdapter

        ' Builds the out-of-stock query for these IDs on the shared database object. The count on
        ' the next line works on that query, so the two calls must stay in this order.
        _Prices.DBBuild_OutOfStockInProductList(xDB, ProductIDsList)
        PriceCounter = xDB.DBCountQuery(xDA, "PricingID")

        ' Thresholds are checked from the highest down, so the first one exceeded wins. For
        ' example, 25000 prices exceed 20000 and give a divider of 2, while 12000 falls through to
        ' 1.25.
        If PriceCounter > (productsPerMillion * 7) Then
            Divider = 7
        ElseIf PriceCounter > (productsPerMillion * 6) Then
            Divider = 6
        ElseIf PriceCounter > (productsPerMillion * 4) Then
            Divider = 4
        ElseIf PriceCounter > (productsPerMillion * 2) Then
            Divider = 2
        ElseIf PriceCounter > (productsPerMillion * 1.5) Then
            Divider = 1.5
        Else
            Divider = 1.25
        End If

        ' The test is strict, so a count of exactly 10000 still returns False and the batch is
        ' shrunk.
        Return PriceCounter < productsPerMillion
    End Function

End Class
