Partial Class rptBankAnalysisDetails
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents CategoryHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents SubCategoryHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents SubCategoryFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents CategoryFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private txtSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblCategory As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSubCategory As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTime As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtFund As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSubCategoryCount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSubCategoryAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblCategoryCount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCategoryAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPrintTime As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptBankAnalysisDetails))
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
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCategory = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubCategory = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtFund = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubCategoryCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubCategoryAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCategoryCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCategoryAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubCategoryCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubCategoryAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategoryCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategoryAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblNumber, Me.lblAmount, Me.txtComment, Me.lblDate, Me.lblTime, Me.txtFund})
        Me.Detail.Height = 0.2291667!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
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
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label8, Me.Line2, Me.Line3})
        Me.PageHeader.Height = 0.2708333!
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
        Me.CategoryFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line5, Me.lblCategoryCount, Me.Label12, Me.lblCategoryAmount})
        Me.CategoryFooter.Height = 0.2708333!
        Me.CategoryFooter.KeepTogether = True
        Me.CategoryFooter.Name = "CategoryFooter"
        Me.CategoryFooter.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'SubCategoryHeader
        '
        Me.SubCategoryHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubCategory})
        Me.SubCategoryHeader.DataField = "SubCategory"
        Me.SubCategoryHeader.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
        Me.SubCategoryHeader.Height = 0.21875!
        Me.SubCategoryHeader.Name = "SubCategoryHeader"
        '
        'SubCategoryFooter
        '
        Me.SubCategoryFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line4, Me.Label7, Me.lblSubCategoryCount, Me.lblSubCategoryAmount})
        Me.SubCategoryFooter.Height = 0.25!
        Me.SubCategoryFooter.KeepTogether = True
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
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape14.Height = 0.188!
        Me.Shape14.Left = 0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.0625!
        Me.Shape14.Width = 6.5!
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9pt; font-weight: bold; text-align: left; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.Label1.Text = "Chk#/Trx#"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 0.75!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.625!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.Label2.Text = "Date"
        Me.Label2.Top = 0.0625!
        Me.Label2.Width = 0.687!
        '
        'Label3
        '
        Me.Label3.Height = 0.188!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.0005!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9pt; font-weight: bold; text-align: left; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.Label3.Text = "Fund"
        Me.Label3.Top = 0.0625!
        Me.Label3.Width = 0.813!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 3.8125!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9pt; font-weight: bold; text-align: left; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.Label4.Text = "Comment/Pay-To"
        Me.Label4.Top = 0.0625!
        Me.Label4.Width = 2.6375!
        '
        'Label5
        '
        Me.Label5.Height = 0.188!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.125!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9pt; font-weight: bold; text-align: right; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.Label5.Text = "Amount"
        Me.Label5.Top = 0.0625!
        Me.Label5.Width = 0.625!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.313!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.Label8.Text = "Time"
        Me.Label8.Top = 0.0625!
        Me.Label8.Width = 0.6245!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.25!
        Me.Line2.Width = 6.6875!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 6.6875!
        Me.Line2.Y1 = 0.25!
        Me.Line2.Y2 = 0.25!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0625!
        Me.Line3.Width = 6.5!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 6.5!
        Me.Line3.Y1 = 0.0625!
        Me.Line3.Y2 = 0.0625!
        '
        'lblCategory
        '
        Me.lblCategory.Height = 0.2!
        Me.lblCategory.HyperLink = Nothing
        Me.lblCategory.Left = 0!
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Style = "font-size: 10pt; font-weight: bold; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.lblCategory.Text = "Checks/Withdrawals Processed:"
        Me.lblCategory.Top = 0!
        Me.lblCategory.Width = 3.0625!
        '
        'lblSubCategory
        '
        Me.lblSubCategory.Height = 0.2!
        Me.lblSubCategory.HyperLink = Nothing
        Me.lblSubCategory.Left = 0!
        Me.lblSubCategory.Name = "lblSubCategory"
        Me.lblSubCategory.Style = "font-size: 10pt; font-weight: bold; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.lblSubCategory.Text = "Withdrawal - Check"
        Me.lblSubCategory.Top = 0!
        Me.lblSubCategory.Width = 3.6875!
        '
        'lblNumber
        '
        Me.lblNumber.Height = 0.2!
        Me.lblNumber.HyperLink = Nothing
        Me.lblNumber.Left = 0!
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Style = "font-size: 8.75pt; text-align: left; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.lblNumber.Text = "Number"
        Me.lblNumber.Top = 0!
        Me.lblNumber.Width = 0.625!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 3.0!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-size: 8.75pt; text-align: right; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.75!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 3.8125!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 8.75pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0!
        Me.txtComment.Width = 2.625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 8.75pt; font-weight: normal; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.6875!
        '
        'lblTime
        '
        Me.lblTime.Height = 0.2!
        Me.lblTime.HyperLink = Nothing
        Me.lblTime.Left = 1.3125!
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Style = "font-size: 8.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.lblTime.Text = "Time"
        Me.lblTime.Top = 0!
        Me.lblTime.Width = 0.625!
        '
        'txtFund
        '
        Me.txtFund.Height = 0.2!
        Me.txtFund.Left = 2.0!
        Me.txtFund.Name = "txtFund"
        Me.txtFund.Style = "font-size: 8.75pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.txtFund.Text = "Fund"
        Me.txtFund.Top = 0!
        Me.txtFund.Width = 1.0!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 1.5!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0!
        Me.Line4.Width = 2.25!
        Me.Line4.X1 = 1.5!
        Me.Line4.X2 = 3.75!
        Me.Line4.Y1 = 0!
        Me.Line4.Y2 = 0!
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 1.5!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9pt; font-weight: bold; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.Label7.Text = "Count:"
        Me.Label7.Top = 0.025!
        Me.Label7.Width = 0.4375!
        '
        'lblSubCategoryCount
        '
        Me.lblSubCategoryCount.Height = 0.2!
        Me.lblSubCategoryCount.HyperLink = Nothing
        Me.lblSubCategoryCount.Left = 1.9375!
        Me.lblSubCategoryCount.Name = "lblSubCategoryCount"
        Me.lblSubCategoryCount.Style = "font-size: 9pt; font-weight: normal; text-align: left; vertical-align: top; ddo-char-set: 0"
        Me.lblSubCategoryCount.Text = "999"
        Me.lblSubCategoryCount.Top = 0.02499998!
        Me.lblSubCategoryCount.Width = 0.4375!
        '
        'lblSubCategoryAmount
        '
        Me.lblSubCategoryAmount.Height = 0.2!
        Me.lblSubCategoryAmount.HyperLink = Nothing
        Me.lblSubCategoryAmount.Left = 2.6875!
        Me.lblSubCategoryAmount.Name = "lblSubCategoryAmount"
        Me.lblSubCategoryAmount.Style = "font-size: 9pt; font-weight: normal; text-align: right; vertical-align: top; ddo-char-set: 0"
        Me.lblSubCategoryAmount.Text = "999"
        Me.lblSubCategoryAmount.Top = 0.025!
        Me.lblSubCategoryAmount.Width = 1.0635!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0!
        Me.Line5.Width = 7.0!
        Me.Line5.X1 = 0!
        Me.Line5.X2 = 7.0!
        Me.Line5.Y1 = 0!
        Me.Line5.Y2 = 0!
        '
        'lblCategoryCount
        '
        Me.lblCategoryCount.Height = 0.2!
        Me.lblCategoryCount.HyperLink = Nothing
        Me.lblCategoryCount.Left = 1.9375!
        Me.lblCategoryCount.Name = "lblCategoryCount"
        Me.lblCategoryCount.Style = "font-size: 9pt; font-weight: normal; text-align: left; vertical-align: top; ddo-char-set: 0"
        Me.lblCategoryCount.Text = "999"
        Me.lblCategoryCount.Top = 0.02499998!
        Me.lblCategoryCount.Width = 0.4375!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 1.1875!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 9pt; font-weight: bold; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.Label12.Text = "Processed:"
        Me.Label12.Top = 0.02500001!
        Me.Label12.Width = 0.75!
        '
        'lblCategoryAmount
        '
        Me.lblCategoryAmount.Height = 0.2!
        Me.lblCategoryAmount.HyperLink = Nothing
        Me.lblCategoryAmount.Left = 2.6875!
        Me.lblCategoryAmount.Name = "lblCategoryAmount"
        Me.lblCategoryAmount.Style = "font-size: 9pt; font-weight: normal; text-align: right; vertical-align: top; ddo-char-set: 0"
        Me.lblCategoryAmount.Text = "999"
        Me.lblCategoryAmount.Top = 0.02500001!
        Me.lblCategoryAmount.Width = 1.0635!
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
        'rptBankAnalysisDetails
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubCategoryCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubCategoryAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategoryCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategoryAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
