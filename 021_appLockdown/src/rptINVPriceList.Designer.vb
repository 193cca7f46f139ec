Partial Class rptINVPriceList
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblCostHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProfitHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBlankHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesUnitHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnitPiecesHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCost As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSitePrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProfit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBlank As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesUnit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnitPieces As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOverallProfit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrintTime As GrapeCity.ActiveReports.SectionReportModel.Label

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVPriceList))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCostHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProfitHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBlankHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesUnitHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnitPiecesHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSitePrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProfit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBlank = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesUnit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnitPieces = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOverallProfit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCostHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProfitHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBlankHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesUnitHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnitPiecesHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSitePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBlank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnitPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOverallProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblCost, Me.lblSitePrice, Me.lblResidentPrice, Me.lblProfit, Me.lblBlank, Me.lblSalesUnit, Me.lblUnitPieces})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13})
        Me.ReportHeader.Height = 0.5826389!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.txtSubTitle, Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblCostHeader, Me.lblSiteHeader, Me.lblResidentHeader, Me.lblProfitHeader, Me.lblBlankHeader, Me.lblSalesUnitHDR, Me.lblUnitPiecesHDR})
        Me.PageHeader.Height = 1.03125!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintTime})
        Me.PageFooter.Height = 0.34375!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblOverallProfit, Me.Label10, Me.Label11, Me.lblTotalItems, Me.Label12})
        Me.GroupFooter1.Height = 0.1875!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.25!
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
        Me.Shape8.Left = 6.1875!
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
        Me.Shape11.Left = 6.1875!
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
        Me.Shape12.Left = 6.0625!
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
        Me.Shape13.Left = 6.1875!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.063!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'txtSubTitle
        '
        Me.txtSubTitle.Height = 0.188!
        Me.txtSubTitle.Left = 0.5!
        Me.txtSubTitle.Name = "txtSubTitle"
        Me.txtSubTitle.Style = "text-align: center"
        Me.txtSubTitle.Text = "Subtitle"
        Me.txtSubTitle.Top = 0.375!
        Me.txtSubTitle.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.625!
        Me.Shape14.Width = 6.25!
        '
        'Label6
        '
        Me.Label6.Height = 0.33!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: left"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.625!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.33!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.5625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.625!
        Me.Label8.Width = 2.75!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.9975!
        Me.Line2.Width = 6.25!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.3125!
        Me.Line2.Y1 = 0.9975!
        Me.Line2.Y2 = 0.9975!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.625!
        Me.Line3.Width = 6.25!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.3125!
        Me.Line3.Y1 = 0.625!
        Me.Line3.Y2 = 0.625!
        '
        'lblCostHeader
        '
        Me.lblCostHeader.Height = 0.33!
        Me.lblCostHeader.HyperLink = Nothing
        Me.lblCostHeader.Left = 3.5!
        Me.lblCostHeader.Name = "lblCostHeader"
        Me.lblCostHeader.Style = "text-align: right"
        Me.lblCostHeader.Text = "Cost"
        Me.lblCostHeader.Top = 0.625!
        Me.lblCostHeader.Visible = False
        Me.lblCostHeader.Width = 0.625!
        '
        'lblSiteHeader
        '
        Me.lblSiteHeader.Height = 0.33!
        Me.lblSiteHeader.HyperLink = Nothing
        Me.lblSiteHeader.Left = 4.125!
        Me.lblSiteHeader.Name = "lblSiteHeader"
        Me.lblSiteHeader.Style = "text-align: right"
        Me.lblSiteHeader.Text = "Site"
        Me.lblSiteHeader.Top = 0.625!
        Me.lblSiteHeader.Visible = False
        Me.lblSiteHeader.Width = 0.5625!
        '
        'lblResidentHeader
        '
        Me.lblResidentHeader.Height = 0.33!
        Me.lblResidentHeader.HyperLink = Nothing
        Me.lblResidentHeader.Left = 4.6875!
        Me.lblResidentHeader.Name = "lblResidentHeader"
        Me.lblResidentHeader.Style = "text-align: right"
        Me.lblResidentHeader.Text = "Resident"
        Me.lblResidentHeader.Top = 0.625!
        Me.lblResidentHeader.Visible = False
        Me.lblResidentHeader.Width = 0.625!
        '
        'lblProfitHeader
        '
        Me.lblProfitHeader.Height = 0.33!
        Me.lblProfitHeader.HyperLink = Nothing
        Me.lblProfitHeader.Left = 5.3125!
        Me.lblProfitHeader.Name = "lblProfitHeader"
        Me.lblProfitHeader.Style = "text-align: right"
        Me.lblProfitHeader.Text = "Profit Margin"
        Me.lblProfitHeader.Top = 0.625!
        Me.lblProfitHeader.Visible = False
        Me.lblProfitHeader.Width = 0.563!
        '
        'lblBlankHeader
        '
        Me.lblBlankHeader.Height = 0.33!
        Me.lblBlankHeader.HyperLink = Nothing
        Me.lblBlankHeader.Left = 5.875!
        Me.lblBlankHeader.Name = "lblBlankHeader"
        Me.lblBlankHeader.Style = "text-align: right"
        Me.lblBlankHeader.Text = ""
        Me.lblBlankHeader.Top = 0.625!
        Me.lblBlankHeader.Visible = False
        Me.lblBlankHeader.Width = 0.4375!
        '
        'lblSalesUnitHDR
        '
        Me.lblSalesUnitHDR.Height = 0.33!
        Me.lblSalesUnitHDR.HyperLink = Nothing
        Me.lblSalesUnitHDR.Left = 2.9375!
        Me.lblSalesUnitHDR.Name = "lblSalesUnitHDR"
        Me.lblSalesUnitHDR.Style = "text-align: center; white-space: nowrap"
        Me.lblSalesUnitHDR.Text = "Unit"
        Me.lblSalesUnitHDR.Top = 0.625!
        Me.lblSalesUnitHDR.Width = 0.375!
        '
        'lblUnitPiecesHDR
        '
        Me.lblUnitPiecesHDR.Height = 0.33!
        Me.lblUnitPiecesHDR.HyperLink = Nothing
        Me.lblUnitPiecesHDR.Left = 3.3125!
        Me.lblUnitPiecesHDR.Name = "lblUnitPiecesHDR"
        Me.lblUnitPiecesHDR.Style = "text-align: center; white-space: nowrap"
        Me.lblUnitPiecesHDR.Text = "Pieces"
        Me.lblUnitPiecesHDR.Top = 0.625!
        Me.lblUnitPiecesHDR.Width = 0.4375!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.2!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0625!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "text-align: left; white-space: nowrap"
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
        Me.lblProduct.Width = 2.75!
        '
        'lblCost
        '
        Me.lblCost.Height = 0.2!
        Me.lblCost.HyperLink = Nothing
        Me.lblCost.Left = 3.625!
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Style = "text-align: right; white-space: nowrap"
        Me.lblCost.Text = "Cost"
        Me.lblCost.Top = 0.0!
        Me.lblCost.Visible = False
        Me.lblCost.Width = 0.5!
        '
        'lblSitePrice
        '
        Me.lblSitePrice.Height = 0.2!
        Me.lblSitePrice.HyperLink = Nothing
        Me.lblSitePrice.Left = 4.125!
        Me.lblSitePrice.Name = "lblSitePrice"
        Me.lblSitePrice.Style = "text-align: right; white-space: nowrap"
        Me.lblSitePrice.Text = "Site"
        Me.lblSitePrice.Top = 0.0!
        Me.lblSitePrice.Visible = False
        Me.lblSitePrice.Width = 0.5625!
        '
        'lblResidentPrice
        '
        Me.lblResidentPrice.Height = 0.2!
        Me.lblResidentPrice.HyperLink = Nothing
        Me.lblResidentPrice.Left = 4.6875!
        Me.lblResidentPrice.Name = "lblResidentPrice"
        Me.lblResidentPrice.Style = "text-align: right; white-space: nowrap"
        Me.lblResidentPrice.Text = "Res."
        Me.lblResidentPrice.Top = 0.0!
        Me.lblResidentPrice.Visible = False
        Me.lblResidentPrice.Width = 0.625!
        '
        'lblProfit
        '
        Me.lblProfit.Height = 0.2!
        Me.lblProfit.HyperLink = Nothing
        Me.lblProfit.Left = 5.3125!
        Me.lblProfit.Name = "lblProfit"
        Me.lblProfit.Style = "text-align: right; white-space: nowrap"
        Me.lblProfit.Text = "Profit"
        Me.lblProfit.Top = 0.0!
        Me.lblProfit.Visible = False
        Me.lblProfit.Width = 0.5625!
        '
        'lblBlank
        '
        Me.lblBlank.Height = 0.2!
        Me.lblBlank.HyperLink = Nothing
        Me.lblBlank.Left = 5.875!
        Me.lblBlank.Name = "lblBlank"
        Me.lblBlank.Style = "text-align: right; white-space: nowrap"
        Me.lblBlank.Text = ""
        Me.lblBlank.Top = 0.0!
        Me.lblBlank.Visible = False
        Me.lblBlank.Width = 0.4375!
        '
        'lblSalesUnit
        '
        Me.lblSalesUnit.Height = 0.2!
        Me.lblSalesUnit.HyperLink = Nothing
        Me.lblSalesUnit.Left = 2.9375!
        Me.lblSalesUnit.Name = "lblSalesUnit"
        Me.lblSalesUnit.Style = "text-align: center; white-space: nowrap"
        Me.lblSalesUnit.Text = "Unit"
        Me.lblSalesUnit.Top = 0.0!
        Me.lblSalesUnit.Width = 0.375!
        '
        'lblUnitPieces
        '
        Me.lblUnitPieces.Height = 0.2!
        Me.lblUnitPieces.HyperLink = Nothing
        Me.lblUnitPieces.Left = 3.3125!
        Me.lblUnitPieces.Name = "lblUnitPieces"
        Me.lblUnitPieces.Style = "text-align: center; white-space: nowrap"
        Me.lblUnitPieces.Text = "Pieces"
        Me.lblUnitPieces.Top = 0.0!
        Me.lblUnitPieces.Width = 0.4375!
        '
        'lblOverallProfit
        '
        Me.lblOverallProfit.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblOverallProfit.Height = 0.2!
        Me.lblOverallProfit.HyperLink = Nothing
        Me.lblOverallProfit.Left = 5.3125!
        Me.lblOverallProfit.Name = "lblOverallProfit"
        Me.lblOverallProfit.Style = "text-align: right; white-space: nowrap"
        Me.lblOverallProfit.Text = "Profit"
        Me.lblOverallProfit.Top = 0.0!
        Me.lblOverallProfit.Width = 0.5625!
        '
        'Label10
        '
        Me.Label10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 4.125!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; text-align: left"
        Me.Label10.Text = "Average Profit Margin"
        Me.Label10.Top = 0.0!
        Me.Label10.Width = 1.375!
        '
        'Label11
        '
        Me.Label11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.0625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 9.75pt; text-align: left"
        Me.Label11.Text = "Total Products"
        Me.Label11.Top = 0.0!
        Me.Label11.Width = 0.9375!
        '
        'lblTotalItems
        '
        Me.lblTotalItems.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalItems.Height = 0.2!
        Me.lblTotalItems.HyperLink = Nothing
        Me.lblTotalItems.Left = 1.0!
        Me.lblTotalItems.Name = "lblTotalItems"
        Me.lblTotalItems.Style = "text-align: left; white-space: nowrap"
        Me.lblTotalItems.Text = "Total"
        Me.lblTotalItems.Top = 0.0!
        Me.lblTotalItems.Width = 3.125!
        '
        'Label12
        '
        Me.Label12.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.875!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: right; white-space: nowrap"
        Me.Label12.Text = "   "
        Me.Label12.Top = 0.0!
        Me.Label12.Width = 0.4375!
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
        Me.Line1.Width = 6.25!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.3125!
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
        Me.txtPageCount.Width = 0.25!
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
        'lblPrintTime
        '
        Me.lblPrintTime.Height = 0.2!
        Me.lblPrintTime.HyperLink = Nothing
        Me.lblPrintTime.Left = 0.0625!
        Me.lblPrintTime.Name = "lblPrintTime"
        Me.lblPrintTime.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintTime.Text = "12:00:00 AM"
        Me.lblPrintTime.Top = 0.1875!
        Me.lblPrintTime.Width = 1.125!
        '
        'rptINVPriceList
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.364583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
                "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
                "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
                "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCostHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProfitHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBlankHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesUnitHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitPiecesHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSitePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBlank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitPieces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOverallProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
