' Produces a product summary of invoice lines as a GrapeCity ActiveReports section report in
' unbound mode, one row per product. Setting Products captures an enumerator in order code order.
' FetchData advances it and publishes the current product in _Product. Detail_Format totals that
' product's lines in InvoiceDetails, shows or hides the row, and adds to the running totals, which
' ReportFooter_Format prints and then clears. ReportStart decides the tax columns from the price
' lists behind the invoice lines. The page counter is incremented by the page footer and read by
' the next page header.
Imports GrapeCity.ActiveReports
Imports libLockdown

''' <summary>
''' One detail row per product in Products, summarizing the invoice lines in InvoiceDetails for that
''' product, with grand totals in the report footer.
''' </summary>
Public Class rptINVProducts
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Read by ReportStart for price list IDs, and filtered by ProductID in Detail_Format for each
    ''' product row.
    ''' </summary>
    Public InvoiceDetails As InvoiceDetailList = New InvoiceDetailList
    ''' <summary>
    ''' Controls the tax column in the detail rows, the page header tax caption and the tax grand
    ''' total.
    ''' </summary>
    Dim _ShowTax As Boolean = False
    ''' <summary>
    ''' Running totals kept in Long and shown through MoneyFormat. Detail_Format adds to them only
    ''' for visible rows, and ReportFooter_Format prints and then resets them.
    ''' </summary>
    Dim _TotalPrice As Long
    Dim _TotalTax As Long
    Dim _TotalQty As Long

    Dim _Products As libLockdown.ProductList
    Dim _Product As libLockdown.Product
    ''' <summary>
    ''' Advanced by FetchData; each successful MoveNext yields the product for the next detail row.
    ''' </summary>
    Dim _ProductEnumerator As ProductList.ProductsEnumerator
    ''' <summary>
    ''' Reset by each page header and passed to GetReportRowColor for every detail row.
    ''' </summary>
    Dim _Shade As Boolean = False
    ''' <summary>
    ''' Incremented by PageFooter_Format, so it counts pages already completed when a page header
    ''' formats.
    ''' </summary>
    Dim _iPageNumber As Long = 0
    Dim _sTitle As String = ""

    Public Property Products As libLockdown.ProductList
        Get
            Return _Products
        End Get
        Set(value As libLockdown.ProductList)
            _Products = value
            ' The enumerator is created while the OrderCode sort is active, so FetchData walks
            ' products in order code order. Products must be set before the report runs, or
            ' FetchData has no enumerator.
            _Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
            _ProductEnumerator = _Products.GetLockedEnumerator()
            _Products.DeactivateFilter()
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The title also names the generated document, not only the header labels.
            Document.Name = value
        End Set
    End Property
    ''' <summary>
    ''' Read only in ReportHeader_Format.
    ''' </summary>
    Public Property SubTitle As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExtendedPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVProducts))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExtendedPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblQty, Me.lblPrice, Me.lblExtendedPrice, Me.lblTax})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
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
        Me.lblProduct.Width = 3.25!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 4.0!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0!
        Me.lblQty.Width = 0.5!
        '
        'lblPrice
        '
        Me.lblPrice.Height = 0.2!
        Me.lblPrice.HyperLink = Nothing
        Me.lblPrice.Left = 4.5!
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Style = "text-align: right; white-space: nowrap"
        Me.lblPrice.Text = "Res. Price"
        Me.lblPrice.Top = 0!
        Me.lblPrice.Width = 0.625!
        '
        'lblExtendedPrice
        '
        Me.lblExtendedPrice.Height = 0.2!
        Me.lblExtendedPrice.HyperLink = Nothing
        Me.lblExtendedPrice.Left = 5.125!
        Me.lblExtendedPrice.Name = "lblExtendedPrice"
        Me.lblExtendedPrice.Style = "text-align: right; white-space: nowrap"
        Me.lblExtendedPrice.Text = "lblSubTTL"
        Me.lblExtendedPrice.Top = 0!
        Me.lblExtendedPrice.Width = 0.625!
        '
        'lblTax
        '
        Me.lblTax.Height = 0.2!
        Me.lblTax.HyperLink = Nothing
        Me.lblTax.Left = 5.75!
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTax.Text = "Tax"
        Me.lblTax.Top = 0!
        Me.lblTax.Width = 0.625!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.9166667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.375!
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
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblTotalTax, Me.lblTotalQty})
        Me.ReportFooter.Height = 0.3125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 4.5!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Ext. Price"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.25!
        '
        'lblTotalTax
        '
        Me.lblTotalTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTax.Height = 0.2!
        Me.lblTotalTax.HyperLink = Nothing
        Me.lblTotalTax.Left = 5.75!
        Me.lblTotalTax.Name = "lblTotalTax"
        Me.lblTotalTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTax.Text = "Tax"
        Me.lblTotalTax.Top = 0.0625!
        Me.lblTotalTax.Width = 0.625!
        '
        'lblTotalQty
        '
        Me.lblTotalQty.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalQty.Height = 0.2!
        Me.lblTotalQty.HyperLink = Nothing
        Me.lblTotalQty.Left = 0.0625!
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalQty.Text = "Ext. Price"
        Me.lblTotalQty.Top = 0.0625!
        Me.lblTotalQty.Width = 4.4375!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Label9, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.Label10, Me.Label11, Me.Label12, Me.Label13})
        Me.PageHeader.Height = 0.5416667!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.188!
        Me.Shape14.Left = 0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.313!
        Me.Shape14.Width = 6.49!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold; text-align: right"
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
        Me.Label8.Style = "font-weight: bold"
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.3125!
        Me.Label8.Width = 3.25!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.125!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-weight: bold; text-align: right"
        Me.Label9.Text = "SubTTL"
        Me.Label9.Top = 0.3125!
        Me.Label9.Width = 0.625!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5!
        Me.Line2.Width = 6.49!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 6.49!
        Me.Line2.Y1 = 0.5!
        Me.Line2.Y2 = 0.5!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 6.49!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 6.49!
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
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 4.0!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-weight: bold; text-align: right"
        Me.Label10.Text = "Qty"
        Me.Label10.Top = 0.3125!
        Me.Label10.Width = 0.5!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 4.5!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-weight: bold; text-align: right"
        Me.Label11.Text = "Price"
        Me.Label11.Top = 0.3125!
        Me.Label11.Width = 0.625!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.125!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-weight: bold; text-align: right"
        Me.Label12.Text = "SubTTL"
        Me.Label12.Top = 0.312!
        Me.Label12.Width = 0.625!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 5.75!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: right"
        Me.Label13.Text = "Tax"
        Me.Label13.Top = 0.3125!
        Me.Label13.Width = 0.625!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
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
        Me.txtPageCount.Text = Nothing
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
        'rptINVProducts
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.49!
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
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        _iPageNumber += 1
        ' The shared helper receives the centered site name label in the page footer.
        ReportFooterSettings(lblSiteName)

        ' The page count text box follows this label to complete "Page n of m".
        lblPage.Text = "Page " & _iPageNumber & " of "

        ' The date is filled in at run time, replacing the design text.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' _ShowTax is only ever raised here: any one taxable price list turns the tax columns on for
    ''' the whole report.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' Price lists named by the IDs that InvoiceDetails.BuildUniqueIDList(0) collects.
        Dim trips As PriceListList = New PriceListList

        trips.DBFind(True, PriceListList.DBFindEnum.ByIDList, InvoiceDetails.BuildUniqueIDList(0), True)

        For Each trip As PriceList In trips
            _ShowTax = _ShowTax OrElse trip.IsTaxable
        Next

        ' The page header formats before the page footer, so it sees 0 only on the first page. For
        ' example, page 1 header sees 0 and its footer sets 1, then page 2 header sees 1.
        _iPageNumber = 0
        ' A fresh enumerator lets the report run again without setting Products again.
        If _Products IsNot Nothing Then Products = _Products
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        ' Label13 is the page header tax caption, so it follows the same switch as the tax cells.
        Label13.Visible = _ShowTax
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' Row shading starts over on each page.
        _Shade = False

        lblTitlePerPage.Text = _sTitle

        ' The first page header always prints. Later ones follow the user option, and they carry
        ' the title because the report header appears only once.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' Assigning Visible here affects only the page being formatted, because this handler
            ' runs again for every page.
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        ' lblTitlePerPage starts hidden by design, and once shown it is never hidden again for the
        ' run.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        ' SubTitle must be assigned before the report runs. An empty string hides the subtitle.
        If Not String.IsNullOrEmpty(SubTitle) Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim extendedPrice As Long
        Dim Tax As Long
        Dim Price As Long
        Dim Qty As Long

        ' FetchData sets _Product to Nothing once the products run out.
        If _Product Is Nothing Then Exit Sub

        ' GetTotals fills the four locals for lines matching the filter. For example, two lines
        ' with quantities 3 and 2 give Qty 5. Price is not displayed.
        InvoiceDetails.GetTotals("ProductID = " & _Product.ProductID, 0, extendedPrice, Tax, Price, Qty)

        ' The filter makes InvoiceDetails(0) the first line for this product, which supplies the
        ' resident price. Other lines for the product may carry a different price, which is not
        ' shown.
        InvoiceDetails.ActivateFilter("ProductID = " & _Product.ProductID)

        ' Any nonzero total quantity shows the row, negative included. Products with a zero total
        ' are hidden and add nothing to the totals.
        If Qty Then
            Detail.Visible = True
            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription
            ' The quantity is converted implicitly to its plain number text, without money
            ' formatting.
            lblQty.Text = Qty
            ' A nonzero quantity total implies at least one matching line, so index 0 exists while
            ' the filter is active.
            lblPrice.Text = MoneyFormat(InvoiceDetails(0).ResidentPrice)
            lblExtendedPrice.Text = MoneyFormat(extendedPrice)
            lblTax.Text = MoneyFormat(Tax)
            lblTax.Visible = _ShowTax

            ' Only visible rows reach these sums, so the grand totals match the printed rows.
            _TotalPrice += extendedPrice
            _TotalTax += Tax
            _TotalQty += Qty
        Else
            ' A hidden detail still consumes the product. FetchData moves on to the next product
            ' regardless.
            Detail.Visible = False
        End If

        ' The filter is cleared on both paths so it does not carry into the next row.
        InvoiceDetails.DeactivateFilter()

        ' The row color is set even for hidden rows.
        Detail.BackColor = GetReportRowColor(Detail, _Shade)

    End Sub

    ''' <summary>
    ''' Supplies rows in unbound mode. For example, with three products the first three calls set
    ''' EOF False and load each product, and the fourth sets EOF True, which ends the detail rows
    ''' and leads to the report footer.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            ' Clearing _Product makes any further Detail_Format call exit without adding to the
            ' totals.
            _Product = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The grand extended price uses the same MoneyFormat as the detail rows.
        lblTotalAmount.Text = MoneyFormat(_TotalPrice)
        ' The tax total stays blank when no price list is taxable.
        lblTotalTax.Text = If(_ShowTax, MoneyFormat(_TotalTax), String.Empty)
        ' The quantity total is shown as a plain number in the wide label that spans the columns
        ' to the left of the amount.
        lblTotalQty.Text = _TotalQty
        ' The totals are cleared so that running the report again does not add onto the previous
        ' sums.
        _TotalPrice = 0
        _TotalTax = 0
        _TotalQty = 0
    End Sub
End Class
