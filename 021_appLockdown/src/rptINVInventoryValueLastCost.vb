' Builds an ActiveReports section report that values inventory, with one row per product giving
' quantity times a unit cost and a grand total in the report footer. The caller sets Products,
' InventoryLocations and the option properties before running. ReportStart then loads the
' inventory accounts for every location and, when UseEndDate is on, the account changes since
' EndDate. FetchData advances the product enumerator and passes the current product to
' Detail_Format through _Product; Detail_Format works out quantity and cost and adds the row to
' _TotalCost. ReportFooter_Format prints and resets that total, while the page header and page
' footer handlers share _iPageNumber to decide what each page shows.
Imports libLockdown
Imports clDatabase

Public Class rptINVInventoryValueLastCost
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Running sum of every row's extended cost, printed and zeroed by ReportFooter_Format. Because
    ''' it is a Long, it holds whole numbers only.
    ''' </summary>
    Private _TotalCost As long
    Private _TotalQty As long
    Private _Products As ProductList
    ''' <summary>
    ''' Product for the current row, set by FetchData and read by Detail_Format. It is Nothing once
    ''' the enumerator is exhausted.
    ''' </summary>
    Private _Product As Product
    Private _ProductEnumerator As ProductList.ProductsEnumerator
    ''' <summary>
    ''' Inventory accounts for all selected locations, filled at ReportStart and passed to every
    ''' quantity and cost lookup in Detail_Format.
    ''' </summary>
    Private _ProductAccounts As AccountList = New AccountList
    ''' <summary>
    ''' Asset accounts of the inventory type, loaded by the Products setter. ReportStart loads the
    ''' changes of each one when UseEndDate is on.
    ''' </summary>
    Private _InventoryAssetAccts As AccountList = New AccountList
    Private _EndDate As Date
    Private _UseEndDate As Boolean
    ''' <summary>
    ''' Created anew at each ReportStart, and only when UseEndDate is on, so Detail_Format reads it
    ''' only on that path.
    ''' </summary>
    Private _AccountChanges As AccountChanges
    Private _ShowQtyAvailable As Boolean
    Private _UseAvgCost As Boolean
    Private _InventoryLocations As FinancialEntityList
    ''' <summary>
    ''' Source of the per-product last cost. Every path that prices at last cost needs this set,
    ''' because lastCostProductSpecifics is filled only when it is not Nothing.
    ''' </summary>
    Private _LastCostInventory As FinancialEntity

    Public Property Products() As ProductList
        Get
            Return _Products
        End Get
        Set(value As ProductList)
            _Products = value
            ' This enumerator is the only row source for FetchData, and nothing else creates it.
            ' Products must therefore be assigned before the report runs, and assigned again
            ' before any rerun. The inventory asset accounts loaded next are used only when
            ' UseEndDate is on.
            _ProductEnumerator = _Products.GetEnumerator()
            _InventoryAssetAccts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.ASSET_INVENTORY)
        End Set
    End Property

    ''' <summary>
    ''' Must not be Nothing when the report starts, because ReportStart enumerates it. With an empty
    ''' list each per-location loop adds nothing, so quantities stay 0.
    ''' </summary>
    Public Property InventoryLocations() As FinancialEntityList
        Get
            Return _InventoryLocations
        End Get
        Set(value As FinancialEntityList)
            _InventoryLocations = value
        End Set
    End Property

    Public Property LastCostInventory() As FinancialEntity
        Get
            Return _LastCostInventory
        End Get
        Set(value As FinancialEntity)
            _LastCostInventory = value
        End Set
    End Property

    Public Property UseAvgCost() As Boolean
        Get
            Return _UseAvgCost
        End Get
        Set(value As Boolean)
            _UseAvgCost = value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return _EndDate
        End Get
        Set(value As Date)
            _EndDate = value
        End Set
    End Property

    ''' <summary>
    ''' Read at ReportStart, which loads account changes only when this is on, and again in
    ''' Detail_Format, which then uses those changes.
    ''' </summary>
    Public Property UseEndDate() As Boolean
        Get
            Return _UseEndDate
        End Get
        Set(value As Boolean)
            _UseEndDate = value
        End Set
    End Property

    ''' <summary>
    ''' Takes effect only when UseEndDate is off, because the end-date path never reads it.
    ''' </summary>
    Public Property ShowQtyAvailable() As Boolean
        Get
            Return _ShowQtyAvailable
        End Get
        Set(value As Boolean)
            _ShowQtyAvailable = value
        End Set
    End Property

    ''' <summary>
    ''' Count of page footers formatted so far. It is still 0 while page one's header formats, and
    ''' PageHeader_Format relies on that to recognise the first page.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The title also names the generated document.
            Document.Name = Value
        End Set
    End Property

    ''' <summary>
    ''' ReportHeader_Format reads Length on this value, so it must not be Nothing when the report
    ''' runs. An empty string hides the subtitle label.
    ''' </summary>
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

        'This call is required by the ActiveReports Designer
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sections are declared WithEvents so that the Handles clauses below can attach their Format
    ''' handlers.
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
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
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVInventoryValueLastCost))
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
        CType(Me.lblSubTitle,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblTitle,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblTitlePerPage,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblCode,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblProduct,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblQty,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblAvgCost,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblExtendedCost,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblSiteName,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPage,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPageCount,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPrintDate,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblTotalAmount,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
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
        Me.lblSubTitle.Visible = false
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
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.125!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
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
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.125!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.25!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.25!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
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
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.25!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer), CType(CType(105,Byte),Integer))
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
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245,Byte),Integer), CType(CType(245,Byte),Integer), CType(CType(245,Byte),Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220,Byte),Integer), CType(CType(220,Byte),Integer), CType(CType(220,Byte),Integer))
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
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1!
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
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1!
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
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = false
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
        Me.Label11.Left = 5!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: right"
        Me.Label11.Text = "Last Cost"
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
        Me.lblCode.Top = 0!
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
        Me.lblProduct.Top = 0!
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
        Me.lblQty.Top = 0!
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
        Me.lblAvgCost.Top = 0!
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
        Me.lblExtendedCost.Top = 0!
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
        Me.lblSiteName.Width = 4!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1!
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
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.375!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Ext. Price"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.03125!
        '
        'rptINVInventoryValueLastCost
        '
        Me.MasterReport = false
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.489583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo"& _ 
                "ld; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight:"& _ 
                " bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo"& _ 
                "ld; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTitle,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTitlePerPage,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblCode,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblProduct,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblQty,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblAvgCost,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblExtendedCost,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblSiteName,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPage,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPageCount,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPrintDate,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTotalAmount,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The footer formats after the page header, so the header of page one still sees 0 here.
        _iPageNumber += 1
        ' The site-name label is handed to modPrinting.ReportFooterSettings on each page.
        modPrinting.ReportFooterSettings(Me.lblSiteName)

        ' The total after "of " comes from txtPageCount, a PageCount summary.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Today's date is shown in the short date format of the current culture.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()

    End Sub

    ''' <summary>
    ''' Runs once per run, before any FetchData, so the account list and the account changes are
    ''' ready before the first row formats.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Reset so that each run numbers its pages from 1.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        _ProductAccounts.Clear()

        ' InventoryLocations must be set before the report starts. Product accounts are cleared
        ' first and rebuilt for every location on each run.
        For Each Location As FinancialEntity In _InventoryLocations
            _ProductAccounts.DBFindInventoryAccounts(False, 0, Location.EntityID)
        Next


        ' To roll back to EndDate, collect the account changes made since that date. Detail_Format
        ' subtracts them from current balances. For example, a balance of 50 with a change of 20
        ' since EndDate counts as 30.
        If _UseEndDate Then
            _AccountChanges = new AccountChanges()
            ' SinceDate is assigned before any load call. All three loads below go into this one
            ' instance, which Detail_Format then queries by account ID.
            _AccountChanges.SinceDate = _EndDate

            _AccountChanges.LoadChangesByAccountID( GlobalSettings.Database, False, 0, 99)

            ' These accounts were loaded when Products was assigned, not at report start.
            For Each acct As Account In _InventoryAssetAccts
                _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, False, acct.AccountID, 0)
            Next

            _AccountChanges.LoadChangesByAccountNumber(GlobalSettings.Database)
         End If

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its column header. Later pages follow the user's report
        ' header/footer option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' From page two onward the title is repeated per page, because the report header carries
        ' it only on page one.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

    End Sub

    ''' <summary>
    ''' Formats once per run, at the top of page one, so the title and subtitle it shows are the
    ''' values set before the report started.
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
    ''' Runs after each FetchData. The end-date path rolls each location's on-hand balance back and
    ''' prices it at last cost, or at average cost for a single location. The other path uses
    ''' current quantities, optionally as available with a committed breakdown, and prices them at
    ''' the highest average cost or at last cost. The row is then written and added to the totals.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        Dim extendedCost As Long
        Dim QtyOnHand As Integer
        Dim QtyCommitted As Integer
        Dim QtyBackordered As Integer
        Dim acct As Account
        Dim location As FinancialEntity
        Dim QtyReceived As Integer
        Dim JAGSubtractedFrom As Boolean = False
        Dim unitPriceAllLocations As Decimal
        Dim currentUnitPrice As Decimal
        Dim lastCostProductSpecifics As InventoryProduct

        ' Visibility is reset for every row because a previous row may have hidden the section.
        Me.Detail.Visible = True

        ' After the last fetch _Product is Nothing, so this event writes nothing and adds nothing
        ' to the totals.
        If Not _Product Is Nothing Then

            ' lastCostProductSpecifics is looked up only when LastCostInventory is set. If that
            ' inventory has no entry for the product, the report stops with an error.
            If Not _LastCostInventory Is Nothing Then
                ' InventoryProducts is indexed by the entity ID and cast to InventoryProductList,
                ' and the product is then found by its ProductID.
                lastCostProductSpecifics = CType(GlobalSettings.InventoryProducts(_LastCostInventory.EntityID), InventoryProductList).Find(InventoryProductList.FindEnum.ByProductID, _Product.ProductID)
                If lastCostProductSpecifics Is Nothing Then
                    Throw New Exception("Could not find inventory specific data for the product " & _Product.OrderCode & " " & _Product.ShortDescription)
                End If
            End If

            lblCode.Text = _Product.OrderCode
            lblProduct.Text =  _Product.ShortDescription

            If _UseEndDate Then

                For Each location In InventoryLocations

                    ' A location with no on-hand quantity account for this product is skipped and
                    ' adds 0 to QtyOnHand.
                    acct = _ProductAccounts.Find(AccountList.AccountType.INVENTORY_QTY_ONHAND, location, Nothing, _Product.ProductID, 0, False)
                    If Not acct Is Nothing Then
                        QtyOnHand = QtyOnHand + (acct.Balance - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance))
                    End If

                Next

                ' The average cost below is computed as of Now, not EndDate, even though the
                ' quantity above is rolled back to EndDate.
                If _UseAvgCost Then
                    Label11.Text = "Avg Cost"
                    ' Average cost is used here only for a single location. With several locations
                    ' the value falls back to last cost, and the column heading is switched to
                    ' match.
                    If _InventoryLocations.Count = 1 Then
                        ' The cost is scaled to hundredths and converted with CLng, which rounds
                        ' halves to even. For example, 1234.5 becomes 1234.
                        currentUnitPrice = MoneyFormat(CLng(_Product.GetAverageCost(_ProductAccounts, _InventoryLocations(0), Now, True) * 100))
                    Else
                        Label11.Text = "Last Cost"
                        currentUnitPrice = lastCostProductSpecifics.LastCost
                    End If
                Else
                    currentUnitPrice = lastCostProductSpecifics.LastCost
                End If

                ' extendedCost is a Long, so this product is rounded to a whole number. For
                ' example, 3 × 12.35 = 37.05 becomes 37.
                extendedCost = (QtyOnHand * currentUnitPrice)

                ' Only in the end-date path, an inactive product worth zero is hidden.
                If Not _Product.IsActive And extendedCost = 0 Then Me.Detail.Visible = False
            Else

                ' In this mode QtyOnHand ends up holding the available quantity, while QtyReceived
                ' holds the on-hand total that the breakdown starts from.
                If _ShowQtyAvailable Then
                    QtyOnHand = 0
                    QtyCommitted = 0
                    QtyBackordered = 0
                    QtyReceived = 0
                    For Each location In InventoryLocations
                        ' All four quantities are summed over every location, each as of Now.
                        QtyOnHand += _Product.GetQtyAvailable(_ProductAccounts, location, Now, True)
                        QtyCommitted += _Product.GetKitCommitted(_ProductAccounts, location, Now, True)
                        QtyBackordered += _Product.GetQtyBackordered(_ProductAccounts, location, Now, True)
                        QtyReceived += _Product.GetQtyOnHand(_ProductAccounts, location, Now, True)
                    Next

                    ' And binds tighter than Or, so the parentheses are required. The breakdown is
                    ' shown only when there is stock on hand and some of it is committed or
                    ' backordered.
                    If Not QtyReceived = 0 And (Not QtyCommitted = 0 Or Not QtyBackordered = 0) Then
                        ' For example, received 10, committed 3 and backordered 0 sets the flag.
                        ' Received 0 leaves it False whatever is committed.
                        JAGSubtractedFrom = True
                    End If
                Else
                    ' Here a single call takes the whole location list instead of summing location
                    ' by location.
                    QtyOnHand = _Product.GetQtyOnHand(_ProductAccounts, InventoryLocations, Now, True)
                End If

                ' The highest average cost across locations is used, not a weighted average.
                ' Because the comparison starts at 0, negative averages give 0.
                If _UseAvgCost Then
                    currentUnitPrice = 0
                    For each location in InventoryLocations
                        ' Uses the same hundredths scaling and CLng rounding as the
                        ' single-location case. For example, averages of 4.10 and 4.25 at two
                        ' locations give 4.25.
                        unitPriceAllLocations =  MoneyFormat(CLng(_Product.GetAverageCost(_ProductAccounts, location, System.DateTime.Now, True) * 100))
                        If (unitPriceAllLocations > currentUnitPrice) Then
                            currentUnitPrice = unitPriceAllLocations
                        End If
                    Next
                Else
                    currentUnitPrice = lastCostProductSpecifics.LastCost
                End If

                ' The Decimal product is converted to the Long extendedCost. For example, 7 at
                ' 2.50 is 17.5, which becomes 18 under round-half-to-even.
                extendedCost =  currentUnitPrice * QtyOnHand

            End If

            If JAGSubtractedFrom = True Then
                ' + binds tighter than &, so committed and backordered are added before joining.
                ' For example, received 10, committed 3 and backordered 2 print "(10 - 5)  "
                ' followed by the available quantity.
                lblQty.Text = "(" & QtyReceived & " - " & QtyCommitted + QtyBackordered & ")  " & QtyOnHand
            Else
                ' QtyOnHand is an Integer and is converted to text implicitly.
                lblQty.Text = QtyOnHand
            End If

            ' The unit cost uses MoneyFormatExtended, while the row and the grand total use
            ' MoneyFormat.
            lblAvgCost.Text = MoneyFormatExtended(currentUnitPrice)
            lblExtendedCost.Text = MoneyFormat(extendedCost)

            ' The totals keep accumulating across rows, including rows hidden above, until the
            ' report footer resets them.
            _TotalCost += extendedCost
            _TotalQty += QtyOnHand

        End If

    End Sub

    ''' <summary>
    ''' Acts as the report's unbound data source. Leaving EOF False tells the engine another row
    ''' exists, and setting it True ends the detail rows after the last product.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        If _ProductEnumerator.MoveNext  Then
            eArgs.EOF = false
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            _Product = Nothing
       End If

   End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' The report footer formats after the last detail row, so _TotalCost is complete at this
        ' point.
        lblTotalAmount.Text = MoneyFormat(_TotalCost)
        ' Resetting here lets the next run start from zero.
        _TotalCost = 0
        _TotalQty = 0

    End Sub

End Class
