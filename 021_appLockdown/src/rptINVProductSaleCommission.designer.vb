Partial Class rptINVProductSaleCommission
    Inherits GrapeCity.ActiveReports.SectionReport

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
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxableSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExemptSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNonCommissionAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblBorder As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTaxLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissionLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossSales1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxExempt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommission As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLTaxableSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLExemptSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalTaxable As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissionableSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNonCommission As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLNonCommission As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCollectedTaxLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCollectedTax As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVProductSaleCommission))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxableSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExemptSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNonCommissionAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblBorder = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTaxLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissionLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSales1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxExempt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommission = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTaxableSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLExemptSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxable = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissionableSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNonCommission = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLNonCommission = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectedTaxLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectedTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExemptSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNonCommissionAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTaxLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSales1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTaxableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLExemptSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNonCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLNonCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectedTaxLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectedTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblSales, Me.lblQty, Me.lblTaxableSales, Me.lblExemptSales, Me.lblNonCommissionAmount})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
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
        Me.lblProduct.Width = 2.1875!
        '
        'lblSales
        '
        Me.lblSales.Height = 0.2!
        Me.lblSales.HyperLink = Nothing
        Me.lblSales.Left = 3.25!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "text-align: right; white-space: nowrap"
        Me.lblSales.Text = "Sales"
        Me.lblSales.Top = 0!
        Me.lblSales.Width = 0.7916667!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 2.75!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0!
        Me.lblQty.Width = 0.5!
        '
        'lblTaxableSales
        '
        Me.lblTaxableSales.Height = 0.2!
        Me.lblTaxableSales.HyperLink = Nothing
        Me.lblTaxableSales.Left = 4.0625!
        Me.lblTaxableSales.Name = "lblTaxableSales"
        Me.lblTaxableSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTaxableSales.Text = "C. Sales"
        Me.lblTaxableSales.Top = 0!
        Me.lblTaxableSales.Width = 0.8125!
        '
        'lblExemptSales
        '
        Me.lblExemptSales.Height = 0.2!
        Me.lblExemptSales.HyperLink = Nothing
        Me.lblExemptSales.Left = 4.875!
        Me.lblExemptSales.Name = "lblExemptSales"
        Me.lblExemptSales.Style = "text-align: right; white-space: nowrap"
        Me.lblExemptSales.Text = "C. Sales"
        Me.lblExemptSales.Top = 0!
        Me.lblExemptSales.Width = 0.8125!
        '
        'lblNonCommissionAmount
        '
        Me.lblNonCommissionAmount.Height = 0.2!
        Me.lblNonCommissionAmount.HyperLink = Nothing
        Me.lblNonCommissionAmount.Left = 5.6875!
        Me.lblNonCommissionAmount.Name = "lblNonCommissionAmount"
        Me.lblNonCommissionAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblNonCommissionAmount.Text = "NonC Sales"
        Me.lblNonCommissionAmount.Top = 0!
        Me.lblNonCommissionAmount.Width = 0.6875!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8541667!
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
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.125!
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
        Me.Shape3.Left = 0.125!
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
        Me.Shape4.Left = 0.25!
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
        Me.Shape5.Left = 0.125!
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
        Me.Shape8.Left = 6.25!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape15, Me.lblBorder, Me.lbl1, Me.Label19, Me.lblSalesTaxLabel, Me.lblCommissionLabel, Me.lblGrossSales1, Me.lblTaxExempt, Me.lblSalesTax, Me.lblCommission, Me.Label23, Me.lblGrossSales, Me.lblTTLSales, Me.lblTTLTaxableSales, Me.lblTTLExemptSales, Me.Label27, Me.lblTotalTaxable, Me.Label28, Me.lblCommissionableSales, Me.Label32, Me.lblNonCommission, Me.lblTTLNonCommission, Me.lblCollectedTaxLBL, Me.lblCollectedTax})
        Me.ReportFooter.Height = 1.875!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Shape15
        '
        Me.Shape15.Height = 1.3125!
        Me.Shape15.Left = 3.3125!
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape15.Top = 0.5!
        Me.Shape15.Width = 3.0625!
        '
        'lblBorder
        '
        Me.lblBorder.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblBorder.Height = 0.2!
        Me.lblBorder.HyperLink = Nothing
        Me.lblBorder.Left = 0.0625!
        Me.lblBorder.Name = "lblBorder"
        Me.lblBorder.Style = "text-align: right; white-space: nowrap"
        Me.lblBorder.Text = ""
        Me.lblBorder.Top = 0.0625!
        Me.lblBorder.Width = 2.875!
        '
        'lbl1
        '
        Me.lbl1.Height = 0.2!
        Me.lbl1.HyperLink = Nothing
        Me.lbl1.Left = 0.4375!
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Style = "text-align: right; white-space: nowrap"
        Me.lbl1.Text = "Total Sales:"
        Me.lbl1.Top = 0.4375!
        Me.lbl1.Width = 1.375!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0.1875!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: right; white-space: nowrap"
        Me.Label19.Text = "Less Tax Exempt Sales:"
        Me.Label19.Top = 0.625!
        Me.Label19.Width = 1.625!
        '
        'lblSalesTaxLabel
        '
        Me.lblSalesTaxLabel.Height = 0.2!
        Me.lblSalesTaxLabel.HyperLink = Nothing
        Me.lblSalesTaxLabel.Left = 3.4375!
        Me.lblSalesTaxLabel.Name = "lblSalesTaxLabel"
        Me.lblSalesTaxLabel.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTaxLabel.Text = "Sales Tax:"
        Me.lblSalesTaxLabel.Top = 1.0!
        Me.lblSalesTaxLabel.Width = 1.6875!
        '
        'lblCommissionLabel
        '
        Me.lblCommissionLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblCommissionLabel.Height = 0.2!
        Me.lblCommissionLabel.HyperLink = Nothing
        Me.lblCommissionLabel.Left = 3.375!
        Me.lblCommissionLabel.Name = "lblCommissionLabel"
        Me.lblCommissionLabel.Style = "font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCommissionLabel.Text = "Commission:"
        Me.lblCommissionLabel.Top = 1.5625!
        Me.lblCommissionLabel.Width = 1.75!
        '
        'lblGrossSales1
        '
        Me.lblGrossSales1.Height = 0.2!
        Me.lblGrossSales1.HyperLink = Nothing
        Me.lblGrossSales1.Left = 1.875!
        Me.lblGrossSales1.Name = "lblGrossSales1"
        Me.lblGrossSales1.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSales1.Text = "Total Sales:"
        Me.lblGrossSales1.Top = 0.4375!
        Me.lblGrossSales1.Width = 1.125!
        '
        'lblTaxExempt
        '
        Me.lblTaxExempt.Height = 0.2!
        Me.lblTaxExempt.HyperLink = Nothing
        Me.lblTaxExempt.Left = 1.875!
        Me.lblTaxExempt.Name = "lblTaxExempt"
        Me.lblTaxExempt.Style = "text-align: right; white-space: nowrap"
        Me.lblTaxExempt.Text = "Total Sales:"
        Me.lblTaxExempt.Top = 0.625!
        Me.lblTaxExempt.Width = 1.125!
        '
        'lblSalesTax
        '
        Me.lblSalesTax.Height = 0.2!
        Me.lblSalesTax.HyperLink = Nothing
        Me.lblSalesTax.Left = 5.1875!
        Me.lblSalesTax.Name = "lblSalesTax"
        Me.lblSalesTax.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax.Text = "Total Sales:"
        Me.lblSalesTax.Top = 1.0!
        Me.lblSalesTax.Width = 1.125!
        '
        'lblCommission
        '
        Me.lblCommission.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblCommission.Height = 0.2!
        Me.lblCommission.HyperLink = Nothing
        Me.lblCommission.Left = 5.125!
        Me.lblCommission.Name = "lblCommission"
        Me.lblCommission.Style = "font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCommission.Text = "$1.23"
        Me.lblCommission.Top = 1.5625!
        Me.lblCommission.Width = 1.1875!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 3.75!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: right; white-space: nowrap"
        Me.Label23.Text = "Total Sales:"
        Me.Label23.Top = 0.625!
        Me.Label23.Width = 1.375!
        '
        'lblGrossSales
        '
        Me.lblGrossSales.Height = 0.2!
        Me.lblGrossSales.HyperLink = Nothing
        Me.lblGrossSales.Left = 5.1875!
        Me.lblGrossSales.Name = "lblGrossSales"
        Me.lblGrossSales.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSales.Text = "Total Sales:"
        Me.lblGrossSales.Top = 0.625!
        Me.lblGrossSales.Width = 1.125!
        '
        'lblTTLSales
        '
        Me.lblTTLSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTTLSales.Height = 0.2!
        Me.lblTTLSales.HyperLink = Nothing
        Me.lblTTLSales.Left = 2.916667!
        Me.lblTTLSales.Name = "lblTTLSales"
        Me.lblTTLSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLSales.Text = "Sales"
        Me.lblTTLSales.Top = 0.0625!
        Me.lblTTLSales.Width = 1.125!
        '
        'lblTTLTaxableSales
        '
        Me.lblTTLTaxableSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTTLTaxableSales.Height = 0.2!
        Me.lblTTLTaxableSales.HyperLink = Nothing
        Me.lblTTLTaxableSales.Left = 4.0!
        Me.lblTTLTaxableSales.Name = "lblTTLTaxableSales"
        Me.lblTTLTaxableSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTaxableSales.Text = "Sales"
        Me.lblTTLTaxableSales.Top = 0.0625!
        Me.lblTTLTaxableSales.Width = 0.875!
        '
        'lblTTLExemptSales
        '
        Me.lblTTLExemptSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTTLExemptSales.Height = 0.2!
        Me.lblTTLExemptSales.HyperLink = Nothing
        Me.lblTTLExemptSales.Left = 4.875!
        Me.lblTTLExemptSales.Name = "lblTTLExemptSales"
        Me.lblTTLExemptSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLExemptSales.Text = "Sales"
        Me.lblTTLExemptSales.Top = 0.0625!
        Me.lblTTLExemptSales.Width = 0.8125!
        '
        'Label27
        '
        Me.Label27.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 0.1875!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "text-align: right; white-space: nowrap"
        Me.Label27.Text = "Taxable Sales:"
        Me.Label27.Top = 0.8125!
        Me.Label27.Width = 1.625!
        '
        'lblTotalTaxable
        '
        Me.lblTotalTaxable.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalTaxable.Height = 0.2!
        Me.lblTotalTaxable.HyperLink = Nothing
        Me.lblTotalTaxable.Left = 1.8125!
        Me.lblTotalTaxable.Name = "lblTotalTaxable"
        Me.lblTotalTaxable.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTaxable.Text = "Total Sales:"
        Me.lblTotalTaxable.Top = 0.8125!
        Me.lblTotalTaxable.Width = 1.1875!
        '
        'Label28
        '
        Me.Label28.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Height = 0.2!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 3.5!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "text-align: right; white-space: nowrap"
        Me.Label28.Text = "Commissionable Sales:"
        Me.Label28.Top = 1.25!
        Me.Label28.Width = 1.625!
        '
        'lblCommissionableSales
        '
        Me.lblCommissionableSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCommissionableSales.Height = 0.2!
        Me.lblCommissionableSales.HyperLink = Nothing
        Me.lblCommissionableSales.Left = 5.125!
        Me.lblCommissionableSales.Name = "lblCommissionableSales"
        Me.lblCommissionableSales.Style = "text-align: right; white-space: nowrap"
        Me.lblCommissionableSales.Text = "Total Sales:"
        Me.lblCommissionableSales.Top = 1.25!
        Me.lblCommissionableSales.Width = 1.1875!
        '
        'Label32
        '
        Me.Label32.Height = 0.2!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 3.4375!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "text-align: right; white-space: nowrap"
        Me.Label32.Text = "Non-Commission Sales:"
        Me.Label32.Top = 0.8125!
        Me.Label32.Width = 1.6875!
        '
        'lblNonCommission
        '
        Me.lblNonCommission.Height = 0.2!
        Me.lblNonCommission.HyperLink = Nothing
        Me.lblNonCommission.Left = 5.1875!
        Me.lblNonCommission.Name = "lblNonCommission"
        Me.lblNonCommission.Style = "text-align: right; white-space: nowrap"
        Me.lblNonCommission.Text = "Total Sales:"
        Me.lblNonCommission.Top = 0.8125!
        Me.lblNonCommission.Width = 1.125!
        '
        'lblTTLNonCommission
        '
        Me.lblTTLNonCommission.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTTLNonCommission.Height = 0.2!
        Me.lblTTLNonCommission.HyperLink = Nothing
        Me.lblTTLNonCommission.Left = 5.6875!
        Me.lblTTLNonCommission.Name = "lblTTLNonCommission"
        Me.lblTTLNonCommission.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLNonCommission.Text = "Sales"
        Me.lblTTLNonCommission.Top = 0.0625!
        Me.lblTTLNonCommission.Width = 0.6875!
        '
        'lblCollectedTaxLBL
        '
        Me.lblCollectedTaxLBL.Height = 0.2!
        Me.lblCollectedTaxLBL.HyperLink = Nothing
        Me.lblCollectedTaxLBL.Left = 0.125!
        Me.lblCollectedTaxLBL.Name = "lblCollectedTaxLBL"
        Me.lblCollectedTaxLBL.Style = "text-align: right; white-space: nowrap"
        Me.lblCollectedTaxLBL.Text = "Collected Sales Tax:"
        Me.lblCollectedTaxLBL.Top = 1.25!
        Me.lblCollectedTaxLBL.Visible = False
        Me.lblCollectedTaxLBL.Width = 1.6875!
        '
        'lblCollectedTax
        '
        Me.lblCollectedTax.Height = 0.2!
        Me.lblCollectedTax.HyperLink = Nothing
        Me.lblCollectedTax.Left = 1.875!
        Me.lblCollectedTax.Name = "lblCollectedTax"
        Me.lblCollectedTax.Style = "text-align: right; white-space: nowrap"
        Me.lblCollectedTax.Text = "Total Sales:"
        Me.lblCollectedTax.Top = 1.25!
        Me.lblCollectedTax.Visible = False
        Me.lblCollectedTax.Width = 1.125!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.Label11, Me.Label13, Me.Label15, Me.Label17, Me.Label24, Me.Label25, Me.Label26, Me.Label34, Me.Label35})
        Me.PageHeader.Height = 0.71875!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.3125!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 10pt; text-align: left; ddo-char-set: 1"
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
        Me.Label8.Style = "font-size: 10pt; ddo-char-set: 1"
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.5!
        Me.Label8.Width = 2.0625!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.6875!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.6875!
        Me.Line2.Y2 = 0.6875!
        '
        'Line3
        '
        Me.Line3.Height = 0!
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
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 3.4375!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label11.Text = "Sales"
        Me.Label11.Top = 0.5!
        Me.Label11.Width = 0.625!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 2.625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label13.Text = "Qty"
        Me.Label13.Top = 0.5!
        Me.Label13.Width = 0.625!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.0625!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label15.Text = "Taxable"
        Me.Label15.Top = 0.3125!
        Me.Label15.Width = 0.8125!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 4.1875!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label17.Text = "Sales"
        Me.Label17.Top = 0.5!
        Me.Label17.Width = 0.6875!
        '
        'Label24
        '
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 5.0!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label24.Text = "Sales"
        Me.Label24.Top = 0.5!
        Me.Label24.Width = 0.6875!
        '
        'Label25
        '
        Me.Label25.Height = 0.2!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 4.875!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label25.Text = "Tax Exempt"
        Me.Label25.Top = 0.3125!
        Me.Label25.Width = 0.8125!
        '
        'Label26
        '
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 3.25!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label26.Text = "Total"
        Me.Label26.Top = 0.3125!
        Me.Label26.Width = 0.8125!
        '
        'Label34
        '
        Me.Label34.Height = 0.2!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 5.8125!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label34.Text = "Non"
        Me.Label34.Top = 0.3125!
        Me.Label34.Width = 0.5625!
        '
        'Label35
        '
        Me.Label35.Height = 0.2!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 5.8125!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label35.Text = "Profit"
        Me.Label35.Top = 0.5!
        Me.Label35.Width = 0.5625!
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
        'rptINVProductSaleCommission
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExemptSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNonCommissionAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTaxLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSales1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTaxableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLExemptSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNonCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLNonCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectedTaxLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectedTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
