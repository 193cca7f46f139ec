' Builds an unbound ActiveReports section report that prints one money row per product group and a
' grand-total line at the end. Assigning Products loads the groups and vendor prices and creates
' the group enumerator. FetchData then advances that enumerator once per row and stores the
' current group in _ProductGroup. Detail_Format reads that group, filters the products and the six
' detail lists per product, multiplies quantities by a unit cost and adds each row into the four
' grand-total fields. ReportStart zeroes the page number and totals, the page header and footer
' share _iPageNumber, and ReportFooter_Format prints the totals.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown

''' <summary>
''' One detail row per product group, valuing goods received, adjusted, sold and on hand at EndDate.
''' Set the six detail lists, InventoryProducts, InventoryLocations and dates, then Products, before
''' running.
''' </summary>
Public Class rptINVInventoryAnalysisTotals
    Inherits SectionReport
#Region "Declarations"
    ''' <summary>
    ''' The group for the row being printed. FetchData sets it from the enumerator and sets it to
    ''' Nothing at the end, and Detail_Format reads it.
    ''' </summary>
    Private _ProductGroup As ProductGroup
    ''' <summary>
    ''' Starts as an empty list, so reading Products before assignment gives an empty list. The
    ''' Products setter replaces it, and Detail_Format applies a new GroupID filter to it on each
    ''' row.
    ''' </summary>
    Private _Products As New ProductList
    ''' <summary>
    ''' Created only in the Products setter, and advanced by FetchData, so it stays Nothing until
    ''' Products is assigned.
    ''' </summary>
    Private _ProductGroupEnumerator As ProductGroupList.ProductGroupsEnumerator
    Private _InventoryLocations As New FinancialEntityList
    ''' <summary>
    ''' Filled in the Products setter with vendor prices for the current products. Detail_Format
    ''' looks up an entry by Vendor1ID and product only when LastCost is 0.
    ''' </summary>
    Private _VenProducts As New VendorProductList
    ''' <summary>
    ''' These are running sums over all group rows, shown in ReportFooter.
    ''' </summary>
    Private _ReceiveGrandTotal As Int64, _SalesGrandTotal As Int64, _AdjustGrandTotal As Int64, _EOWGrandTotal As Int64

#End Region

#Region "Properties"
    Public Property StartDate As Date
    ''' <summary>
    ''' The on-hand quantity for the EOW column is taken at this date.
    ''' </summary>
    Public Property EndDate As Date
    Public Property Products As ProductList
        Get
            Return _Products
        End Get
        Set(value As ProductList)
            ' The new list is stored before the lookups below, so MakeListString and the later
            ' GroupID filters both work on it.
            _Products = value
            ' Assigning Products reloads all product groups and restarts the group enumerator. Set
            ' it once per run, before the report starts, because FetchData calls MoveNext on that
            ' enumerator.
            Me._ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, Nothing)
            ' An empty row filter keeps every group DBFind loaded, and only the sort is applied to
            ' the view the enumerator walks.
            Me._ProductGroups.ActivateFilter("", "PrintPriority ASC", DataViewRowState.CurrentRows)
            ' The enumerator is bound to the list held now, so replacing ProductGroups after this
            ' does not change which groups print.
            _ProductGroupEnumerator = Me._ProductGroups.GetEnumerator
            ' Vendor prices are loaded only for products in this list. Detail_Format uses them as
            ' the fallback cost.
            _VenProducts.DBFind(VendorProductList.DBFindEnum.ByProductIDInList, _Products.MakeListString)
        End Set
    End Property
    ''' <summary>
    ''' Its backing field _ProductGroups is reloaded with all groups whenever Products is assigned,
    ''' so groups set here beforehand are replaced.
    ''' </summary>
    Public Property ProductGroups As New ProductGroupList
    Public Property InventoryProductsReceived As InventoryDetailList
    Public Property InventoryProductsAdjustedR As InventoryDetailList
    Public Property InventoryProductsAdjustedC As InventoryDetailList
    Public Property InventoryProductSales As InventoryDetailList
    Public Property InventoryProductsVendorReturns As InventoryDetailList
    Public Property InventoryProductsAdjustedReceived As InventoryDetailList
    Public Property InventoryProducts As InventoryProductList

    ''' <summary>
    ''' Detail_Format reads LastCost and Vendor1ID from this value for each product.
    ''' </summary>
    Public Property InventoryProduct As InventoryProduct
    ''' <summary>
    ''' Starts as an empty list. Detail_Format passes it to GetQtyOnHand for the EOW column.
    ''' </summary>
    Public Property InventoryLocations As FinancialEntityList
        Get
            Return _InventoryLocations
        End Get
        Set(value As FinancialEntityList)
            _InventoryLocations = value
        End Set
    End Property
