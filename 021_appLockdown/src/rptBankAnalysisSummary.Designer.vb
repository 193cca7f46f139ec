Partial Public Class rptBankAnalysisSummary
    Inherits GrapeCity.ActiveReports.SectionReport

#Region " ActiveReport Designer generated code "
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptBankAnalysisSummary))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.CategoryHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.CategoryFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.SubCategoryHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.SubCategoryFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txtSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCategory = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransactionType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProcessedCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProcessedAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVoidedCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVoidedAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReclaimedCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReclaimedAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProcessedCountTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProcessedAmountTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVoidedAmountTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblReclaimedAmountTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVoidedCountTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReclaimedCountTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransactionType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProcessedCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProcessedAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoidedCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoidedAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReclaimedCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReclaimedAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProcessedCountTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProcessedAmountTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoidedAmountTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReclaimedAmountTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoidedCountTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReclaimedCountTotal, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail.Height = 0.0!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        Me.Detail.Visible = False
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.txtSubTitle, Me.Shape1})
        Me.ReportHeader.Height = 0.9881945!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.03125!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label4, Me.Line3, Me.Label13, Me.Label16, Me.Label17, Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Label22, Me.Label23, Me.Line2})
        Me.PageHeader.Height = 0.5416667!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintTime})
        Me.PageFooter.Height = 0.4583333!
        Me.PageFooter.Name = "PageFooter"
        '
        'CategoryHeader
        '
        Me.CategoryHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCategory})
        Me.CategoryHeader.DataField = "Category"
        Me.CategoryHeader.Height = 0.21875!
        Me.CategoryHeader.Name = "CategoryHeader"
        '
        'CategoryFooter
        '
        Me.CategoryFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblProcessedCountTotal, Me.Label12, Me.lblProcessedAmountTotal, Me.lblVoidedAmountTotal, Me.Line5, Me.lblReclaimedAmountTotal, Me.lblVoidedCountTotal, Me.lblReclaimedCountTotal})
        Me.CategoryFooter.Height = 0.2597222!
        Me.CategoryFooter.KeepTogether = True
        Me.CategoryFooter.Name = "CategoryFooter"
        '
        'SubCategoryHeader
        '
        Me.SubCategoryHeader.DataField = "SubCategory"
        Me.SubCategoryHeader.Height = 0.0!
        Me.SubCategoryHeader.Name = "SubCategoryHeader"
        Me.SubCategoryHeader.Visible = False
        '
        'SubCategoryFooter
        '
        Me.SubCategoryFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTransactionType, Me.lblProcessedCount, Me.lblProcessedAmount, Me.lblVoidedCount, Me.lblVoidedAmount, Me.lblReclaimedCount, Me.lblReclaimedAmount})
        Me.SubCategoryFooter.Height = 0.1979167!
        Me.SubCategoryFooter.Name = "SubCategoryFooter"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5625!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'txtSubTitle
        '
        Me.txtSubTitle.Height = 0.375!
        Me.txtSubTitle.Left = 0.5!
        Me.txtSubTitle.Name = "txtSubTitle"
        Me.txtSubTitle.Style = "text-align: center"
        Me.txtSubTitle.Text = "Subtitle"
        Me.txtSubTitle.Top = 0.625!
        Me.txtSubTitle.Width = 5.5!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5625!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.438!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape14.Top = 0.0625!
        Me.Shape14.Width = 6.5!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.0!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9pt; font-weight: bold; text-align: left; white-space: nowrap; ddo-ch" & _
    "ar-set: 0"
        Me.Label4.Text = "Transaction Type"
        Me.Label4.Top = 0.3125!
        Me.Label4.Width = 1.375!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0625!
        Me.Line3.Width = 6.5!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 6.5!
        Me.Line3.Y1 = 0.0625!
        Me.Line3.Y2 = 0.0625!
        '
        'Label13
        '
        Me.Label13.Height = 0.1875!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 2.0625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 9pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-ch" & _
    "ar-set: 0"
        Me.Label13.Text = "Items"
        Me.Label13.Top = 0.3125!
        Me.Label13.Width = 0.4375!
        '
        'Label16
        '
        Me.Label16.Height = 0.1875!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 2.5!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-size: 9pt; font-weight: bold; text-align: left; white-space: nowrap; ddo-cha" & _
    "r-set: 0"
        Me.Label16.Text = "Processed"
        Me.Label16.Top = 0.125!
        Me.Label16.Width = 0.75!
        '
        'Label17
        '
        Me.Label17.Height = 0.1875!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 4.1875!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 9pt; font-weight: bold; text-align: left; white-space: nowrap; ddo-cha" & _
    "r-set: 0"
        Me.Label17.Text = "Voided"
        Me.Label17.Top = 0.125!
        Me.Label17.Width = 0.5!
        '
        'Label18
        '
        Me.Label18.Height = 0.1875!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 5.5!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-size: 9pt; font-weight: bold; text-align: left; white-space: nowrap; ddo-cha" & _
    "r-set: 0"
        Me.Label18.Text = "Reclaimed"
        Me.Label18.Top = 0.125!
        Me.Label18.Width = 0.6875!
        '
        'Label19
        '
        Me.Label19.Height = 0.1875!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 3.6875!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-size: 9pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-ch" & _
    "ar-set: 0"
        Me.Label19.Text = "Items"
        Me.Label19.Top = 0.3125!
        Me.Label19.Width = 0.4375!
        '
        'Label20
        '
        Me.Label20.Height = 0.1875!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 5.125!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-size: 9pt; font-weight: bold; text-align: left; white-space: nowrap; ddo-cha" & _
    "r-set: 0"
        Me.Label20.Text = "Items"
        Me.Label20.Top = 0.3125!
        Me.Label20.Width = 0.4375!
        '
        'Label21
        '
        Me.Label21.Height = 0.1875!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 6.125!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 9pt; font-weight: bold; text-align: left; white-space: nowrap; ddo-cha" & _
    "r-set: 0"
        Me.Label21.Text = "Total"
        Me.Label21.Top = 0.3125!
        Me.Label21.Width = 0.3125!
        '
        'Label22
        '
        Me.Label22.Height = 0.1875!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 4.625!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 9pt; font-weight: bold; text-align: left; white-space: nowrap; ddo-cha" & _
    "r-set: 0"
        Me.Label22.Text = "Total"
        Me.Label22.Top = 0.3125!
        Me.Label22.Width = 0.3125!
        '
        'Label23
        '
        Me.Label23.Height = 0.1875!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 3.0!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-size: 9pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-ch" & _
    "ar-set: 0"
        Me.Label23.Text = "Total"
        Me.Label23.Top = 0.3125!
        Me.Label23.Width = 0.4375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5!
        Me.Line2.Width = 6.6875!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.6875!
        Me.Line2.Y1 = 0.5!
        Me.Line2.Y2 = 0.5!
        '
        'lblCategory
        '
        Me.lblCategory.Height = 0.2!
        Me.lblCategory.HyperLink = Nothing
        Me.lblCategory.Left = 0.0!
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Style = "font-size: 10pt; font-weight: bold; text-align: left; vertical-align: middle; dd" & _
    "o-char-set: 1"
        Me.lblCategory.Text = "Checks/Withdrawals:"
        Me.lblCategory.Top = 0.0!
        Me.lblCategory.Width = 1.9375!
        '
        'lblTransactionType
        '
        Me.lblTransactionType.Height = 0.1875!
        Me.lblTransactionType.HyperLink = Nothing
        Me.lblTransactionType.Left = 0.0625!
        Me.lblTransactionType.Name = "lblTransactionType"
        Me.lblTransactionType.Style = "font-size: 9pt; font-weight: normal; text-align: left; white-space: nowrap; ddo" & _
    "-char-set: 0"
        Me.lblTransactionType.Text = "Receivable Disbursement Check"
        Me.lblTransactionType.Top = 0.0!
        Me.lblTransactionType.Width = 1.875!
        '
        'lblProcessedCount
        '
        Me.lblProcessedCount.Height = 0.1875!
        Me.lblProcessedCount.HyperLink = Nothing
        Me.lblProcessedCount.Left = 2.0625!
        Me.lblProcessedCount.Name = "lblProcessedCount"
        Me.lblProcessedCount.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; dd" & _
    "o-char-set: 0"
        Me.lblProcessedCount.Text = "Items"
        Me.lblProcessedCount.Top = 0.0!
        Me.lblProcessedCount.Width = 0.375!
        '
        'lblProcessedAmount
        '
        Me.lblProcessedAmount.Height = 0.1875!
        Me.lblProcessedAmount.HyperLink = Nothing
        Me.lblProcessedAmount.Left = 2.4375!
        Me.lblProcessedAmount.Name = "lblProcessedAmount"
        Me.lblProcessedAmount.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; dd" & _
    "o-char-set: 0"
        Me.lblProcessedAmount.Text = "Total"
        Me.lblProcessedAmount.Top = 0.0!
        Me.lblProcessedAmount.Width = 1.0!
        '
        'lblVoidedCount
        '
        Me.lblVoidedCount.Height = 0.1875!
        Me.lblVoidedCount.HyperLink = Nothing
        Me.lblVoidedCount.Left = 3.6875!
        Me.lblVoidedCount.Name = "lblVoidedCount"
        Me.lblVoidedCount.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; dd" & _
    "o-char-set: 0"
        Me.lblVoidedCount.Text = "Items"
        Me.lblVoidedCount.Top = 0.0!
        Me.lblVoidedCount.Width = 0.375!
        '
        'lblVoidedAmount
        '
        Me.lblVoidedAmount.Height = 0.1875!
        Me.lblVoidedAmount.HyperLink = Nothing
        Me.lblVoidedAmount.Left = 4.0625!
        Me.lblVoidedAmount.Name = "lblVoidedAmount"
        Me.lblVoidedAmount.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; dd" & _
    "o-char-set: 0"
        Me.lblVoidedAmount.Text = "Total"
        Me.lblVoidedAmount.Top = 0.0!
        Me.lblVoidedAmount.Width = 0.875!
        '
        'lblReclaimedCount
        '
        Me.lblReclaimedCount.Height = 0.1875!
        Me.lblReclaimedCount.HyperLink = Nothing
        Me.lblReclaimedCount.Left = 5.125!
        Me.lblReclaimedCount.Name = "lblReclaimedCount"
        Me.lblReclaimedCount.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; dd" & _
    "o-char-set: 0"
        Me.lblReclaimedCount.Text = "Items"
        Me.lblReclaimedCount.Top = 0.0!
        Me.lblReclaimedCount.Width = 0.375!
        '
        'lblReclaimedAmount
        '
        Me.lblReclaimedAmount.Height = 0.1875!
        Me.lblReclaimedAmount.HyperLink = Nothing
        Me.lblReclaimedAmount.Left = 5.5625!
        Me.lblReclaimedAmount.Name = "lblReclaimedAmount"
        Me.lblReclaimedAmount.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; dd" & _
    "o-char-set: 0"
        Me.lblReclaimedAmount.Text = "Total"
        Me.lblReclaimedAmount.Top = 0.0!
        Me.lblReclaimedAmount.Width = 0.875!
        '
        'lblProcessedCountTotal
        '
        Me.lblProcessedCountTotal.Height = 0.2!
        Me.lblProcessedCountTotal.HyperLink = Nothing
        Me.lblProcessedCountTotal.Left = 2.0625!
        Me.lblProcessedCountTotal.Name = "lblProcessedCountTotal"
        Me.lblProcessedCountTotal.Style = "font-size: 9pt; font-weight: normal; text-align: right; vertical-align: top; dd" & _
    "o-char-set: 0"
        Me.lblProcessedCountTotal.Text = "Items"
        Me.lblProcessedCountTotal.Top = 0.0!
        Me.lblProcessedCountTotal.Width = 0.375!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.625!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 9pt; font-weight: bold; text-align: left; vertical-align: top; ddo-cha" & _
    "r-set: 1"
        Me.Label12.Text = "Totals:"
        Me.Label12.Top = 0.02500001!
        Me.Label12.Width = 0.75!
        '
        'lblProcessedAmountTotal
        '
        Me.lblProcessedAmountTotal.Height = 0.1875!
        Me.lblProcessedAmountTotal.HyperLink = Nothing
        Me.lblProcessedAmountTotal.Left = 2.438!
        Me.lblProcessedAmountTotal.Name = "lblProcessedAmountTotal"
        Me.lblProcessedAmountTotal.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; dd" & _
    "o-char-set: 0"
        Me.lblProcessedAmountTotal.Text = "Total"
        Me.lblProcessedAmountTotal.Top = 0.025!
        Me.lblProcessedAmountTotal.Width = 1.0!
        '
        'lblVoidedAmountTotal
        '
        Me.lblVoidedAmountTotal.Height = 0.1875!
        Me.lblVoidedAmountTotal.HyperLink = Nothing
        Me.lblVoidedAmountTotal.Left = 4.063!
        Me.lblVoidedAmountTotal.Name = "lblVoidedAmountTotal"
        Me.lblVoidedAmountTotal.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; dd" & _
    "o-char-set: 0"
        Me.lblVoidedAmountTotal.Text = "Total"
        Me.lblVoidedAmountTotal.Top = 0.025!
        Me.lblVoidedAmountTotal.Width = 0.875!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.0!
        Me.Line5.Width = 7.0!
        Me.Line5.X1 = 0.0!
        Me.Line5.X2 = 7.0!
        Me.Line5.Y1 = 0.0!
        Me.Line5.Y2 = 0.0!
        '
        'lblReclaimedAmountTotal
        '
        Me.lblReclaimedAmountTotal.Height = 0.1875!
        Me.lblReclaimedAmountTotal.HyperLink = Nothing
        Me.lblReclaimedAmountTotal.Left = 5.563!
        Me.lblReclaimedAmountTotal.Name = "lblReclaimedAmountTotal"
        Me.lblReclaimedAmountTotal.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; dd" & _
    "o-char-set: 0"
        Me.lblReclaimedAmountTotal.Text = "Total"
        Me.lblReclaimedAmountTotal.Top = 0.025!
        Me.lblReclaimedAmountTotal.Width = 0.875!
        '
        'lblVoidedCountTotal
        '
        Me.lblVoidedCountTotal.Height = 0.2!
        Me.lblVoidedCountTotal.HyperLink = Nothing
        Me.lblVoidedCountTotal.Left = 3.6875!
        Me.lblVoidedCountTotal.Name = "lblVoidedCountTotal"
        Me.lblVoidedCountTotal.Style = "font-size: 9pt; font-weight: normal; text-align: right; vertical-align: top; dd" & _
    "o-char-set: 0"
        Me.lblVoidedCountTotal.Text = "Items"
        Me.lblVoidedCountTotal.Top = 0.02499998!
        Me.lblVoidedCountTotal.Width = 0.375!
        '
        'lblReclaimedCountTotal
        '
        Me.lblReclaimedCountTotal.Height = 0.2!
        Me.lblReclaimedCountTotal.HyperLink = Nothing
        Me.lblReclaimedCountTotal.Left = 5.125!
        Me.lblReclaimedCountTotal.Name = "lblReclaimedCountTotal"
        Me.lblReclaimedCountTotal.Style = "font-size: 9pt; font-weight: normal; text-align: right; vertical-align: top; dd" & _
    "o-char-set: 0"
        Me.lblReclaimedCountTotal.Text = "Items"
        Me.lblReclaimedCountTotal.Top = 0.02499998!
        Me.lblReclaimedCountTotal.Width = 0.375!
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
        'lblPrintTime
        '
        Me.lblPrintTime.Height = 0.2!
        Me.lblPrintTime.HyperLink = Nothing
        Me.lblPrintTime.Left = 0.0625!
        Me.lblPrintTime.Name = "lblPrintTime"
        Me.lblPrintTime.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintTime.Text = "at 12:00:00 AM"
        Me.lblPrintTime.Top = 0.1875!
        Me.lblPrintTime.Width = 1.125!
        '
        'rptBankAnalysisSummary
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.458333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.CategoryHeader)
        Me.Sections.Add(Me.SubCategoryHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.SubCategoryFooter)
        Me.Sections.Add(Me.CategoryFooter)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
                    "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" & _
                    " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
                    "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransactionType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProcessedCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProcessedAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoidedCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoidedAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReclaimedCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReclaimedAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProcessedCountTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProcessedAmountTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoidedAmountTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReclaimedAmountTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoidedCountTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReclaimedCountTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents CategoryHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents SubCategoryHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents SubCategoryFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents CategoryFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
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
    Private txtSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblCategory As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTransactionType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProcessedCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProcessedAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVoidedCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVoidedAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReclaimedCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReclaimedAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProcessedCountTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProcessedAmountTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVoidedAmountTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblReclaimedAmountTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVoidedCountTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReclaimedCountTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrintTime As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
