Partial Class rptINVOnsiteCOGS
	Inherits GrapeCity.ActiveReports.SectionReport
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader

	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader

	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVOnsiteCOGS))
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
		Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
		Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.lblWholesaleHDR1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTaxHDR2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblWholesaleHDR2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTaxHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblEndingWholesale = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblReceivingWholesale = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblEndingRetail = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblBeginningWholesale = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblReceivingRetail = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblBeginningRetail = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblWholesaleCOG = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblRetailCOG = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblWholesalePercent = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblRetailPercent = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblReceivingWholesaleTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblWholesaleCOGTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblRetailCOGTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblBeginningWholesaleTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblReceivingRetailTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblEndingRetailTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblEndingWholesaleTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblBeginningRetailTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblWholesalePercentTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblRetailPercentTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTotalSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblNetSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblFooterBegInv = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblPurchases = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblFooterEndInv = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblProductSold = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblCOGPercent = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTaxes = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblWholesaleHDR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTaxHDR2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblWholesaleHDR2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTaxHDR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblEndingWholesale, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblReceivingWholesale, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblEndingRetail, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblBeginningWholesale, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblReceivingRetail, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblBeginningRetail, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblWholesaleCOG, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblRetailCOG, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblWholesalePercent, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblRetailPercent, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblReceivingWholesaleTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblWholesaleCOGTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblRetailCOGTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblBeginningWholesaleTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblReceivingRetailTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblEndingRetailTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblEndingWholesaleTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblBeginningRetailTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblWholesalePercentTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblRetailPercentTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblNetSales, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblFooterBegInv, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPurchases, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblFooterEndInv, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblProductSold, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblCOGPercent, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTaxes, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.ColumnSpacing = 0!
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblEndingWholesale, Me.lblReceivingWholesale, Me.lblEndingRetail, Me.lblBeginningWholesale, Me.lblReceivingRetail, Me.lblBeginningRetail, Me.lblWholesaleCOG, Me.lblRetailCOG, Me.lblWholesalePercent, Me.lblRetailPercent})
		Me.Detail.Height = 0.21875!
		Me.Detail.Name = "Detail"
		'
		'ReportHeader
		'
		Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblCustomerName})
		Me.ReportHeader.Height = 1.28125!
		Me.ReportHeader.Name = "ReportHeader"
		'
		'ReportFooter
		'
		Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblReceivingWholesaleTotal, Me.lblWholesaleCOGTotal, Me.lblRetailCOGTotal, Me.lblBeginningWholesaleTotal, Me.lblReceivingRetailTotal, Me.lblEndingRetailTotal, Me.lblEndingWholesaleTotal, Me.lblBeginningRetailTotal, Me.lblWholesalePercentTotal, Me.lblRetailPercentTotal, Me.Label32, Me.Label33, Me.Label34, Me.Label35, Me.Label36, Me.Label37, Me.Label38, Me.lblTotalSales, Me.lblNetSales, Me.lblFooterBegInv, Me.lblPurchases, Me.lblFooterEndInv, Me.lblProductSold, Me.lblCOGPercent, Me.Label39, Me.lblTaxes, Me.Line4})
		Me.ReportFooter.Height = 1.583333!
		Me.ReportFooter.Name = "ReportFooter"
		'
		'PageHeader
		'
		Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Line2, Me.lblWholesaleHDR1, Me.lblTaxHDR2, Me.Label14, Me.lblWholesaleHDR2, Me.Label17, Me.Line3, Me.Label18, Me.Label19, Me.lblTaxHDR, Me.Label22, Me.Label23, Me.Label24, Me.Label25, Me.Label26, Me.Label27, Me.Label28, Me.Label29, Me.Label30, Me.Label31})
		Me.PageHeader.Height = 0.8125!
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
		Me.lblSubTitle.Height = 0.375!
		Me.lblSubTitle.HyperLink = Nothing
		Me.lblSubTitle.Left = 1.5!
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
		Me.lblTitle.Left = 1.5!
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
		Me.Shape2.Left = 1.125!
		Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape2.Name = "Shape2"
		Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
		Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape2.Top = 0.125!
		Me.Shape2.Width = 0.0625!
		'
		'Shape3
		'
		Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape3.Height = 0.075!
		Me.Shape3.Left = 1.125!
		Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape3.Name = "Shape3"
		Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
		Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape3.Top = 0.25!
		Me.Shape3.Width = 0.0625!
		'
		'Shape4
		'
		Me.Shape4.Height = 0.075!
		Me.Shape4.Left = 1.25!
		Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape4.Name = "Shape4"
		Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
		Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape4.Top = 0.25!
		Me.Shape4.Width = 0.0625!
		'
		'Shape5
		'
		Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape5.Height = 0.075!
		Me.Shape5.Left = 1.125!
		Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape5.Name = "Shape5"
		Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
		Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape5.Top = 0.375!
		Me.Shape5.Width = 0.0625!
		'
		'Shape8
		'
		Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape8.Height = 0.075!
		Me.Shape8.Left = 7.25!
		Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape8.Name = "Shape8"
		Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
		Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape8.Top = 0.375!
		Me.Shape8.Width = 0.075!
		'
		'Shape11
		'
		Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape11.Height = 0.075!
		Me.Shape11.Left = 7.25!
		Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape11.Name = "Shape11"
		Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
		Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape11.Top = 0.25!
		Me.Shape11.Width = 0.0625!
		'
		'Shape12
		'
		Me.Shape12.Height = 0.075!
		Me.Shape12.Left = 7.125!
		Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape12.Name = "Shape12"
		Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
		Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape12.Top = 0.25!
		Me.Shape12.Width = 0.0625!
		'
		'Shape13
		'
		Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape13.Height = 0.075!
		Me.Shape13.Left = 7.25!
		Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
		Me.Shape13.Name = "Shape13"
		Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
		Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape13.Top = 0.125!
		Me.Shape13.Width = 0.0625!
		'
		'Shape1
		'
		Me.Shape1.Height = 0.5!
		Me.Shape1.Left = 1.0625!
		Me.Shape1.Name = "Shape1"
		Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
		Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape1.Top = 0.0625!
		Me.Shape1.Width = 6.3125!
		'
		'lblCustomerName
		'
		Me.lblCustomerName.Height = 0.25!
		Me.lblCustomerName.HyperLink = Nothing
		Me.lblCustomerName.Left = 1.5!
		Me.lblCustomerName.Name = "lblCustomerName"
		Me.lblCustomerName.Style = "font-size: 14.25pt; text-align: center"
		Me.lblCustomerName.Text = "CustomerName"
		Me.lblCustomerName.Top = 0.625!
		Me.lblCustomerName.Width = 5.5!
		'
		'lblTitlePerPage
		'
		Me.lblTitlePerPage.Height = 0.25!
		Me.lblTitlePerPage.HyperLink = Nothing
		Me.lblTitlePerPage.Left = 1.5!
		Me.lblTitlePerPage.Name = "lblTitlePerPage"
		Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
		Me.lblTitlePerPage.Text = "Title"
		Me.lblTitlePerPage.Top = 0.0!
		Me.lblTitlePerPage.Visible = False
		Me.lblTitlePerPage.Width = 5.5!
		'
		'Shape14
		'
		Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
		Me.Shape14.Height = 0.375!
		Me.Shape14.Left = 0.0625!
		Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
		Me.Shape14.Name = "Shape14"
		Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
		Me.Shape14.Top = 0.375!
		Me.Shape14.Width = 8.5625!
		'
		'Line2
		'
		Me.Line2.Height = 0.0!
		Me.Line2.Left = 0.0625!
		Me.Line2.LineWeight = 1.0!
		Me.Line2.Name = "Line2"
		Me.Line2.Top = 0.75!
		Me.Line2.Width = 8.5625!
		Me.Line2.X1 = 0.0625!
		Me.Line2.X2 = 8.625!
		Me.Line2.Y1 = 0.75!
		Me.Line2.Y2 = 0.75!
		'
		'lblWholesaleHDR1
		'
		Me.lblWholesaleHDR1.Height = 0.2!
		Me.lblWholesaleHDR1.HyperLink = Nothing
		Me.lblWholesaleHDR1.Left = 2.75!
		Me.lblWholesaleHDR1.Name = "lblWholesaleHDR1"
		Me.lblWholesaleHDR1.Style = "text-align: right"
		Me.lblWholesaleHDR1.Text = "Receiving"
		Me.lblWholesaleHDR1.Top = 0.375!
		Me.lblWholesaleHDR1.Width = 0.8125!
		'
		'lblTaxHDR2
		'
		Me.lblTaxHDR2.Height = 0.2!
		Me.lblTaxHDR2.HyperLink = Nothing
		Me.lblTaxHDR2.Left = 4.4375!
		Me.lblTaxHDR2.Name = "lblTaxHDR2"
		Me.lblTaxHDR2.Style = "text-align: right"
		Me.lblTaxHDR2.Text = "Wholesale"
		Me.lblTaxHDR2.Top = 0.5625!
		Me.lblTaxHDR2.Width = 0.8125!
		'
		'Label14
		'
		Me.Label14.Height = 0.2!
		Me.Label14.HyperLink = Nothing
		Me.Label14.Left = 5.25!
		Me.Label14.Name = "Label14"
		Me.Label14.Style = "text-align: right"
		Me.Label14.Text = "Retail"
		Me.Label14.Top = 0.5625!
		Me.Label14.Width = 0.8125!
		'
		'lblWholesaleHDR2
		'
		Me.lblWholesaleHDR2.Height = 0.2!
		Me.lblWholesaleHDR2.HyperLink = Nothing
		Me.lblWholesaleHDR2.Left = 2.75!
		Me.lblWholesaleHDR2.Name = "lblWholesaleHDR2"
		Me.lblWholesaleHDR2.Style = "text-align: right"
		Me.lblWholesaleHDR2.Text = "Wholesale"
		Me.lblWholesaleHDR2.Top = 0.5625!
		Me.lblWholesaleHDR2.Width = 0.8125!
		'
		'Label17
		'
		Me.Label17.Height = 0.2!
		Me.Label17.HyperLink = Nothing
		Me.Label17.Left = 1.25!
		Me.Label17.Name = "Label17"
		Me.Label17.Style = "text-align: right"
		Me.Label17.Text = "Wholesale"
		Me.Label17.Top = 0.5625!
		Me.Label17.Width = 0.75!
		'
		'Line3
		'
		Me.Line3.Height = 0.0!
		Me.Line3.Left = 0.0625!
		Me.Line3.LineWeight = 1.0!
		Me.Line3.Name = "Line3"
		Me.Line3.Top = 0.375!
		Me.Line3.Width = 8.5625!
		Me.Line3.X1 = 0.0625!
		Me.Line3.X2 = 8.625!
		Me.Line3.Y1 = 0.375!
		Me.Line3.Y2 = 0.375!
		'
		'Label18
		'
		Me.Label18.Height = 0.2!
		Me.Label18.HyperLink = Nothing
		Me.Label18.Left = 3.5625!
		Me.Label18.Name = "Label18"
		Me.Label18.Style = "text-align: right"
		Me.Label18.Text = "Receiving"
		Me.Label18.Top = 0.375!
		Me.Label18.Width = 0.875!
		'
		'Label19
		'
		Me.Label19.Height = 0.2!
		Me.Label19.HyperLink = Nothing
		Me.Label19.Left = 3.5625!
		Me.Label19.Name = "Label19"
		Me.Label19.Style = "text-align: right"
		Me.Label19.Text = "Retail"
		Me.Label19.Top = 0.5625!
		Me.Label19.Width = 0.875!
		'
		'lblTaxHDR
		'
		Me.lblTaxHDR.Height = 0.2!
		Me.lblTaxHDR.HyperLink = Nothing
		Me.lblTaxHDR.Left = 4.4375!
		Me.lblTaxHDR.Name = "lblTaxHDR"
		Me.lblTaxHDR.Style = "text-align: right"
		Me.lblTaxHDR.Text = "Ending"
		Me.lblTaxHDR.Top = 0.375!
		Me.lblTaxHDR.Width = 0.8125!
		'
		'Label22
		'
		Me.Label22.Height = 0.2!
		Me.Label22.HyperLink = Nothing
		Me.Label22.Left = 5.25!
		Me.Label22.Name = "Label22"
		Me.Label22.Style = "text-align: right"
		Me.Label22.Text = "Ending"
		Me.Label22.Top = 0.375!
		Me.Label22.Width = 0.8125!
		'
		'Label23
		'
		Me.Label23.Height = 0.2!
		Me.Label23.HyperLink = Nothing
		Me.Label23.Left = 1.25!
		Me.Label23.Name = "Label23"
		Me.Label23.Style = "text-align: right"
		Me.Label23.Text = "Beginning"
		Me.Label23.Top = 0.375!
		Me.Label23.Width = 0.75!
		'
		'Label24
		'
		Me.Label24.Height = 0.2!
		Me.Label24.HyperLink = Nothing
		Me.Label24.Left = 2.0!
		Me.Label24.Name = "Label24"
		Me.Label24.Style = "text-align: right"
		Me.Label24.Text = "Retail"
		Me.Label24.Top = 0.5625!
		Me.Label24.Width = 0.75!
		'
		'Label25
		'
		Me.Label25.Height = 0.2!
		Me.Label25.HyperLink = Nothing
		Me.Label25.Left = 2.0!
		Me.Label25.Name = "Label25"
		Me.Label25.Style = "text-align: right"
		Me.Label25.Text = "Beginning"
		Me.Label25.Top = 0.375!
		Me.Label25.Width = 0.75!
		'
		'Label26
		'
		Me.Label26.Height = 0.2!
		Me.Label26.HyperLink = Nothing
		Me.Label26.Left = 6.0625!
		Me.Label26.Name = "Label26"
		Me.Label26.Style = "text-align: right"
		Me.Label26.Text = "COG"
		Me.Label26.Top = 0.5625!
		Me.Label26.Width = 0.75!
		'
		'Label27
		'
		Me.Label27.Height = 0.2!
		Me.Label27.HyperLink = Nothing
		Me.Label27.Left = 6.0625!
		Me.Label27.Name = "Label27"
		Me.Label27.Style = "text-align: right"
		Me.Label27.Text = "Wholesale"
		Me.Label27.Top = 0.375!
		Me.Label27.Width = 0.75!
		'
		'Label28
		'
		Me.Label28.Height = 0.2!
		Me.Label28.HyperLink = Nothing
		Me.Label28.Left = 7.25!
		Me.Label28.Name = "Label28"
		Me.Label28.Style = "text-align: right"
		Me.Label28.Text = "COG"
		Me.Label28.Top = 0.5625!
		Me.Label28.Width = 0.875!
		'
		'Label29
		'
		Me.Label29.Height = 0.2!
		Me.Label29.HyperLink = Nothing
		Me.Label29.Left = 7.25!
		Me.Label29.Name = "Label29"
		Me.Label29.Style = "text-align: right"
		Me.Label29.Text = "Retail"
		Me.Label29.Top = 0.375!
		Me.Label29.Width = 0.875!
		'
		'Label30
		'
		Me.Label30.Height = 0.2!
		Me.Label30.HyperLink = Nothing
		Me.Label30.Left = 6.8125!
		Me.Label30.Name = "Label30"
		Me.Label30.Style = "text-align: right"
		Me.Label30.Text = "%"
		Me.Label30.Top = 0.5625!
		Me.Label30.Width = 0.375!
		'
		'Label31
		'
		Me.Label31.Height = 0.2!
		Me.Label31.HyperLink = Nothing
		Me.Label31.Left = 8.125!
		Me.Label31.Name = "Label31"
		Me.Label31.Style = "text-align: right"
		Me.Label31.Text = "%"
		Me.Label31.Top = 0.5625!
		Me.Label31.Width = 0.5!
		'
		'lblName
		'
		Me.lblName.Height = 0.2!
		Me.lblName.HyperLink = Nothing
		Me.lblName.Left = 0.08333334!
		Me.lblName.Name = "lblName"
		Me.lblName.Style = "white-space: nowrap"
		Me.lblName.Text = "Name"
		Me.lblName.Top = 0.0!
		Me.lblName.Width = 0.9791667!
		'
		'lblEndingWholesale
		'
		Me.lblEndingWholesale.Height = 0.2!
		Me.lblEndingWholesale.HyperLink = Nothing
		Me.lblEndingWholesale.Left = 4.5!
		Me.lblEndingWholesale.Name = "lblEndingWholesale"
		Me.lblEndingWholesale.Style = "text-align: right; white-space: nowrap"
		Me.lblEndingWholesale.Text = "Tax"
		Me.lblEndingWholesale.Top = 0.0!
		Me.lblEndingWholesale.Width = 0.75!
		'
		'lblReceivingWholesale
		'
		Me.lblReceivingWholesale.Height = 0.2!
		Me.lblReceivingWholesale.HyperLink = Nothing
		Me.lblReceivingWholesale.Left = 2.75!
		Me.lblReceivingWholesale.Name = "lblReceivingWholesale"
		Me.lblReceivingWholesale.Style = "text-align: right; white-space: nowrap"
		Me.lblReceivingWholesale.Text = "Amount"
		Me.lblReceivingWholesale.Top = 0.0!
		Me.lblReceivingWholesale.Width = 0.875!
		'
		'lblEndingRetail
		'
		Me.lblEndingRetail.Height = 0.2!
		Me.lblEndingRetail.HyperLink = Nothing
		Me.lblEndingRetail.Left = 5.260417!
		Me.lblEndingRetail.Name = "lblEndingRetail"
		Me.lblEndingRetail.Style = "text-align: right; white-space: nowrap"
		Me.lblEndingRetail.Text = "Total"
		Me.lblEndingRetail.Top = 0.0!
		Me.lblEndingRetail.Width = 0.7395833!
		'
		'lblBeginningWholesale
		'
		Me.lblBeginningWholesale.Height = 0.2!
		Me.lblBeginningWholesale.HyperLink = Nothing
		Me.lblBeginningWholesale.Left = 1.0625!
		Me.lblBeginningWholesale.Name = "lblBeginningWholesale"
		Me.lblBeginningWholesale.Style = "text-align: right; white-space: nowrap"
		Me.lblBeginningWholesale.Text = "Qty"
		Me.lblBeginningWholesale.Top = 0.0!
		Me.lblBeginningWholesale.Width = 0.9479167!
		'
		'lblReceivingRetail
		'
		Me.lblReceivingRetail.Height = 0.2!
		Me.lblReceivingRetail.HyperLink = Nothing
		Me.lblReceivingRetail.Left = 3.614583!
		Me.lblReceivingRetail.Name = "lblReceivingRetail"
		Me.lblReceivingRetail.Style = "text-align: right; white-space: nowrap"
		Me.lblReceivingRetail.Text = "Amount"
		Me.lblReceivingRetail.Top = 0.0!
		Me.lblReceivingRetail.Width = 0.875!
		'
		'lblBeginningRetail
		'
		Me.lblBeginningRetail.Height = 0.2!
		Me.lblBeginningRetail.HyperLink = Nothing
		Me.lblBeginningRetail.Left = 2.0!
		Me.lblBeginningRetail.Name = "lblBeginningRetail"
		Me.lblBeginningRetail.Style = "text-align: right; white-space: nowrap"
		Me.lblBeginningRetail.Text = "Qty"
		Me.lblBeginningRetail.Top = 0.0!
		Me.lblBeginningRetail.Width = 0.7708333!
		'
		'lblWholesaleCOG
		'
		Me.lblWholesaleCOG.Height = 0.2!
		Me.lblWholesaleCOG.HyperLink = Nothing
		Me.lblWholesaleCOG.Left = 5.989583!
		Me.lblWholesaleCOG.Name = "lblWholesaleCOG"
		Me.lblWholesaleCOG.Style = "text-align: right; white-space: nowrap"
		Me.lblWholesaleCOG.Text = "Qty"
		Me.lblWholesaleCOG.Top = 0.0!
		Me.lblWholesaleCOG.Width = 0.7708333!
		'
		'lblRetailCOG
		'
		Me.lblRetailCOG.Height = 0.2!
		Me.lblRetailCOG.HyperLink = Nothing
		Me.lblRetailCOG.Left = 7.239583!
		Me.lblRetailCOG.Name = "lblRetailCOG"
		Me.lblRetailCOG.Style = "text-align: right; white-space: nowrap"
		Me.lblRetailCOG.Text = "Qty"
		Me.lblRetailCOG.Top = 0.0!
		Me.lblRetailCOG.Width = 0.875!
		'
		'lblWholesalePercent
		'
		Me.lblWholesalePercent.Height = 0.2!
		Me.lblWholesalePercent.HyperLink = Nothing
		Me.lblWholesalePercent.Left = 6.739583!
		Me.lblWholesalePercent.Name = "lblWholesalePercent"
		Me.lblWholesalePercent.Style = "text-align: right"
		Me.lblWholesalePercent.Text = "%"
		Me.lblWholesalePercent.Top = 0.0!
		Me.lblWholesalePercent.Width = 0.5!
		'
		'lblRetailPercent
		'
		Me.lblRetailPercent.Height = 0.2!
		Me.lblRetailPercent.HyperLink = Nothing
		Me.lblRetailPercent.Left = 8.114583!
		Me.lblRetailPercent.Name = "lblRetailPercent"
		Me.lblRetailPercent.Style = "text-align: right"
		Me.lblRetailPercent.Text = "%"
		Me.lblRetailPercent.Top = 0.0!
		Me.lblRetailPercent.Width = 0.5!
		'
		'lblSiteName
		'
		Me.lblSiteName.Height = 0.2!
		Me.lblSiteName.HyperLink = Nothing
		Me.lblSiteName.Left = 2.5625!
		Me.lblSiteName.Name = "lblSiteName"
		Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
		Me.lblSiteName.Text = "Site Name"
		Me.lblSiteName.Top = 0.0625!
		Me.lblSiteName.Width = 4.0!
		'
		'Line1
		'
		Me.Line1.Height = 0.0!
		Me.Line1.Left = 0.1875!
		Me.Line1.LineWeight = 1.0!
		Me.Line1.Name = "Line1"
		Me.Line1.Top = 0.0625!
		Me.Line1.Width = 8.3125!
		Me.Line1.X1 = 0.1875!
		Me.Line1.X2 = 8.5!
		Me.Line1.Y1 = 0.0625!
		Me.Line1.Y2 = 0.0625!
		'
		'lblPage
		'
		Me.lblPage.Height = 0.2!
		Me.lblPage.HyperLink = Nothing
		Me.lblPage.Left = 7.5!
		Me.lblPage.Name = "lblPage"
		Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
		Me.lblPage.Text = "1"
		Me.lblPage.Top = 0.0625!
		Me.lblPage.Width = 0.6875!
		'
		'txtPageCount
		'
		Me.txtPageCount.Height = 0.2!
		Me.txtPageCount.Left = 8.1875!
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
		Me.lblPrintDate.Left = 0.1875!
		Me.lblPrintDate.Name = "lblPrintDate"
		Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
		Me.lblPrintDate.Text = "Printed 12/31/2018"
		Me.lblPrintDate.Top = 0.0625!
		Me.lblPrintDate.Width = 1.125!
		'
		'lblReceivingWholesaleTotal
		'
		Me.lblReceivingWholesaleTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblReceivingWholesaleTotal.Height = 0.2!
		Me.lblReceivingWholesaleTotal.HyperLink = Nothing
		Me.lblReceivingWholesaleTotal.Left = 2.8125!
		Me.lblReceivingWholesaleTotal.Name = "lblReceivingWholesaleTotal"
		Me.lblReceivingWholesaleTotal.Style = "text-align: right"
		Me.lblReceivingWholesaleTotal.Text = "Total"
		Me.lblReceivingWholesaleTotal.Top = 0.0625!
		Me.lblReceivingWholesaleTotal.Width = 0.875!
		'
		'lblWholesaleCOGTotal
		'
		Me.lblWholesaleCOGTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblWholesaleCOGTotal.Height = 0.2!
		Me.lblWholesaleCOGTotal.HyperLink = Nothing
		Me.lblWholesaleCOGTotal.Left = 6.0!
		Me.lblWholesaleCOGTotal.Name = "lblWholesaleCOGTotal"
		Me.lblWholesaleCOGTotal.Style = "text-align: right"
		Me.lblWholesaleCOGTotal.Text = "Res Tax"
		Me.lblWholesaleCOGTotal.Top = 0.0625!
		Me.lblWholesaleCOGTotal.Width = 0.75!
		'
		'lblRetailCOGTotal
		'
		Me.lblRetailCOGTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblRetailCOGTotal.Height = 0.2!
		Me.lblRetailCOGTotal.HyperLink = Nothing
		Me.lblRetailCOGTotal.Left = 7.25!
		Me.lblRetailCOGTotal.Name = "lblRetailCOGTotal"
		Me.lblRetailCOGTotal.Style = "text-align: right"
		Me.lblRetailCOGTotal.Text = "Res Total"
		Me.lblRetailCOGTotal.Top = 0.0625!
		Me.lblRetailCOGTotal.Width = 0.8125!
		'
		'lblBeginningWholesaleTotal
		'
		Me.lblBeginningWholesaleTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblBeginningWholesaleTotal.Height = 0.2!
		Me.lblBeginningWholesaleTotal.HyperLink = Nothing
		Me.lblBeginningWholesaleTotal.Left = 0.0625!
		Me.lblBeginningWholesaleTotal.Name = "lblBeginningWholesaleTotal"
		Me.lblBeginningWholesaleTotal.Style = "text-align: right"
		Me.lblBeginningWholesaleTotal.Text = "Total"
		Me.lblBeginningWholesaleTotal.Top = 0.0625!
		Me.lblBeginningWholesaleTotal.Width = 1.9375!
		'
		'lblReceivingRetailTotal
		'
		Me.lblReceivingRetailTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblReceivingRetailTotal.Height = 0.2!
		Me.lblReceivingRetailTotal.HyperLink = Nothing
		Me.lblReceivingRetailTotal.Left = 3.6875!
		Me.lblReceivingRetailTotal.Name = "lblReceivingRetailTotal"
		Me.lblReceivingRetailTotal.Style = "text-align: right"
		Me.lblReceivingRetailTotal.Text = "Res Total"
		Me.lblReceivingRetailTotal.Top = 0.0625!
		Me.lblReceivingRetailTotal.Width = 0.8125!
		'
		'lblEndingRetailTotal
		'
		Me.lblEndingRetailTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblEndingRetailTotal.Height = 0.2!
		Me.lblEndingRetailTotal.HyperLink = Nothing
		Me.lblEndingRetailTotal.Left = 5.1875!
		Me.lblEndingRetailTotal.Name = "lblEndingRetailTotal"
		Me.lblEndingRetailTotal.Style = "text-align: right"
		Me.lblEndingRetailTotal.Text = "Res Tax"
		Me.lblEndingRetailTotal.Top = 0.0625!
		Me.lblEndingRetailTotal.Width = 0.8125!
		'
		'lblEndingWholesaleTotal
		'
		Me.lblEndingWholesaleTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblEndingWholesaleTotal.Height = 0.2!
		Me.lblEndingWholesaleTotal.HyperLink = Nothing
		Me.lblEndingWholesaleTotal.Left = 4.5!
		Me.lblEndingWholesaleTotal.Name = "lblEndingWholesaleTotal"
		Me.lblEndingWholesaleTotal.Style = "text-align: right"
		Me.lblEndingWholesaleTotal.Text = "Res Tax"
		Me.lblEndingWholesaleTotal.Top = 0.0625!
		Me.lblEndingWholesaleTotal.Width = 0.6875!
		'
		'lblBeginningRetailTotal
		'
		Me.lblBeginningRetailTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblBeginningRetailTotal.Height = 0.2!
		Me.lblBeginningRetailTotal.HyperLink = Nothing
		Me.lblBeginningRetailTotal.Left = 2.0!
		Me.lblBeginningRetailTotal.Name = "lblBeginningRetailTotal"
		Me.lblBeginningRetailTotal.Style = "text-align: right"
		Me.lblBeginningRetailTotal.Text = "Total"
		Me.lblBeginningRetailTotal.Top = 0.0625!
		Me.lblBeginningRetailTotal.Width = 0.8125!
		'
		'lblWholesalePercentTotal
		'
		Me.lblWholesalePercentTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblWholesalePercentTotal.Height = 0.2!
		Me.lblWholesalePercentTotal.HyperLink = Nothing
		Me.lblWholesalePercentTotal.Left = 6.75!
		Me.lblWholesalePercentTotal.Name = "lblWholesalePercentTotal"
		Me.lblWholesalePercentTotal.Style = "text-align: right"
		Me.lblWholesalePercentTotal.Text = "Res Tax"
		Me.lblWholesalePercentTotal.Top = 0.0625!
		Me.lblWholesalePercentTotal.Width = 0.5!
		'
		'lblRetailPercentTotal
		'
		Me.lblRetailPercentTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblRetailPercentTotal.Height = 0.2!
		Me.lblRetailPercentTotal.HyperLink = Nothing
		Me.lblRetailPercentTotal.Left = 8.0625!
		Me.lblRetailPercentTotal.Name = "lblRetailPercentTotal"
		Me.lblRetailPercentTotal.Style = "text-align: right"
		Me.lblRetailPercentTotal.Text = "Res Tax"
		Me.lblRetailPercentTotal.Top = 0.0625!
		Me.lblRetailPercentTotal.Width = 0.5625!
		'
		'Label32
		'
		Me.Label32.Height = 0.2!
		Me.Label32.HyperLink = Nothing
		Me.Label32.Left = 0.25!
		Me.Label32.Name = "Label32"
		Me.Label32.Style = "text-align: right"
		Me.Label32.Text = "Net Sales"
		Me.Label32.Top = 1.3125!
		Me.Label32.Width = 0.9375!
		'
		'Label33
		'
		Me.Label33.Height = 0.2!
		Me.Label33.HyperLink = Nothing
		Me.Label33.Left = 0.25!
		Me.Label33.Name = "Label33"
		Me.Label33.Style = "text-align: right"
		Me.Label33.Text = "Total Sales"
		Me.Label33.Top = 0.875!
		Me.Label33.Width = 0.9375!
		'
		'Label34
		'
		Me.Label34.Height = 0.2!
		Me.Label34.HyperLink = Nothing
		Me.Label34.Left = 3.3125!
		Me.Label34.Name = "Label34"
		Me.Label34.Style = "text-align: right"
		Me.Label34.Text = "Beg Inv"
		Me.Label34.Top = 0.75!
		Me.Label34.Width = 0.9375!
		'
		'Label35
		'
		Me.Label35.Height = 0.2!
		Me.Label35.HyperLink = Nothing
		Me.Label35.Left = 3.3125!
		Me.Label35.Name = "Label35"
		Me.Label35.Style = "text-align: right"
		Me.Label35.Text = "Purchases"
		Me.Label35.Top = 0.9375!
		Me.Label35.Width = 0.9375!
		'
		'Label36
		'
		Me.Label36.Height = 0.2!
		Me.Label36.HyperLink = Nothing
		Me.Label36.Left = 3.3125!
		Me.Label36.Name = "Label36"
		Me.Label36.Style = "text-align: right"
		Me.Label36.Text = "Ending Inv"
		Me.Label36.Top = 1.125!
		Me.Label36.Width = 0.9375!
		'
		'Label37
		'
		Me.Label37.Height = 0.2!
		Me.Label37.HyperLink = Nothing
		Me.Label37.Left = 3.3125!
		Me.Label37.Name = "Label37"
		Me.Label37.Style = "text-align: right"
		Me.Label37.Text = "Products Sold"
		Me.Label37.Top = 1.3125!
		Me.Label37.Width = 0.9375!
		'
		'Label38
		'
		Me.Label38.Height = 0.2!
		Me.Label38.HyperLink = Nothing
		Me.Label38.Left = 6.375!
		Me.Label38.Name = "Label38"
		Me.Label38.Style = "text-align: right"
		Me.Label38.Text = "COG %"
		Me.Label38.Top = 1.3125!
		Me.Label38.Width = 0.9375!
		'
		'lblTotalSales
		'
		Me.lblTotalSales.Height = 0.2!
		Me.lblTotalSales.HyperLink = Nothing
		Me.lblTotalSales.Left = 1.375!
		Me.lblTotalSales.Name = "lblTotalSales"
		Me.lblTotalSales.Style = "text-align: right; white-space: nowrap"
		Me.lblTotalSales.Text = "Qty"
		Me.lblTotalSales.Top = 0.875!
		Me.lblTotalSales.Width = 0.9375!
		'
		'lblNetSales
		'
		Me.lblNetSales.Height = 0.2!
		Me.lblNetSales.HyperLink = Nothing
		Me.lblNetSales.Left = 1.375!
		Me.lblNetSales.Name = "lblNetSales"
		Me.lblNetSales.Style = "text-align: right; white-space: nowrap"
		Me.lblNetSales.Text = "Qty"
		Me.lblNetSales.Top = 1.3125!
		Me.lblNetSales.Width = 0.9375!
		'
		'lblFooterBegInv
		'
		Me.lblFooterBegInv.Height = 0.2!
		Me.lblFooterBegInv.HyperLink = Nothing
		Me.lblFooterBegInv.Left = 4.4375!
		Me.lblFooterBegInv.Name = "lblFooterBegInv"
		Me.lblFooterBegInv.Style = "text-align: right; white-space: nowrap"
		Me.lblFooterBegInv.Text = "Qty"
		Me.lblFooterBegInv.Top = 0.75!
		Me.lblFooterBegInv.Width = 0.9375!
		'
		'lblPurchases
		'
		Me.lblPurchases.Height = 0.2!
		Me.lblPurchases.HyperLink = Nothing
		Me.lblPurchases.Left = 4.4375!
		Me.lblPurchases.Name = "lblPurchases"
		Me.lblPurchases.Style = "text-align: right; white-space: nowrap"
		Me.lblPurchases.Text = "Qty"
		Me.lblPurchases.Top = 0.9375!
		Me.lblPurchases.Width = 0.9375!
		'
		'lblFooterEndInv
		'
		Me.lblFooterEndInv.Height = 0.2!
		Me.lblFooterEndInv.HyperLink = Nothing
		Me.lblFooterEndInv.Left = 4.4375!
		Me.lblFooterEndInv.Name = "lblFooterEndInv"
		Me.lblFooterEndInv.Style = "text-align: right; white-space: nowrap"
		Me.lblFooterEndInv.Text = "Qty"
		Me.lblFooterEndInv.Top = 1.125!
		Me.lblFooterEndInv.Width = 0.9375!
		'
		'lblProductSold
		'
		Me.lblProductSold.Height = 0.2!
		Me.lblProductSold.HyperLink = Nothing
		Me.lblProductSold.Left = 4.4375!
		Me.lblProductSold.Name = "lblProductSold"
		Me.lblProductSold.Style = "text-align: right; white-space: nowrap"
		Me.lblProductSold.Text = "Qty"
		Me.lblProductSold.Top = 1.3125!
		Me.lblProductSold.Width = 0.9375!
		'
		'lblCOGPercent
		'
		Me.lblCOGPercent.Height = 0.2!
		Me.lblCOGPercent.HyperLink = Nothing
		Me.lblCOGPercent.Left = 7.5!
		Me.lblCOGPercent.Name = "lblCOGPercent"
		Me.lblCOGPercent.Style = "text-align: right; white-space: nowrap"
		Me.lblCOGPercent.Text = "Qty"
		Me.lblCOGPercent.Top = 1.3125!
		Me.lblCOGPercent.Width = 0.7708333!
		'
		'Label39
		'
		Me.Label39.Height = 0.2!
		Me.Label39.HyperLink = Nothing
		Me.Label39.Left = 0.25!
		Me.Label39.Name = "Label39"
		Me.Label39.Style = "text-align: right"
		Me.Label39.Text = "Taxes"
		Me.Label39.Top = 1.0625!
		Me.Label39.Width = 0.9375!
		'
		'lblTaxes
		'
		Me.lblTaxes.Height = 0.2!
		Me.lblTaxes.HyperLink = Nothing
		Me.lblTaxes.Left = 1.375!
		Me.lblTaxes.Name = "lblTaxes"
		Me.lblTaxes.Style = "text-align: right; white-space: nowrap"
		Me.lblTaxes.Text = "Qty"
		Me.lblTaxes.Top = 1.0625!
		Me.lblTaxes.Width = 0.9375!
		'
		'Line4
		'
		Me.Line4.Height = 0.0!
		Me.Line4.Left = 0.15625!
		Me.Line4.LineWeight = 1.0!
		Me.Line4.Name = "Line4"
		Me.Line4.Top = 1.296875!
		Me.Line4.Width = 2.0625!
		Me.Line4.X1 = 0.15625!
		Me.Line4.X2 = 2.21875!
		Me.Line4.Y1 = 1.296875!
		Me.Line4.Y2 = 1.296875!
		'
		'rptINVOnsiteCOGS
		'
		Me.MasterReport = False
		Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 8.645833!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: b" &
				"old; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weigh" &
				"t: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: b" &
				"old; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblWholesaleHDR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTaxHDR2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblWholesaleHDR2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTaxHDR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblEndingWholesale, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblReceivingWholesale, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblEndingRetail, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblBeginningWholesale, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblReceivingRetail, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblBeginningRetail, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblWholesaleCOG, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblRetailCOG, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblWholesalePercent, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblRetailPercent, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblReceivingWholesaleTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblWholesaleCOGTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblRetailCOGTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblBeginningWholesaleTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblReceivingRetailTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblEndingRetailTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblEndingWholesaleTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblBeginningRetailTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblWholesalePercentTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblRetailPercentTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblNetSales, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblFooterBegInv, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPurchases, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblFooterEndInv, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblProductSold, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblCOGPercent, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTaxes, System.ComponentModel.ISupportInitialize).EndInit()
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
	Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblWholesaleHDR1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTaxHDR2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblWholesaleHDR2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTaxHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEndingWholesale As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblReceivingWholesale As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEndingRetail As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblBeginningWholesale As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblReceivingRetail As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblBeginningRetail As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblWholesaleCOG As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblRetailCOG As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblWholesalePercent As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblRetailPercent As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblReceivingWholesaleTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblWholesaleCOGTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblRetailCOGTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblBeginningWholesaleTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblReceivingRetailTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEndingRetailTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEndingWholesaleTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblBeginningRetailTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblWholesalePercentTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblRetailPercentTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTotalSales As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblNetSales As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblFooterBegInv As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPurchases As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblFooterEndInv As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblProductSold As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblCOGPercent As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTaxes As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
