Partial Public Class rptInterfaceTransactions
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblLockdownReceiptNumHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInterfaceReceiptNumHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDateHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInmateNameHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmountHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblCommentHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentIDHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInmateName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInterfaceReceiptNum As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLockdownReceiptNum As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumOfTransactions As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmountHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInterfaceTransactions))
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
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblLockdownReceiptNumHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInterfaceReceiptNumHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInmateNameHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCommentHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentIDHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInmateName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInterfaceReceiptNum = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLockdownReceiptNum = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumOfTransactions = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLockdownReceiptNumHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInterfaceReceiptNumHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInmateNameHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommentHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentIDHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInmateName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInterfaceReceiptNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLockdownReceiptNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumOfTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.lblInmateName, Me.lblResidentID, Me.lblInterfaceReceiptNum, Me.lblLockdownReceiptNum, Me.lblDate, Me.lblComment})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.75!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblNumOfTransactions, Me.lblTotalAmountHDR, Me.Label1})
        Me.ReportFooter.Height = 0.3958333!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblLockdownReceiptNumHDR, Me.lblInterfaceReceiptNumHDR, Me.lblTitlePerPage, Me.lblDateHDR, Me.lblInmateNameHDR, Me.lblAmountHDR, Me.Line2, Me.Line3, Me.lblCommentHDR, Me.lblResidentIDHDR})
        Me.PageHeader.Height = 0.8125!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2618056!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.489583!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.489583!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.114583!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.114583!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.1875!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.239583!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.1875!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.114583!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3125!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.239583!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3125!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.239583!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.114583!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.1875!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.239583!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.052083!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.125!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape14.Top = 0.4375!
        Me.Shape14.Width = 8.1875!
        '
        'lblLockdownReceiptNumHDR
        '
        Me.lblLockdownReceiptNumHDR.Height = 0.3875001!
        Me.lblLockdownReceiptNumHDR.HyperLink = Nothing
        Me.lblLockdownReceiptNumHDR.Left = 0.875!
        Me.lblLockdownReceiptNumHDR.Name = "lblLockdownReceiptNumHDR"
        Me.lblLockdownReceiptNumHDR.Style = "text-align: right"
        Me.lblLockdownReceiptNumHDR.Text = "Lockdown Receipt #"
        Me.lblLockdownReceiptNumHDR.Top = 0.4375!
        Me.lblLockdownReceiptNumHDR.Width = 0.6875!
        '
        'lblInterfaceReceiptNumHDR
        '
        Me.lblInterfaceReceiptNumHDR.Height = 0.3875001!
        Me.lblInterfaceReceiptNumHDR.HyperLink = Nothing
        Me.lblInterfaceReceiptNumHDR.Left = 1.75!
        Me.lblInterfaceReceiptNumHDR.Name = "lblInterfaceReceiptNumHDR"
        Me.lblInterfaceReceiptNumHDR.Style = "text-align: center"
        Me.lblInterfaceReceiptNumHDR.Text = "Interface Receipt #"
        Me.lblInterfaceReceiptNumHDR.Top = 0.4375!
        Me.lblInterfaceReceiptNumHDR.Width = 0.625!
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
        'lblDateHDR
        '
        Me.lblDateHDR.Height = 0.2!
        Me.lblDateHDR.HyperLink = Nothing
        Me.lblDateHDR.Left = 0.125!
        Me.lblDateHDR.Name = "lblDateHDR"
        Me.lblDateHDR.Style = "text-align: center"
        Me.lblDateHDR.Text = "Date"
        Me.lblDateHDR.Top = 0.625!
        Me.lblDateHDR.Width = 0.75!
        '
        'lblInmateNameHDR
        '
        Me.lblInmateNameHDR.Height = 0.2!
        Me.lblInmateNameHDR.HyperLink = Nothing
        Me.lblInmateNameHDR.Left = 3.4375!
        Me.lblInmateNameHDR.Name = "lblInmateNameHDR"
        Me.lblInmateNameHDR.Style = ""
        Me.lblInmateNameHDR.Text = "Resident Name"
        Me.lblInmateNameHDR.Top = 0.625!
        Me.lblInmateNameHDR.Width = 1.8125!
        '
        'lblAmountHDR
        '
        Me.lblAmountHDR.Height = 0.2!
        Me.lblAmountHDR.HyperLink = Nothing
        Me.lblAmountHDR.Left = 7.4375!
        Me.lblAmountHDR.Name = "lblAmountHDR"
        Me.lblAmountHDR.Style = "text-align: right"
        Me.lblAmountHDR.Text = "Amount"
        Me.lblAmountHDR.Top = 0.625!
        Me.lblAmountHDR.Width = 0.875!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.125!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.8125!
        Me.Line2.Width = 8.1875!
        Me.Line2.X1 = 0.125!
        Me.Line2.X2 = 8.3125!
        Me.Line2.Y1 = 0.8125!
        Me.Line2.Y2 = 0.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.125!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.4375!
        Me.Line3.Width = 8.1875!
        Me.Line3.X1 = 0.125!
        Me.Line3.X2 = 8.3125!
        Me.Line3.Y1 = 0.4375!
        Me.Line3.Y2 = 0.4375!
        '
        'lblCommentHDR
        '
        Me.lblCommentHDR.Height = 0.1875!
        Me.lblCommentHDR.HyperLink = Nothing
        Me.lblCommentHDR.Left = 5.3125!
        Me.lblCommentHDR.Name = "lblCommentHDR"
        Me.lblCommentHDR.Style = "text-align: center"
        Me.lblCommentHDR.Text = "Comment"
        Me.lblCommentHDR.Top = 0.625!
        Me.lblCommentHDR.Width = 2.125!
        '
        'lblResidentIDHDR
        '
        Me.lblResidentIDHDR.Height = 0.2!
        Me.lblResidentIDHDR.HyperLink = Nothing
        Me.lblResidentIDHDR.Left = 2.4375!
        Me.lblResidentIDHDR.Name = "lblResidentIDHDR"
        Me.lblResidentIDHDR.Style = "text-align: right"
        Me.lblResidentIDHDR.Text = "ID #"
        Me.lblResidentIDHDR.Top = 0.625!
        Me.lblResidentIDHDR.Width = 0.9375!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 7.4375!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.875!
        '
        'lblInmateName
        '
        Me.lblInmateName.Height = 0.2!
        Me.lblInmateName.HyperLink = Nothing
        Me.lblInmateName.Left = 3.4375!
        Me.lblInmateName.Name = "lblInmateName"
        Me.lblInmateName.Style = ""
        Me.lblInmateName.Text = "John Jacob Jingleheimer"
        Me.lblInmateName.Top = 0.0!
        Me.lblInmateName.Width = 1.8125!
        '
        'lblResidentID
        '
        Me.lblResidentID.Height = 0.2!
        Me.lblResidentID.HyperLink = Nothing
        Me.lblResidentID.Left = 2.4375!
        Me.lblResidentID.Name = "lblResidentID"
        Me.lblResidentID.Style = "text-align: right"
        Me.lblResidentID.Text = "12345678901"
        Me.lblResidentID.Top = 0.0!
        Me.lblResidentID.Width = 0.9375!
        '
        'lblInterfaceReceiptNum
        '
        Me.lblInterfaceReceiptNum.Height = 0.1875!
        Me.lblInterfaceReceiptNum.HyperLink = Nothing
        Me.lblInterfaceReceiptNum.Left = 1.75!
        Me.lblInterfaceReceiptNum.Name = "lblInterfaceReceiptNum"
        Me.lblInterfaceReceiptNum.Style = "text-align: right"
        Me.lblInterfaceReceiptNum.Text = ""
        Me.lblInterfaceReceiptNum.Top = 0.0!
        Me.lblInterfaceReceiptNum.Width = 0.625!
        '
        'lblLockdownReceiptNum
        '
        Me.lblLockdownReceiptNum.Height = 0.188!
        Me.lblLockdownReceiptNum.HyperLink = Nothing
        Me.lblLockdownReceiptNum.Left = 0.875!
        Me.lblLockdownReceiptNum.Name = "lblLockdownReceiptNum"
        Me.lblLockdownReceiptNum.Style = "text-align: right"
        Me.lblLockdownReceiptNum.Text = ""
        Me.lblLockdownReceiptNum.Top = 0.0!
        Me.lblLockdownReceiptNum.Width = 0.813!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.125!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.75!
        '
        'lblComment
        '
        Me.lblComment.Height = 0.2!
        Me.lblComment.Left = 5.3125!
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Text = "Comment"
        Me.lblComment.Top = 0.0!
        Me.lblComment.Width = 2.125!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.4375!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.125!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.1875!
        Me.Line1.X1 = 0.125!
        Me.Line1.X2 = 8.3125!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.625!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.0!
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
        Me.lblPrintDate.Left = 0.125!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.5625!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 7.3125!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Amount"
        Me.lblTotalAmount.Top = 0.0!
        Me.lblTotalAmount.Width = 1.0!
        '
        'lblNumOfTransactions
        '
        Me.lblNumOfTransactions.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumOfTransactions.Height = 0.2!
        Me.lblNumOfTransactions.HyperLink = Nothing
        Me.lblNumOfTransactions.Left = 0.125!
        Me.lblNumOfTransactions.Name = "lblNumOfTransactions"
        Me.lblNumOfTransactions.Style = "text-align: left"
        Me.lblNumOfTransactions.Text = "Amount"
        Me.lblNumOfTransactions.Top = 0.0!
        Me.lblNumOfTransactions.Width = 3.0625!
        '
        'lblTotalAmountHDR
        '
        Me.lblTotalAmountHDR.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalAmountHDR.Height = 0.2!
        Me.lblTotalAmountHDR.HyperLink = Nothing
        Me.lblTotalAmountHDR.Left = 6.3125!
        Me.lblTotalAmountHDR.Name = "lblTotalAmountHDR"
        Me.lblTotalAmountHDR.Style = "text-align: right"
        Me.lblTotalAmountHDR.Text = "Total Amount:"
        Me.lblTotalAmountHDR.Top = 0.0!
        Me.lblTotalAmountHDR.Width = 1.0!
        '
        'Label1
        '
        Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.1875!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = ""
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 3.125!
        '
        'rptInterfaceTransactions
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLockdownReceiptNumHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInterfaceReceiptNumHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInmateNameHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommentHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentIDHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInmateName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInterfaceReceiptNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLockdownReceiptNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumOfTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
