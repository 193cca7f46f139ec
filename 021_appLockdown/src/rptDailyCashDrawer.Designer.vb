Partial Public Class rptDailyCashDrawer
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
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
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblDailyTotalsHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDateHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblItemCountHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyCashItemsStatic As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyCashItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyCheckItemsStatic As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyCheckItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyChecksStatic As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyChecks As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyMoneyOrderItemsStatic As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyMoneyOrderItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyMoneyOrdersStatic As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyMoneyOrders As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyOtherItemsStatic As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyOtherItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyOtherStatic As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyOther As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyTotalItemsStatic As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyTotalItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyTotalCashDetailStatic As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyTotalCash As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyCashStatic As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyCash As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCashLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalChecksLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalMOLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalOtherLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCash As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalChecks As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalMoneyOrders As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalOther As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCashDrawerTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCashItemsLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCheckItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMoneyOrderItemsLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMoneyOrderItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOtherItemsLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOtherItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalItemsLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCashItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCheckItemsLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptDailyCashDrawer))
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
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblDailyTotalsHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblItemCountHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyCashItemsStatic = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyCashItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyCheckItemsStatic = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyCheckItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyChecksStatic = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyChecks = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyMoneyOrderItemsStatic = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyMoneyOrderItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyMoneyOrdersStatic = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyMoneyOrders = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyOtherItemsStatic = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyOtherItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyOtherStatic = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyOther = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyTotalItemsStatic = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyTotalItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyTotalCashDetailStatic = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyTotalCash = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyCashStatic = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyCash = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCashLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalChecksLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalMOLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalOtherLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCash = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalChecks = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalMoneyOrders = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalOther = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashDrawerTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashItemsLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMoneyOrderItemsLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMoneyOrderItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOtherItemsLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOtherItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalItemsLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckItemsLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyTotalsHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItemCountHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyCashItemsStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyCashItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyCheckItemsStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyCheckItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyChecksStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyMoneyOrderItemsStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyMoneyOrderItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyMoneyOrdersStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyMoneyOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyOtherItemsStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyOtherItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyOtherStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyTotalItemsStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyTotalItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyTotalCashDetailStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyTotalCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyCashStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCashLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalChecksLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalMOLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalOtherLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalMoneyOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashDrawerTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashItemsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMoneyOrderItemsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMoneyOrderItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherItemsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalItemsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckItemsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDate, Me.lblDailyCashItemsStatic, Me.lblDailyCashItems, Me.lblDailyCheckItemsStatic, Me.lblDailyCheckItems, Me.lblDailyChecksStatic, Me.lblDailyChecks, Me.lblDailyMoneyOrderItemsStatic, Me.lblDailyMoneyOrderItems, Me.lblDailyMoneyOrdersStatic, Me.lblDailyMoneyOrders, Me.lblDailyOtherItemsStatic, Me.lblDailyOtherItems, Me.lblDailyOtherStatic, Me.lblDailyOther, Me.lblDailyTotalItemsStatic, Me.lblDailyTotalItems, Me.lblDailyTotalCashDetailStatic, Me.lblDailyTotalCash, Me.lblDailyCashStatic, Me.lblDailyCash, Me.Line4})
        Me.Detail.Height = 1.299306!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.8625!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblTotalCashLabel, Me.lblTotalChecksLabel, Me.lblTotalMOLabel, Me.lblTotalOtherLabel, Me.lblTotalCash, Me.lblTotalChecks, Me.lblTotalMoneyOrders, Me.lblTotalOther, Me.lblCashDrawerTotalLabel, Me.lblCashItemsLabel, Me.lblCheckItems, Me.lblMoneyOrderItemsLabel, Me.lblMoneyOrderItems, Me.lblOtherItemsLabel, Me.lblOtherItems, Me.lblTotalItems, Me.lblTotalItemsLabel, Me.lblCashItems, Me.lblCheckItemsLabel, Me.Line5})
        Me.ReportFooter.Height = 1.540972!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblDailyTotalsHeader, Me.lblTitlePerPage, Me.lblDateHeader, Me.Line2, Me.Line3, Me.lblItemCountHeader})
        Me.PageHeader.Height = 0.5736111!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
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
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "font-size: 10pt; text-align: center; vertical-align: top"
        Me.lblSubTitle.Text = "SubTitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
        '
        'lblDailyTotalsHeader
        '
        Me.lblDailyTotalsHeader.Height = 0.2!
        Me.lblDailyTotalsHeader.HyperLink = Nothing
        Me.lblDailyTotalsHeader.Left = 4.0625!
        Me.lblDailyTotalsHeader.Name = "lblDailyTotalsHeader"
        Me.lblDailyTotalsHeader.Style = ""
        Me.lblDailyTotalsHeader.Text = "Daily Totals"
        Me.lblDailyTotalsHeader.Top = 0.375!
        Me.lblDailyTotalsHeader.Width = 1.4375!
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
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'lblDateHeader
        '
        Me.lblDateHeader.Height = 0.2!
        Me.lblDateHeader.HyperLink = Nothing
        Me.lblDateHeader.Left = 0.0625!
        Me.lblDateHeader.Name = "lblDateHeader"
        Me.lblDateHeader.Style = "text-align: left"
        Me.lblDateHeader.Text = "Date"
        Me.lblDateHeader.Top = 0.375!
        Me.lblDateHeader.Width = 0.9375!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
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
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'lblItemCountHeader
        '
        Me.lblItemCountHeader.Height = 0.2!
        Me.lblItemCountHeader.HyperLink = Nothing
        Me.lblItemCountHeader.Left = 1.0!
        Me.lblItemCountHeader.Name = "lblItemCountHeader"
        Me.lblItemCountHeader.Style = ""
        Me.lblItemCountHeader.Text = "Item Count"
        Me.lblItemCountHeader.Top = 0.375!
        Me.lblItemCountHeader.Width = 1.4375!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 9pt; font-style: italic; text-align: left; vertical-align: top; white" &
    "-space: nowrap; ddo-char-set: 0"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.75!
        '
        'lblDailyCashItemsStatic
        '
        Me.lblDailyCashItemsStatic.Height = 0.2!
        Me.lblDailyCashItemsStatic.HyperLink = Nothing
        Me.lblDailyCashItemsStatic.Left = 1.0!
        Me.lblDailyCashItemsStatic.Name = "lblDailyCashItemsStatic"
        Me.lblDailyCashItemsStatic.Style = ""
        Me.lblDailyCashItemsStatic.Text = "Cash Items:"
        Me.lblDailyCashItemsStatic.Top = 0!
        Me.lblDailyCashItemsStatic.Width = 1.4375!
        '
        'lblDailyCashItems
        '
        Me.lblDailyCashItems.Height = 0.2!
        Me.lblDailyCashItems.HyperLink = Nothing
        Me.lblDailyCashItems.Left = 2.4375!
        Me.lblDailyCashItems.Name = "lblDailyCashItems"
        Me.lblDailyCashItems.Style = "text-align: right"
        Me.lblDailyCashItems.Text = "Amount"
        Me.lblDailyCashItems.Top = 0!
        Me.lblDailyCashItems.Width = 0.875!
        '
        'lblDailyCheckItemsStatic
        '
        Me.lblDailyCheckItemsStatic.Height = 0.2!
        Me.lblDailyCheckItemsStatic.HyperLink = Nothing
        Me.lblDailyCheckItemsStatic.Left = 1.0!
        Me.lblDailyCheckItemsStatic.Name = "lblDailyCheckItemsStatic"
        Me.lblDailyCheckItemsStatic.Style = ""
        Me.lblDailyCheckItemsStatic.Text = "Check Items:"
        Me.lblDailyCheckItemsStatic.Top = 0.1875!
        Me.lblDailyCheckItemsStatic.Width = 1.4375!
        '
        'lblDailyCheckItems
        '
        Me.lblDailyCheckItems.Height = 0.2!
        Me.lblDailyCheckItems.HyperLink = Nothing
        Me.lblDailyCheckItems.Left = 2.4375!
        Me.lblDailyCheckItems.Name = "lblDailyCheckItems"
        Me.lblDailyCheckItems.Style = "text-align: right"
        Me.lblDailyCheckItems.Text = "Amount"
        Me.lblDailyCheckItems.Top = 0.1875!
        Me.lblDailyCheckItems.Width = 0.875!
        '
        'lblDailyChecksStatic
        '
        Me.lblDailyChecksStatic.Height = 0.2!
        Me.lblDailyChecksStatic.HyperLink = Nothing
        Me.lblDailyChecksStatic.Left = 4.0625!
        Me.lblDailyChecksStatic.Name = "lblDailyChecksStatic"
        Me.lblDailyChecksStatic.Style = ""
        Me.lblDailyChecksStatic.Text = "Total Checks:"
        Me.lblDailyChecksStatic.Top = 0.1875!
        Me.lblDailyChecksStatic.Width = 1.4375!
        '
        'lblDailyChecks
        '
        Me.lblDailyChecks.Height = 0.2!
        Me.lblDailyChecks.HyperLink = Nothing
        Me.lblDailyChecks.Left = 5.5!
        Me.lblDailyChecks.Name = "lblDailyChecks"
        Me.lblDailyChecks.Style = "text-align: right"
        Me.lblDailyChecks.Text = "Amount"
        Me.lblDailyChecks.Top = 0.1875!
        Me.lblDailyChecks.Width = 0.875!
        '
        'lblDailyMoneyOrderItemsStatic
        '
        Me.lblDailyMoneyOrderItemsStatic.Height = 0.2!
        Me.lblDailyMoneyOrderItemsStatic.HyperLink = Nothing
        Me.lblDailyMoneyOrderItemsStatic.Left = 1.0!
        Me.lblDailyMoneyOrderItemsStatic.Name = "lblDailyMoneyOrderItemsStatic"
        Me.lblDailyMoneyOrderItemsStatic.Style = ""
        Me.lblDailyMoneyOrderItemsStatic.Text = "Money Order Items:"
        Me.lblDailyMoneyOrderItemsStatic.Top = 0.375!
        Me.lblDailyMoneyOrderItemsStatic.Width = 1.4375!
        '
        'lblDailyMoneyOrderItems
        '
        Me.lblDailyMoneyOrderItems.Height = 0.2!
        Me.lblDailyMoneyOrderItems.HyperLink = Nothing
        Me.lblDailyMoneyOrderItems.Left = 2.4375!
        Me.lblDailyMoneyOrderItems.Name = "lblDailyMoneyOrderItems"
        Me.lblDailyMoneyOrderItems.Style = "text-align: right"
        Me.lblDailyMoneyOrderItems.Text = "Amount"
        Me.lblDailyMoneyOrderItems.Top = 0.375!
        Me.lblDailyMoneyOrderItems.Width = 0.875!
        '
        'lblDailyMoneyOrdersStatic
        '
        Me.lblDailyMoneyOrdersStatic.Height = 0.2!
        Me.lblDailyMoneyOrdersStatic.HyperLink = Nothing
        Me.lblDailyMoneyOrdersStatic.Left = 4.0625!
        Me.lblDailyMoneyOrdersStatic.Name = "lblDailyMoneyOrdersStatic"
        Me.lblDailyMoneyOrdersStatic.Style = ""
        Me.lblDailyMoneyOrdersStatic.Text = "Total Money Orders:"
        Me.lblDailyMoneyOrdersStatic.Top = 0.375!
        Me.lblDailyMoneyOrdersStatic.Width = 1.4375!
        '
        'lblDailyMoneyOrders
        '
        Me.lblDailyMoneyOrders.Height = 0.2!
        Me.lblDailyMoneyOrders.HyperLink = Nothing
        Me.lblDailyMoneyOrders.Left = 5.5!
        Me.lblDailyMoneyOrders.Name = "lblDailyMoneyOrders"
        Me.lblDailyMoneyOrders.Style = "text-align: right"
        Me.lblDailyMoneyOrders.Text = "Amount"
        Me.lblDailyMoneyOrders.Top = 0.375!
        Me.lblDailyMoneyOrders.Width = 0.875!
        '
        'lblDailyOtherItemsStatic
        '
        Me.lblDailyOtherItemsStatic.Height = 0.2!
        Me.lblDailyOtherItemsStatic.HyperLink = Nothing
        Me.lblDailyOtherItemsStatic.Left = 1.0!
        Me.lblDailyOtherItemsStatic.Name = "lblDailyOtherItemsStatic"
        Me.lblDailyOtherItemsStatic.Style = ""
        Me.lblDailyOtherItemsStatic.Text = "Other Items:"
        Me.lblDailyOtherItemsStatic.Top = 0.5625!
        Me.lblDailyOtherItemsStatic.Width = 1.4375!
        '
        'lblDailyOtherItems
        '
        Me.lblDailyOtherItems.Height = 0.2!
        Me.lblDailyOtherItems.HyperLink = Nothing
        Me.lblDailyOtherItems.Left = 2.4375!
        Me.lblDailyOtherItems.Name = "lblDailyOtherItems"
        Me.lblDailyOtherItems.Style = "text-align: right"
        Me.lblDailyOtherItems.Text = "Amount"
        Me.lblDailyOtherItems.Top = 0.5625!
        Me.lblDailyOtherItems.Width = 0.875!
        '
        'lblDailyOtherStatic
        '
        Me.lblDailyOtherStatic.Height = 0.2!
        Me.lblDailyOtherStatic.HyperLink = Nothing
        Me.lblDailyOtherStatic.Left = 4.0625!
        Me.lblDailyOtherStatic.Name = "lblDailyOtherStatic"
        Me.lblDailyOtherStatic.Style = ""
        Me.lblDailyOtherStatic.Text = "Total Other:"
        Me.lblDailyOtherStatic.Top = 0.5625!
        Me.lblDailyOtherStatic.Width = 1.4375!
        '
        'lblDailyOther
        '
        Me.lblDailyOther.Height = 0.2!
        Me.lblDailyOther.HyperLink = Nothing
        Me.lblDailyOther.Left = 5.5!
        Me.lblDailyOther.Name = "lblDailyOther"
        Me.lblDailyOther.Style = "text-align: right"
        Me.lblDailyOther.Text = "Amount"
        Me.lblDailyOther.Top = 0.5625!
        Me.lblDailyOther.Width = 0.875!
        '
        'lblDailyTotalItemsStatic
        '
        Me.lblDailyTotalItemsStatic.Height = 0.2!
        Me.lblDailyTotalItemsStatic.HyperLink = Nothing
        Me.lblDailyTotalItemsStatic.Left = 1.0!
        Me.lblDailyTotalItemsStatic.Name = "lblDailyTotalItemsStatic"
        Me.lblDailyTotalItemsStatic.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblDailyTotalItemsStatic.Text = "Total Items:"
        Me.lblDailyTotalItemsStatic.Top = 0.8125!
        Me.lblDailyTotalItemsStatic.Width = 1.4375!
        '
        'lblDailyTotalItems
        '
        Me.lblDailyTotalItems.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblDailyTotalItems.Height = 0.2!
        Me.lblDailyTotalItems.HyperLink = Nothing
        Me.lblDailyTotalItems.Left = 2.4375!
        Me.lblDailyTotalItems.Name = "lblDailyTotalItems"
        Me.lblDailyTotalItems.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblDailyTotalItems.Text = "Total"
        Me.lblDailyTotalItems.Top = 0.8125!
        Me.lblDailyTotalItems.Width = 0.875!
        '
        'lblDailyTotalCashDetailStatic
        '
        Me.lblDailyTotalCashDetailStatic.Height = 0.2!
        Me.lblDailyTotalCashDetailStatic.HyperLink = Nothing
        Me.lblDailyTotalCashDetailStatic.Left = 4.0625!
        Me.lblDailyTotalCashDetailStatic.Name = "lblDailyTotalCashDetailStatic"
        Me.lblDailyTotalCashDetailStatic.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblDailyTotalCashDetailStatic.Text = "Cash Drawer Total:"
        Me.lblDailyTotalCashDetailStatic.Top = 0.8125!
        Me.lblDailyTotalCashDetailStatic.Width = 1.4375!
        '
        'lblDailyTotalCash
        '
        Me.lblDailyTotalCash.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblDailyTotalCash.Height = 0.2!
        Me.lblDailyTotalCash.HyperLink = Nothing
        Me.lblDailyTotalCash.Left = 5.5!
        Me.lblDailyTotalCash.Name = "lblDailyTotalCash"
        Me.lblDailyTotalCash.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblDailyTotalCash.Text = "Total"
        Me.lblDailyTotalCash.Top = 0.8125!
        Me.lblDailyTotalCash.Width = 0.875!
        '
        'lblDailyCashStatic
        '
        Me.lblDailyCashStatic.Height = 0.2!
        Me.lblDailyCashStatic.HyperLink = Nothing
        Me.lblDailyCashStatic.Left = 4.0625!
        Me.lblDailyCashStatic.Name = "lblDailyCashStatic"
        Me.lblDailyCashStatic.Style = ""
        Me.lblDailyCashStatic.Text = "Total Cash:"
        Me.lblDailyCashStatic.Top = 0!
        Me.lblDailyCashStatic.Width = 1.4375!
        '
        'lblDailyCash
        '
        Me.lblDailyCash.Height = 0.2!
        Me.lblDailyCash.HyperLink = Nothing
        Me.lblDailyCash.Left = 5.5!
        Me.lblDailyCash.Name = "lblDailyCash"
        Me.lblDailyCash.Style = "text-align: right"
        Me.lblDailyCash.Text = "Amount"
        Me.lblDailyCash.Top = 0!
        Me.lblDailyCash.Width = 0.875!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.125!
        Me.Line4.Width = 6.3125!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 6.375!
        Me.Line4.Y1 = 1.125!
        Me.Line4.Y2 = 1.125!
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
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.5!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.875!
        Me.lblTotalAmount.Width = 0.875!
        '
        'lblTotalCashLabel
        '
        Me.lblTotalCashLabel.Height = 0.2!
        Me.lblTotalCashLabel.HyperLink = Nothing
        Me.lblTotalCashLabel.Left = 4.0625!
        Me.lblTotalCashLabel.Name = "lblTotalCashLabel"
        Me.lblTotalCashLabel.Style = ""
        Me.lblTotalCashLabel.Text = "Total Cash:"
        Me.lblTotalCashLabel.Top = 0.0625!
        Me.lblTotalCashLabel.Width = 1.4375!
        '
        'lblTotalChecksLabel
        '
        Me.lblTotalChecksLabel.Height = 0.2!
        Me.lblTotalChecksLabel.HyperLink = Nothing
        Me.lblTotalChecksLabel.Left = 4.0625!
        Me.lblTotalChecksLabel.Name = "lblTotalChecksLabel"
        Me.lblTotalChecksLabel.Style = ""
        Me.lblTotalChecksLabel.Text = "Total Checks:"
        Me.lblTotalChecksLabel.Top = 0.25!
        Me.lblTotalChecksLabel.Width = 1.4375!
        '
        'lblTotalMOLabel
        '
        Me.lblTotalMOLabel.Height = 0.2!
        Me.lblTotalMOLabel.HyperLink = Nothing
        Me.lblTotalMOLabel.Left = 4.0625!
        Me.lblTotalMOLabel.Name = "lblTotalMOLabel"
        Me.lblTotalMOLabel.Style = ""
        Me.lblTotalMOLabel.Text = "Total Money Orders:"
        Me.lblTotalMOLabel.Top = 0.4375!
        Me.lblTotalMOLabel.Width = 1.4375!
        '
        'lblTotalOtherLabel
        '
        Me.lblTotalOtherLabel.Height = 0.2!
        Me.lblTotalOtherLabel.HyperLink = Nothing
        Me.lblTotalOtherLabel.Left = 4.0625!
        Me.lblTotalOtherLabel.Name = "lblTotalOtherLabel"
        Me.lblTotalOtherLabel.Style = ""
        Me.lblTotalOtherLabel.Text = "Total Other:"
        Me.lblTotalOtherLabel.Top = 0.625!
        Me.lblTotalOtherLabel.Width = 1.4375!
        '
        'lblTotalCash
        '
        Me.lblTotalCash.Height = 0.2!
        Me.lblTotalCash.HyperLink = Nothing
        Me.lblTotalCash.Left = 5.5!
        Me.lblTotalCash.Name = "lblTotalCash"
        Me.lblTotalCash.Style = "text-align: right"
        Me.lblTotalCash.Text = "Amount"
        Me.lblTotalCash.Top = 0.0625!
        Me.lblTotalCash.Width = 0.875!
        '
        'lblTotalChecks
        '
        Me.lblTotalChecks.Height = 0.2!
        Me.lblTotalChecks.HyperLink = Nothing
        Me.lblTotalChecks.Left = 5.5!
        Me.lblTotalChecks.Name = "lblTotalChecks"
        Me.lblTotalChecks.Style = "text-align: right"
        Me.lblTotalChecks.Text = "Amount"
        Me.lblTotalChecks.Top = 0.25!
        Me.lblTotalChecks.Width = 0.875!
        '
        'lblTotalMoneyOrders
        '
        Me.lblTotalMoneyOrders.Height = 0.2!
        Me.lblTotalMoneyOrders.HyperLink = Nothing
        Me.lblTotalMoneyOrders.Left = 5.5!
        Me.lblTotalMoneyOrders.Name = "lblTotalMoneyOrders"
        Me.lblTotalMoneyOrders.Style = "text-align: right"
        Me.lblTotalMoneyOrders.Text = "Amount"
        Me.lblTotalMoneyOrders.Top = 0.4375!
        Me.lblTotalMoneyOrders.Width = 0.875!
        '
        'lblTotalOther
        '
        Me.lblTotalOther.Height = 0.2!
        Me.lblTotalOther.HyperLink = Nothing
        Me.lblTotalOther.Left = 5.5!
        Me.lblTotalOther.Name = "lblTotalOther"
        Me.lblTotalOther.Style = "text-align: right"
        Me.lblTotalOther.Text = "Amount"
        Me.lblTotalOther.Top = 0.625!
        Me.lblTotalOther.Width = 0.875!
        '
        'lblCashDrawerTotalLabel
        '
        Me.lblCashDrawerTotalLabel.Height = 0.2!
        Me.lblCashDrawerTotalLabel.HyperLink = Nothing
        Me.lblCashDrawerTotalLabel.Left = 4.0625!
        Me.lblCashDrawerTotalLabel.Name = "lblCashDrawerTotalLabel"
        Me.lblCashDrawerTotalLabel.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblCashDrawerTotalLabel.Text = "Cash Drawer Total:"
        Me.lblCashDrawerTotalLabel.Top = 0.875!
        Me.lblCashDrawerTotalLabel.Width = 1.4375!
        '
        'lblCashItemsLabel
        '
        Me.lblCashItemsLabel.Height = 0.2!
        Me.lblCashItemsLabel.HyperLink = Nothing
        Me.lblCashItemsLabel.Left = 1.0!
        Me.lblCashItemsLabel.Name = "lblCashItemsLabel"
        Me.lblCashItemsLabel.Style = ""
        Me.lblCashItemsLabel.Text = "Cash Items:"
        Me.lblCashItemsLabel.Top = 0.0625!
        Me.lblCashItemsLabel.Width = 1.4375!
        '
        'lblCheckItems
        '
        Me.lblCheckItems.Height = 0.2!
        Me.lblCheckItems.HyperLink = Nothing
        Me.lblCheckItems.Left = 2.4375!
        Me.lblCheckItems.Name = "lblCheckItems"
        Me.lblCheckItems.Style = "text-align: right"
        Me.lblCheckItems.Text = "Amount"
        Me.lblCheckItems.Top = 0.25!
        Me.lblCheckItems.Width = 0.875!
        '
        'lblMoneyOrderItemsLabel
        '
        Me.lblMoneyOrderItemsLabel.Height = 0.2!
        Me.lblMoneyOrderItemsLabel.HyperLink = Nothing
        Me.lblMoneyOrderItemsLabel.Left = 1.0!
        Me.lblMoneyOrderItemsLabel.Name = "lblMoneyOrderItemsLabel"
        Me.lblMoneyOrderItemsLabel.Style = ""
        Me.lblMoneyOrderItemsLabel.Text = "Money Order Items:"
        Me.lblMoneyOrderItemsLabel.Top = 0.4375!
        Me.lblMoneyOrderItemsLabel.Width = 1.4375!
        '
        'lblMoneyOrderItems
        '
        Me.lblMoneyOrderItems.Height = 0.2!
        Me.lblMoneyOrderItems.HyperLink = Nothing
        Me.lblMoneyOrderItems.Left = 2.4375!
        Me.lblMoneyOrderItems.Name = "lblMoneyOrderItems"
        Me.lblMoneyOrderItems.Style = "text-align: right"
        Me.lblMoneyOrderItems.Text = "Amount"
        Me.lblMoneyOrderItems.Top = 0.4375!
        Me.lblMoneyOrderItems.Width = 0.875!
        '
        'lblOtherItemsLabel
        '
        Me.lblOtherItemsLabel.Height = 0.2!
        Me.lblOtherItemsLabel.HyperLink = Nothing
        Me.lblOtherItemsLabel.Left = 1.0!
        Me.lblOtherItemsLabel.Name = "lblOtherItemsLabel"
        Me.lblOtherItemsLabel.Style = ""
        Me.lblOtherItemsLabel.Text = "Other Items:"
        Me.lblOtherItemsLabel.Top = 0.625!
        Me.lblOtherItemsLabel.Width = 1.4375!
        '
        'lblOtherItems
        '
        Me.lblOtherItems.Height = 0.2!
        Me.lblOtherItems.HyperLink = Nothing
        Me.lblOtherItems.Left = 2.4375!
        Me.lblOtherItems.Name = "lblOtherItems"
        Me.lblOtherItems.Style = "text-align: right"
        Me.lblOtherItems.Text = "Amount"
        Me.lblOtherItems.Top = 0.625!
        Me.lblOtherItems.Width = 0.875!
        '
        'lblTotalItems
        '
        Me.lblTotalItems.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalItems.Height = 0.2!
        Me.lblTotalItems.HyperLink = Nothing
        Me.lblTotalItems.Left = 2.4375!
        Me.lblTotalItems.Name = "lblTotalItems"
        Me.lblTotalItems.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblTotalItems.Text = "Total"
        Me.lblTotalItems.Top = 0.875!
        Me.lblTotalItems.Width = 0.875!
        '
        'lblTotalItemsLabel
        '
        Me.lblTotalItemsLabel.Height = 0.2!
        Me.lblTotalItemsLabel.HyperLink = Nothing
        Me.lblTotalItemsLabel.Left = 1.0!
        Me.lblTotalItemsLabel.Name = "lblTotalItemsLabel"
        Me.lblTotalItemsLabel.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblTotalItemsLabel.Text = "Total Items:"
        Me.lblTotalItemsLabel.Top = 0.875!
        Me.lblTotalItemsLabel.Width = 1.4375!
        '
        'lblCashItems
        '
        Me.lblCashItems.Height = 0.2!
        Me.lblCashItems.HyperLink = Nothing
        Me.lblCashItems.Left = 2.4375!
        Me.lblCashItems.Name = "lblCashItems"
        Me.lblCashItems.Style = "text-align: right"
        Me.lblCashItems.Text = "Amount"
        Me.lblCashItems.Top = 0.0625!
        Me.lblCashItems.Width = 0.875!
        '
        'lblCheckItemsLabel
        '
        Me.lblCheckItemsLabel.Height = 0.2!
        Me.lblCheckItemsLabel.HyperLink = Nothing
        Me.lblCheckItemsLabel.Left = 1.0!
        Me.lblCheckItemsLabel.Name = "lblCheckItemsLabel"
        Me.lblCheckItemsLabel.Style = ""
        Me.lblCheckItemsLabel.Text = "Check Items:"
        Me.lblCheckItemsLabel.Top = 0.25!
        Me.lblCheckItemsLabel.Width = 1.4375!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 5.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.0!
        Me.Line5.Width = 6.3125!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 6.375!
        Me.Line5.Y1 = 0.0!
        Me.Line5.Y2 = 0.0!
        '
        'rptDailyCashDrawer
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.458333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyTotalsHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItemCountHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyCashItemsStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyCashItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyCheckItemsStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyCheckItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyChecksStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyMoneyOrderItemsStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyMoneyOrderItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyMoneyOrdersStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyMoneyOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyOtherItemsStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyOtherItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyOtherStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyTotalItemsStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyTotalItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyTotalCashDetailStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyTotalCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyCashStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCashLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalChecksLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalMOLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalOtherLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalMoneyOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashDrawerTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashItemsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMoneyOrderItemsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMoneyOrderItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherItemsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalItemsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckItemsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
