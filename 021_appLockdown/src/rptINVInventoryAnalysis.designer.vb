Option Strict Off
Option Explicit On
Imports libLockdown
Partial Public Class rptINVInventoryAnalysis

    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Products As ProductList
    Private _Product As Product
    Private _ProductGroup As ProductGroup
    Private _ProductGroups As New ProductGroupList
    Private _ProductEnumerator As ProductList.ProductsEnumerator
    Private _EOWValueTotal As Long
    Private _VarianceTotal As Long
    Private _ProductAccounts As New AccountList
    Private _VenProducts As New VendorProductList
    Private _NewPageOnProductGroupChange As Boolean = False
    Private _InventoryLocations As New FinancialEntityList

    Public Property NewPageOnProductGroupChange() As Boolean
        Get
            NewPageOnProductGroupChange = _NewPageOnProductGroupChange
        End Get
        Set(ByVal Value As Boolean)
            _NewPageOnProductGroupChange = Value
        End Set
    End Property
#Region "Global Properties"
    Public Property Products() As ProductList
        Get
            Products = _Products
        End Get
        Set(ByVal Value As ProductList)
            _Products = Value
            _ProductEnumerator = _Products.GetEnumerator
            _ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, Nothing)
            _VenProducts.DBFind(VendorProductList.DBFindEnum.ByProductIDInList, _Products.MakeListString)
        End Set
    End Property
    Public Property InventoryLocations As FinancialEntityList
        Get
            Return _InventoryLocations
        End Get
        Set(value As FinancialEntityList)
            _InventoryLocations = value
        End Set
    End Property
    Public Property StartDate As Date
    Public Property EndDate As Date
    Public Property InventoryProductsReceived As InventoryDetailList
    Public Property InventoryProductsAdjustedC As InventoryDetailList
    Public Property InventoryProductsAdjustedR As InventoryDetailList
    Public Property InventoryProductSales As InventoryDetailList
    Public Property InventoryProductsVariance As InventoryDetailList
    Public Property InventoryProductsVendorReturns As InventoryDetailList
    Public Property InventoryProductsAdjustedReceived As InventoryDetailList
    Public Property InventoryProducts As InventoryProductList
    Public Property InventoryProduct As InventoryProduct
    Public Property Shade As Boolean

#End Region

#Region "Private Header"
    Private WithEvents ProductGroupHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents lblCategory As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
#End Region

#Region "Private Footer"
    Private WithEvents ProductGroupFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents lblItemCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblBeginQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblReceivedQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblReceivedValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCalculated As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAdjustQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAdjustValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblEOWCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblEOWValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblVariance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblVarianceValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCategoryTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalEOWValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalVarianceValue As GrapeCity.ActiveReports.SectionReportModel.Label
#End Region

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property Title() As String
        Get
            Title = _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            Document.Name = Value
        End Set
    End Property
    Public Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

