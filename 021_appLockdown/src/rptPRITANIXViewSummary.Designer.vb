Partial Class rptPRITANIXViewSummary
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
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
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNetChangeHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblYearHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMonthHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDateRangeHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFundHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDebitHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCreditHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNetAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCredit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDebit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFund As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDateRange As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMonth As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYear As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager( GetType(rptPRITANIXViewSummary) )
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblNetChangeHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblYearHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblMonthHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDateRangeHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblFundHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAccountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDebitHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCreditHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblNetAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCredit = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDebit = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAccount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblFund = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDateRange = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblMonth = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblYear = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.lblTitle,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblSubTitle,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblTitlePerPage,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblNetChangeHDR,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblYearHDR,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblMonthHDR,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblDateRangeHDR,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblFundHDR,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblAccountHDR,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblDebitHDR,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblCreditHDR,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblNetAmount,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblCredit,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblDebit,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblAccount,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblFund,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblDateRange,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblMonth,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblYear,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblSiteName,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPage,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPageCount,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPrintDate,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblNetAmount, Me.lblCredit, Me.lblDebit, Me.lblAccount, Me.lblFund, Me.lblDateRange, Me.lblMonth, Me.lblYear})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.lblSubTitle})
        Me.ReportHeader.Height = 1.075!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Line3, Me.lblTitlePerPage, Me.lblNetChangeHDR, Me.Line4, Me.lblYearHDR, Me.lblMonthHDR, Me.lblDateRangeHDR, Me.lblFundHDR, Me.lblAccountHDR, Me.lblDebitHDR, Me.lblCreditHDR})
        Me.PageHeader.Height = 0.6131945!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'Shape1
        '
        Me.Shape1.Height = 0.625!
        Me.Shape1.Left = 0.5625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Nullable(Of Single)(9.999999!))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0!
        Me.Shape1.Width = 6.3125!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.375!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.625!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Nullable(Of Single)(9.999999!))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.625!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Nullable(Of Single)(9.999999!))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.1875!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.75!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Nullable(Of Single)(9.999999!))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.1875!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.625!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Nullable(Of Single)(9.999999!))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3125!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.75!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Nullable(Of Single)(9.999999!))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3125!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.75!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Nullable(Of Single)(9.999999!))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.625!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Nullable(Of Single)(9.999999!))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.1875!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.75!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer),CType(CType(105,Byte),Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Nullable(Of Single)(9.999999!))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "font-size: 9.75pt; text-align: center; vertical-align: middle"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245,Byte),Integer),CType(CType(245,Byte),Integer),CType(CType(245,Byte),Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.125!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220,Byte),Integer),CType(CType(220,Byte),Integer),CType(CType(220,Byte),Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Nullable(Of Single)(9.999999!))
        Me.Shape14.Top = 0.4375!
        Me.Shape14.Width = 7.375!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.125!
        Me.Line3.LineWeight = 1!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.4375!
        Me.Line3.Width = 7.375!
        Me.Line3.X1 = 0.125!
        Me.Line3.X2 = 7.5!
        Me.Line3.Y1 = 0.4375!
        Me.Line3.Y2 = 0.4375!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.9791667!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = false
        Me.lblTitlePerPage.Width = 5.5!
        '
        'lblNetChangeHDR
        '
        Me.lblNetChangeHDR.Height = 0.1875!
        Me.lblNetChangeHDR.HyperLink = Nothing
        Me.lblNetChangeHDR.Left = 6.4375!
        Me.lblNetChangeHDR.Name = "lblNetChangeHDR"
        Me.lblNetChangeHDR.Style = "font-weight: normal; text-align: center"
        Me.lblNetChangeHDR.Text = "Net Amount (+/-)"
        Me.lblNetChangeHDR.Top = 0.4375!
        Me.lblNetChangeHDR.Width = 1.0625!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.125!
        Me.Line4.LineWeight = 1!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.625!
        Me.Line4.Width = 7.375!
        Me.Line4.X1 = 0.125!
        Me.Line4.X2 = 7.5!
        Me.Line4.Y1 = 0.625!
        Me.Line4.Y2 = 0.625!
        '
        'lblYearHDR
        '
        Me.lblYearHDR.Height = 0.2!
        Me.lblYearHDR.HyperLink = Nothing
        Me.lblYearHDR.Left = 0.125!
        Me.lblYearHDR.Name = "lblYearHDR"
        Me.lblYearHDR.Style = "font-weight: normal; text-align: center"
        Me.lblYearHDR.Text = "Year"
        Me.lblYearHDR.Top = 0.4375!
        Me.lblYearHDR.Width = 0.6875!
        '
        'lblMonthHDR
        '
        Me.lblMonthHDR.Height = 0.2!
        Me.lblMonthHDR.HyperLink = Nothing
        Me.lblMonthHDR.Left = 0.875!
        Me.lblMonthHDR.Name = "lblMonthHDR"
        Me.lblMonthHDR.Style = "font-weight: normal; text-align: center"
        Me.lblMonthHDR.Text = "Month"
        Me.lblMonthHDR.Top = 0.4375!
        Me.lblMonthHDR.Width = 0.625!
        '
        'lblDateRangeHDR
        '
        Me.lblDateRangeHDR.Height = 0.2!
        Me.lblDateRangeHDR.HyperLink = Nothing
        Me.lblDateRangeHDR.Left = 1.5!
        Me.lblDateRangeHDR.Name = "lblDateRangeHDR"
        Me.lblDateRangeHDR.Style = "font-weight: normal; text-align: center"
        Me.lblDateRangeHDR.Text = "Date Range"
        Me.lblDateRangeHDR.Top = 0.4375!
        Me.lblDateRangeHDR.Width = 1.5625!
        '
        'lblFundHDR
        '
        Me.lblFundHDR.Height = 0.2!
        Me.lblFundHDR.HyperLink = Nothing
        Me.lblFundHDR.Left = 3.125!
        Me.lblFundHDR.Name = "lblFundHDR"
        Me.lblFundHDR.Style = "font-weight: normal; text-align: center"
        Me.lblFundHDR.Text = "Fund"
        Me.lblFundHDR.Top = 0.4375!
        Me.lblFundHDR.Width = 0.5625!
        '
        'lblAccountHDR
        '
        Me.lblAccountHDR.Height = 0.2!
        Me.lblAccountHDR.HyperLink = Nothing
        Me.lblAccountHDR.Left = 3.75!
        Me.lblAccountHDR.Name = "lblAccountHDR"
        Me.lblAccountHDR.Style = "font-weight: normal; text-align: center"
        Me.lblAccountHDR.Text = "Account"
        Me.lblAccountHDR.Top = 0.4375!
        Me.lblAccountHDR.Width = 0.625!
        '
        'lblDebitHDR
        '
        Me.lblDebitHDR.Height = 0.2!
        Me.lblDebitHDR.HyperLink = Nothing
        Me.lblDebitHDR.Left = 4.4375!
        Me.lblDebitHDR.Name = "lblDebitHDR"
        Me.lblDebitHDR.Style = "font-weight: normal; text-align: center"
        Me.lblDebitHDR.Text = "Debit (+)"
        Me.lblDebitHDR.Top = 0.4375!
        Me.lblDebitHDR.Width = 0.9375!
        '
        'lblCreditHDR
        '
        Me.lblCreditHDR.Height = 0.2!
        Me.lblCreditHDR.HyperLink = Nothing
        Me.lblCreditHDR.Left = 5.4375!
        Me.lblCreditHDR.Name = "lblCreditHDR"
        Me.lblCreditHDR.Style = "font-weight: normal; text-align: center"
        Me.lblCreditHDR.Text = "Credit (-)"
        Me.lblCreditHDR.Top = 0.4375!
        Me.lblCreditHDR.Width = 0.9375!
        '
        'lblNetAmount
        '
        Me.lblNetAmount.Height = 0.2!
        Me.lblNetAmount.HyperLink = Nothing
        Me.lblNetAmount.Left = 6.4375!
        Me.lblNetAmount.Name = "lblNetAmount"
        Me.lblNetAmount.Style = "font-weight: normal; text-align: right"
        Me.lblNetAmount.Text = "(9,999,999.99)"
        Me.lblNetAmount.Top = 0!
        Me.lblNetAmount.Width = 1.083333!
        '
        'lblCredit
        '
        Me.lblCredit.Height = 0.2!
        Me.lblCredit.HyperLink = Nothing
        Me.lblCredit.Left = 5.4375!
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Style = "font-weight: normal; text-align: right"
        Me.lblCredit.Text = "(105,000.00)"
        Me.lblCredit.Top = 0!
        Me.lblCredit.Width = 0.9375!
        '
        'lblDebit
        '
        Me.lblDebit.Height = 0.2!
        Me.lblDebit.HyperLink = Nothing
        Me.lblDebit.Left = 4.4375!
        Me.lblDebit.Name = "lblDebit"
        Me.lblDebit.Style = "font-weight: normal; text-align: right"
        Me.lblDebit.Text = "(105,000.00)"
        Me.lblDebit.Top = 0!
        Me.lblDebit.Width = 0.9375!
        '
        'lblAccount
        '
        Me.lblAccount.Height = 0.2!
        Me.lblAccount.HyperLink = Nothing
        Me.lblAccount.Left = 3.75!
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Style = "font-weight: normal; text-align: left"
        Me.lblAccount.Text = "326002"
        Me.lblAccount.Top = 0!
        Me.lblAccount.Width = 0.625!
        '
        'lblFund
        '
        Me.lblFund.Height = 0.2!
        Me.lblFund.HyperLink = Nothing
        Me.lblFund.Left = 3.125!
        Me.lblFund.Name = "lblFund"
        Me.lblFund.Style = "font-weight: normal; text-align: left"
        Me.lblFund.Text = "00999"
        Me.lblFund.Top = 0!
        Me.lblFund.Width = 0.5625!
        '
        'lblDateRange
        '
        Me.lblDateRange.Height = 0.2!
        Me.lblDateRange.HyperLink = Nothing
        Me.lblDateRange.Left = 1.5!
        Me.lblDateRange.Name = "lblDateRange"
        Me.lblDateRange.Style = "font-weight: normal; text-align: right"
        Me.lblDateRange.Text = "12/29/2010-12/29/2010"
        Me.lblDateRange.Top = 0!
        Me.lblDateRange.Width = 1.5625!
        '
        'lblMonth
        '
        Me.lblMonth.Height = 0.2!
        Me.lblMonth.HyperLink = Nothing
        Me.lblMonth.Left = 0.875!
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Style = "font-weight: normal; text-align: right"
        Me.lblMonth.Text = "FEB"
        Me.lblMonth.Top = 0!
        Me.lblMonth.Width = 0.625!
        '
        'lblYear
        '
        Me.lblYear.Height = 0.2!
        Me.lblYear.HyperLink = Nothing
        Me.lblYear.Left = 0.125!
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Style = "font-weight: normal; text-align: right"
        Me.lblYear.Text = "2010"
        Me.lblYear.Top = 0!
        Me.lblYear.Width = 0.6875!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.3125!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0!
        Me.lblSiteName.Width = 3.1875!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.625!
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.625!
        Me.Line1.X2 = 6.9375!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.9375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0!
        Me.lblPrintDate.Width = 1.625!
        '
        'rptPRITANIXViewSummary
        '
        Me.MasterReport = false
        Me.PageSettings.Margins.Bottom = 0.3!
        Me.PageSettings.Margins.Left = 0.3!
        Me.PageSettings.Margins.Right = 0.3!
        Me.PageSettings.Margins.Top = 0.3!
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5625!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"),"Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo"& _ 
                    "ld; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit","Heading1","Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight"& _ 
                    ": bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit","Heading2","Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo"& _ 
                    "ld; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit","Heading3","Normal"))
        CType(Me.lblTitle,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblSubTitle,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTitlePerPage,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblNetChangeHDR,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblYearHDR,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblMonthHDR,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblDateRangeHDR,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblFundHDR,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblAccountHDR,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblDebitHDR,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblCreditHDR,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblNetAmount,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblCredit,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblDebit,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblAccount,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblFund,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblDateRange,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblMonth,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblYear,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblSiteName,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPage,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPageCount,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPrintDate,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit

End Sub
End Class
