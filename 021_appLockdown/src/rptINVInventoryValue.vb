' Prints an inventory value report with one row per product. ReportStart first loads the inventory
' accounts of every chosen location and, when an end date is used, the account changes made since
' that date. FetchData then walks the Products enumerator one product per row. Detail_Format works
' out each row's quantity, highest average cost and extended value, either from balances rolled
' back to the end date or from current figures, and adds the value to a running total that
' ReportFooter_Format prints and then clears. A page counter raised in the page footer and reset
' at report start lets the page header tell the first page from later ones.
Imports libLockdown
Imports GrapeCity.ActiveReports

''' <summary>
''' Section report that prints one row per product in Products, summed or compared across
''' InventoryLocations, then a grand total of the extended values in the report footer.
''' </summary>
Public Class rptINVInventoryValue
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Running sum of each row's extended value from Detail_Format; it is printed and zeroed in
    ''' ReportFooter_Format.
    ''' </summary>
    Private _TotalCost As Long
    Private _TotalQty As Long
    Private _Products As ProductList
    ''' <summary>
    ''' The product of the current row, set by FetchData before Detail_Format reads it, and Nothing
    ''' after the last product.
    ''' </summary>
    Private _Product As Product
    Private _InventoryLocations As FinancialEntityList
    Private _ProductEnumerator As ProductList.ProductsEnumerator
    ''' <summary>
    ''' Filled in ReportStart with the inventory accounts of every location; Detail_Format searches
    ''' it and passes it to each Product calculation.
    ''' </summary>
    Private _ProductAccounts As AccountList = New AccountList()
    ''' <summary>
    ''' Holds all inventory asset accounts by number, not per location; Detail_Format narrows them
    ''' by location and product with Find.
    ''' </summary>
    Private _InventoryAssetAccts As AccountList = New AccountList()
    Private _EndDate As Date
    Private _UseEndDate As Boolean
    ''' <summary>
    ''' Created and read only when UseEndDate is True, so it stays Nothing on current-value runs.
    ''' </summary>
    Private _AccountChanges As clDatabase.AccountChanges
    Private _ShowQtyAvailable As Boolean
    ''' <summary>
    ''' Raised once per page footer, so while a page header is formatted it holds the number of
    ''' pages already finished.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    ''' <summary>
    ''' Must not be Nothing, because the setter asks the list for its enumerator at once.
    ''' </summary>
    Public Property Products As ProductList
        Get
            Return _Products
        End Get
        Set(ByVal value As ProductList)
            _Products = value
            ' The enumerator is created only here and FetchData only moves it forward, so Products
            ' must be set before each run of the report.
            _ProductEnumerator = _Products.GetEnumerator()
        End Set
    End Property
    ''' <summary>
    ''' Must be set before the run, since ReportStart and every row loop over these locations.
    ''' </summary>
    Public Property InventoryLocations As FinancialEntityList
        Get
            Return _InventoryLocations
        End Get
        Set(ByVal value As FinancialEntityList)
            _InventoryLocations = value
        End Set
    End Property
    ''' <summary>
    ''' Read only when UseEndDate is True, both as the date the account changes are counted from and
    ''' as the date for average costs.
    ''' </summary>
    Public Property EndDate As Date
        Get
            Return _EndDate
        End Get
        Set(ByVal value As Date)
            _EndDate = value
        End Set
    End Property
    ''' <summary>
    ''' Chooses in Detail_Format between figures rolled back to EndDate and figures taken at the
    ''' current time.
    ''' </summary>
    Public Property UseEndDate As Boolean
        Get
            Return _UseEndDate
        End Get
        Set(ByVal value As Boolean)
            _UseEndDate = value
        End Set
    End Property
    ''' <summary>
    ''' Has effect only when UseEndDate is False; it switches the quantity from plain on hand to
    ''' available, with an optional breakdown.
    ''' </summary>
    Public Property ShowQtyAvailable As Boolean
        Get
            Return _ShowQtyAvailable
        End Get
        Set(ByVal value As Boolean)
            _ShowQtyAvailable = value
        End Set
    End Property
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set
            _sTitle = value
            ' The generated document carries the same name as the title.
            Me.Document.Name = value
        End Set
    End Property
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set
            _sSubTitle = value
        End Set
    End Property
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    ''' <summary>
    ''' Starts hidden; ReportHeader_Format shows it only when SubTitle is not empty.
    ''' </summary>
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
    ''' <summary>
    ''' Starts hidden; PageHeader_Format shows it from the second page on.
    ''' </summary>
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAvgCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExtendedCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its PageCount summary supplies the total page count that follows the "Page N of " text set
    ''' in PageFooter_Format.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(rptINVInventoryValue))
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
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAvgCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExtendedCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAvgCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtendedCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblQty, Me.lblAvgCost, Me.lblExtendedCost})
        Me.Detail.Height = 0.1979167!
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
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount})
        Me.ReportFooter.Height = 0.3125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.Label10, Me.Label11, Me.Label12})
        Me.PageHeader.Height = 0.5416667!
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
        Me.Shape8.Left = 6.25!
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
        Me.Shape11.Left = 6.25!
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
        Me.Shape12.Left = 6.125!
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
        Me.Shape13.Left = 6.25!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.3125!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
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
        Me.Label8.Left = 0.6875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.3125!
        Me.Label8.Width = 3.8125!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.5!
        Me.Line2.Y2 = 0.5!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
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
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 3.125!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: right"
        Me.Label10.Text = "(On Hand/Committed)     Qty"
        Me.Label10.Top = 0.3125!
        Me.Label10.Width = 1.875!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 5.0!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: right"
        Me.Label11.Text = "Avg Cost"
        Me.Label11.Top = 0.3125!
        Me.Label11.Width = 0.625!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.625!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: right"
        Me.Label12.Text = "SubTTL"
        Me.Label12.Top = 0.3125!
        Me.Label12.Width = 0.75!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.2!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0625!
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
        Me.lblProduct.Left = 0.6874999!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "white-space: nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 3.8125!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 3.125!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0!
        Me.lblQty.Width = 1.875!
        '
        'lblAvgCost
        '
        Me.lblAvgCost.Height = 0.2!
        Me.lblAvgCost.HyperLink = Nothing
        Me.lblAvgCost.Left = 4.989583!
        Me.lblAvgCost.Name = "lblAvgCost"
        Me.lblAvgCost.Style = "text-align: right; white-space: nowrap"
        Me.lblAvgCost.Text = "Avg Cost"
        Me.lblAvgCost.Top = 0.0!
        Me.lblAvgCost.Width = 0.625!
        '
        'lblExtendedCost
        '
        Me.lblExtendedCost.Height = 0.2!
        Me.lblExtendedCost.HyperLink = Nothing
        Me.lblExtendedCost.Left = 5.625!
        Me.lblExtendedCost.Name = "lblExtendedCost"
        Me.lblExtendedCost.Style = "text-align: right; white-space: nowrap"
        Me.lblExtendedCost.Text = "lblSubTTL"
        Me.lblExtendedCost.Top = 0.0!
        Me.lblExtendedCost.Width = 0.78125!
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
        Me.lblTotalAmount.Left = 5.375!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Ext. Price"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.03125!
        '
        'rptINVInventoryValue
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.489583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
            " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAvgCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtendedCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The counter is raised in the footer, so it is still 0 while the first page header is
        ' formatted.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The trailing "of " is completed by txtPageCount, which sits just to the right.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The printed date is the date the report runs, not EndDate.
        lblPrintDate.Text = "Printed " & Now.Date.ToShortDateString
    End Sub

    ''' <summary>
    ''' ReportStart fires before the first FetchData, so both account lists and the changes are
    ''' ready before any row is formatted.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        ' Reset so page numbering starts again when the report is run another time.
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        ' The loop below loads the accounts of every location into this one list, so it is emptied
        ' first.
        _ProductAccounts.Clear()
        For Each fe As FinancialEntity In _InventoryLocations
            ' Each call adds the accounts of one location to the list, so several locations build
            ' one combined list.
            _ProductAccounts.DBFindInventoryAccounts(False, 0, fe.EntityID)
        Next fe
        _InventoryAssetAccts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.ASSET_INVENTORY)
        ' _AccountChanges is loaded only when an end date is used, and Detail_Format reads it only
        ' in that same case.
        If _UseEndDate Then
            _AccountChanges = New clDatabase.AccountChanges
            ' Changes after this date are later taken off current balances to get the balance as
            ' of the end date, e.g. a balance of 100 with changes of 30 since then gives 70.
            _AccountChanges.SinceDate = _EndDate
            ' All changes go into this one object through three loads, and GetBalanceChangeByID
            ' later reads them for any account found in the rows.
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, False, 0, 99)
            For Each acct As Account In _InventoryAssetAccts
                _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, False, acct.AccountID, 0)
            Next
            _AccountChanges.LoadChangesByAccountNumber(GlobalSettings.Database)
        End If
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its page header; later pages follow the user option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' The per-page title appears only from the second page on, where the report header with
        ' the large title is not printed.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        Else
            lblTitlePerPage.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The report header prints once, on the first page only, so the large title and subtitle are
    ''' set here.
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

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim acct As Account
        ' Locals start at zero on every call, so the quantity sums below begin fresh for each
        ' product.
        Dim iAmount As Integer
        Dim lTotalValue As Long
        Dim lAmount As Long
        Dim bCommitted As Boolean = False
        Dim lAvailable As Integer
        Dim lCommitted As Integer
        Dim lBackordered As Integer
        Dim lQtyOnHand As Integer
        Dim dUnitCost As Decimal
        Dim dMaxUnitCost As Decimal
        Dim fe As FinancialEntity
        ' Reset on every row, because a row hidden below would otherwise stay hidden for the
        ' following products.
        Detail.Visible = True
        ' _Product is Nothing once FetchData has run past the last product.
        If _Product IsNot Nothing Then
            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription

            ' Historical path: quantities and values come from account balances with the changes
            ' since EndDate removed.
            If _UseEndDate Then
                For Each fe In InventoryLocations
                    acct = _ProductAccounts.Find(AccountList.AccountType.INVENTORY_QTY_ONHAND, fe, Nothing, _Product.ProductID, 0, False)
                    ' Quantities are not scaled, e.g. balances of 40 and 60 at two locations with
                    ' 10 of changes since the end date give 90.
                    If acct IsNot Nothing Then iAmount += acct.Balance - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                Next
                dMaxUnitCost = 0.0
                lTotalValue = 0
                ' Each location's asset account and average cost are taken in the same pass.
                For Each fe In _InventoryLocations
                    acct = _InventoryAssetAccts.Find(AccountList.AccountType.ASSET_INVENTORY, fe, Nothing, _Product.ProductID, 0, False)
                    If acct Is Nothing Then
                        ' A location without an inventory asset account adds nothing to the value.
                    Else
                        ' The balance is scaled by 100 before the changes since the end date are
                        ' taken off, e.g. a balance of 12.34 adds 1234 less those changes.
                        lTotalValue += acct.BalancePrecise * 100 - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
                    End If
                    ' The highest per-location average cost is kept, not a weighted one, e.g. 2.50
                    ' at one location and 3.10 at another shows 3.10; the value stays scaled by
                    ' 100.
                    dUnitCost = MoneyFormat(_Product.GetAverageCost(_ProductAccounts, fe, _EndDate, False) * 100)
                    If dUnitCost > dMaxUnitCost Then
                        dMaxUnitCost = dUnitCost
                    End If
                Next
                ' Only when an end date is used are inactive products with no value left off the
                ' report.
                If _Product.IsActive = False And lTotalValue = 0 Then
                    Detail.Visible = False
                End If
            Else
                ' Current path: every figure is taken as of Now from the location accounts in
                ' _ProductAccounts.
                If _ShowQtyAvailable Then
                    iAmount = 0 : lCommitted = 0 : lBackordered = 0 : lQtyOnHand = 0
                    For Each fe In _InventoryLocations
                        ' Each of the four amounts is summed over the locations before the
                        ' breakdown test below.
                        iAmount += _Product.GetQtyAvailable(_ProductAccounts, fe, Now, True)
                        lCommitted += _Product.GetKitCommitted(_ProductAccounts, fe, Now, True)
                        lBackordered += _Product.GetQtyBackordered(_ProductAccounts, fe, Now, True)
                        lQtyOnHand += _Product.GetQtyOnHand(_ProductAccounts, fe, Now, True)
                    Next
                    ' The breakdown is shown only when there is stock on hand and some of it is
                    ' committed or backordered; otherwise only the single quantity is printed.
                    If (lQtyOnHand <> 0) And (lCommitted <> 0 Or lBackordered <> 0) Then bCommitted = True
                Else
                    ' Here the whole location list goes in one call instead of a loop per
                    ' location.
                    iAmount = _Product.GetQtyOnHand(_ProductAccounts, _InventoryLocations, Now, True)
                End If
                lTotalValue = 0
                dMaxUnitCost = 0.0
                For Each fe In _InventoryLocations
                    ' The highest cost is kept here as well, e.g. 2.50 and 3.10 at two locations
                    ' gives 3.10.
                    dUnitCost = MoneyFormat(_Product.GetAverageCost(_ProductAccounts, fe, Now, True) * 100)
                    If dUnitCost > dMaxUnitCost Then
                        dMaxUnitCost = dUnitCost
                    End If
                    ' The extended value is the sum of each location's inventory value, not the
                    ' quantity times the highest cost.
                    lTotalValue += _Product.GetInventoryValue(_ProductAccounts, fe, Now, True)
                Next
            End If

            ' bCommitted is set only on the available-quantity path, so end-date rows and plain
            ' on-hand rows always print a single number.
            If bCommitted Then
                ' With on hand 10, committed 3, backordered 2 and an available amount of 5 this
                ' prints "(10 - 5)  5".
                lblQty.Text = "(" & lQtyOnHand & " - " & lCommitted + lBackordered & ")  " & iAmount
            Else
                lblQty.Text = iAmount
            End If

            ' dMaxUnitCost is still scaled by 100 from MoneyFormat above when it is passed to
            ' MoneyFormatExtended.
            lblAvgCost.Text = MoneyFormatExtended(dMaxUnitCost)
            lblExtendedCost.Text = MoneyFormat(lTotalValue)
            ' Rows hidden at the end date add nothing here, since a row is hidden only when its
            ' value is 0.
            _TotalCost += lTotalValue
            _TotalQty += iAmount
        End If
    End Sub

    ''' <summary>
    ''' ActiveReports calls this before each detail row, and setting EOF to True ends the detail
    ''' section and leads on to the report footer.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData
        ' EOF stays False while products remain, so Detail_Format runs once per product.
        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The footer prints once, after the last product, so _TotalCost then holds the sum of every
    ''' row's extended value.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        ' The totals are cleared after printing so a second run does not add onto the first.
        lblTotalAmount.Text = MoneyFormat(_TotalCost)
        _TotalCost = 0
        _TotalQty = 0
    End Sub
End Class
