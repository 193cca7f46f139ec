Partial Public Class rptWeborderDetails
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptWeborderDetails))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.InvoiceGroup = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter3 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.ResidentGroup = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.ResidentBatchGroup = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape9 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblNameHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOrdersHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubtotalHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblShippingHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFacilityHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLockdownRefHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTFShippingHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissionHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblBatchTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBatchShipping = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBatchTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBatchSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBatchOrders = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFacility = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLockdownRef = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblBatchTFShipping = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBatchCommission = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentIDName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentOrders = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentShipping = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentBatchIDName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentBatchOrders = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentBatchSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentBatchTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentBatchShipping = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentBatchTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.OrderDetails = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.lblFamilyName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintedByUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalOrders = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrandSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblShippingTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrandTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTFShippingTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissionTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNameHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrdersHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShippingHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFacilityHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLockdownRefHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTFShippingHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBatchTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBatchShipping, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBatchTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBatchSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBatchOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFacility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLockdownRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBatchTFShipping, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBatchCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentIDName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentShipping, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentBatchIDName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentBatchOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentBatchSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentBatchTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentBatchShipping, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentBatchTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFamilyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrandSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShippingTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTFShippingTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.OrderDetails, Me.lblFamilyName})
        Me.Detail.Height = 0.3847222!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape6, Me.Shape7, Me.Shape4, Me.Shape8, Me.Shape9, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.7381945!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalOrders, Me.lblGrandSubtotal, Me.lblTaxTotal, Me.lblShippingTotal, Me.lblGrandTotal, Me.lblTFShippingTotal, Me.lblCommissionTotal})
        Me.ReportFooter.Height = 0.3333333!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Line2, Me.lblNameHDR, Me.lblOrdersHDR, Me.Label15, Me.lblSubtotalHDR, Me.lblTaxHDR, Me.lblShippingHDR, Me.lblFacilityHDR, Me.lblLockdownRefHDR, Me.lblDateHDR, Me.lblTFShippingHDR, Me.lblCommissionHDR, Me.Line3})
        Me.PageHeader.Height = 0.5194445!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintedByUser})
        Me.PageFooter.Height = 0.5104167!
        Me.PageFooter.Name = "PageFooter"
        '
        'InvoiceGroup
        '
        Me.InvoiceGroup.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBatchTotal, Me.lblBatchShipping, Me.lblBatchTax, Me.lblBatchSubtotal, Me.lblBatchOrders, Me.lblFacility, Me.lblLockdownRef, Me.lblDate, Me.Line4, Me.lblBatchTFShipping, Me.lblBatchCommission})
        Me.InvoiceGroup.DataField = "BatchID"
        Me.InvoiceGroup.Height = 0.2597222!
        Me.InvoiceGroup.Name = "InvoiceGroup"
        '
        'GroupFooter3
        '
        Me.GroupFooter3.Height = 0!
        Me.GroupFooter3.Name = "GroupFooter3"
        '
        'ResidentGroup
        '
        Me.ResidentGroup.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentIDName, Me.lblResidentOrders, Me.lblResidentSubtotal, Me.lblResidentTax, Me.lblResidentShipping, Me.lblResidentTotal, Me.Label23})
        Me.ResidentGroup.DataField = "ResidentID"
        Me.ResidentGroup.Height = 0.2909722!
        Me.ResidentGroup.Name = "ResidentGroup"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'ResidentBatchGroup
        '
        Me.ResidentBatchGroup.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentBatchIDName, Me.lblResidentBatchOrders, Me.lblResidentBatchSubtotal, Me.lblResidentBatchTax, Me.lblResidentBatchShipping, Me.lblResidentBatchTotal})
        Me.ResidentBatchGroup.DataField = "ResidentID"
        Me.ResidentBatchGroup.Height = 0.2597222!
        Me.ResidentBatchGroup.Name = "ResidentBatchGroup"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Height = 0!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.1870001!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.714!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.563!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.714!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.06300002!
        Me.lblTitle.Width = 5.5!
        '
        'Shape6
        '
        Me.Shape6.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape6.Height = 0.075!
        Me.Shape6.Left = 1.339!
        Me.Shape6.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape6.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape6.Top = 0.125!
        Me.Shape6.Width = 0.0625!
        '
        'Shape7
        '
        Me.Shape7.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape7.Height = 0.075!
        Me.Shape7.Left = 1.339!
        Me.Shape7.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape7.Name = "Shape7"
        Me.Shape7.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape7.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape7.Top = 0.25!
        Me.Shape7.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.464!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 1.339!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.0625!
        '
        'Shape9
        '
        Me.Shape9.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape9.Height = 0.075!
        Me.Shape9.Left = 7.464!
        Me.Shape9.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape9.Name = "Shape9"
        Me.Shape9.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape9.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape9.Top = 0.375!
        Me.Shape9.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.464!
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
        Me.Shape12.Left = 7.339!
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
        Me.Shape13.Left = 7.464!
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
        Me.Shape1.Left = 1.276!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.06299999!
        Me.Shape1.Width = 6.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.682292!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 8.75!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5!
        Me.Line2.Width = 8.75!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.8125!
        Me.Line2.Y1 = 0.5!
        Me.Line2.Y2 = 0.5!
        '
        'lblNameHDR
        '
        Me.lblNameHDR.Height = 0.2!
        Me.lblNameHDR.HyperLink = Nothing
        Me.lblNameHDR.Left = 0.1875!
        Me.lblNameHDR.Name = "lblNameHDR"
        Me.lblNameHDR.Style = ""
        Me.lblNameHDR.Text = "Name"
        Me.lblNameHDR.Top = 0.3125!
        Me.lblNameHDR.Width = 3.5!
        '
        'lblOrdersHDR
        '
        Me.lblOrdersHDR.Height = 0.2!
        Me.lblOrdersHDR.HyperLink = Nothing
        Me.lblOrdersHDR.Left = 3.75!
        Me.lblOrdersHDR.Name = "lblOrdersHDR"
        Me.lblOrdersHDR.Style = "text-align: right"
        Me.lblOrdersHDR.Text = "Orders"
        Me.lblOrdersHDR.Top = 0.3125!
        Me.lblOrdersHDR.Width = 0.5!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 8.0!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: right"
        Me.Label15.Text = "Total"
        Me.Label15.Top = 0.3125!
        Me.Label15.Width = 0.8125!
        '
        'lblSubtotalHDR
        '
        Me.lblSubtotalHDR.Height = 0.2!
        Me.lblSubtotalHDR.HyperLink = Nothing
        Me.lblSubtotalHDR.Left = 4.25!
        Me.lblSubtotalHDR.Name = "lblSubtotalHDR"
        Me.lblSubtotalHDR.Style = "text-align: right"
        Me.lblSubtotalHDR.Text = "Subtotal"
        Me.lblSubtotalHDR.Top = 0.3125!
        Me.lblSubtotalHDR.Width = 0.8125!
        '
        'lblTaxHDR
        '
        Me.lblTaxHDR.Height = 0.2!
        Me.lblTaxHDR.HyperLink = Nothing
        Me.lblTaxHDR.Left = 5.875!
        Me.lblTaxHDR.Name = "lblTaxHDR"
        Me.lblTaxHDR.Style = "text-align: right"
        Me.lblTaxHDR.Text = "Tax"
        Me.lblTaxHDR.Top = 0.3125!
        Me.lblTaxHDR.Width = 0.625!
        '
        'lblShippingHDR
        '
        Me.lblShippingHDR.Height = 0.2!
        Me.lblShippingHDR.HyperLink = Nothing
        Me.lblShippingHDR.Left = 6.5!
        Me.lblShippingHDR.Name = "lblShippingHDR"
        Me.lblShippingHDR.Style = "text-align: right"
        Me.lblShippingHDR.Text = "Shipping"
        Me.lblShippingHDR.Top = 0.3125!
        Me.lblShippingHDR.Width = 0.6875!
        '
        'lblFacilityHDR
        '
        Me.lblFacilityHDR.Height = 0.2!
        Me.lblFacilityHDR.HyperLink = Nothing
        Me.lblFacilityHDR.Left = 1.25!
        Me.lblFacilityHDR.Name = "lblFacilityHDR"
        Me.lblFacilityHDR.Style = ""
        Me.lblFacilityHDR.Text = "Facility"
        Me.lblFacilityHDR.Top = 0.3125!
        Me.lblFacilityHDR.Width = 2.5!
        '
        'lblLockdownRefHDR
        '
        Me.lblLockdownRefHDR.Height = 0.2!
        Me.lblLockdownRefHDR.HyperLink = Nothing
        Me.lblLockdownRefHDR.Left = 0.5625!
        Me.lblLockdownRefHDR.Name = "lblLockdownRefHDR"
        Me.lblLockdownRefHDR.Style = ""
        Me.lblLockdownRefHDR.Text = "Ref #"
        Me.lblLockdownRefHDR.Top = 0.3125!
        Me.lblLockdownRefHDR.Width = 0.6875!
        '
        'lblDateHDR
        '
        Me.lblDateHDR.Height = 0.2!
        Me.lblDateHDR.HyperLink = Nothing
        Me.lblDateHDR.Left = 0.0625!
        Me.lblDateHDR.Name = "lblDateHDR"
        Me.lblDateHDR.Style = "text-align: left"
        Me.lblDateHDR.Text = "Date"
        Me.lblDateHDR.Top = 0.3125!
        Me.lblDateHDR.Width = 0.5!
        '
        'lblTFShippingHDR
        '
        Me.lblTFShippingHDR.Height = 0.2!
        Me.lblTFShippingHDR.HyperLink = Nothing
        Me.lblTFShippingHDR.Left = 7.1875!
        Me.lblTFShippingHDR.Name = "lblTFShippingHDR"
        Me.lblTFShippingHDR.Style = "text-align: right"
        Me.lblTFShippingHDR.Text = "TF Shipping"
        Me.lblTFShippingHDR.Top = 0.3125!
        Me.lblTFShippingHDR.Width = 0.8125!
        '
        'lblCommissionHDR
        '
        Me.lblCommissionHDR.Height = 0.2!
        Me.lblCommissionHDR.HyperLink = Nothing
        Me.lblCommissionHDR.Left = 5.0625!
        Me.lblCommissionHDR.Name = "lblCommissionHDR"
        Me.lblCommissionHDR.Style = "text-align: right"
        Me.lblCommissionHDR.Text = "Commission"
        Me.lblCommissionHDR.Top = 0.3125!
        Me.lblCommissionHDR.Width = 0.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 8.75!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.8125!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.3125!
        '
        'lblBatchTotal
        '
        Me.lblBatchTotal.Height = 0.2!
        Me.lblBatchTotal.HyperLink = Nothing
        Me.lblBatchTotal.Left = 8.0!
        Me.lblBatchTotal.Name = "lblBatchTotal"
        Me.lblBatchTotal.Style = "text-align: right"
        Me.lblBatchTotal.Text = "9,999.99"
        Me.lblBatchTotal.Top = 0.0625!
        Me.lblBatchTotal.Width = 0.8125!
        '
        'lblBatchShipping
        '
        Me.lblBatchShipping.Height = 0.2!
        Me.lblBatchShipping.HyperLink = Nothing
        Me.lblBatchShipping.Left = 6.5!
        Me.lblBatchShipping.Name = "lblBatchShipping"
        Me.lblBatchShipping.Style = "text-align: right"
        Me.lblBatchShipping.Text = "9,999.99"
        Me.lblBatchShipping.Top = 0.0625!
        Me.lblBatchShipping.Width = 0.6875!
        '
        'lblBatchTax
        '
        Me.lblBatchTax.Height = 0.2!
        Me.lblBatchTax.HyperLink = Nothing
        Me.lblBatchTax.Left = 5.875!
        Me.lblBatchTax.Name = "lblBatchTax"
        Me.lblBatchTax.Style = "text-align: right"
        Me.lblBatchTax.Text = "99.99"
        Me.lblBatchTax.Top = 0.0625!
        Me.lblBatchTax.Width = 0.625!
        '
        'lblBatchSubtotal
        '
        Me.lblBatchSubtotal.Height = 0.2!
        Me.lblBatchSubtotal.HyperLink = Nothing
        Me.lblBatchSubtotal.Left = 4.25!
        Me.lblBatchSubtotal.Name = "lblBatchSubtotal"
        Me.lblBatchSubtotal.Style = "text-align: right"
        Me.lblBatchSubtotal.Text = "9,999.99"
        Me.lblBatchSubtotal.Top = 0.0625!
        Me.lblBatchSubtotal.Width = 0.8125!
        '
        'lblBatchOrders
        '
        Me.lblBatchOrders.Height = 0.2!
        Me.lblBatchOrders.HyperLink = Nothing
        Me.lblBatchOrders.Left = 3.75!
        Me.lblBatchOrders.Name = "lblBatchOrders"
        Me.lblBatchOrders.Style = "text-align: right"
        Me.lblBatchOrders.Text = "999"
        Me.lblBatchOrders.Top = 0.0625!
        Me.lblBatchOrders.Width = 0.5!
        '
        'lblFacility
        '
        Me.lblFacility.Height = 0.2!
        Me.lblFacility.HyperLink = Nothing
        Me.lblFacility.Left = 1.25!
        Me.lblFacility.Name = "lblFacility"
        Me.lblFacility.Style = ""
        Me.lblFacility.Text = "Facility"
        Me.lblFacility.Top = 0.0625!
        Me.lblFacility.Width = 2.5!
        '
        'lblLockdownRef
        '
        Me.lblLockdownRef.Height = 0.2!
        Me.lblLockdownRef.HyperLink = Nothing
        Me.lblLockdownRef.Left = 0.5625!
        Me.lblLockdownRef.Name = "lblLockdownRef"
        Me.lblLockdownRef.Style = ""
        Me.lblLockdownRef.Text = "108254"
        Me.lblLockdownRef.Top = 0.0625!
        Me.lblLockdownRef.Width = 1.0!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: left"
        Me.lblDate.Text = "09/20"
        Me.lblDate.Top = 0.0625!
        Me.lblDate.Width = 0.5!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(128, 128, 128)
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.25!
        Me.Line4.Width = 8.75!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 8.8125!
        Me.Line4.Y1 = 0.25!
        Me.Line4.Y2 = 0.25!
        '
        'lblBatchTFShipping
        '
        Me.lblBatchTFShipping.Height = 0.2!
        Me.lblBatchTFShipping.HyperLink = Nothing
        Me.lblBatchTFShipping.Left = 7.1875!
        Me.lblBatchTFShipping.Name = "lblBatchTFShipping"
        Me.lblBatchTFShipping.Style = "text-align: right"
        Me.lblBatchTFShipping.Text = "9,999.99"
        Me.lblBatchTFShipping.Top = 0.0625!
        Me.lblBatchTFShipping.Width = 0.8125!
        '
        'lblBatchCommission
        '
        Me.lblBatchCommission.Height = 0.2!
        Me.lblBatchCommission.HyperLink = Nothing
        Me.lblBatchCommission.Left = 5.0625!
        Me.lblBatchCommission.Name = "lblBatchCommission"
        Me.lblBatchCommission.Style = "text-align: right"
        Me.lblBatchCommission.Text = "9,999.99"
        Me.lblBatchCommission.Top = 0.0625!
        Me.lblBatchCommission.Width = 0.8125!
        '
        'lblResidentIDName
        '
        Me.lblResidentIDName.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblResidentIDName.Height = 0.2!
        Me.lblResidentIDName.HyperLink = Nothing
        Me.lblResidentIDName.Left = 0.1875!
        Me.lblResidentIDName.MultiLine = False
        Me.lblResidentIDName.Name = "lblResidentIDName"
        Me.lblResidentIDName.Style = ""
        Me.lblResidentIDName.Text = "Resident"
        Me.lblResidentIDName.Top = 0.0625!
        Me.lblResidentIDName.Width = 3.5625!
        '
        'lblResidentOrders
        '
        Me.lblResidentOrders.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblResidentOrders.Height = 0.2!
        Me.lblResidentOrders.HyperLink = Nothing
        Me.lblResidentOrders.Left = 3.75!
        Me.lblResidentOrders.Name = "lblResidentOrders"
        Me.lblResidentOrders.Style = "text-align: right"
        Me.lblResidentOrders.Text = "999"
        Me.lblResidentOrders.Top = 0.0625!
        Me.lblResidentOrders.Width = 0.5!
        '
        'lblResidentSubtotal
        '
        Me.lblResidentSubtotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblResidentSubtotal.Height = 0.2!
        Me.lblResidentSubtotal.HyperLink = Nothing
        Me.lblResidentSubtotal.Left = 4.25!
        Me.lblResidentSubtotal.Name = "lblResidentSubtotal"
        Me.lblResidentSubtotal.Style = "text-align: right"
        Me.lblResidentSubtotal.Text = "9,999.99"
        Me.lblResidentSubtotal.Top = 0.0625!
        Me.lblResidentSubtotal.Width = 0.8125!
        '
        'lblResidentTax
        '
        Me.lblResidentTax.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblResidentTax.Height = 0.2!
        Me.lblResidentTax.HyperLink = Nothing
        Me.lblResidentTax.Left = 5.875!
        Me.lblResidentTax.Name = "lblResidentTax"
        Me.lblResidentTax.Style = "text-align: right"
        Me.lblResidentTax.Text = "99.99"
        Me.lblResidentTax.Top = 0.0625!
        Me.lblResidentTax.Width = 0.625!
        '
        'lblResidentShipping
        '
        Me.lblResidentShipping.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblResidentShipping.Height = 0.2!
        Me.lblResidentShipping.HyperLink = Nothing
        Me.lblResidentShipping.Left = 6.5!
        Me.lblResidentShipping.Name = "lblResidentShipping"
        Me.lblResidentShipping.Style = "text-align: right"
        Me.lblResidentShipping.Text = "9,999.99"
        Me.lblResidentShipping.Top = 0.0625!
        Me.lblResidentShipping.Width = 0.6875!
        '
        'lblResidentTotal
        '
        Me.lblResidentTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblResidentTotal.Height = 0.2!
        Me.lblResidentTotal.HyperLink = Nothing
        Me.lblResidentTotal.Left = 8.0!
        Me.lblResidentTotal.Name = "lblResidentTotal"
        Me.lblResidentTotal.Style = "text-align: right"
        Me.lblResidentTotal.Text = "9,999.99"
        Me.lblResidentTotal.Top = 0.0625!
        Me.lblResidentTotal.Width = 0.8125!
        '
        'Label23
        '
        Me.Label23.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.0625!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: right"
        Me.Label23.Text = ""
        Me.Label23.Top = 0.0625!
        Me.Label23.Width = 0.125!
        '
        'lblResidentBatchIDName
        '
        Me.lblResidentBatchIDName.Height = 0.2!
        Me.lblResidentBatchIDName.HyperLink = Nothing
        Me.lblResidentBatchIDName.Left = 1.375!
        Me.lblResidentBatchIDName.MultiLine = False
        Me.lblResidentBatchIDName.Name = "lblResidentBatchIDName"
        Me.lblResidentBatchIDName.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.lblResidentBatchIDName.Text = "Resident"
        Me.lblResidentBatchIDName.Top = 0.0625!
        Me.lblResidentBatchIDName.Width = 2.375!
        '
        'lblResidentBatchOrders
        '
        Me.lblResidentBatchOrders.Height = 0.2!
        Me.lblResidentBatchOrders.HyperLink = Nothing
        Me.lblResidentBatchOrders.Left = 3.75!
        Me.lblResidentBatchOrders.Name = "lblResidentBatchOrders"
        Me.lblResidentBatchOrders.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.lblResidentBatchOrders.Text = "999"
        Me.lblResidentBatchOrders.Top = 0.0625!
        Me.lblResidentBatchOrders.Width = 0.5!
        '
        'lblResidentBatchSubtotal
        '
        Me.lblResidentBatchSubtotal.Height = 0.2!
        Me.lblResidentBatchSubtotal.HyperLink = Nothing
        Me.lblResidentBatchSubtotal.Left = 4.25!
        Me.lblResidentBatchSubtotal.Name = "lblResidentBatchSubtotal"
        Me.lblResidentBatchSubtotal.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.lblResidentBatchSubtotal.Text = "9,999.99"
        Me.lblResidentBatchSubtotal.Top = 0.0625!
        Me.lblResidentBatchSubtotal.Width = 0.8125!
        '
        'lblResidentBatchTax
        '
        Me.lblResidentBatchTax.Height = 0.2!
        Me.lblResidentBatchTax.HyperLink = Nothing
        Me.lblResidentBatchTax.Left = 5.875!
        Me.lblResidentBatchTax.Name = "lblResidentBatchTax"
        Me.lblResidentBatchTax.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.lblResidentBatchTax.Text = "99.99"
        Me.lblResidentBatchTax.Top = 0.0625!
        Me.lblResidentBatchTax.Width = 0.625!
        '
        'lblResidentBatchShipping
        '
        Me.lblResidentBatchShipping.Height = 0.2!
        Me.lblResidentBatchShipping.HyperLink = Nothing
        Me.lblResidentBatchShipping.Left = 6.5!
        Me.lblResidentBatchShipping.Name = "lblResidentBatchShipping"
        Me.lblResidentBatchShipping.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.lblResidentBatchShipping.Text = "9,999.99"
        Me.lblResidentBatchShipping.Top = 0.0625!
        Me.lblResidentBatchShipping.Width = 0.6875!
        '
        'lblResidentBatchTotal
        '
        Me.lblResidentBatchTotal.Height = 0.2!
        Me.lblResidentBatchTotal.HyperLink = Nothing
        Me.lblResidentBatchTotal.Left = 8.0!
        Me.lblResidentBatchTotal.Name = "lblResidentBatchTotal"
        Me.lblResidentBatchTotal.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.lblResidentBatchTotal.Text = "9,999.99"
        Me.lblResidentBatchTotal.Top = 0.0625!
        Me.lblResidentBatchTotal.Width = 0.8125!
        '
        'OrderDetails
        '
        Me.OrderDetails.CloseBorder = False
        Me.OrderDetails.Height = 0.1875!
        Me.OrderDetails.Left = 0.625!
        Me.OrderDetails.Name = "OrderDetails"
        Me.OrderDetails.Report = Nothing
        Me.OrderDetails.Top = 0.1875!
        Me.OrderDetails.Width = 7.5!
        '
        'lblFamilyName
        '
        Me.lblFamilyName.Height = 0.2!
        Me.lblFamilyName.HyperLink = Nothing
        Me.lblFamilyName.Left = 0.625!
        Me.lblFamilyName.Name = "lblFamilyName"
        Me.lblFamilyName.Style = "font-weight: bold; ddo-char-set: 1"
        Me.lblFamilyName.Text = "Jane Sample"
        Me.lblFamilyName.Top = 0!
        Me.lblFamilyName.Width = 7.5!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.432292!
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
        Me.Line1.Width = 8.75!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.8125!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.8125!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.5!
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
        Me.lblPrintDate.Width = 1.9375!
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
        'lblTotalOrders
        '
        Me.lblTotalOrders.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalOrders.Height = 0.2!
        Me.lblTotalOrders.HyperLink = Nothing
        Me.lblTotalOrders.Left = 3.75!
        Me.lblTotalOrders.Name = "lblTotalOrders"
        Me.lblTotalOrders.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalOrders.Text = "9999"
        Me.lblTotalOrders.Top = 0.0625!
        Me.lblTotalOrders.Width = 0.5!
        '
        'lblGrandSubtotal
        '
        Me.lblGrandSubtotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblGrandSubtotal.Height = 0.2!
        Me.lblGrandSubtotal.HyperLink = Nothing
        Me.lblGrandSubtotal.Left = 4.25!
        Me.lblGrandSubtotal.Name = "lblGrandSubtotal"
        Me.lblGrandSubtotal.Style = "text-align: right; white-space: nowrap"
        Me.lblGrandSubtotal.Text = "9,999.99"
        Me.lblGrandSubtotal.Top = 0.0625!
        Me.lblGrandSubtotal.Width = 0.8125!
        '
        'lblTaxTotal
        '
        Me.lblTaxTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTaxTotal.Height = 0.2!
        Me.lblTaxTotal.HyperLink = Nothing
        Me.lblTaxTotal.Left = 5.875!
        Me.lblTaxTotal.Name = "lblTaxTotal"
        Me.lblTaxTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblTaxTotal.Text = "9,999.99"
        Me.lblTaxTotal.Top = 0.0625!
        Me.lblTaxTotal.Width = 0.625!
        '
        'lblShippingTotal
        '
        Me.lblShippingTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblShippingTotal.Height = 0.2!
        Me.lblShippingTotal.HyperLink = Nothing
        Me.lblShippingTotal.Left = 6.5!
        Me.lblShippingTotal.Name = "lblShippingTotal"
        Me.lblShippingTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblShippingTotal.Text = "9,999.99"
        Me.lblShippingTotal.Top = 0.0625!
        Me.lblShippingTotal.Width = 0.6875!
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblGrandTotal.Height = 0.2!
        Me.lblGrandTotal.HyperLink = Nothing
        Me.lblGrandTotal.Left = 8.0!
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblGrandTotal.Text = "9,999.99"
        Me.lblGrandTotal.Top = 0.0625!
        Me.lblGrandTotal.Width = 0.8125!
        '
        'lblTFShippingTotal
        '
        Me.lblTFShippingTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTFShippingTotal.Height = 0.2!
        Me.lblTFShippingTotal.HyperLink = Nothing
        Me.lblTFShippingTotal.Left = 7.1875!
        Me.lblTFShippingTotal.Name = "lblTFShippingTotal"
        Me.lblTFShippingTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblTFShippingTotal.Text = "9,999.99"
        Me.lblTFShippingTotal.Top = 0.0625!
        Me.lblTFShippingTotal.Width = 0.8125!
        '
        'lblCommissionTotal
        '
        Me.lblCommissionTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCommissionTotal.Height = 0.2!
        Me.lblCommissionTotal.HyperLink = Nothing
        Me.lblCommissionTotal.Left = 5.0625!
        Me.lblCommissionTotal.Name = "lblCommissionTotal"
        Me.lblCommissionTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblCommissionTotal.Text = "9,999.99"
        Me.lblCommissionTotal.Top = 0.0625!
        Me.lblCommissionTotal.Width = 0.8125!
        '
        'rptWeborderDetails
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.865!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.InvoiceGroup)
        Me.Sections.Add(Me.ResidentGroup)
        Me.Sections.Add(Me.ResidentBatchGroup)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.GroupFooter3)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNameHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrdersHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShippingHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFacilityHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLockdownRefHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTFShippingHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBatchTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBatchShipping, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBatchTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBatchSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBatchOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFacility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLockdownRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBatchTFShipping, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBatchCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentIDName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentShipping, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentBatchIDName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentBatchOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentBatchSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentBatchTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentBatchShipping, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentBatchTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFamilyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrandSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShippingTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTFShippingTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents InvoiceGroup As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents ResidentGroup As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents ResidentBatchGroup As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupFooter3 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblNameHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOrdersHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubtotalHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblShippingHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFacilityHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLockdownRefHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDateHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTFShippingHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissionHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblBatchTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBatchShipping As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBatchTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBatchSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBatchOrders As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFacility As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLockdownRef As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblBatchTFShipping As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBatchCommission As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentIDName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentOrders As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentShipping As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentBatchIDName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentBatchOrders As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentBatchSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentBatchTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentBatchShipping As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentBatchTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private OrderDetails As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private lblFamilyName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrintedByUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalOrders As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrandSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblShippingTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrandTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTFShippingTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommissionTotal As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
