Partial Class rptINVCustBillofLading
	Inherits GrapeCity.ActiveReports.SectionReport

	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents ghLocation2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents gfLocation2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVCustBillofLading))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
		Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		Me.ghLocation2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
		Me.gfLocation2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
		Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.picResident = New GrapeCity.ActiveReports.SectionReportModel.Picture()
		Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTaxLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
		CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picResident, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTaxLBL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTax, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me,System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.ColumnSpacing = 0!
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picResident, Me.lblName, Me.lblID, Me.lblSubtotal, Me.Label10, Me.Line4, Me.Label11, Me.lblTaxLBL, Me.lblTax, Me.Label14, Me.lblTotal, Me.Line5, Me.lblLocation})
		Me.Detail.Height = 0.96875!
		Me.Detail.KeepTogether = true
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
		Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblNumResidents})
		Me.ReportFooter.Height = 0.3020833!
		Me.ReportFooter.Name = "ReportFooter"
		'
		'PageHeader
		'
		Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.Label15})
		Me.PageHeader.Height = 0.59375!
		Me.PageHeader.Name = "PageHeader"
		'
		'PageFooter
		'
		Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
		Me.PageFooter.Height = 0.2708333!
		Me.PageFooter.Name = "PageFooter"
		'
		'ghLocation2
		'
		Me.ghLocation2.DataField = "Location2"
		Me.ghLocation2.Height = 0!
		Me.ghLocation2.Name = "ghLocation2"
		Me.ghLocation2.Visible = false
		'
		'gfLocation2
		'
		Me.gfLocation2.Height = 0!
		Me.gfLocation2.Name = "gfLocation2"
		Me.gfLocation2.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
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
		Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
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
		Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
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
		Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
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
		Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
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
		Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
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
		Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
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
		Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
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
		Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape13.Top = 0.125!
		Me.Shape13.Width = 0.0625!
		'
		'Shape1
		'
		Me.Shape1.Height = 0.5!
		Me.Shape1.Left = 0.0625!
		Me.Shape1.Name = "Shape1"
		Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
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
		Me.lblCustomerName.Top = 0.625!
		Me.lblCustomerName.Width = 5.5!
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
		'Shape14
		'
		Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245,Byte),Integer), CType(CType(245,Byte),Integer), CType(CType(245,Byte),Integer))
		Me.Shape14.Height = 0.1875!
		Me.Shape14.Left = 0.0625!
		Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220,Byte),Integer), CType(CType(220,Byte),Integer), CType(CType(220,Byte),Integer))
		Me.Shape14.Name = "Shape14"
		Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape14.Top = 0.375!
		Me.Shape14.Width = 6.3125!
		'
		'Label6
		'
		Me.Label6.Height = 0.2!
		Me.Label6.HyperLink = Nothing
		Me.Label6.Left = 0.125!
		Me.Label6.Name = "Label6"
		Me.Label6.Style = "text-align: center"
		Me.Label6.Text = "ID"
		Me.Label6.Top = 0.375!
		Me.Label6.Width = 0.75!
		'
		'Label8
		'
		Me.Label8.Height = 0.2!
		Me.Label8.HyperLink = Nothing
		Me.Label8.Left = 0.9375!
		Me.Label8.Name = "Label8"
		Me.Label8.Style = ""
		Me.Label8.Text = "Name"
		Me.Label8.Top = 0.375!
		Me.Label8.Width = 2.625!
		'
		'Line2
		'
		Me.Line2.Height = 0!
		Me.Line2.Left = 0.0625!
		Me.Line2.LineWeight = 1!
		Me.Line2.Name = "Line2"
		Me.Line2.Top = 0.5625!
		Me.Line2.Width = 6.3125!
		Me.Line2.X1 = 0.0625!
		Me.Line2.X2 = 6.375!
		Me.Line2.Y1 = 0.5625!
		Me.Line2.Y2 = 0.5625!
		'
		'Line3
		'
		Me.Line3.Height = 0!
		Me.Line3.Left = 0.0625!
		Me.Line3.LineWeight = 1!
		Me.Line3.Name = "Line3"
		Me.Line3.Top = 0.375!
		Me.Line3.Width = 6.3125!
		Me.Line3.X1 = 0.0625!
		Me.Line3.X2 = 6.375!
		Me.Line3.Y1 = 0.375!
		Me.Line3.Y2 = 0.375!
		'
		'Label15
		'
		Me.Label15.Height = 0.2!
		Me.Label15.HyperLink = Nothing
		Me.Label15.Left = 3.625!
		Me.Label15.Name = "Label15"
		Me.Label15.Style = ""
		Me.Label15.Text = "Location"
		Me.Label15.Top = 0.375!
		Me.Label15.Width = 2.625!
		'
		'picResident
		'
		Me.picResident.Height = 0.59375!
		Me.picResident.ImageData = Nothing
		Me.picResident.Left = 2.15625!
		Me.picResident.LineColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.picResident.Name = "picResident"
		Me.picResident.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
		Me.picResident.Top = 0.296875!
		Me.picResident.Width = 0.59375!
		'
		'lblName
		'
		Me.lblName.Height = 0.2!
		Me.lblName.HyperLink = Nothing
		Me.lblName.Left = 0.9375!
		Me.lblName.Name = "lblName"
		Me.lblName.Style = "vertical-align: top; white-space: nowrap"
		Me.lblName.Text = "Name"
		Me.lblName.Top = 0.0625!
		Me.lblName.Width = 2.625!
		'
		'lblID
		'
		Me.lblID.Height = 0.2!
		Me.lblID.HyperLink = Nothing
		Me.lblID.Left = 0.0625!
		Me.lblID.Name = "lblID"
		Me.lblID.Style = "text-align: right; vertical-align: top; white-space: nowrap"
		Me.lblID.Text = "ID"
		Me.lblID.Top = 0.0625!
		Me.lblID.Width = 0.8125!
		'
		'lblSubtotal
		'
		Me.lblSubtotal.Height = 0.2!
		Me.lblSubtotal.HyperLink = Nothing
		Me.lblSubtotal.Left = 1.1875!
		Me.lblSubtotal.Name = "lblSubtotal"
		Me.lblSubtotal.Style = "text-align: right; vertical-align: top; white-space: nowrap"
		Me.lblSubtotal.Text = "Amount"
		Me.lblSubtotal.Top = 0.3125!
		Me.lblSubtotal.Width = 0.75!
		'
		'Label10
		'
		Me.Label10.Height = 0.2!
		Me.Label10.HyperLink = Nothing
		Me.Label10.Left = 2.875!
		Me.Label10.Name = "Label10"
		Me.Label10.Style = "text-align: right; vertical-align: top; white-space: nowrap"
		Me.Label10.Text = "Sign:"
		Me.Label10.Top = 0.625!
		Me.Label10.Width = 0.8125!
		'
		'Line4
		'
		Me.Line4.Height = 0!
		Me.Line4.Left = 3.6875!
		Me.Line4.LineWeight = 1!
		Me.Line4.Name = "Line4"
		Me.Line4.Top = 0.8125!
		Me.Line4.Width = 2.6875!
		Me.Line4.X1 = 3.6875!
		Me.Line4.X2 = 6.375!
		Me.Line4.Y1 = 0.8125!
		Me.Line4.Y2 = 0.8125!
		'
		'Label11
		'
		Me.Label11.Height = 0.2!
		Me.Label11.HyperLink = Nothing
		Me.Label11.Left = 0.375!
		Me.Label11.Name = "Label11"
		Me.Label11.Style = "text-align: right; vertical-align: top; white-space: nowrap"
		Me.Label11.Text = "SubTotal:"
		Me.Label11.Top = 0.3125!
		Me.Label11.Width = 0.75!
		'
		'lblTaxLBL
		'
		Me.lblTaxLBL.Height = 0.2!
		Me.lblTaxLBL.HyperLink = Nothing
		Me.lblTaxLBL.Left = 0.375!
		Me.lblTaxLBL.Name = "lblTaxLBL"
		Me.lblTaxLBL.Style = "text-align: right; vertical-align: top; white-space: nowrap"
		Me.lblTaxLBL.Text = "Tax:"
		Me.lblTaxLBL.Top = 0.5!
		Me.lblTaxLBL.Width = 0.75!
		'
		'lblTax
		'
		Me.lblTax.Height = 0.2!
		Me.lblTax.HyperLink = Nothing
		Me.lblTax.Left = 1.1875!
		Me.lblTax.Name = "lblTax"
		Me.lblTax.Style = "text-align: right; vertical-align: top; white-space: nowrap"
		Me.lblTax.Text = "Amount"
		Me.lblTax.Top = 0.5!
		Me.lblTax.Width = 0.75!
		'
		'Label14
		'
		Me.Label14.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label14.Height = 0.2!
		Me.Label14.HyperLink = Nothing
		Me.Label14.Left = 0.375!
		Me.Label14.Name = "Label14"
		Me.Label14.Style = "text-align: right; vertical-align: top; white-space: nowrap"
		Me.Label14.Text = "Total:"
		Me.Label14.Top = 0.6875!
		Me.Label14.Width = 0.75!
		'
		'lblTotal
		'
		Me.lblTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.lblTotal.Height = 0.2!
		Me.lblTotal.HyperLink = Nothing
		Me.lblTotal.Left = 1.125!
		Me.lblTotal.Name = "lblTotal"
		Me.lblTotal.Style = "text-align: right; vertical-align: top; white-space: nowrap"
		Me.lblTotal.Text = "Amount"
		Me.lblTotal.Top = 0.6875!
		Me.lblTotal.Width = 0.8125!
		'
		'Line5
		'
		Me.Line5.Height = 0!
		Me.Line5.Left = 0.0625!
		Me.Line5.LineWeight = 1!
		Me.Line5.Name = "Line5"
		Me.Line5.Top = 0.9375!
		Me.Line5.Width = 6.3125!
		Me.Line5.X1 = 0.0625!
		Me.Line5.X2 = 6.375!
		Me.Line5.Y1 = 0.9375!
		Me.Line5.Y2 = 0.9375!
		'
		'lblLocation
		'
		Me.lblLocation.Height = 0.2!
		Me.lblLocation.HyperLink = Nothing
		Me.lblLocation.Left = 3.625!
		Me.lblLocation.Name = "lblLocation"
		Me.lblLocation.Style = "vertical-align: top; white-space: nowrap"
		Me.lblLocation.Text = "Location"
		Me.lblLocation.Top = 0.0625!
		Me.lblLocation.Width = 2.625!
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
		Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblTotalAmount.Height = 0.2!
		Me.lblTotalAmount.HyperLink = Nothing
		Me.lblTotalAmount.Left = 0.0625!
		Me.lblTotalAmount.Name = "lblTotalAmount"
		Me.lblTotalAmount.Style = "text-align: right"
		Me.lblTotalAmount.Text = "Total"
		Me.lblTotalAmount.Top = 0.0625!
		Me.lblTotalAmount.Width = 2.3125!
		'
		'lblNumResidents
		'
		Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblNumResidents.Height = 0.2!
		Me.lblNumResidents.HyperLink = Nothing
		Me.lblNumResidents.Left = 2.375!
		Me.lblNumResidents.Name = "lblNumResidents"
		Me.lblNumResidents.Style = "text-align: center"
		Me.lblNumResidents.Text = "200 Resident Orders"
		Me.lblNumResidents.Top = 0.0625!
		Me.lblNumResidents.Width = 4!
		'
		'rptINVCustBillofLading
		'
		Me.MasterReport = false
		Me.PageSettings.PaperHeight = 11!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 6.479167!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.ghLocation2)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.gfLocation2)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f"& _ 
				"ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo"& _ 
				"ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f"& _ 
				"ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picResident, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTaxLBL, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTax, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me,System.ComponentModel.ISupportInitialize).EndInit()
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
	Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private picResident As GrapeCity.ActiveReports.SectionReportModel.Picture
	Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTaxLBL As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTax As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
