Partial Public Class rptINVCustInvoiceProducts
    Inherits GrapeCity.ActiveReports.SectionReport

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
	Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private lblQtyHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSalesUnitHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblResidentHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblResPriceHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblResTTLHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTaxHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblWholesaleHDR2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblWholesaleHDR3 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblWholesaleHDR1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSalesPiecesHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTax As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblBlank As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPrice As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSalesUnit As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPieces As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblExtendedPrice As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblResPrice As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblResExtendedPrice As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblResTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTotalQty As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTotalTax As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVCustInvoiceProducts))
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
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblQtyHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesUnitHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResPriceHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResTTLHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWholesaleHDR2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWholesaleHDR3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWholesaleHDR1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesPiecesHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBlank = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesUnit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPieces = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExtendedPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResExtendedPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQtyHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesUnitHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResPriceHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResTTLHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWholesaleHDR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWholesaleHDR3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWholesaleHDR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesPiecesHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBlank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResExtendedPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTax, Me.lblBlank, Me.lblQty, Me.lblPrice, Me.lblSalesUnit, Me.lblPieces, Me.lblCode, Me.lblProduct, Me.lblExtendedPrice, Me.lblResPrice, Me.lblResExtendedPrice})
        Me.Detail.Height = 0.25!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblCustomerName})
        Me.ReportHeader.Height = 1.103472!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label13, Me.lblResTotalAmount, Me.lblTotalQty, Me.lblTotalAmount, Me.lblTotalTax})
        Me.ReportFooter.Height = 0.3125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblQtyHDR, Me.lblSalesUnitHDR, Me.Label6, Me.Label8, Me.lblResidentHDR, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.lblResPriceHDR, Me.lblResTTLHDR, Me.lblTaxHDR, Me.lblWholesaleHDR2, Me.lblWholesaleHDR3, Me.lblWholesaleHDR1, Me.lblSalesPiecesHDR})
        Me.PageHeader.Height = 0.7069445!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.28125!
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
        Me.lblSubTitle.Top = 0.875!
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
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.125!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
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
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.125!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.25!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.25!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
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
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.25!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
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
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.25!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.4947917!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-size: 14.25pt; text-align: center"
        Me.lblCustomerName.Text = "CustomerName"
        Me.lblCustomerName.Top = 0.625!
        Me.lblCustomerName.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.375!
        '
        'lblQtyHDR
        '
        Me.lblQtyHDR.Height = 0.2!
        Me.lblQtyHDR.HyperLink = Nothing
        Me.lblQtyHDR.Left = 2.9375!
        Me.lblQtyHDR.Name = "lblQtyHDR"
        Me.lblQtyHDR.Style = "text-align: right"
        Me.lblQtyHDR.Text = "Qty"
        Me.lblQtyHDR.Top = 0.5!
        Me.lblQtyHDR.Width = 0.4375!
        '
        'lblSalesUnitHDR
        '
        Me.lblSalesUnitHDR.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSalesUnitHDR.Height = 0.1875!
        Me.lblSalesUnitHDR.HyperLink = Nothing
        Me.lblSalesUnitHDR.Left = 3.125!
        Me.lblSalesUnitHDR.Name = "lblSalesUnitHDR"
        Me.lblSalesUnitHDR.Style = "font-size: 9.75pt; text-align: left; vertical-align: bottom; white-space: nowrap"
        Me.lblSalesUnitHDR.Text = "Unit"
        Me.lblSalesUnitHDR.Top = 0.5!
        Me.lblSalesUnitHDR.Visible = False
        Me.lblSalesUnitHDR.Width = 0.5!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: left"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.5!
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
        Me.Label8.Top = 0.5!
        Me.Label8.Width = 2.5!
        '
        'lblResidentHDR
        '
        Me.lblResidentHDR.Height = 0.2!
        Me.lblResidentHDR.HyperLink = Nothing
        Me.lblResidentHDR.Left = 4.875!
        Me.lblResidentHDR.Name = "lblResidentHDR"
        Me.lblResidentHDR.Style = "text-align: center"
        Me.lblResidentHDR.Text = "Resident"
        Me.lblResidentHDR.Top = 0.3125!
        Me.lblResidentHDR.Width = 1.0!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.6875!
        Me.Line2.Width = 6.375!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.6875!
        Me.Line2.Y2 = 0.6875!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 6.375!
        Me.Line3.X1 = 0.0!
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
        'lblResPriceHDR
        '
        Me.lblResPriceHDR.Height = 0.2!
        Me.lblResPriceHDR.HyperLink = Nothing
        Me.lblResPriceHDR.Left = 4.625!
        Me.lblResPriceHDR.Name = "lblResPriceHDR"
        Me.lblResPriceHDR.Style = "text-align: right"
        Me.lblResPriceHDR.Text = "Price"
        Me.lblResPriceHDR.Top = 0.5!
        Me.lblResPriceHDR.Width = 0.625!
        '
        'lblResTTLHDR
        '
        Me.lblResTTLHDR.Height = 0.2!
        Me.lblResTTLHDR.HyperLink = Nothing
        Me.lblResTTLHDR.Left = 5.25!
        Me.lblResTTLHDR.Name = "lblResTTLHDR"
        Me.lblResTTLHDR.Style = "text-align: right"
        Me.lblResTTLHDR.Text = "SubTTL"
        Me.lblResTTLHDR.Top = 0.5!
        Me.lblResTTLHDR.Width = 0.625!
        '
        'lblTaxHDR
        '
        Me.lblTaxHDR.Height = 0.2!
        Me.lblTaxHDR.HyperLink = Nothing
        Me.lblTaxHDR.Left = 5.875!
        Me.lblTaxHDR.Name = "lblTaxHDR"
        Me.lblTaxHDR.Style = "text-align: right"
        Me.lblTaxHDR.Text = "Tax"
        Me.lblTaxHDR.Top = 0.5!
        Me.lblTaxHDR.Width = 0.5!
        '
        'lblWholesaleHDR2
        '
        Me.lblWholesaleHDR2.Height = 0.2!
        Me.lblWholesaleHDR2.HyperLink = Nothing
        Me.lblWholesaleHDR2.Left = 3.375!
        Me.lblWholesaleHDR2.Name = "lblWholesaleHDR2"
        Me.lblWholesaleHDR2.Style = "text-align: right"
        Me.lblWholesaleHDR2.Text = "Price"
        Me.lblWholesaleHDR2.Top = 0.5!
        Me.lblWholesaleHDR2.Width = 0.625!
        '
        'lblWholesaleHDR3
        '
        Me.lblWholesaleHDR3.Height = 0.2!
        Me.lblWholesaleHDR3.HyperLink = Nothing
        Me.lblWholesaleHDR3.Left = 4.0!
        Me.lblWholesaleHDR3.Name = "lblWholesaleHDR3"
        Me.lblWholesaleHDR3.Style = "text-align: right"
        Me.lblWholesaleHDR3.Text = "SubTTL"
        Me.lblWholesaleHDR3.Top = 0.5!
        Me.lblWholesaleHDR3.Width = 0.625!
        '
        'lblWholesaleHDR1
        '
        Me.lblWholesaleHDR1.Height = 0.2!
        Me.lblWholesaleHDR1.HyperLink = Nothing
        Me.lblWholesaleHDR1.Left = 3.625!
        Me.lblWholesaleHDR1.Name = "lblWholesaleHDR1"
        Me.lblWholesaleHDR1.Style = "text-align: center"
        Me.lblWholesaleHDR1.Text = "Wholesale"
        Me.lblWholesaleHDR1.Top = 0.3125!
        Me.lblWholesaleHDR1.Width = 1.0!
        '
        'lblSalesPiecesHDR
        '
        Me.lblSalesPiecesHDR.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSalesPiecesHDR.Height = 0.1875!
        Me.lblSalesPiecesHDR.HyperLink = Nothing
        Me.lblSalesPiecesHDR.Left = 3.5625!
        Me.lblSalesPiecesHDR.Name = "lblSalesPiecesHDR"
        Me.lblSalesPiecesHDR.Style = "font-size: 9.75pt; text-align: center; vertical-align: bottom; white-space: nowrap"
        Me.lblSalesPiecesHDR.Text = "Pieces"
        Me.lblSalesPiecesHDR.Top = 0.5!
        Me.lblSalesPiecesHDR.Visible = False
        Me.lblSalesPiecesHDR.Width = 0.5!
        '
        'lblTax
        '
        Me.lblTax.Height = 0.25!
        Me.lblTax.HyperLink = Nothing
        Me.lblTax.Left = 5.875!
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblTax.Text = "Tax"
        Me.lblTax.Top = 0.0!
        Me.lblTax.Width = 0.5!
        '
        'lblBlank
        '
        Me.lblBlank.Height = 0.25!
        Me.lblBlank.HyperLink = Nothing
        Me.lblBlank.Left = 5.875!
        Me.lblBlank.Name = "lblBlank"
        Me.lblBlank.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblBlank.Text = "______"
        Me.lblBlank.Top = 0.046875!
        Me.lblBlank.Visible = False
        Me.lblBlank.Width = 0.515625!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.25!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 2.9375!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0!
        Me.lblQty.Width = 0.4375!
        '
        'lblPrice
        '
        Me.lblPrice.Height = 0.25!
        Me.lblPrice.HyperLink = Nothing
        Me.lblPrice.Left = 3.375!
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblPrice.Text = "Res. Price"
        Me.lblPrice.Top = 0.0!
        Me.lblPrice.Width = 0.625!
        '
        'lblSalesUnit
        '
        Me.lblSalesUnit.Height = 0.25!
        Me.lblSalesUnit.HyperLink = Nothing
        Me.lblSalesUnit.Left = 3.125!
        Me.lblSalesUnit.Name = "lblSalesUnit"
        Me.lblSalesUnit.Style = "font-size: 9.75pt; text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblSalesUnit.Text = "Unit"
        Me.lblSalesUnit.Top = 0.0!
        Me.lblSalesUnit.Visible = False
        Me.lblSalesUnit.Width = 0.5!
        '
        'lblPieces
        '
        Me.lblPieces.Height = 0.25!
        Me.lblPieces.HyperLink = Nothing
        Me.lblPieces.Left = 3.5625!
        Me.lblPieces.Name = "lblPieces"
        Me.lblPieces.Style = "font-size: 9.75pt; text-align: center; vertical-align: middle; white-space: nowrap"
        Me.lblPieces.Text = "Pieces"
        Me.lblPieces.Top = 0.0!
        Me.lblPieces.Visible = False
        Me.lblPieces.Width = 0.5!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.25!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0625!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.0!
        Me.lblCode.Width = 0.5!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.25!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.5625!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 2.5!
        '
        'lblExtendedPrice
        '
        Me.lblExtendedPrice.Height = 0.25!
        Me.lblExtendedPrice.HyperLink = Nothing
        Me.lblExtendedPrice.Left = 4.0!
        Me.lblExtendedPrice.Name = "lblExtendedPrice"
        Me.lblExtendedPrice.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblExtendedPrice.Text = "lblSubTTL"
        Me.lblExtendedPrice.Top = 0.0!
        Me.lblExtendedPrice.Width = 0.625!
        '
        'lblResPrice
        '
        Me.lblResPrice.Height = 0.25!
        Me.lblResPrice.HyperLink = Nothing
        Me.lblResPrice.Left = 4.625!
        Me.lblResPrice.Name = "lblResPrice"
        Me.lblResPrice.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblResPrice.Text = "Res. Price"
        Me.lblResPrice.Top = 0.0!
        Me.lblResPrice.Width = 0.625!
        '
        'lblResExtendedPrice
        '
        Me.lblResExtendedPrice.Height = 0.25!
        Me.lblResExtendedPrice.HyperLink = Nothing
        Me.lblResExtendedPrice.Left = 5.25!
        Me.lblResExtendedPrice.Name = "lblResExtendedPrice"
        Me.lblResExtendedPrice.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblResExtendedPrice.Text = "Res. Price"
        Me.lblResExtendedPrice.Top = 0.0!
        Me.lblResExtendedPrice.Width = 0.625!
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
        'Label13
        '
        Me.Label13.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label13.Height = 0.25!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.0625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = ""
        Me.Label13.Text = ""
        Me.Label13.Top = 0.0625!
        Me.Label13.Width = 6.3125!
        '
        'lblResTotalAmount
        '
        Me.lblResTotalAmount.Height = 0.2!
        Me.lblResTotalAmount.HyperLink = Nothing
        Me.lblResTotalAmount.Left = 4.5!
        Me.lblResTotalAmount.Name = "lblResTotalAmount"
        Me.lblResTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblResTotalAmount.Text = "Ext. Price"
        Me.lblResTotalAmount.Top = 0.0625!
        Me.lblResTotalAmount.Width = 1.375!
        '
        'lblTotalQty
        '
        Me.lblTotalQty.Height = 0.2!
        Me.lblTotalQty.HyperLink = Nothing
        Me.lblTotalQty.Left = 2.1875!
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalQty.Text = "TotalQty"
        Me.lblTotalQty.Top = 0.0625!
        Me.lblTotalQty.Width = 1.1875!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 3.25!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Ext. Price"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.375!
        '
        'lblTotalTax
        '
        Me.lblTotalTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTax.Height = 0.2!
        Me.lblTotalTax.HyperLink = Nothing
        Me.lblTotalTax.Left = 5.875!
        Me.lblTotalTax.Name = "lblTotalTax"
        Me.lblTotalTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTax.Text = "Tax"
        Me.lblTotalTax.Top = 0.0625!
        Me.lblTotalTax.Width = 0.5!
        '
        'rptINVCustInvoiceProducts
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQtyHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesUnitHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResPriceHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResTTLHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholesaleHDR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholesaleHDR3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWholesaleHDR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesPiecesHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBlank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPieces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResExtendedPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
