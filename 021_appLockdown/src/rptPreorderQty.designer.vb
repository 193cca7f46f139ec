<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptPreorderQty
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPreorderQty))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSingleFacQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductHeaderSingleFac = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductAllFac = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac1Qty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac2Qty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac3Qty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac4Qty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac5Qty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac6Qty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac7Qty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFac8Qty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotalQtyAllFac = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalQtyAllFacLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintedByUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSingleFacQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductHeaderSingleFac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductAllFac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac1Qty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac2Qty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac3Qty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac4Qty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac5Qty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac6Qty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac7Qty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFac8Qty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalQtyAllFac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalQtyAllFacLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblQty, Me.lblCode, Me.lblProduct, Me.lblProductAllFac, Me.lblFac1Qty, Me.lblFac2Qty, Me.lblFac3Qty, Me.lblFac4Qty, Me.lblFac5Qty, Me.lblFac6Qty, Me.lblFac7Qty, Me.lblFac8Qty, Me.Line4, Me.lblTotalQtyAllFac, Me.lblTotalQtyAllFacLabel})
        Me.Detail.Height = 0.5826389!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblCustomerName})
        Me.ReportHeader.Height = 0.8944445!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label13, Me.lblTotalQty, Me.Label14})
        Me.ReportFooter.Height = 0.3333333!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.lblProductHeader, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.lblFac1, Me.lblFac3, Me.lblFac2, Me.lblFac4, Me.lblFac5, Me.lblFac6, Me.lblFac7, Me.lblFac8, Me.lblSingleFacQty, Me.lblProductHeaderSingleFac})
        Me.PageHeader.Height = 0.6979167!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintedByUser})
        Me.PageFooter.Height = 0.5625!
        Me.PageFooter.Name = "PageFooter"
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.25!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.5!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-size: 14.25pt; text-align: center"
        Me.lblCustomerName.Text = "CustomerName"
        Me.lblCustomerName.Top = 0.5625!
        Me.lblCustomerName.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.375!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: left"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.3125!
        Me.Label6.Width = 0.5!
        '
        'lblProductHeader
        '
        Me.lblProductHeader.Height = 0.2!
        Me.lblProductHeader.HyperLink = Nothing
        Me.lblProductHeader.Left = 0.25!
        Me.lblProductHeader.Name = "lblProductHeader"
        Me.lblProductHeader.Style = ""
        Me.lblProductHeader.Text = "Product"
        Me.lblProductHeader.Top = 0.5!
        Me.lblProductHeader.Width = 2.25!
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
        'lblFac1
        '
        Me.lblFac1.Height = 0.2!
        Me.lblFac1.HyperLink = Nothing
        Me.lblFac1.Left = 2.8125!
        Me.lblFac1.Name = "lblFac1"
        Me.lblFac1.Style = "text-align: right"
        Me.lblFac1.Text = "XXXX"
        Me.lblFac1.Top = 0.3125!
        Me.lblFac1.Width = 0.5!
        '
        'lblFac3
        '
        Me.lblFac3.Height = 0.2!
        Me.lblFac3.HyperLink = Nothing
        Me.lblFac3.Left = 4.625!
        Me.lblFac3.Name = "lblFac3"
        Me.lblFac3.Style = "text-align: right"
        Me.lblFac3.Text = "XXXX"
        Me.lblFac3.Top = 0.3125!
        Me.lblFac3.Width = 0.4375!
        '
        'lblFac2
        '
        Me.lblFac2.Height = 0.2!
        Me.lblFac2.HyperLink = Nothing
        Me.lblFac2.Left = 3.75!
        Me.lblFac2.Name = "lblFac2"
        Me.lblFac2.Style = "text-align: right"
        Me.lblFac2.Text = "XXXX"
        Me.lblFac2.Top = 0.3125!
        Me.lblFac2.Width = 0.4375!
        '
        'lblFac4
        '
        Me.lblFac4.Height = 0.2!
        Me.lblFac4.HyperLink = Nothing
        Me.lblFac4.Left = 5.5!
        Me.lblFac4.Name = "lblFac4"
        Me.lblFac4.Style = "text-align: right"
        Me.lblFac4.Text = "XXXX"
        Me.lblFac4.Top = 0.3125!
        Me.lblFac4.Width = 0.4375!
        '
        'lblFac5
        '
        Me.lblFac5.Height = 0.2!
        Me.lblFac5.HyperLink = Nothing
        Me.lblFac5.Left = 3.3125!
        Me.lblFac5.Name = "lblFac5"
        Me.lblFac5.Style = "text-align: right"
        Me.lblFac5.Text = "XXXX"
        Me.lblFac5.Top = 0.5!
        Me.lblFac5.Width = 0.4375!
        '
        'lblFac6
        '
        Me.lblFac6.Height = 0.2!
        Me.lblFac6.HyperLink = Nothing
        Me.lblFac6.Left = 4.1875!
        Me.lblFac6.Name = "lblFac6"
        Me.lblFac6.Style = "text-align: right"
        Me.lblFac6.Text = "XXXX"
        Me.lblFac6.Top = 0.5!
        Me.lblFac6.Width = 0.4375!
        '
        'lblFac7
        '
        Me.lblFac7.Height = 0.2!
        Me.lblFac7.HyperLink = Nothing
        Me.lblFac7.Left = 5.0625!
        Me.lblFac7.Name = "lblFac7"
        Me.lblFac7.Style = "text-align: right"
        Me.lblFac7.Text = "XXXX"
        Me.lblFac7.Top = 0.5!
        Me.lblFac7.Width = 0.4375!
        '
        'lblFac8
        '
        Me.lblFac8.Height = 0.2!
        Me.lblFac8.HyperLink = Nothing
        Me.lblFac8.Left = 5.9375!
        Me.lblFac8.Name = "lblFac8"
        Me.lblFac8.Style = "text-align: right"
        Me.lblFac8.Text = "XXXX"
        Me.lblFac8.Top = 0.5!
        Me.lblFac8.Width = 0.4375!
        '
        'lblSingleFacQty
        '
        Me.lblSingleFacQty.Height = 0.2!
        Me.lblSingleFacQty.HyperLink = Nothing
        Me.lblSingleFacQty.Left = 5.875!
        Me.lblSingleFacQty.Name = "lblSingleFacQty"
        Me.lblSingleFacQty.Style = "text-align: right"
        Me.lblSingleFacQty.Text = "Qty"
        Me.lblSingleFacQty.Top = 0.3125!
        Me.lblSingleFacQty.Width = 0.4375!
        '
        'lblProductHeaderSingleFac
        '
        Me.lblProductHeaderSingleFac.Height = 0.2!
        Me.lblProductHeaderSingleFac.HyperLink = Nothing
        Me.lblProductHeaderSingleFac.Left = 0.5625!
        Me.lblProductHeaderSingleFac.Name = "lblProductHeaderSingleFac"
        Me.lblProductHeaderSingleFac.Style = ""
        Me.lblProductHeaderSingleFac.Text = "Product"
        Me.lblProductHeaderSingleFac.Top = 0.3125!
        Me.lblProductHeaderSingleFac.Width = 2.25!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.1875!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 5.875!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0!
        Me.lblQty.Width = 0.4375!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.1875!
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
        Me.lblProduct.Height = 0.1875!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.5625!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 2.5!
        '
        'lblProductAllFac
        '
        Me.lblProductAllFac.Height = 0.1875!
        Me.lblProductAllFac.HyperLink = Nothing
        Me.lblProductAllFac.Left = 0.25!
        Me.lblProductAllFac.Name = "lblProductAllFac"
        Me.lblProductAllFac.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblProductAllFac.Text = "Product"
        Me.lblProductAllFac.Top = 0.1875!
        Me.lblProductAllFac.Visible = False
        Me.lblProductAllFac.Width = 2.25!
        '
        'lblFac1Qty
        '
        Me.lblFac1Qty.Height = 0.1875!
        Me.lblFac1Qty.HyperLink = Nothing
        Me.lblFac1Qty.Left = 2.875!
        Me.lblFac1Qty.Name = "lblFac1Qty"
        Me.lblFac1Qty.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblFac1Qty.Text = "Qty"
        Me.lblFac1Qty.Top = 0.0!
        Me.lblFac1Qty.Visible = False
        Me.lblFac1Qty.Width = 0.4375!
        '
        'lblFac2Qty
        '
        Me.lblFac2Qty.Height = 0.1875!
        Me.lblFac2Qty.HyperLink = Nothing
        Me.lblFac2Qty.Left = 3.75!
        Me.lblFac2Qty.Name = "lblFac2Qty"
        Me.lblFac2Qty.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblFac2Qty.Text = "Qty"
        Me.lblFac2Qty.Top = 0.0!
        Me.lblFac2Qty.Visible = False
        Me.lblFac2Qty.Width = 0.4375!
        '
        'lblFac3Qty
        '
        Me.lblFac3Qty.Height = 0.1875!
        Me.lblFac3Qty.HyperLink = Nothing
        Me.lblFac3Qty.Left = 4.625!
        Me.lblFac3Qty.Name = "lblFac3Qty"
        Me.lblFac3Qty.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblFac3Qty.Text = "Qty"
        Me.lblFac3Qty.Top = 0.0!
        Me.lblFac3Qty.Visible = False
        Me.lblFac3Qty.Width = 0.4375!
        '
        'lblFac4Qty
        '
        Me.lblFac4Qty.Height = 0.1875!
        Me.lblFac4Qty.HyperLink = Nothing
        Me.lblFac4Qty.Left = 5.5!
        Me.lblFac4Qty.Name = "lblFac4Qty"
        Me.lblFac4Qty.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblFac4Qty.Text = "Qty"
        Me.lblFac4Qty.Top = 0.0!
        Me.lblFac4Qty.Visible = False
        Me.lblFac4Qty.Width = 0.4375!
        '
        'lblFac5Qty
        '
        Me.lblFac5Qty.Height = 0.1875!
        Me.lblFac5Qty.HyperLink = Nothing
        Me.lblFac5Qty.Left = 3.3125!
        Me.lblFac5Qty.Name = "lblFac5Qty"
        Me.lblFac5Qty.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblFac5Qty.Text = "Qty"
        Me.lblFac5Qty.Top = 0.1875!
        Me.lblFac5Qty.Visible = False
        Me.lblFac5Qty.Width = 0.4375!
        '
        'lblFac6Qty
        '
        Me.lblFac6Qty.Height = 0.1875!
        Me.lblFac6Qty.HyperLink = Nothing
        Me.lblFac6Qty.Left = 4.1875!
        Me.lblFac6Qty.Name = "lblFac6Qty"
        Me.lblFac6Qty.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblFac6Qty.Text = "Qty"
        Me.lblFac6Qty.Top = 0.1875!
        Me.lblFac6Qty.Visible = False
        Me.lblFac6Qty.Width = 0.4375!
        '
        'lblFac7Qty
        '
        Me.lblFac7Qty.Height = 0.1875!
        Me.lblFac7Qty.HyperLink = Nothing
        Me.lblFac7Qty.Left = 5.0625!
        Me.lblFac7Qty.Name = "lblFac7Qty"
        Me.lblFac7Qty.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblFac7Qty.Text = "Qty"
        Me.lblFac7Qty.Top = 0.1875!
        Me.lblFac7Qty.Visible = False
        Me.lblFac7Qty.Width = 0.4375!
        '
        'lblFac8Qty
        '
        Me.lblFac8Qty.Height = 0.1875!
        Me.lblFac8Qty.HyperLink = Nothing
        Me.lblFac8Qty.Left = 5.9375!
        Me.lblFac8Qty.Name = "lblFac8Qty"
        Me.lblFac8Qty.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblFac8Qty.Text = "Qty"
        Me.lblFac8Qty.Top = 0.1875!
        Me.lblFac8Qty.Visible = False
        Me.lblFac8Qty.Width = 0.4375!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 2.6875!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.375!
        Me.Line4.Visible = False
        Me.Line4.Width = 3.625!
        Me.Line4.X1 = 2.6875!
        Me.Line4.X2 = 6.3125!
        Me.Line4.Y1 = 0.375!
        Me.Line4.Y2 = 0.375!
        '
        'lblTotalQtyAllFac
        '
        Me.lblTotalQtyAllFac.Height = 0.1875!
        Me.lblTotalQtyAllFac.HyperLink = Nothing
        Me.lblTotalQtyAllFac.Left = 5.875!
        Me.lblTotalQtyAllFac.Name = "lblTotalQtyAllFac"
        Me.lblTotalQtyAllFac.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblTotalQtyAllFac.Text = "Qty"
        Me.lblTotalQtyAllFac.Top = 0.375!
        Me.lblTotalQtyAllFac.Visible = False
        Me.lblTotalQtyAllFac.Width = 0.4375!
        '
        'lblTotalQtyAllFacLabel
        '
        Me.lblTotalQtyAllFacLabel.Height = 0.1875!
        Me.lblTotalQtyAllFacLabel.HyperLink = Nothing
        Me.lblTotalQtyAllFacLabel.Left = 5.0!
        Me.lblTotalQtyAllFacLabel.Name = "lblTotalQtyAllFacLabel"
        Me.lblTotalQtyAllFacLabel.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblTotalQtyAllFacLabel.Text = "Total Qty:"
        Me.lblTotalQtyAllFacLabel.Top = 0.375!
        Me.lblTotalQtyAllFacLabel.Visible = False
        Me.lblTotalQtyAllFacLabel.Width = 0.875!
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
        'lblPrintedByUser
        '
        Me.lblPrintedByUser.Height = 0.2!
        Me.lblPrintedByUser.HyperLink = Nothing
        Me.lblPrintedByUser.Left = 0.0625!
        Me.lblPrintedByUser.Name = "lblPrintedByUser"
        Me.lblPrintedByUser.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintedByUser.Text = "Printed By: {USER}"
        Me.lblPrintedByUser.Top = 0.25!
        Me.lblPrintedByUser.Width = 2.0625!
        '
        'Label13
        '
        Me.Label13.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.Label13.Height = 0.25!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.0625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = ""
        Me.Label13.Text = ""
        Me.Label13.Top = 0.0625!
        Me.Label13.Width = 6.3125!
        '
        'lblTotalQty
        '
        Me.lblTotalQty.Height = 0.2!
        Me.lblTotalQty.HyperLink = Nothing
        Me.lblTotalQty.Left = 5.5!
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalQty.Text = "TotalQty"
        Me.lblTotalQty.Top = 0.125!
        Me.lblTotalQty.Width = 0.8125!
        '
        'Label14
        '
        Me.Label14.Height = 0.1875!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 4.625!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.Label14.Text = "Total Items:"
        Me.Label14.Top = 0.125!
        Me.Label14.Width = 0.875!
        '
        'rptPreorderQty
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" &
            "; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" &
            "; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSingleFacQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductHeaderSingleFac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductAllFac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac1Qty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac2Qty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac3Qty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac4Qty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac5Qty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac6Qty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac7Qty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFac8Qty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalQtyAllFac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalQtyAllFacLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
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
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProductHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSingleFacQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProductHeaderSingleFac As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProductAllFac As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac1Qty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac2Qty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac3Qty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac4Qty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac5Qty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac6Qty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac7Qty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFac8Qty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTotalQtyAllFac As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalQtyAllFacLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrintedByUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
