Partial Class rptAccountForfeituresNotDisbursed
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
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
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDateHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmountHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblIDHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAccountForfeituresNotDisbursed))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblIDHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDate, Me.lblID, Me.lblAmount, Me.lblName})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.8125!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.9375!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0!
        Me.lblID.Width = 1.0!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.1875!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 8.0!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "$0.00"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.8125!
        '
        'lblName
        '
        Me.lblName.Height = 0.1875!
        Me.lblName.Left = 1.99!
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0!
        Me.lblName.Width = 6.01!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.009722!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.4375!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.71875!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.557292!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.75!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.1875!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.1875!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3125!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.5!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3125!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.5!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.1875!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.5!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.3125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.375!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.lblAccountHDR, Me.lblDateHDR, Me.lblAmountHDR, Me.Line3, Me.Line2, Me.lblIDHDR})
        Me.PageHeader.Height = 0.5729167!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.188!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 8.865!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.6875!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5625!
        '
        'lblAccountHDR
        '
        Me.lblAccountHDR.Height = 0.2!
        Me.lblAccountHDR.HyperLink = Nothing
        Me.lblAccountHDR.Left = 1.99!
        Me.lblAccountHDR.Name = "lblAccountHDR"
        Me.lblAccountHDR.Style = "font-weight: bold"
        Me.lblAccountHDR.Text = "Name"
        Me.lblAccountHDR.Top = 0.375!
        Me.lblAccountHDR.Width = 6.01!
        '
        'lblDateHDR
        '
        Me.lblDateHDR.Height = 0.2!
        Me.lblDateHDR.HyperLink = Nothing
        Me.lblDateHDR.Left = 0.0625!
        Me.lblDateHDR.Name = "lblDateHDR"
        Me.lblDateHDR.Style = "font-weight: bold; text-align: center"
        Me.lblDateHDR.Text = "Date"
        Me.lblDateHDR.Top = 0.375!
        Me.lblDateHDR.Width = 0.8125!
        '
        'lblAmountHDR
        '
        Me.lblAmountHDR.Height = 0.1875!
        Me.lblAmountHDR.HyperLink = Nothing
        Me.lblAmountHDR.Left = 8.0!
        Me.lblAmountHDR.Name = "lblAmountHDR"
        Me.lblAmountHDR.Style = "font-weight: bold; text-align: right"
        Me.lblAmountHDR.Text = "Amount"
        Me.lblAmountHDR.Top = 0.375!
        Me.lblAmountHDR.Width = 0.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 8.865!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 8.865!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 8.865!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 8.865!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'lblIDHDR
        '
        Me.lblIDHDR.Height = 0.2!
        Me.lblIDHDR.HyperLink = Nothing
        Me.lblIDHDR.Left = 0.937!
        Me.lblIDHDR.Name = "lblIDHDR"
        Me.lblIDHDR.Style = "font-weight: bold; text-align: right"
        Me.lblIDHDR.Text = "ID"
        Me.lblIDHDR.Top = 0.373!
        Me.lblIDHDR.Width = 1.0!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2618056!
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
        Me.lblSiteName.Width = 6.5625!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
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
        'rptAccountForfeituresNotDisbursed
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
                    "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" &
                    "e: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