#End Region

    Private WithEvents lblCatSalesTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCatEOWTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSalesTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAdjustTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblReceiveTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label88 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label89 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCategory As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRange As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCatAdjustTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCatReceiveTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEOWTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
#Region "Control Properties"
    ''' <summary>
    ''' Read by both ReportHeader_Format and PageHeader_Format, so it has to be set before the
    ''' report runs to appear on the pages.
    ''' </summary>
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also names the generated document.
            Me.Document.Name = value
        End Set
    End Property
    ''' <summary>
    ''' Stored only. ReportHeader_Format decides whether the subtitle line shows.
    ''' </summary>
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Counts footers formatted so far. PageFooter_Format adds one per page, PageHeader_Format
    ''' reads it to tell page one from later pages, and ReportStart resets it.
    ''' </summary>
    Dim _iPageNumber As Int64 = 0
    Dim _sTitle As String = "", _sSubTitle As String = ""

    ''' <summary>
    ''' Clears each control field, then lets InitializeComponent create the controls, place them in
    ''' the five sections and add those sections in order.
    ''' </summary>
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
        Me.Shape14 = Nothing
        Me.Label8 = Nothing
        Me.lblTitlePerPage = Nothing
        Me.Label10 = Nothing
        Me.Label88 = Nothing
        Me.Label89 = Nothing
        Me.lblCategory = Nothing
        Me.lblRange = Nothing
        Me.lblCatAdjustTotal = Nothing
        Me.lblCatReceiveTotal = Nothing
        Me.lblSiteName = Nothing
        Me.Line1 = Nothing
        Me.lblPage = Nothing
        Me.txtPageCount = Nothing
        Me.lblPrintDate = Nothing
        Me.lblEOWTotal = Nothing
        Me.txtComment = Nothing
        Me.InitializeComponent()

    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVInventoryAnalysisTotals))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblCategory = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRange = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCatAdjustTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCatReceiveTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCatSalesTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCatEOWTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lblEOWTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSalesTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAdjustTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceiveTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label88 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label89 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCatAdjustTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCatReceiveTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCatSalesTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCatEOWTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEOWTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdjustTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiveTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label89, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCategory, Me.lblRange, Me.lblCatAdjustTotal, Me.lblCatReceiveTotal, Me.lblCatSalesTotal, Me.lblCatEOWTotal})
        Me.Detail.Height = 0.208!
        Me.Detail.Name = "Detail"
        '
        'lblCategory
        '
        Me.lblCategory.Height = 0.2!
        Me.lblCategory.HyperLink = Nothing
        Me.lblCategory.Left = 0.062!
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Style = "white-space: nowrap"
        Me.lblCategory.Text = "Category"
        Me.lblCategory.Top = 0.0!
        Me.lblCategory.Width = 1.937!
        '
        'lblRange
        '
        Me.lblRange.Height = 0.2!
        Me.lblRange.HyperLink = Nothing
        Me.lblRange.Left = 2.05!
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Style = "text-align: right; white-space: nowrap"
        Me.lblRange.Text = "10000-19999"
        Me.lblRange.Top = 0.0!
        Me.lblRange.Width = 0.812!
        '
        'lblCatAdjustTotal
        '
        Me.lblCatAdjustTotal.Height = 0.2!
        Me.lblCatAdjustTotal.HyperLink = Nothing
        Me.lblCatAdjustTotal.Left = 3.989!
        Me.lblCatAdjustTotal.Name = "lblCatAdjustTotal"
        Me.lblCatAdjustTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblCatAdjustTotal.Text = "$99999.00"
        Me.lblCatAdjustTotal.Top = 0.0!
        Me.lblCatAdjustTotal.Width = 0.687!
        '
        'lblCatReceiveTotal
        '
        Me.lblCatReceiveTotal.Height = 0.2!
        Me.lblCatReceiveTotal.HyperLink = Nothing
        Me.lblCatReceiveTotal.Left = 3.082!
        Me.lblCatReceiveTotal.Name = "lblCatReceiveTotal"
        Me.lblCatReceiveTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblCatReceiveTotal.Text = "$99999.00"
        Me.lblCatReceiveTotal.Top = 0.0!
        Me.lblCatReceiveTotal.Width = 0.687!
        '
        'lblCatSalesTotal
        '
        Me.lblCatSalesTotal.Height = 0.2!
        Me.lblCatSalesTotal.HyperLink = Nothing
        Me.lblCatSalesTotal.Left = 4.896!
        Me.lblCatSalesTotal.Name = "lblCatSalesTotal"
        Me.lblCatSalesTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblCatSalesTotal.Text = "$99999.00"
        Me.lblCatSalesTotal.Top = 0.0!
        Me.lblCatSalesTotal.Width = 0.687!
        '
        'lblCatEOWTotal
        '
        Me.lblCatEOWTotal.Height = 0.2!
        Me.lblCatEOWTotal.HyperLink = Nothing
        Me.lblCatEOWTotal.Left = 5.803!
        Me.lblCatEOWTotal.Name = "lblCatEOWTotal"
        Me.lblCatEOWTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblCatEOWTotal.Text = "$99999.00"
        Me.lblCatEOWTotal.Top = 0.0!
        Me.lblCatEOWTotal.Width = 0.687!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8638889!
        Me.ReportHeader.Name = "ReportHeader"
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblEOWTotal, Me.txtComment, Me.lblSalesTotal, Me.lblAdjustTotal, Me.lblReceiveTotal, Me.Label9})
        Me.ReportFooter.Height = 0.5826389!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblEOWTotal
        '
        Me.lblEOWTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblEOWTotal.Height = 0.2!
        Me.lblEOWTotal.HyperLink = Nothing
        Me.lblEOWTotal.Left = 5.583!
        Me.lblEOWTotal.Name = "lblEOWTotal"
        Me.lblEOWTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblEOWTotal.Text = "$99999.00"
        Me.lblEOWTotal.Top = 0.062!
        Me.lblEOWTotal.Width = 0.9070001!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.1875!
        Me.txtComment.Left = 0.0625!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 12pt; font-style: italic; font-weight: bold"
        Me.txtComment.Text = Nothing
        Me.txtComment.Top = 0.375!
        Me.txtComment.Width = 6.3125!
        '
        'lblSalesTotal
        '
        Me.lblSalesTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblSalesTotal.Height = 0.2!
        Me.lblSalesTotal.HyperLink = Nothing
        Me.lblSalesTotal.Left = 4.676!
        Me.lblSalesTotal.Name = "lblSalesTotal"
        Me.lblSalesTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTotal.Text = "$99999.00"
        Me.lblSalesTotal.Top = 0.06200001!
        Me.lblSalesTotal.Width = 0.9070001!
        '
        'lblAdjustTotal
        '
        Me.lblAdjustTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblAdjustTotal.Height = 0.2!
        Me.lblAdjustTotal.HyperLink = Nothing
        Me.lblAdjustTotal.Left = 3.769!
        Me.lblAdjustTotal.Name = "lblAdjustTotal"
        Me.lblAdjustTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblAdjustTotal.Text = "$99999.00"
        Me.lblAdjustTotal.Top = 0.06200001!
        Me.lblAdjustTotal.Width = 0.9069993!
        '
        'lblReceiveTotal
        '
        Me.lblReceiveTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblReceiveTotal.Height = 0.2!
        Me.lblReceiveTotal.HyperLink = Nothing
        Me.lblReceiveTotal.Left = 2.862!
        Me.lblReceiveTotal.Name = "lblReceiveTotal"
        Me.lblReceiveTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblReceiveTotal.Text = "$99999.00"
        Me.lblReceiveTotal.Top = 0.062!
        Me.lblReceiveTotal.Width = 0.9069998!
        '
        'Label9
        '
        Me.Label9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 2.175!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right; white-space: nowrap"
        Me.Label9.Text = "Totals:"
        Me.Label9.Top = 0.06200001!
        Me.Label9.Width = 0.6869998!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label8, Me.lblTitlePerPage, Me.Label10, Me.Label88, Me.Label89, Me.Label1, Me.Label2})
        Me.PageHeader.Height = 0.6249168!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape14.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape14.Height = 0.188!
        Me.Shape14.Left = 3.72529E-09!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.427!
        Me.Shape14.Width = 6.49!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.062!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label8.Text = "Category"
        Me.Label8.Top = 0.415!
        Me.Label8.Width = 1.937!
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
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 2.05!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label10.Text = "Range"
        Me.Label10.Top = 0.415!
        Me.Label10.Width = 0.812!
        '
        'Label88
        '
        Me.Label88.Height = 0.2!
        Me.Label88.HyperLink = Nothing
        Me.Label88.Left = 3.989!
        Me.Label88.Name = "Label88"
        Me.Label88.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label88.Text = "Adjust "
        Me.Label88.Top = 0.415!
        Me.Label88.Width = 0.687!
        '
        'Label89
        '
        Me.Label89.Height = 0.2!
        Me.Label89.HyperLink = Nothing
        Me.Label89.Left = 3.082!
        Me.Label89.Name = "Label89"
        Me.Label89.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label89.Text = "Receive "
        Me.Label89.Top = 0.415!
        Me.Label89.Width = 0.687!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 4.896!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label1.Text = "Sales"
        Me.Label1.Top = 0.415!
        Me.Label1.Width = 0.687!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.803!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label2.Text = "EOW "
        Me.Label2.Top = 0.415!
        Me.Label2.Width = 0.687!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.5208333!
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
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.0625!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.3855!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'rptINVInventoryAnalysisTotals
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.531418!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bol" &
            "d; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCatAdjustTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCatReceiveTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCatSalesTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCatEOWTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEOWTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdjustTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiveTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label89, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Each page's header formats before its footer, so PageHeader_Format sees 0 on page one
        ' and the previous page's number afterwards.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)
        ' The total after "of" comes from txtPageCount, whose summary type is PageCount.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' This prints two lines, the date and then the user's display name, and lblPrintDate is
        ' tall enough for both.
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString & vbCrLf & "By " & libLockdown.Globals.GlobalSettings.CurrentUser.DisplayName

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The text is set on every page, even while the label is hidden, so it is already filled
        ' once the label becomes visible.
        lblTitlePerPage.Text = _sTitle
        ' Page one always shows its column headings. Later pages follow the user's header/footer
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else : PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' The per-page title appears from page two on, because the report header carries the title
        ' on page one.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    ''' <summary>
    ''' Sets the title on the report header, which prints only at the start of the report.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' SubTitle must not be Nothing. An empty string hides the subtitle line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else : lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ActiveReports raises ReportStart before it fetches any data, so these resets happen before
    ''' the first FetchData and Detail_Format.
    ''' </summary>
    Private Sub rptINVInventoryAnalysis_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        ' This restarts page numbering so a rerun counts from page one.
        _iPageNumber = 0
        _ReceiveGrandTotal = 0
        _SalesGrandTotal = 0
        _AdjustGrandTotal = 0
        _EOWGrandTotal = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' After the last group, FetchData leaves _ProductGroup as Nothing. A format at that point
        ' leaves the labels and the grand totals unchanged.
        If _ProductGroup Is Nothing Then Exit Sub
        ' iOH has no As clause of its own, so it takes Int32 from the same Dim. All quantities are
        ' Int32 and widen to Int64 when multiplied by iPrice.
        Dim iOH, iReceived As Int32, iSold As Int32, iAdj As Int32
        ' The four row totals restart at 0 for every group, while the grand totals carry on across
        ' rows.
        Dim iPrice As Int64, lReceiveTotal As Int64 = 0, lSoldTotal As Int64 = 0, lAdjustTotal As Int64 = 0, lEOWTotal As Int64 = 0
        ' The GroupID filter stays on _Products after this row. The next row replaces it.
        _Products.ActivateFilter("GroupID=" & _ProductGroup.GroupID, "", DataViewRowState.CurrentRows)
        ' Only products of the current group are visited. A group with no products prints 0 in
        ' every column. For example, product A with 10 received, -2 C-adjusted, 5 sold and 20 on
        ' hand at cost 100, plus product B with only 3 on hand at 100, give Receive 1000, Adjust
        ' -200, Sales 500 and EOW 2300.
        For Each prod As Product In _Products
            ' Each detail list is narrowed to this product before summing, so all six must be set
            ' before the report runs.
            Me.InventoryProductsReceived.ActivateFilter("ProductID= " & prod.ProductID, "PurchaseName ASC", DataViewRowState.CurrentRows)
            Me.InventoryProductsAdjustedC.ActivateFilter("ProductID= " & prod.ProductID, "PurchaseName ASC", DataViewRowState.CurrentRows)
            Me.InventoryProductsAdjustedR.ActivateFilter("ProductID= " & prod.ProductID, "PurchaseName ASC", DataViewRowState.CurrentRows)
            Me.InventoryProductSales.ActivateFilter("ProductID= " & prod.ProductID, "PurchaseName ASC", DataViewRowState.CurrentRows)
            Me.InventoryProductsVendorReturns.ActivateFilter("ProductID= " & prod.ProductID, "PurchaseName ASC", DataViewRowState.CurrentRows)
            Me.InventoryProductsAdjustedReceived.ActivateFilter("ProductID= " & prod.ProductID, "PurchaseName ASC", DataViewRowState.CurrentRows)
            ' This writes the public InventoryProduct property, which ends up holding the last
            ' product seen.
            _InventoryProduct = Me.InventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, prod.ProductID)
            ' All three counters restart per product because each assignment below depends on a
            ' non-empty list.
            iReceived = 0
            iAdj = 0
            iSold = 0
            ' The Receive column adds four kinds of movement: receipts, R adjustments, vendor
            ' returns and adjusted receipts. Only C adjustments feed the Adjust column.
            If Me.InventoryProductsReceived IsNot Nothing Then
                ' Each of these four blocks adds to iReceived, so their order does not matter. A
                ' list that is Nothing or has no rows for this product contributes 0.
                If Me.InventoryProductsReceived.Count > 0 Then iReceived += Me.InventoryProductsReceived.Sum(InventoryDetailList.SumEnum.QtyReceived)
            End If
            If Me.InventoryProductsAdjustedR IsNot Nothing Then
                If Me.InventoryProductsAdjustedR.Count > 0 Then iReceived += Me.InventoryProductsAdjustedR.Sum(InventoryDetailList.SumEnum.QtyReceived)
            End If
            If Me.InventoryProductsVendorReturns IsNot Nothing Then
                If Me.InventoryProductsVendorReturns.Count > 0 Then iReceived += Me.InventoryProductsVendorReturns.Sum(InventoryDetailList.SumEnum.QtyReceived)
            End If
            If Me.InventoryProductsAdjustedReceived IsNot Nothing Then
                If Me.InventoryProductsAdjustedReceived.Count > 0 Then iReceived += Me.InventoryProductsAdjustedReceived.Sum(InventoryDetailList.SumEnum.QtyReceived)
            End If
            If Me.InventoryProductsAdjustedC IsNot Nothing Then
                ' iAdj is assigned rather than added because only one list feeds it. It keeps its
                ' 0 when that list is Nothing or empty for this product.
                If Me.InventoryProductsAdjustedC.Count > 0 Then iAdj = Me.InventoryProductsAdjustedC.Sum(InventoryDetailList.SumEnum.QtyReceived)
            End If
            If Me.InventoryProductSales IsNot Nothing Then
                ' Sales uses the Sold sum, while the other columns use Count.
                If Me.InventoryProductSales.Count > 0 Then iSold = Me.InventoryProductSales.Sum(InventoryDetailList.SumEnum.QtyOrdered)
            End If
            ' On-hand quantity is taken at EndDate across InventoryLocations.
            iOH = prod.GetQtyOnHand(Nothing, Me.InventoryLocations, Me.EndDate, False)
            ' LastCost comes from the InventoryProducts entry found for this product above.
            iPrice = _InventoryProduct.LastCost
            ' When there is no last cost, the price falls back to vendor price per sale piece. It
            ' is 0 when Vendor1 has no vendor product or its piece count is not positive, and a 0
            ' price adds nothing to any column.
            If iPrice = 0 Then
                ' Looks up the price in the vendor products loaded by the Products setter, keyed
                ' by this product's Vendor1ID and its ProductID.
                Dim venProd As VendorProduct = _VenProducts.Find(VendorProductList.FindByTwoEnum.ByVendorIDProductID, _InventoryProduct.Vendor1ID, prod.ProductID, False)
                If IsNothing(venProd) = False AndAlso venProd.SalePiecesPerUnit > 0 Then
                    ' The quotient is rounded to a whole number when stored in Int64, e.g. 1000 /
                    ' 3 = 333.33 stores 333.
                    iPrice = venProd.VendorPrice / venProd.SalePiecesPerUnit
                Else : iPrice = 0
                End If
            End If
            ' Each column is quantity times unit price, worked out in Int64, e.g. 12 sold at 250
            ' adds 3000.
            lSoldTotal += (iSold * iPrice)
            lEOWTotal += (iOH * iPrice)
            lAdjustTotal += (iAdj * iPrice)
            lReceiveTotal += (iReceived * iPrice)
        Next
        ' The row shows the group's name and its item-code range. For example, MinItemCode 100 and
        ' MaxItemCode 199 print "100-199".
        lblCategory.Text = _ProductGroup.Name
        lblRange.Text = _ProductGroup.MinItemCode.ToString & "-" & _ProductGroup.MaxItemCode.ToString

        ' The labels are filled only after every product of the group has been added in.
        lblCatReceiveTotal.Text = MoneyFormat(lReceiveTotal)
        lblCatAdjustTotal.Text = MoneyFormat(lAdjustTotal)
        lblCatSalesTotal.Text = MoneyFormat(lSoldTotal)
        lblCatEOWTotal.Text = MoneyFormat(lEOWTotal)
        ' Grand totals build up over every detail row and are shown only in ReportFooter.
        ' ReportStart zeroes them, so each run starts from zero.
        _ReceiveGrandTotal += lReceiveTotal
        _SalesGrandTotal += lSoldTotal
        _AdjustGrandTotal += lAdjustTotal
        _EOWGrandTotal += lEOWTotal
    End Sub

    ''' <summary>
    ''' Drives the unbound report. ActiveReports raises this before each detail row and stops
    ''' fetching once EOF is True.
    ''' </summary>
    Private Sub rptINVInventoryAnalysisTotals_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' Groups come one per detail row in PrintPriority order. At the end _ProductGroup is
        ' cleared so Detail_Format exits early.
        If _ProductGroupEnumerator.MoveNext = True Then
            ' EOF False tells the engine another row follows, so Detail_Format runs next with this
            ' group.
            eArgs.EOF = False
            _ProductGroup = _ProductGroupEnumerator.Current
        Else
            ' With three groups, MoveNext succeeds three times and the fourth call ends the report
            ' after three detail rows.
            eArgs.EOF = True
            _ProductGroup = Nothing
        End If

    End Sub

    ''' <summary>
    ''' ReportFooter formats after the last detail row, so the totals here include every group
    ''' printed.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblEOWTotal.Text = MoneyFormat(_EOWGrandTotal)
        lblReceiveTotal.Text = MoneyFormat(_ReceiveGrandTotal)
        lblAdjustTotal.Text = MoneyFormat(_AdjustGrandTotal)
        lblSalesTotal.Text = MoneyFormat(_SalesGrandTotal)
    End Sub

End Class
