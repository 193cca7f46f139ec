<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptINVProductSalesCOGS
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVProductSalesCOGS))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCOGS = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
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
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblGrossSalesHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTaxHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSalesTAXHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTotalSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalPercent = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblCodeHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCostHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCOGSHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQtyHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCOGS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSalesHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTaxHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSalesTAXHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCodeHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCostHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCOGSHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQtyHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblSales, Me.lblCost, Me.lblCOGS, Me.lblQty})
        Me.Detail.Height = 0.21875!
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
        Me.lblCode.Top = 0.0!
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
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 2.8125!
        '
        'lblSales
        '
        Me.lblSales.Height = 0.2!
        Me.lblSales.HyperLink = Nothing
        Me.lblSales.Left = 4.0!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "text-align: right; white-space: nowrap"
        Me.lblSales.Text = "Sales"
        Me.lblSales.Top = 0.0!
        Me.lblSales.Width = 0.6875!
        '
        'lblCost
        '
        Me.lblCost.Height = 0.2!
        Me.lblCost.HyperLink = Nothing
        Me.lblCost.Left = 4.6875!
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Style = "text-align: right; white-space: nowrap"
        Me.lblCost.Text = "Cost"
        Me.lblCost.Top = 0.0!
        Me.lblCost.Width = 0.8125!
        '
        'lblCOGS
        '
        Me.lblCOGS.Height = 0.2!
        Me.lblCOGS.HyperLink = Nothing
        Me.lblCOGS.Left = 5.5!
        Me.lblCOGS.Name = "lblCOGS"
        Me.lblCOGS.Style = "text-align: right; white-space: nowrap"
        Me.lblCOGS.Text = "%"
        Me.lblCOGS.Top = 0.0!
        Me.lblCOGS.Width = 0.875!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 3.375!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0!
        Me.lblQty.Width = 0.625!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.8861111!
        Me.ReportHeader.Name = "ReportHeader"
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!), Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!), Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.25!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!), Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!), Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!), Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!), Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.125!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!), Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.563!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGrossSalesHDR, Me.lblSalesTaxHDR, Me.lblSalesTax, Me.lblGrossSales, Me.lblGrossSalesTax, Me.lblGrossSalesTAXHDR, Me.Shape15, Me.lblTotalSales, Me.lblTotalCost, Me.lblTotalPercent, Me.Label1})
        Me.ReportFooter.Height = 0.875!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblGrossSalesHDR
        '
        Me.lblGrossSalesHDR.Height = 0.2!
        Me.lblGrossSalesHDR.HyperLink = Nothing
        Me.lblGrossSalesHDR.Left = 0.0625!
        Me.lblGrossSalesHDR.Name = "lblGrossSalesHDR"
        Me.lblGrossSalesHDR.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSalesHDR.Text = "Gross Sales:"
        Me.lblGrossSalesHDR.Top = 0.625!
        Me.lblGrossSalesHDR.Visible = False
        Me.lblGrossSalesHDR.Width = 1.625!
        '
        'lblSalesTaxHDR
        '
        Me.lblSalesTaxHDR.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSalesTaxHDR.Height = 0.2!
        Me.lblSalesTaxHDR.HyperLink = Nothing
        Me.lblSalesTaxHDR.Left = 0.0625!
        Me.lblSalesTaxHDR.Name = "lblSalesTaxHDR"
        Me.lblSalesTaxHDR.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTaxHDR.Text = "Sales Tax:"
        Me.lblSalesTaxHDR.Top = 0.4375!
        Me.lblSalesTaxHDR.Visible = False
        Me.lblSalesTaxHDR.Width = 1.625!
        '
        'lblSalesTax
        '
        Me.lblSalesTax.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSalesTax.Height = 0.2!
        Me.lblSalesTax.HyperLink = Nothing
        Me.lblSalesTax.Left = 1.6875!
        Me.lblSalesTax.Name = "lblSalesTax"
        Me.lblSalesTax.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax.Text = "Total Sales:"
        Me.lblSalesTax.Top = 0.4375!
        Me.lblSalesTax.Visible = False
        Me.lblSalesTax.Width = 1.125!
        '
        'lblGrossSales
        '
        Me.lblGrossSales.Height = 0.2!
        Me.lblGrossSales.HyperLink = Nothing
        Me.lblGrossSales.Left = 1.6875!
        Me.lblGrossSales.Name = "lblGrossSales"
        Me.lblGrossSales.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSales.Text = "Total Sales:"
        Me.lblGrossSales.Top = 0.625!
        Me.lblGrossSales.Visible = False
        Me.lblGrossSales.Width = 1.125!
        '
        'lblGrossSalesTax
        '
        Me.lblGrossSalesTax.Height = 0.2!
        Me.lblGrossSalesTax.HyperLink = Nothing
        Me.lblGrossSalesTax.Left = 1.6875!
        Me.lblGrossSalesTax.Name = "lblGrossSalesTax"
        Me.lblGrossSalesTax.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSalesTax.Text = "Total Sales:"
        Me.lblGrossSalesTax.Top = 0.25!
        Me.lblGrossSalesTax.Visible = False
        Me.lblGrossSalesTax.Width = 1.125!
        '
        'lblGrossSalesTAXHDR
        '
        Me.lblGrossSalesTAXHDR.Height = 0.2!
        Me.lblGrossSalesTAXHDR.HyperLink = Nothing
        Me.lblGrossSalesTAXHDR.Left = 0.0625!
        Me.lblGrossSalesTAXHDR.Name = "lblGrossSalesTAXHDR"
        Me.lblGrossSalesTAXHDR.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSalesTAXHDR.Text = "Gross Sales + Tax:"
        Me.lblGrossSalesTAXHDR.Top = 0.25!
        Me.lblGrossSalesTAXHDR.Visible = False
        Me.lblGrossSalesTAXHDR.Width = 1.625!
        '
        'Shape15
        '
        Me.Shape15.Height = 0.5625!
        Me.Shape15.Left = 0.0625!
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!), Nothing, Nothing, Nothing, Nothing)
        Me.Shape15.Top = 0.25!
        Me.Shape15.Visible = False
        Me.Shape15.Width = 2.75!
        '
        'lblTotalSales
        '
        Me.lblTotalSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalSales.Height = 0.2!
        Me.lblTotalSales.HyperLink = Nothing
        Me.lblTotalSales.Left = 2.625!
        Me.lblTotalSales.Name = "lblTotalSales"
        Me.lblTotalSales.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalSales.Text = "Ext. Sales"
        Me.lblTotalSales.Top = 0.0625!
        Me.lblTotalSales.Width = 2.062!
        '
        'lblTotalCost
        '
        Me.lblTotalCost.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCost.Height = 0.2!
        Me.lblTotalCost.HyperLink = Nothing
        Me.lblTotalCost.Left = 4.687!
        Me.lblTotalCost.Name = "lblTotalCost"
        Me.lblTotalCost.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCost.Text = "Ext. Cost"
        Me.lblTotalCost.Top = 0.0625!
        Me.lblTotalCost.Width = 0.8130002!
        '
        'lblTotalPercent
        '
        Me.lblTotalPercent.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalPercent.Height = 0.2!
        Me.lblTotalPercent.HyperLink = Nothing
        Me.lblTotalPercent.Left = 5.5!
        Me.lblTotalPercent.Name = "lblTotalPercent"
        Me.lblTotalPercent.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalPercent.Text = "Ext. %"
        Me.lblTotalPercent.Top = 0.0625!
        Me.lblTotalPercent.Width = 0.8749995!
        '
        'Label1
        '
        Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right; white-space: nowrap"
        Me.Label1.Text = ""
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 2.5625!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblCodeHdr, Me.lblProductHdr, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.lblSalesHdr, Me.lblCostHdr, Me.lblCOGSHeader, Me.lblQtyHeader})
        Me.PageHeader.Height = 0.5194445!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.3125!
        '
        'lblCodeHdr
        '
        Me.lblCodeHdr.Height = 0.2!
        Me.lblCodeHdr.HyperLink = Nothing
        Me.lblCodeHdr.Left = 0.0625!
        Me.lblCodeHdr.Name = "lblCodeHdr"
        Me.lblCodeHdr.Style = "text-align: right"
        Me.lblCodeHdr.Text = "Code"
        Me.lblCodeHdr.Top = 0.3125!
        Me.lblCodeHdr.Width = 0.5!
        '
        'lblProductHdr
        '
        Me.lblProductHdr.Height = 0.2!
        Me.lblProductHdr.HyperLink = Nothing
        Me.lblProductHdr.Left = 0.5625!
        Me.lblProductHdr.Name = "lblProductHdr"
        Me.lblProductHdr.Style = ""
        Me.lblProductHdr.Text = "Product"
        Me.lblProductHdr.Top = 0.3125!
        Me.lblProductHdr.Width = 2.8125!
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
        'lblSalesHdr
        '
        Me.lblSalesHdr.Height = 0.2!
        Me.lblSalesHdr.HyperLink = Nothing
        Me.lblSalesHdr.Left = 4.0!
        Me.lblSalesHdr.Name = "lblSalesHdr"
        Me.lblSalesHdr.Style = "text-align: right"
        Me.lblSalesHdr.Text = "Sales"
        Me.lblSalesHdr.Top = 0.3125!
        Me.lblSalesHdr.Width = 0.6875!
        '
        'lblCostHdr
        '
        Me.lblCostHdr.Height = 0.2!
        Me.lblCostHdr.HyperLink = Nothing
        Me.lblCostHdr.Left = 4.6875!
        Me.lblCostHdr.Name = "lblCostHdr"
        Me.lblCostHdr.Style = "text-align: right"
        Me.lblCostHdr.Text = "Cost"
        Me.lblCostHdr.Top = 0.3125!
        Me.lblCostHdr.Width = 0.8125!
        '
        'lblCOGSHeader
        '
        Me.lblCOGSHeader.Height = 0.2!
        Me.lblCOGSHeader.HyperLink = Nothing
        Me.lblCOGSHeader.Left = 5.5!
        Me.lblCOGSHeader.Name = "lblCOGSHeader"
        Me.lblCOGSHeader.Style = "text-align: right"
        Me.lblCOGSHeader.Text = "COGS"
        Me.lblCOGSHeader.Top = 0.3125!
        Me.lblCOGSHeader.Width = 0.875!
        '
        'lblQtyHeader
        '
        Me.lblQtyHeader.Height = 0.2!
        Me.lblQtyHeader.HyperLink = Nothing
        Me.lblQtyHeader.Left = 3.375!
        Me.lblQtyHeader.Name = "lblQtyHeader"
        Me.lblQtyHeader.Style = "text-align: right; white-space: nowrap"
        Me.lblQtyHeader.Text = "Qty"
        Me.lblQtyHeader.Top = 0.3125!
        Me.lblQtyHeader.Width = 0.625!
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
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'rptINVProductSalesCOGS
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
                    "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight:" & _
                    " bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
                    "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCOGS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSalesHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTaxHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSalesTAXHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCodeHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCostHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCOGSHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQtyHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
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
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblCodeHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProductHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCostHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCOGSHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQtyHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCOGS As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossSalesHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTaxHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossSalesTAXHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTotalSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalPercent As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
