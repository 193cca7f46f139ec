Option Strict Off
Option Explicit On
Partial Public Class rptINVHandheldTransactions
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupHeader3 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter3 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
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
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape16 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape17 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape18 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape19 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape20 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape21 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape22 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape23 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblHandheldID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblFirstDateTime As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLineDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInmateID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLineTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLastDateTime As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalHandheld As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalHandheldHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVHandheldTransactions))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader3 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter3 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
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
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape16 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape17 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape18 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape19 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape20 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape21 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape22 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape23 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblHandheldID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFirstDateTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLineDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInmateID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLineTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLastDateTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalHandheld = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalHandheldHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHandheldID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFirstDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLineDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInmateID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLineTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLastDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalHandheld, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalHandheldHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblLineDate, Me.lblInmateID, Me.lblLineTotal, Me.lblUser})
        Me.Detail.Height = 0.2597222!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13})
        Me.ReportHeader.Height = 0.8631945!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label6, Me.lblTotal})
        Me.ReportFooter.Height = 0.28125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape15, Me.lblTitlePerPage, Me.Shape16, Me.Shape17, Me.Shape18, Me.Shape19, Me.Shape20, Me.Shape21, Me.Shape22, Me.Shape23})
        Me.PageHeader.Height = 0.625!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPrintDate, Me.Line1, Me.lblSiteName, Me.lblPage, Me.txtPageCount})
        Me.PageFooter.Height = 0.3125!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblHandheldID})
        Me.GroupHeader1.DataField = "Handheld"
        Me.GroupHeader1.Height = 0.2597222!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalHandheld, Me.lblTotalHandheldHDR, Me.Line3})
        Me.GroupFooter1.Height = 0.4583333!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'GroupHeader3
        '
        Me.GroupHeader3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label10, Me.Label7, Me.Label8, Me.Label9})
        Me.GroupHeader3.Height = 0.2076389!
        Me.GroupHeader3.Name = "GroupHeader3"
        Me.GroupHeader3.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPage
        '
        'GroupFooter3
        '
        Me.GroupFooter3.Height = 0!
        Me.GroupFooter3.Name = "GroupFooter3"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label3, Me.lblFirstDateTime})
        Me.GroupHeader2.Height = 0.2388889!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label5, Me.lblLastDateTime})
        Me.GroupFooter2.Height = 0.25!
        Me.GroupFooter2.KeepTogether = True
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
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
        'Shape15
        '
        Me.Shape15.Height = 0.5!
        Me.Shape15.Left = 0.0625!
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape15.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape15.Top = 0.0625!
        Me.Shape15.Width = 6.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.5!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0625!
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Shape16
        '
        Me.Shape16.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape16.Height = 0.075!
        Me.Shape16.Left = 0.125!
        Me.Shape16.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape16.Name = "Shape16"
        Me.Shape16.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape16.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape16.Top = 0.125!
        Me.Shape16.Width = 0.0625!
        '
        'Shape17
        '
        Me.Shape17.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape17.Height = 0.075!
        Me.Shape17.Left = 0.125!
        Me.Shape17.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape17.Name = "Shape17"
        Me.Shape17.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape17.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape17.Top = 0.25!
        Me.Shape17.Width = 0.0625!
        '
        'Shape18
        '
        Me.Shape18.Height = 0.075!
        Me.Shape18.Left = 0.25!
        Me.Shape18.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape18.Name = "Shape18"
        Me.Shape18.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape18.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape18.Top = 0.25!
        Me.Shape18.Width = 0.0625!
        '
        'Shape19
        '
        Me.Shape19.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape19.Height = 0.075!
        Me.Shape19.Left = 0.125!
        Me.Shape19.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape19.Name = "Shape19"
        Me.Shape19.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape19.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape19.Top = 0.375!
        Me.Shape19.Width = 0.0625!
        '
        'Shape20
        '
        Me.Shape20.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape20.Height = 0.075!
        Me.Shape20.Left = 6.25!
        Me.Shape20.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape20.Name = "Shape20"
        Me.Shape20.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape20.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape20.Top = 0.375!
        Me.Shape20.Width = 0.075!
        '
        'Shape21
        '
        Me.Shape21.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape21.Height = 0.075!
        Me.Shape21.Left = 6.25!
        Me.Shape21.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape21.Name = "Shape21"
        Me.Shape21.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape21.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape21.Top = 0.25!
        Me.Shape21.Width = 0.0625!
        '
        'Shape22
        '
        Me.Shape22.Height = 0.075!
        Me.Shape22.Left = 6.125!
        Me.Shape22.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape22.Name = "Shape22"
        Me.Shape22.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape22.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape22.Top = 0.25!
        Me.Shape22.Width = 0.0625!
        '
        'Shape23
        '
        Me.Shape23.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape23.Height = 0.075!
        Me.Shape23.Left = 6.25!
        Me.Shape23.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape23.Name = "Shape23"
        Me.Shape23.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape23.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape23.Top = 0.125!
        Me.Shape23.Width = 0.0625!
        '
        'lblHandheldID
        '
        Me.lblHandheldID.Height = 0.25!
        Me.lblHandheldID.HyperLink = Nothing
        Me.lblHandheldID.Left = 0.125!
        Me.lblHandheldID.Name = "lblHandheldID"
        Me.lblHandheldID.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblHandheldID.Text = "HandheldID"
        Me.lblHandheldID.Top = 0!
        Me.lblHandheldID.Width = 1.1875!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape14.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.125!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0!
        Me.Shape14.Width = 5.875!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.5!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = ""
        Me.Label10.Text = "Date"
        Me.Label10.Top = 0!
        Me.Label10.Width = 1.875!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 5.125!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: right"
        Me.Label7.Text = "Order Total"
        Me.Label7.Top = 0!
        Me.Label7.Width = 0.875!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 3.8125!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: center"
        Me.Label8.Text = "Inmate ID"
        Me.Label8.Top = 0!
        Me.Label8.Width = 1.3125!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 2.375!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = ""
        Me.Label9.Text = "User"
        Me.Label9.Top = 0!
        Me.Label9.Width = 1.4375!
        '
        'Label3
        '
        Me.Label3.Height = 0.25!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.3125!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = ""
        Me.Label3.Text = "First Order On Handheld:"
        Me.Label3.Top = 0!
        Me.Label3.Width = 1.6875!
        '
        'lblFirstDateTime
        '
        Me.lblFirstDateTime.Height = 0.25!
        Me.lblFirstDateTime.HyperLink = Nothing
        Me.lblFirstDateTime.Left = 2.0!
        Me.lblFirstDateTime.Name = "lblFirstDateTime"
        Me.lblFirstDateTime.Style = ""
        Me.lblFirstDateTime.Text = "FirstDateTime"
        Me.lblFirstDateTime.Top = 0!
        Me.lblFirstDateTime.Width = 1.875!
        '
        'lblLineDate
        '
        Me.lblLineDate.Height = 0.25!
        Me.lblLineDate.HyperLink = Nothing
        Me.lblLineDate.Left = 0.5!
        Me.lblLineDate.Name = "lblLineDate"
        Me.lblLineDate.Style = ""
        Me.lblLineDate.Text = "LineDate"
        Me.lblLineDate.Top = 0!
        Me.lblLineDate.Width = 1.875!
        '
        'lblInmateID
        '
        Me.lblInmateID.Height = 0.25!
        Me.lblInmateID.HyperLink = Nothing
        Me.lblInmateID.Left = 3.8125!
        Me.lblInmateID.Name = "lblInmateID"
        Me.lblInmateID.Style = "text-align: center"
        Me.lblInmateID.Text = "Inmate ID"
        Me.lblInmateID.Top = 0!
        Me.lblInmateID.Width = 1.3125!
        '
        'lblLineTotal
        '
        Me.lblLineTotal.Height = 0.25!
        Me.lblLineTotal.HyperLink = Nothing
        Me.lblLineTotal.Left = 5.125!
        Me.lblLineTotal.Name = "lblLineTotal"
        Me.lblLineTotal.Style = "text-align: right"
        Me.lblLineTotal.Text = "$0.00"
        Me.lblLineTotal.Top = 0!
        Me.lblLineTotal.Width = 0.875!
        '
        'lblUser
        '
        Me.lblUser.Height = 0.25!
        Me.lblUser.HyperLink = Nothing
        Me.lblUser.Left = 2.375!
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Style = ""
        Me.lblUser.Text = "User"
        Me.lblUser.Top = 0!
        Me.lblUser.Width = 1.4375!
        '
        'Label5
        '
        Me.Label5.Height = 0.25!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.3125!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = ""
        Me.Label5.Text = "Last Order On Handheld:"
        Me.Label5.Top = 0!
        Me.Label5.Width = 1.6875!
        '
        'lblLastDateTime
        '
        Me.lblLastDateTime.Height = 0.25!
        Me.lblLastDateTime.HyperLink = Nothing
        Me.lblLastDateTime.Left = 2.0!
        Me.lblLastDateTime.Name = "lblLastDateTime"
        Me.lblLastDateTime.Style = ""
        Me.lblLastDateTime.Text = "LastDateTime"
        Me.lblLastDateTime.Top = 0!
        Me.lblLastDateTime.Width = 1.875!
        '
        'lblTotalHandheld
        '
        Me.lblTotalHandheld.Height = 0.25!
        Me.lblTotalHandheld.HyperLink = Nothing
        Me.lblTotalHandheld.Left = 5.125!
        Me.lblTotalHandheld.Name = "lblTotalHandheld"
        Me.lblTotalHandheld.Style = "text-align: right"
        Me.lblTotalHandheld.Text = "$0.00"
        Me.lblTotalHandheld.Top = 0!
        Me.lblTotalHandheld.Width = 0.875!
        '
        'lblTotalHandheldHDR
        '
        Me.lblTotalHandheldHDR.Height = 0.25!
        Me.lblTotalHandheldHDR.HyperLink = Nothing
        Me.lblTotalHandheldHDR.Left = 3.5625!
        Me.lblTotalHandheldHDR.Name = "lblTotalHandheldHDR"
        Me.lblTotalHandheldHDR.Style = ""
        Me.lblTotalHandheldHDR.Text = "Total For This Handheld:"
        Me.lblTotalHandheldHDR.Top = 0!
        Me.lblTotalHandheldHDR.Width = 1.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.125!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0!
        Me.Line3.Width = 5.875!
        Me.Line3.X1 = 6.0!
        Me.Line3.X2 = 0.125!
        Me.Line3.Y1 = 0!
        Me.Line3.Y2 = 0!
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
        'Label6
        '
        Me.Label6.Height = 0.25!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 3.4375!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold"
        Me.Label6.Text = "Total For All Handhelds:"
        Me.Label6.Top = 0!
        Me.Label6.Width = 1.6875!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.25!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 5.125!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "font-weight: bold; text-align: right"
        Me.lblTotal.Text = "$0.00"
        Me.lblTotal.Top = 0!
        Me.lblTotal.Width = 0.875!
        '
        'rptINVHandheldTransactions
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader3)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter3)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHandheldID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFirstDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLineDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInmateID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLineTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLastDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalHandheld, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalHandheldHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