#Region "Private Report"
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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblItemName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lineCountLine As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
#End Region
    Public Sub New()
        MyBase.New()
        'This call is required by the report designer.
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVInventoryAnalysis))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblItemName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lineCountLine = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblItemCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBeginQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceivedQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceivedValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCalculated = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAdjustQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAdjustValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEOWCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEOWValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVariance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVarianceValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ProductGroupHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblCategory = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ProductGroupFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCategoryTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalEOWValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalVarianceValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblItemName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItemCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBeginQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceivedQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceivedValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCalculated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdjustQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdjustValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEOWCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEOWValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVariance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVarianceValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategoryTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalEOWValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalVarianceValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblItemName, Me.lineCountLine, Me.lblItemCost, Me.lblBeginQty, Me.lblReceivedQty, Me.lblReceivedValue, Me.lblSales, Me.lblCalculated, Me.lblAdjustQty, Me.lblAdjustValue, Me.lblEOWCount, Me.lblEOWValue, Me.lblVariance, Me.lblVarianceValue})
        Me.Detail.Height = 0.208!
        Me.Detail.Name = "Detail"
        '
        'lblItemName
        '
        Me.lblItemName.Height = 0.2!
        Me.lblItemName.HyperLink = Nothing
        Me.lblItemName.Left = 0!
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Style = "font-size: 9pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblItemName.Text = "Item Name"
        Me.lblItemName.Top = 0.008!
        Me.lblItemName.Width = 2.063!
        '
        'lineCountLine
        '
        Me.lineCountLine.Height = 0!
        Me.lineCountLine.Left = 0.312!
        Me.lineCountLine.LineWeight = 1.0!
        Me.lineCountLine.Name = "lineCountLine"
        Me.lineCountLine.Top = 0.2!
        Me.lineCountLine.Visible = False
        Me.lineCountLine.Width = 9.439!
        Me.lineCountLine.X1 = 0.312!
        Me.lineCountLine.X2 = 9.751!
        Me.lineCountLine.Y1 = 0.2!
        Me.lineCountLine.Y2 = 0.2!
        '
        'lblItemCost
        '
        Me.lblItemCost.Height = 0.2!
        Me.lblItemCost.HyperLink = Nothing
        Me.lblItemCost.Left = 2.063!
        Me.lblItemCost.Name = "lblItemCost"
        Me.lblItemCost.Style = "font-size: 9pt; text-align: right"
        Me.lblItemCost.Text = "$999,999.00"
        Me.lblItemCost.Top = 0.008!
        Me.lblItemCost.Width = 0.7289999!
        '
        'lblBeginQty
        '
        Me.lblBeginQty.Height = 0.2!
        Me.lblBeginQty.HyperLink = Nothing
        Me.lblBeginQty.Left = 2.792!
        Me.lblBeginQty.Name = "lblBeginQty"
        Me.lblBeginQty.Style = "font-size: 9pt; text-align: right"
        Me.lblBeginQty.Text = "99999"
        Me.lblBeginQty.Top = 0.008!
        Me.lblBeginQty.Width = 0.6980002!
        '
        'lblReceivedQty
        '
        Me.lblReceivedQty.Height = 0.2!
        Me.lblReceivedQty.HyperLink = Nothing
        Me.lblReceivedQty.Left = 3.573!
        Me.lblReceivedQty.Name = "lblReceivedQty"
        Me.lblReceivedQty.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblReceivedQty.Text = "99999"
        Me.lblReceivedQty.Top = 0.008!
        Me.lblReceivedQty.Width = 0.3850002!
        '
        'lblReceivedValue
        '
        Me.lblReceivedValue.Height = 0.2!
        Me.lblReceivedValue.HyperLink = Nothing
        Me.lblReceivedValue.Left = 3.958!
        Me.lblReceivedValue.Name = "lblReceivedValue"
        Me.lblReceivedValue.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblReceivedValue.Text = "$999,999.00"
        Me.lblReceivedValue.Top = 0!
        Me.lblReceivedValue.Width = 0.729!
        '
        'lblSales
        '
        Me.lblSales.Height = 0.2!
        Me.lblSales.HyperLink = Nothing
        Me.lblSales.Left = 5.853!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblSales.Text = "99999"
        Me.lblSales.Top = 0!
        Me.lblSales.Width = 0.4680009!
        '
        'lblCalculated
        '
        Me.lblCalculated.Height = 0.2!
        Me.lblCalculated.HyperLink = Nothing
        Me.lblCalculated.Left = 6.321!
        Me.lblCalculated.Name = "lblCalculated"
        Me.lblCalculated.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblCalculated.Text = "99999"
        Me.lblCalculated.Top = 0!
        Me.lblCalculated.Width = 0.7289993!
        '
        'lblAdjustQty
        '
        Me.lblAdjustQty.Height = 0.2!
        Me.lblAdjustQty.HyperLink = Nothing
        Me.lblAdjustQty.Left = 4.739!
        Me.lblAdjustQty.Name = "lblAdjustQty"
        Me.lblAdjustQty.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblAdjustQty.Text = "99999"
        Me.lblAdjustQty.Top = 0.00800003!
        Me.lblAdjustQty.Width = 0.3850002!
        '
        'lblAdjustValue
        '
        Me.lblAdjustValue.Height = 0.2!
        Me.lblAdjustValue.HyperLink = Nothing
        Me.lblAdjustValue.Left = 5.124!
        Me.lblAdjustValue.Name = "lblAdjustValue"
        Me.lblAdjustValue.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblAdjustValue.Text = "$999,999.00"
        Me.lblAdjustValue.Top = 2.980232E-08!
        Me.lblAdjustValue.Width = 0.729!
        '
        'lblEOWCount
        '
        Me.lblEOWCount.Height = 0.2!
        Me.lblEOWCount.HyperLink = Nothing
        Me.lblEOWCount.Left = 7.05!
        Me.lblEOWCount.Name = "lblEOWCount"
        Me.lblEOWCount.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblEOWCount.Text = "99999"
        Me.lblEOWCount.Top = 0!
        Me.lblEOWCount.Width = 0.802!
        '
        'lblEOWValue
        '
        Me.lblEOWValue.Height = 0.2!
        Me.lblEOWValue.HyperLink = Nothing
        Me.lblEOWValue.Left = 7.852!
        Me.lblEOWValue.Name = "lblEOWValue"
        Me.lblEOWValue.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblEOWValue.Text = "$999,999.00"
        Me.lblEOWValue.Top = 0!
        Me.lblEOWValue.Width = 0.729!
        '
        'lblVariance
        '
        Me.lblVariance.Height = 0.2!
        Me.lblVariance.HyperLink = Nothing
        Me.lblVariance.Left = 8.581!
        Me.lblVariance.Name = "lblVariance"
        Me.lblVariance.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblVariance.Text = "99999"
        Me.lblVariance.Top = 0!
        Me.lblVariance.Width = 0.6140007!
        '
        'lblVarianceValue
        '
        Me.lblVarianceValue.Height = 0.2!
        Me.lblVarianceValue.HyperLink = Nothing
        Me.lblVarianceValue.Left = 9.257!
        Me.lblVarianceValue.Name = "lblVarianceValue"
        Me.lblVarianceValue.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblVarianceValue.Text = "$999,999.00"
        Me.lblVarianceValue.Top = 0!
        Me.lblVarianceValue.Width = 0.729!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape1, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13})
        Me.ReportHeader.Height = 0.8541667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 2.271!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.562!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 2.271!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.062!
        Me.lblTitle.Width = 5.5!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.25!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.062!
        Me.Shape1.Width = 9.501!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.3125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.3125!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.4375!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.3125!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 9.624001!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.07499981!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 9.624001!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 9.499001!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 9.624001!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.2173612!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.4493056!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 2.271!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.5730833!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 3.042!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.062!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.000500001!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.062!
        Me.Line1.Width = 9.9235!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 9.986!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.062!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 8.986!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.071!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 9.673!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.071!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.3245!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.06200001!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018" & vbCrLf & "By ADMIN ACCOUNT"
        Me.lblPrintDate.Top = 0.071!
        Me.lblPrintDate.Width = 1.7505!
        '
        'ProductGroupHeader
        '
        Me.ProductGroupHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape6, Me.lblCategory, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label9, Me.Label10, Me.Label7, Me.Label8, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.Label27, Me.Label28})
        Me.ProductGroupHeader.DataField = "GroupID"
        Me.ProductGroupHeader.Height = 0.49!
        Me.ProductGroupHeader.Name = "ProductGroupHeader"
        '
        'Shape6
        '
        Me.Shape6.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape6.Height = 0.465!
        Me.Shape6.Left = 0!
        Me.Shape6.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape6.Top = 0.025!
        Me.Shape6.Width = 9.9995!
        '
        'lblCategory
        '
        Me.lblCategory.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCategory.Height = 0.2!
        Me.lblCategory.HyperLink = Nothing
        Me.lblCategory.Left = 0!
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.lblCategory.Text = "Category"
        Me.lblCategory.Top = 0.025!
        Me.lblCategory.Width = 2.063!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-weight: bold; text-align: left"
        Me.Label1.Text = "Item Name"
        Me.Label1.Top = 0.29!
        Me.Label1.Width = 2.063!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.063!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-weight: bold; text-align: right"
        Me.Label2.Text = "Item Cost"
        Me.Label2.Top = 0.29!
        Me.Label2.Width = 0.7289999!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.792!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-weight: bold; text-align: right"
        Me.Label3.Text = "Begin Qty"
        Me.Label3.Top = 0.29!
        Me.Label3.Width = 0.6980001!
        '
        'Label4
        '
        Me.Label4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 3.573!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-weight: bold; text-align: right"
        Me.Label4.Text = "Qty"
        Me.Label4.Top = 0.29!
        Me.Label4.Width = 0.3850002!
        '
        'Label5
        '
        Me.Label5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.958!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-weight: bold; text-align: right"
        Me.Label5.Text = "Value"
        Me.Label5.Top = 0.29!
        Me.Label5.Width = 0.729!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.853!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-weight: bold; text-align: right"
        Me.Label9.Text = "Sales"
        Me.Label9.Top = 0.29!
        Me.Label9.Width = 0.4679999!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 6.321!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-weight: bold; text-align: center"
        Me.Label10.Text = "Calculated"
        Me.Label10.Top = 0.29!
        Me.Label10.Width = 0.7910004!
        '
        'Label7
        '
        Me.Label7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 4.739!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-weight: bold; text-align: right"
        Me.Label7.Text = "Qty"
        Me.Label7.Top = 0.29!
        Me.Label7.Width = 0.3850002!
        '
        'Label8
        '
        Me.Label8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 5.124!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-weight: bold; text-align: right"
        Me.Label8.Text = "Value"
        Me.Label8.Top = 0.29!
        Me.Label8.Width = 0.729!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 7.05!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-weight: bold; text-align: right"
        Me.Label11.Text = "EOW Count"
        Me.Label11.Top = 0.29!
        Me.Label11.Width = 0.8020002!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 7.852!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-weight: bold; text-align: right"
        Me.Label12.Text = "Value"
        Me.Label12.Top = 0.29!
        Me.Label12.Width = 0.7290004!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 8.581!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: right"
        Me.Label13.Text = "Variance"
        Me.Label13.Top = 0.29!
        Me.Label13.Width = 0.6140007!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 9.268001!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-weight: bold; text-align: right"
        Me.Label14.Text = "Value"
        Me.Label14.Top = 0.29!
        Me.Label14.Width = 0.6869997!
        '
        'Label27
        '
        Me.Label27.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 3.573!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-weight: bold; text-align: center"
        Me.Label27.Text = "Received"
        Me.Label27.Top = 0.025!
        Me.Label27.Width = 1.114!
        '
        'Label28
        '
        Me.Label28.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Height = 0.2!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 4.739!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-weight: bold; text-align: center"
        Me.Label28.Text = "Adjustments"
        Me.Label28.Top = 0.02500003!
        Me.Label28.Width = 1.114!
        '
        'ProductGroupFooter
        '
        Me.ProductGroupFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label29, Me.lblCategoryTotal, Me.lblTotalEOWValue, Me.lblTotalVarianceValue})
        Me.ProductGroupFooter.Height = 0.4375!
        Me.ProductGroupFooter.Name = "ProductGroupFooter"
        '
        'Label29
        '
        Me.Label29.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label29.Height = 0.2!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 5.042!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "font-weight: bold; text-align: left"
        Me.Label29.Text = "Total For "
        Me.Label29.Top = 0.05!
        Me.Label29.Width = 0.6140001!
        '
        'lblCategoryTotal
        '
        Me.lblCategoryTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCategoryTotal.Height = 0.2!
        Me.lblCategoryTotal.HyperLink = Nothing
        Me.lblCategoryTotal.Left = 5.656!
        Me.lblCategoryTotal.Name = "lblCategoryTotal"
        Me.lblCategoryTotal.Style = "font-weight: bold; text-align: left"
        Me.lblCategoryTotal.Text = "Category Name"
        Me.lblCategoryTotal.Top = 0.05!
        Me.lblCategoryTotal.Width = 2.082!
        '
        'lblTotalEOWValue
        '
        Me.lblTotalEOWValue.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalEOWValue.Height = 0.2!
        Me.lblTotalEOWValue.HyperLink = Nothing
        Me.lblTotalEOWValue.Left = 7.771!
        Me.lblTotalEOWValue.Name = "lblTotalEOWValue"
        Me.lblTotalEOWValue.Style = "font-weight: bold; text-align: right"
        Me.lblTotalEOWValue.Text = "$999,999.00"
        Me.lblTotalEOWValue.Top = 0.05!
        Me.lblTotalEOWValue.Width = 0.8409991!
        '
        'lblTotalVarianceValue
        '
        Me.lblTotalVarianceValue.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalVarianceValue.Height = 0.2!
        Me.lblTotalVarianceValue.HyperLink = Nothing
        Me.lblTotalVarianceValue.Left = 9.070001!
        Me.lblTotalVarianceValue.Name = "lblTotalVarianceValue"
        Me.lblTotalVarianceValue.Style = "font-weight: bold; text-align: right"
        Me.lblTotalVarianceValue.Text = "$999,999.00"
        Me.lblTotalVarianceValue.Top = 0.05!
        Me.lblTotalVarianceValue.Width = 0.9159994!
        '
        'rptINVInventoryAnalysis
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.ProductGroupHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.ProductGroupFooter)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblItemName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItemCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBeginQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceivedQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceivedValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCalculated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdjustQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdjustValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEOWCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEOWValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVariance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVarianceValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategoryTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalEOWValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalVarianceValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

End Class
