Imports System.ComponentModel
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class rptINVSalesTax
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager((GetType(rptINVSalesTax)))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax1Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax2Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax3Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax4Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebTax1Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebTax2Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebTax3Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebTax4Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lblBorder = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTax1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTax2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTax3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTax4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax4Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax3Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax2Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTaxLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxTotalHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRoundingAdjustments = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesRoundingAdj1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesRoundingAdj2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesRoundingAdj3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesRoundingAdj4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxableAdj1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxableAdj2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxableAdj3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxableAdj4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesTax4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesTax4Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesTax3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesTax3Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesTax2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesTax2Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesTax1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesTax1Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLWebTax1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLWebTax2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLWebTax3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLWebTax4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesRoundingAdj1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesRoundingAdj2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesRoundingAdj3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWebSalesRoundingAdj4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalWebTaxableAdj1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalWebTaxableAdj2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalWebTaxableAdj3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalWebTaxableAdj4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TotalBox = New GrapeCity.ActiveReports.SectionReportModel.Shape()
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
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax1Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax2Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax3Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax4Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebTax1Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebTax2Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebTax3Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebTax4Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax4Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax3Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTaxLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxTotalHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRoundingAdjustments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesRoundingAdj1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesRoundingAdj2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesRoundingAdj3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesRoundingAdj4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxableAdj1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxableAdj2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxableAdj3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxableAdj4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesTax4Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesTax3Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesTax2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesTax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesTax1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLWebTax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLWebTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLWebTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLWebTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesRoundingAdj1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesRoundingAdj2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesRoundingAdj3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebSalesRoundingAdj4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalWebTaxableAdj1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalWebTaxableAdj2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalWebTaxableAdj3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalWebTaxableAdj4, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblTax1Sales, Me.lblQty, Me.lblTax2Sales, Me.lblTax3Sales, Me.lblTax4Sales, Me.lblWebTax1Sales, Me.lblWebTax2Sales, Me.lblWebTax3Sales, Me.lblWebTax4Sales})
        Me.Detail.Height = 0.2020833!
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
        Me.lblProduct.Width = 2.0625!
        '
        'lblTax1Sales
        '
        Me.lblTax1Sales.Height = 0.2!
        Me.lblTax1Sales.HyperLink = Nothing
        Me.lblTax1Sales.Left = 3.25!
        Me.lblTax1Sales.Name = "lblTax1Sales"
        Me.lblTax1Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblTax1Sales.Text = "999.99"
        Me.lblTax1Sales.Top = 0!
        Me.lblTax1Sales.Width = 0.6850002!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 2.625!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0!
        Me.lblQty.Width = 0.625!
        '
        'lblTax2Sales
        '
        Me.lblTax2Sales.Height = 0.2!
        Me.lblTax2Sales.HyperLink = Nothing
        Me.lblTax2Sales.Left = 3.935!
        Me.lblTax2Sales.Name = "lblTax2Sales"
        Me.lblTax2Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblTax2Sales.Text = "999.99"
        Me.lblTax2Sales.Top = 0!
        Me.lblTax2Sales.Width = 0.6849997!
        '
        'lblTax3Sales
        '
        Me.lblTax3Sales.Height = 0.2!
        Me.lblTax3Sales.HyperLink = Nothing
        Me.lblTax3Sales.Left = 4.62!
        Me.lblTax3Sales.Name = "lblTax3Sales"
        Me.lblTax3Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblTax3Sales.Text = "999.99"
        Me.lblTax3Sales.Top = 0!
        Me.lblTax3Sales.Width = 0.6849999!
        '
        'lblTax4Sales
        '
        Me.lblTax4Sales.Height = 0.2!
        Me.lblTax4Sales.HyperLink = Nothing
        Me.lblTax4Sales.Left = 5.315!
        Me.lblTax4Sales.Name = "lblTax4Sales"
        Me.lblTax4Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblTax4Sales.Text = "999.99"
        Me.lblTax4Sales.Top = 0!
        Me.lblTax4Sales.Width = 0.6850004!
        '
        'lblWebTax1Sales
        '
        Me.lblWebTax1Sales.DataField = ""
        Me.lblWebTax1Sales.Height = 0.2!
        Me.lblWebTax1Sales.HyperLink = Nothing
        Me.lblWebTax1Sales.Left = 6.0!
        Me.lblWebTax1Sales.Name = "lblWebTax1Sales"
        Me.lblWebTax1Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblWebTax1Sales.Text = "999.99"
        Me.lblWebTax1Sales.Top = 0!
        Me.lblWebTax1Sales.Width = 0.6850002!
        '
        'lblWebTax2Sales
        '
        Me.lblWebTax2Sales.DataField = ""
        Me.lblWebTax2Sales.Height = 0.2!
        Me.lblWebTax2Sales.HyperLink = Nothing
        Me.lblWebTax2Sales.Left = 6.685!
        Me.lblWebTax2Sales.Name = "lblWebTax2Sales"
        Me.lblWebTax2Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblWebTax2Sales.Text = "999.99"
        Me.lblWebTax2Sales.Top = 0!
        Me.lblWebTax2Sales.Width = 0.6849997!
        '
        'lblWebTax3Sales
        '
        Me.lblWebTax3Sales.DataField = ""
        Me.lblWebTax3Sales.Height = 0.2!
        Me.lblWebTax3Sales.HyperLink = Nothing
        Me.lblWebTax3Sales.Left = 7.37!
        Me.lblWebTax3Sales.Name = "lblWebTax3Sales"
        Me.lblWebTax3Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblWebTax3Sales.Text = "999.99"
        Me.lblWebTax3Sales.Top = 0!
        Me.lblWebTax3Sales.Width = 0.6849999!
        '
        'lblWebTax4Sales
        '
        Me.lblWebTax4Sales.DataField = ""
        Me.lblWebTax4Sales.Height = 0.2!
        Me.lblWebTax4Sales.HyperLink = Nothing
        Me.lblWebTax4Sales.Left = 8.065001!
        Me.lblWebTax4Sales.Name = "lblWebTax4Sales"
        Me.lblWebTax4Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblWebTax4Sales.Text = "999.99"
        Me.lblWebTax4Sales.Top = 0!
        Me.lblWebTax4Sales.Width = 0.6850004!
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
        Me.lblSubTitle.Left = 1.7525!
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
        Me.lblTitle.Left = 1.7525!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.062!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.3775!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.1245!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.3775!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.2495!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5025!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.2495!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.3775!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3745!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.502501!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3745!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.502501!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.2495!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.377501!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.2495!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.502501!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.1245!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.315!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.062!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBorder, Me.lblTTLTax1, Me.lblTTLTax2, Me.lblTTLTax3, Me.lblTTLTax4, Me.lblSalesTax4, Me.lblSalesTax4Label, Me.lblSalesTax3, Me.lblSalesTax3Label, Me.lblSalesTax2, Me.lblSalesTax2Label, Me.lblSalesTax, Me.lblSalesTaxLabel, Me.lblTaxTotalHeader, Me.Label1, Me.lblRoundingAdjustments, Me.Label2, Me.lblSalesRoundingAdj1, Me.lblSalesRoundingAdj2, Me.lblSalesRoundingAdj3, Me.lblSalesRoundingAdj4, Me.lblTotalTaxableAdj1, Me.lblTotalTaxableAdj2, Me.lblTotalTaxableAdj3, Me.lblTotalTaxableAdj4, Me.lblWebSalesTax4, Me.lblWebSalesTax4Label, Me.lblWebSalesTax3, Me.lblWebSalesTax3Label, Me.lblWebSalesTax2, Me.lblWebSalesTax2Label, Me.lblWebSalesTax1, Me.lblWebSalesTax1Label, Me.lblTTLWebTax1, Me.lblTTLWebTax2, Me.lblTTLWebTax3, Me.lblTTLWebTax4, Me.lblWebSalesRoundingAdj1, Me.lblWebSalesRoundingAdj2, Me.lblWebSalesRoundingAdj3, Me.lblWebSalesRoundingAdj4, Me.lblTotalWebTaxableAdj1, Me.lblTotalWebTaxableAdj2, Me.lblTotalWebTaxableAdj3, Me.lblTotalWebTaxableAdj4, Me.TotalBox})
        Me.ReportFooter.Height = 3.229167!
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblBorder
        '
        Me.lblBorder.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblBorder.Height = 0.2!
        Me.lblBorder.HyperLink = Nothing
        Me.lblBorder.Left = 0.062!
        Me.lblBorder.Name = "lblBorder"
        Me.lblBorder.Style = "text-align: right; white-space: nowrap"
        Me.lblBorder.Text = ""
        Me.lblBorder.Top = 0.061!
        Me.lblBorder.Width = 3.1875!
        '
        'lblTTLTax1
        '
        Me.lblTTLTax1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLTax1.Height = 0.2!
        Me.lblTTLTax1.HyperLink = Nothing
        Me.lblTTLTax1.Left = 3.25!
        Me.lblTTLTax1.Name = "lblTTLTax1"
        Me.lblTTLTax1.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTax1.Text = "Sales"
        Me.lblTTLTax1.Top = 0.061!
        Me.lblTTLTax1.Width = 0.6849997!
        '
        'lblTTLTax2
        '
        Me.lblTTLTax2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLTax2.Height = 0.2!
        Me.lblTTLTax2.HyperLink = Nothing
        Me.lblTTLTax2.Left = 3.935!
        Me.lblTTLTax2.Name = "lblTTLTax2"
        Me.lblTTLTax2.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTax2.Text = "Sales"
        Me.lblTTLTax2.Top = 0.061!
        Me.lblTTLTax2.Width = 0.6849997!
        '
        'lblTTLTax3
        '
        Me.lblTTLTax3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLTax3.Height = 0.2!
        Me.lblTTLTax3.HyperLink = Nothing
        Me.lblTTLTax3.Left = 4.62!
        Me.lblTTLTax3.Name = "lblTTLTax3"
        Me.lblTTLTax3.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTax3.Text = "Sales"
        Me.lblTTLTax3.Top = 0.061!
        Me.lblTTLTax3.Width = 0.6849999!
        '
        'lblTTLTax4
        '
        Me.lblTTLTax4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLTax4.Height = 0.2!
        Me.lblTTLTax4.HyperLink = Nothing
        Me.lblTTLTax4.Left = 5.315!
        Me.lblTTLTax4.Name = "lblTTLTax4"
        Me.lblTTLTax4.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTax4.Text = "Sales"
        Me.lblTTLTax4.Top = 0.061!
        Me.lblTTLTax4.Width = 0.6849999!
        '
        'lblSalesTax4
        '
        Me.lblSalesTax4.Height = 0.2!
        Me.lblSalesTax4.HyperLink = Nothing
        Me.lblSalesTax4.Left = 7.441!
        Me.lblSalesTax4.Name = "lblSalesTax4"
        Me.lblSalesTax4.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax4.Text = "Total Sales:"
        Me.lblSalesTax4.Top = 1.7945!
        Me.lblSalesTax4.Width = 1.1875!
        '
        'lblSalesTax4Label
        '
        Me.lblSalesTax4Label.Height = 0.2!
        Me.lblSalesTax4Label.HyperLink = Nothing
        Me.lblSalesTax4Label.Left = 5.7535!
        Me.lblSalesTax4Label.Name = "lblSalesTax4Label"
        Me.lblSalesTax4Label.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax4Label.Text = "Sales Tax 4:"
        Me.lblSalesTax4Label.Top = 1.7945!
        Me.lblSalesTax4Label.Width = 1.6875!
        '
        'lblSalesTax3
        '
        Me.lblSalesTax3.Height = 0.2!
        Me.lblSalesTax3.HyperLink = Nothing
        Me.lblSalesTax3.Left = 7.441!
        Me.lblSalesTax3.Name = "lblSalesTax3"
        Me.lblSalesTax3.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax3.Text = "Total Sales:"
        Me.lblSalesTax3.Top = 1.607!
        Me.lblSalesTax3.Width = 1.1875!
        '
        'lblSalesTax3Label
        '
        Me.lblSalesTax3Label.Height = 0.2!
        Me.lblSalesTax3Label.HyperLink = Nothing
        Me.lblSalesTax3Label.Left = 5.7535!
        Me.lblSalesTax3Label.Name = "lblSalesTax3Label"
        Me.lblSalesTax3Label.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax3Label.Text = "Sales Tax 3:"
        Me.lblSalesTax3Label.Top = 1.607!
        Me.lblSalesTax3Label.Width = 1.6875!
        '
        'lblSalesTax2
        '
        Me.lblSalesTax2.Height = 0.2!
        Me.lblSalesTax2.HyperLink = Nothing
        Me.lblSalesTax2.Left = 7.441!
        Me.lblSalesTax2.Name = "lblSalesTax2"
        Me.lblSalesTax2.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax2.Text = "Total Sales:"
        Me.lblSalesTax2.Top = 1.4195!
        Me.lblSalesTax2.Width = 1.1875!
        '
        'lblSalesTax2Label
        '
        Me.lblSalesTax2Label.Height = 0.2!
        Me.lblSalesTax2Label.HyperLink = Nothing
        Me.lblSalesTax2Label.Left = 5.7535!
        Me.lblSalesTax2Label.Name = "lblSalesTax2Label"
        Me.lblSalesTax2Label.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax2Label.Text = "Sales Tax 2:"
        Me.lblSalesTax2Label.Top = 1.4195!
        Me.lblSalesTax2Label.Width = 1.6875!
        '
        'lblSalesTax
        '
        Me.lblSalesTax.Height = 0.2!
        Me.lblSalesTax.HyperLink = Nothing
        Me.lblSalesTax.Left = 7.441!
        Me.lblSalesTax.Name = "lblSalesTax"
        Me.lblSalesTax.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax.Text = "Total Sales:"
        Me.lblSalesTax.Top = 1.232!
        Me.lblSalesTax.Width = 1.1875!
        '
        'lblSalesTaxLabel
        '
        Me.lblSalesTaxLabel.Height = 0.2!
        Me.lblSalesTaxLabel.HyperLink = Nothing
        Me.lblSalesTaxLabel.Left = 5.7535!
        Me.lblSalesTaxLabel.Name = "lblSalesTaxLabel"
        Me.lblSalesTaxLabel.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTaxLabel.Text = "Sales Tax:"
        Me.lblSalesTaxLabel.Top = 1.232!
        Me.lblSalesTaxLabel.Width = 1.6875!
        '
        'lblTaxTotalHeader
        '
        Me.lblTaxTotalHeader.DataField = ""
        Me.lblTaxTotalHeader.Height = 0.2!
        Me.lblTaxTotalHeader.HyperLink = Nothing
        Me.lblTaxTotalHeader.Left = 5.754!
        Me.lblTaxTotalHeader.Name = "lblTaxTotalHeader"
        Me.lblTaxTotalHeader.Style = "font-size: 12pt; font-weight: bold; text-align: center; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblTaxTotalHeader.Text = "Sales Tax Totals"
        Me.lblTaxTotalHeader.Top = 0.9195001!
        Me.lblTaxTotalHeader.Width = 2.994999!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.753!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right; white-space: nowrap"
        Me.Label1.Text = "Rounding Adjustments:"
        Me.Label1.Top = 2.757!
        Me.Label1.Width = 1.6875!
        '
        'lblRoundingAdjustments
        '
        Me.lblRoundingAdjustments.Height = 0.2!
        Me.lblRoundingAdjustments.HyperLink = Nothing
        Me.lblRoundingAdjustments.Left = 7.442!
        Me.lblRoundingAdjustments.Name = "lblRoundingAdjustments"
        Me.lblRoundingAdjustments.Style = "text-align: right; white-space: nowrap"
        Me.lblRoundingAdjustments.Text = "Total Sales:"
        Me.lblRoundingAdjustments.Top = 2.757!
        Me.lblRoundingAdjustments.Width = 1.1875!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.938!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: right; white-space: nowrap"
        Me.Label2.Text = "Sales Rounding Adjustments:"
        Me.Label2.Top = 0.262!
        Me.Label2.Visible = False
        Me.Label2.Width = 1.9995!
        '
        'lblSalesRoundingAdj1
        '
        Me.lblSalesRoundingAdj1.Height = 0.2!
        Me.lblSalesRoundingAdj1.HyperLink = Nothing
        Me.lblSalesRoundingAdj1.Left = 3.25!
        Me.lblSalesRoundingAdj1.Name = "lblSalesRoundingAdj1"
        Me.lblSalesRoundingAdj1.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesRoundingAdj1.Text = "Rounding:"
        Me.lblSalesRoundingAdj1.Top = 0.2615!
        Me.lblSalesRoundingAdj1.Visible = False
        Me.lblSalesRoundingAdj1.Width = 0.6849999!
        '
        'lblSalesRoundingAdj2
        '
        Me.lblSalesRoundingAdj2.Height = 0.2!
        Me.lblSalesRoundingAdj2.HyperLink = Nothing
        Me.lblSalesRoundingAdj2.Left = 3.935!
        Me.lblSalesRoundingAdj2.Name = "lblSalesRoundingAdj2"
        Me.lblSalesRoundingAdj2.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesRoundingAdj2.Text = "Roudning:"
        Me.lblSalesRoundingAdj2.Top = 0.2605!
        Me.lblSalesRoundingAdj2.Visible = False
        Me.lblSalesRoundingAdj2.Width = 0.6849997!
        '
        'lblSalesRoundingAdj3
        '
        Me.lblSalesRoundingAdj3.Height = 0.2!
        Me.lblSalesRoundingAdj3.HyperLink = Nothing
        Me.lblSalesRoundingAdj3.Left = 4.62!
        Me.lblSalesRoundingAdj3.Name = "lblSalesRoundingAdj3"
        Me.lblSalesRoundingAdj3.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesRoundingAdj3.Text = "Rounding:"
        Me.lblSalesRoundingAdj3.Top = 0.2605!
        Me.lblSalesRoundingAdj3.Visible = False
        Me.lblSalesRoundingAdj3.Width = 0.6849999!
        '
        'lblSalesRoundingAdj4
        '
        Me.lblSalesRoundingAdj4.Height = 0.2!
        Me.lblSalesRoundingAdj4.HyperLink = Nothing
        Me.lblSalesRoundingAdj4.Left = 5.315!
        Me.lblSalesRoundingAdj4.Name = "lblSalesRoundingAdj4"
        Me.lblSalesRoundingAdj4.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesRoundingAdj4.Text = "Rounding:"
        Me.lblSalesRoundingAdj4.Top = 0.2615!
        Me.lblSalesRoundingAdj4.Visible = False
        Me.lblSalesRoundingAdj4.Width = 0.6849999!
        '
        'lblTotalTaxableAdj1
        '
        Me.lblTotalTaxableAdj1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTaxableAdj1.Height = 0.2!
        Me.lblTotalTaxableAdj1.HyperLink = Nothing
        Me.lblTotalTaxableAdj1.Left = 3.25!
        Me.lblTotalTaxableAdj1.Name = "lblTotalTaxableAdj1"
        Me.lblTotalTaxableAdj1.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTaxableAdj1.Text = "Total Sales"
        Me.lblTotalTaxableAdj1.Top = 0.46!
        Me.lblTotalTaxableAdj1.Visible = False
        Me.lblTotalTaxableAdj1.Width = 0.6849999!
        '
        'lblTotalTaxableAdj2
        '
        Me.lblTotalTaxableAdj2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTaxableAdj2.Height = 0.2!
        Me.lblTotalTaxableAdj2.HyperLink = Nothing
        Me.lblTotalTaxableAdj2.Left = 3.935!
        Me.lblTotalTaxableAdj2.Name = "lblTotalTaxableAdj2"
        Me.lblTotalTaxableAdj2.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTaxableAdj2.Text = "Total Sales"
        Me.lblTotalTaxableAdj2.Top = 0.4605!
        Me.lblTotalTaxableAdj2.Visible = False
        Me.lblTotalTaxableAdj2.Width = 0.6849997!
        '
        'lblTotalTaxableAdj3
        '
        Me.lblTotalTaxableAdj3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTaxableAdj3.Height = 0.2!
        Me.lblTotalTaxableAdj3.HyperLink = Nothing
        Me.lblTotalTaxableAdj3.Left = 4.62!
        Me.lblTotalTaxableAdj3.Name = "lblTotalTaxableAdj3"
        Me.lblTotalTaxableAdj3.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTaxableAdj3.Text = "Total Sales"
        Me.lblTotalTaxableAdj3.Top = 0.4605!
        Me.lblTotalTaxableAdj3.Visible = False
        Me.lblTotalTaxableAdj3.Width = 0.6849999!
        '
        'lblTotalTaxableAdj4
        '
        Me.lblTotalTaxableAdj4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTaxableAdj4.Height = 0.2!
        Me.lblTotalTaxableAdj4.HyperLink = Nothing
        Me.lblTotalTaxableAdj4.Left = 5.315!
        Me.lblTotalTaxableAdj4.Name = "lblTotalTaxableAdj4"
        Me.lblTotalTaxableAdj4.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTaxableAdj4.Text = "Total Sales"
        Me.lblTotalTaxableAdj4.Top = 0.46!
        Me.lblTotalTaxableAdj4.Visible = False
        Me.lblTotalTaxableAdj4.Width = 0.6849999!
        '
        'lblWebSalesTax4
        '
        Me.lblWebSalesTax4.DataField = ""
        Me.lblWebSalesTax4.Height = 0.2!
        Me.lblWebSalesTax4.HyperLink = Nothing
        Me.lblWebSalesTax4.Left = 7.4415!
        Me.lblWebSalesTax4.Name = "lblWebSalesTax4"
        Me.lblWebSalesTax4.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesTax4.Text = "Total Sales:"
        Me.lblWebSalesTax4.Top = 2.5565!
        Me.lblWebSalesTax4.Width = 1.1875!
        '
        'lblWebSalesTax4Label
        '
        Me.lblWebSalesTax4Label.Height = 0.2!
        Me.lblWebSalesTax4Label.HyperLink = Nothing
        Me.lblWebSalesTax4Label.Left = 5.754!
        Me.lblWebSalesTax4Label.Name = "lblWebSalesTax4Label"
        Me.lblWebSalesTax4Label.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesTax4Label.Text = "Web Sales Tax 4:"
        Me.lblWebSalesTax4Label.Top = 2.5565!
        Me.lblWebSalesTax4Label.Width = 1.6875!
        '
        'lblWebSalesTax3
        '
        Me.lblWebSalesTax3.DataField = ""
        Me.lblWebSalesTax3.Height = 0.2!
        Me.lblWebSalesTax3.HyperLink = Nothing
        Me.lblWebSalesTax3.Left = 7.4415!
        Me.lblWebSalesTax3.Name = "lblWebSalesTax3"
        Me.lblWebSalesTax3.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesTax3.Text = "Total Sales:"
        Me.lblWebSalesTax3.Top = 2.369!
        Me.lblWebSalesTax3.Width = 1.1875!
        '
        'lblWebSalesTax3Label
        '
        Me.lblWebSalesTax3Label.Height = 0.2!
        Me.lblWebSalesTax3Label.HyperLink = Nothing
        Me.lblWebSalesTax3Label.Left = 5.754!
        Me.lblWebSalesTax3Label.Name = "lblWebSalesTax3Label"
        Me.lblWebSalesTax3Label.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesTax3Label.Text = "Web Sales Tax 3:"
        Me.lblWebSalesTax3Label.Top = 2.369!
        Me.lblWebSalesTax3Label.Width = 1.6875!
        '
        'lblWebSalesTax2
        '
        Me.lblWebSalesTax2.DataField = ""
        Me.lblWebSalesTax2.Height = 0.2!
        Me.lblWebSalesTax2.HyperLink = Nothing
        Me.lblWebSalesTax2.Left = 7.4415!
        Me.lblWebSalesTax2.Name = "lblWebSalesTax2"
        Me.lblWebSalesTax2.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesTax2.Text = "Total Sales:"
        Me.lblWebSalesTax2.Top = 2.1815!
        Me.lblWebSalesTax2.Width = 1.1875!
        '
        'lblWebSalesTax2Label
        '
        Me.lblWebSalesTax2Label.Height = 0.2!
        Me.lblWebSalesTax2Label.HyperLink = Nothing
        Me.lblWebSalesTax2Label.Left = 5.754!
        Me.lblWebSalesTax2Label.Name = "lblWebSalesTax2Label"
        Me.lblWebSalesTax2Label.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesTax2Label.Text = "Web Sales Tax 2:"
        Me.lblWebSalesTax2Label.Top = 2.1815!
        Me.lblWebSalesTax2Label.Width = 1.6875!
        '
        'lblWebSalesTax1
        '
        Me.lblWebSalesTax1.DataField = ""
        Me.lblWebSalesTax1.Height = 0.2!
        Me.lblWebSalesTax1.HyperLink = Nothing
        Me.lblWebSalesTax1.Left = 7.4415!
        Me.lblWebSalesTax1.Name = "lblWebSalesTax1"
        Me.lblWebSalesTax1.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesTax1.Text = "Total Sales:"
        Me.lblWebSalesTax1.Top = 1.994!
        Me.lblWebSalesTax1.Width = 1.1875!
        '
        'lblWebSalesTax1Label
        '
        Me.lblWebSalesTax1Label.Height = 0.2!
        Me.lblWebSalesTax1Label.HyperLink = Nothing
        Me.lblWebSalesTax1Label.Left = 5.754!
        Me.lblWebSalesTax1Label.Name = "lblWebSalesTax1Label"
        Me.lblWebSalesTax1Label.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesTax1Label.Text = "Web Sales Tax:"
        Me.lblWebSalesTax1Label.Top = 1.994!
        Me.lblWebSalesTax1Label.Width = 1.6875!
        '
        'lblTTLWebTax1
        '
        Me.lblTTLWebTax1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLWebTax1.Height = 0.2!
        Me.lblTTLWebTax1.HyperLink = Nothing
        Me.lblTTLWebTax1.Left = 6.0!
        Me.lblTTLWebTax1.Name = "lblTTLWebTax1"
        Me.lblTTLWebTax1.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLWebTax1.Text = "Sales"
        Me.lblTTLWebTax1.Top = 0.061!
        Me.lblTTLWebTax1.Width = 0.6849995!
        '
        'lblTTLWebTax2
        '
        Me.lblTTLWebTax2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLWebTax2.Height = 0.2!
        Me.lblTTLWebTax2.HyperLink = Nothing
        Me.lblTTLWebTax2.Left = 6.685!
        Me.lblTTLWebTax2.Name = "lblTTLWebTax2"
        Me.lblTTLWebTax2.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLWebTax2.Tag = ""
        Me.lblTTLWebTax2.Text = "Sales"
        Me.lblTTLWebTax2.Top = 0.061!
        Me.lblTTLWebTax2.Width = 0.6849995!
        '
        'lblTTLWebTax3
        '
        Me.lblTTLWebTax3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLWebTax3.Height = 0.2!
        Me.lblTTLWebTax3.HyperLink = Nothing
        Me.lblTTLWebTax3.Left = 7.37!
        Me.lblTTLWebTax3.Name = "lblTTLWebTax3"
        Me.lblTTLWebTax3.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLWebTax3.Tag = ""
        Me.lblTTLWebTax3.Text = "Sales"
        Me.lblTTLWebTax3.Top = 0.061!
        Me.lblTTLWebTax3.Width = 0.6849999!
        '
        'lblTTLWebTax4
        '
        Me.lblTTLWebTax4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLWebTax4.Height = 0.2!
        Me.lblTTLWebTax4.HyperLink = Nothing
        Me.lblTTLWebTax4.Left = 8.065001!
        Me.lblTTLWebTax4.Name = "lblTTLWebTax4"
        Me.lblTTLWebTax4.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLWebTax4.Text = "Sales"
        Me.lblTTLWebTax4.Top = 0.061!
        Me.lblTTLWebTax4.Width = 0.6850004!
        '
        'lblWebSalesRoundingAdj1
        '
        Me.lblWebSalesRoundingAdj1.DataField = ""
        Me.lblWebSalesRoundingAdj1.Height = 0.2!
        Me.lblWebSalesRoundingAdj1.HyperLink = Nothing
        Me.lblWebSalesRoundingAdj1.Left = 6.0!
        Me.lblWebSalesRoundingAdj1.Name = "lblWebSalesRoundingAdj1"
        Me.lblWebSalesRoundingAdj1.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesRoundingAdj1.Text = "Rounding:"
        Me.lblWebSalesRoundingAdj1.Top = 0.2615001!
        Me.lblWebSalesRoundingAdj1.Visible = False
        Me.lblWebSalesRoundingAdj1.Width = 0.6849999!
        '
        'lblWebSalesRoundingAdj2
        '
        Me.lblWebSalesRoundingAdj2.DataField = ""
        Me.lblWebSalesRoundingAdj2.Height = 0.2!
        Me.lblWebSalesRoundingAdj2.HyperLink = Nothing
        Me.lblWebSalesRoundingAdj2.Left = 6.685!
        Me.lblWebSalesRoundingAdj2.Name = "lblWebSalesRoundingAdj2"
        Me.lblWebSalesRoundingAdj2.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesRoundingAdj2.Text = "Roudning:"
        Me.lblWebSalesRoundingAdj2.Top = 0.2615001!
        Me.lblWebSalesRoundingAdj2.Visible = False
        Me.lblWebSalesRoundingAdj2.Width = 0.6849995!
        '
        'lblWebSalesRoundingAdj3
        '
        Me.lblWebSalesRoundingAdj3.DataField = ""
        Me.lblWebSalesRoundingAdj3.Height = 0.2!
        Me.lblWebSalesRoundingAdj3.HyperLink = Nothing
        Me.lblWebSalesRoundingAdj3.Left = 7.37!
        Me.lblWebSalesRoundingAdj3.Name = "lblWebSalesRoundingAdj3"
        Me.lblWebSalesRoundingAdj3.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesRoundingAdj3.Text = "Rounding:"
        Me.lblWebSalesRoundingAdj3.Top = 0.2615001!
        Me.lblWebSalesRoundingAdj3.Visible = False
        Me.lblWebSalesRoundingAdj3.Width = 0.6849999!
        '
        'lblWebSalesRoundingAdj4
        '
        Me.lblWebSalesRoundingAdj4.DataField = ""
        Me.lblWebSalesRoundingAdj4.Height = 0.2!
        Me.lblWebSalesRoundingAdj4.HyperLink = Nothing
        Me.lblWebSalesRoundingAdj4.Left = 8.065001!
        Me.lblWebSalesRoundingAdj4.Name = "lblWebSalesRoundingAdj4"
        Me.lblWebSalesRoundingAdj4.Style = "text-align: right; white-space: nowrap"
        Me.lblWebSalesRoundingAdj4.Text = "Rounding:"
        Me.lblWebSalesRoundingAdj4.Top = 0.2615001!
        Me.lblWebSalesRoundingAdj4.Visible = False
        Me.lblWebSalesRoundingAdj4.Width = 0.6850004!
        '
        'lblTotalWebTaxableAdj1
        '
        Me.lblTotalWebTaxableAdj1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalWebTaxableAdj1.Height = 0.2!
        Me.lblTotalWebTaxableAdj1.HyperLink = Nothing
        Me.lblTotalWebTaxableAdj1.Left = 6.0!
        Me.lblTotalWebTaxableAdj1.Name = "lblTotalWebTaxableAdj1"
        Me.lblTotalWebTaxableAdj1.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalWebTaxableAdj1.Text = "Total Sales"
        Me.lblTotalWebTaxableAdj1.Top = 0.46!
        Me.lblTotalWebTaxableAdj1.Visible = False
        Me.lblTotalWebTaxableAdj1.Width = 0.6850009!
        '
        'lblTotalWebTaxableAdj2
        '
        Me.lblTotalWebTaxableAdj2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalWebTaxableAdj2.DataField = ""
        Me.lblTotalWebTaxableAdj2.Height = 0.2!
        Me.lblTotalWebTaxableAdj2.HyperLink = Nothing
        Me.lblTotalWebTaxableAdj2.Left = 6.685!
        Me.lblTotalWebTaxableAdj2.Name = "lblTotalWebTaxableAdj2"
        Me.lblTotalWebTaxableAdj2.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalWebTaxableAdj2.Text = "Total Sales"
        Me.lblTotalWebTaxableAdj2.Top = 0.46!
        Me.lblTotalWebTaxableAdj2.Visible = False
        Me.lblTotalWebTaxableAdj2.Width = 0.6849995!
        '
        'lblTotalWebTaxableAdj3
        '
        Me.lblTotalWebTaxableAdj3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalWebTaxableAdj3.DataField = ""
        Me.lblTotalWebTaxableAdj3.Height = 0.2!
        Me.lblTotalWebTaxableAdj3.HyperLink = Nothing
        Me.lblTotalWebTaxableAdj3.Left = 7.37!
        Me.lblTotalWebTaxableAdj3.Name = "lblTotalWebTaxableAdj3"
        Me.lblTotalWebTaxableAdj3.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalWebTaxableAdj3.Text = "Total Sales"
        Me.lblTotalWebTaxableAdj3.Top = 0.46!
        Me.lblTotalWebTaxableAdj3.Visible = False
        Me.lblTotalWebTaxableAdj3.Width = 0.6849999!
        '
        'lblTotalWebTaxableAdj4
        '
        Me.lblTotalWebTaxableAdj4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalWebTaxableAdj4.DataField = ""
        Me.lblTotalWebTaxableAdj4.Height = 0.2!
        Me.lblTotalWebTaxableAdj4.HyperLink = Nothing
        Me.lblTotalWebTaxableAdj4.Left = 8.065001!
        Me.lblTotalWebTaxableAdj4.Name = "lblTotalWebTaxableAdj4"
        Me.lblTotalWebTaxableAdj4.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalWebTaxableAdj4.Text = "Total Sales"
        Me.lblTotalWebTaxableAdj4.Top = 0.46!
        Me.lblTotalWebTaxableAdj4.Visible = False
        Me.lblTotalWebTaxableAdj4.Width = 0.6850004!
        '
        'TotalBox
        '
        Me.TotalBox.Height = 2.114!
        Me.TotalBox.Left = 5.754!
        Me.TotalBox.Name = "TotalBox"
        Me.TotalBox.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.TotalBox.Top = 0.8570001!
        Me.TotalBox.Width = 2.9995!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.Label11, Me.Label13, Me.Label15, Me.Label17, Me.Label24, Me.Label25, Me.Label26, Me.Label34, Me.Label35, Me.Label5, Me.Label9, Me.Label12, Me.Label16, Me.Label19, Me.Label20, Me.Label21, Me.Label22})
        Me.PageHeader.Height = 0.71875!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 8.6875!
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
        Me.Line2.Width = 8.6875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.75!
        Me.Line2.Y1 = 0.6875!
        Me.Line2.Y2 = 0.6875!
        '
        'Line3
        '
        Me.Line3.Height = 0.00150001!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.311!
        Me.Line3.Width = 8.6875!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.75!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.311!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.752!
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
        Me.Label11.Left = 3.25!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label11.Text = "Sales"
        Me.Label11.Top = 0.512!
        Me.Label11.Width = 0.6849999!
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
        Me.Label15.Left = 3.935!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label15.Text = "Tax 2"
        Me.Label15.Top = 0.312!
        Me.Label15.Width = 0.685!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 3.935!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label17.Text = "Sales"
        Me.Label17.Top = 0.512!
        Me.Label17.Width = 0.6849997!
        '
        'Label24
        '
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 4.62!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label24.Text = "Sales"
        Me.Label24.Top = 0.512!
        Me.Label24.Width = 0.6849999!
        '
        'Label25
        '
        Me.Label25.Height = 0.2!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 4.62!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label25.Text = "Tax 3"
        Me.Label25.Top = 0.312!
        Me.Label25.Width = 0.685!
        '
        'Label26
        '
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 3.25!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label26.Text = "Tax 1"
        Me.Label26.Top = 0.3125!
        Me.Label26.Width = 0.685!
        '
        'Label34
        '
        Me.Label34.Height = 0.2!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 5.315!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label34.Text = "Tax 4"
        Me.Label34.Top = 0.312!
        Me.Label34.Width = 0.685!
        '
        'Label35
        '
        Me.Label35.Height = 0.2!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 5.315!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label35.Text = "Sales"
        Me.Label35.Top = 0.512!
        Me.Label35.Width = 0.6850004!
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 6.0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label5.Text = "Sales"
        Me.Label5.Top = 0.5115!
        Me.Label5.Width = 0.6849998!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 6.685!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label9.Text = "WebTax 2"
        Me.Label9.Top = 0.3115!
        Me.Label9.Width = 0.685!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 6.685!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label12.Text = "Sales"
        Me.Label12.Top = 0.5115!
        Me.Label12.Width = 0.6849997!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 7.37!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label16.Text = "Sales"
        Me.Label16.Top = 0.5115!
        Me.Label16.Width = 0.6849998!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 7.37!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label19.Text = "WebTax 3"
        Me.Label19.Top = 0.3115!
        Me.Label19.Width = 0.685!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 6.0!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label20.Text = "WebTax 1"
        Me.Label20.Top = 0.312!
        Me.Label20.Width = 0.685!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 8.065001!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label21.Text = "WebTax 4"
        Me.Label21.Top = 0.3115!
        Me.Label21.Width = 0.685!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 8.065001!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label22.Text = "Sales"
        Me.Label22.Top = 0.5115!
        Me.Label22.Width = 0.6850004!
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
        Me.lblSiteName.Left = 2.511!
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
        Me.Line1.Width = 8.6905!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.753!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.062!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.7495!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.062!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.437!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.062!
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
        'rptINVSalesTax
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.864583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax1Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax2Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax3Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax4Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebTax1Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebTax2Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebTax3Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebTax4Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax4Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax3Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTaxLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxTotalHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRoundingAdjustments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesRoundingAdj1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesRoundingAdj2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesRoundingAdj3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesRoundingAdj4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxableAdj1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxableAdj2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxableAdj3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxableAdj4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesTax4Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesTax3Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesTax2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesTax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesTax1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLWebTax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLWebTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLWebTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLWebTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesRoundingAdj1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesRoundingAdj2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesRoundingAdj3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebSalesRoundingAdj4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalWebTaxableAdj1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalWebTaxableAdj2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalWebTaxableAdj3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalWebTaxableAdj4, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
