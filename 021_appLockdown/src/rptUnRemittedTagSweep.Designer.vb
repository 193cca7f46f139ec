Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class rptUnRemittedTagSweep

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents GroupHeader4 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter4 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupHeader3 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter3 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape19 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblDebtNumberPAGE As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTagNamePAGE As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalDebtPAGE As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPaymentPAGE As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDebtStatusPAGE As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemainingPAGE As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTag As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape18 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblDebtNumberHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTagNameHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalDebtHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPaymentHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDebtStatusHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemainingHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentStatus As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAutoTransNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTagName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalDebt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDebtStatus As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemainingDebt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblExtraTransID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExtraTransType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExtraTransAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblExtraTransDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExtraTransComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTransDate As Label
    Private lblTransType As Label
    Private lblTransID As Label
    Private lblTransAmount As Label
    Private lblTransComment As TextBox
    Private Label50 As Label
    Private lblPayment As Label
    Private lblResidentTotal As Label
    Private Label62 As Label
    Private lblTagTotal As Label
    Private Label65 As Label
    Private lblSiteName As Label
    Private Line1 As Line
    Private lblPage As Label
    Private txtPageCount As TextBox
    Private lblPrintDate As Label
    Private Label8 As Label
    Private lblTotalAmount As Label
    Private Line4 As Line
    Private Line5 As Line

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptUnRemittedTagSweep))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader4 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter4 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader3 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter3 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape19 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblDebtNumberPAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTagNamePAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalDebtPAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPaymentPAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDebtStatusPAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemainingPAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTag = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape18 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblDebtNumberHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTagNameHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalDebtHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPaymentHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDebtStatusHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemainingHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentStatus = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAutoTransNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTagName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalDebt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDebtStatus = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemainingDebt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblExtraTransID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExtraTransType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExtraTransAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblExtraTransDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExtraTransComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTransDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label50 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label62 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTagTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label65 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebtNumberPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTagNamePAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalDebtPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaymentPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebtStatusPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemainingPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebtNumberHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTagNameHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalDebtHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaymentHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebtStatusHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemainingHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAutoTransNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTagName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebtStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemainingDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtraTransID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtraTransType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtraTransAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtraTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtraTransComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTagTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTransDate, Me.lblTransType, Me.lblTransID, Me.lblTransAmount, Me.lblTransComment})
        Me.Detail.Height = 0.3847222!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSubTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.875!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label8, Me.lblTotalAmount, Me.Line4, Me.Line5})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape19, Me.Line17, Me.Line18, Me.lblDebtNumberPAGE, Me.lblTagNamePAGE, Me.lblTotalDebtPAGE, Me.lblPaymentPAGE, Me.lblDebtStatusPAGE, Me.lblRemainingPAGE})
        Me.PageHeader.Height = 0.5416667!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.3020833!
        Me.PageFooter.Name = "PageFooter"
        Me.GroupHeader4.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTag})
        Me.GroupHeader4.DataField = "TagID"
        Me.GroupHeader4.Height = 0.2909722!
        Me.GroupHeader4.KeepTogether = True
        Me.GroupHeader4.Name = "GroupHeader4"
        Me.GroupFooter4.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTagTotal, Me.Label65})
        Me.GroupFooter4.Height = 0.3020833!
        Me.GroupFooter4.Name = "GroupFooter4"
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentName, Me.Shape18, Me.Line11, Me.Line12, Me.lblDebtNumberHDR, Me.lblTagNameHDR, Me.lblTotalDebtHDR, Me.lblPaymentHDR, Me.lblDebtStatusHDR, Me.lblRemainingHDR, Me.lblResidentStatus})
        Me.GroupHeader1.DataField = "EntityID"
        Me.GroupHeader1.Height = 0.5416667!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentTotal, Me.Label62})
        Me.GroupFooter1.Height = 0.28125!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAutoTransNumber, Me.lblTagName, Me.lblTotalDebt, Me.lblDebtStatus, Me.lblRemainingDebt, Me.Line13, Me.Line14})
        Me.GroupHeader2.DataField = "AutoTransID"
        Me.GroupHeader2.Height = 0.3020833!
        Me.GroupHeader2.KeepTogether = True
        Me.GroupHeader2.Name = "GroupHeader2"
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label50, Me.lblPayment})
        Me.GroupFooter2.Height = 0.2909722!
        Me.GroupFooter2.Name = "GroupFooter2"
        Me.GroupFooter2.Visible = False
        Me.GroupHeader3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblExtraTransID, Me.lblExtraTransType, Me.lblExtraTransAmount, Me.Line15, Me.Line16, Me.lblExtraTransDate, Me.lblExtraTransComment})
        Me.GroupHeader3.DataField = "ExtraTransID"
        Me.GroupHeader3.Height = 0.46875!
        Me.GroupHeader3.KeepTogether = True
        Me.GroupHeader3.Name = "GroupHeader3"
        Me.GroupFooter3.Height = 0.04166667!
        Me.GroupFooter3.Name = "GroupFooter3"
        Me.GroupFooter3.Visible = False
        Me.lblTitle.Height = 0.5625!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 2.25!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 2.25!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.875!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.875!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 2.0!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.875!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 8.0!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 8.0!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.875!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 8.0!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        Me.Shape1.Height = 0.5625!
        Me.Shape1.Left = 1.8125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 2.25!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        Me.Shape19.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape19.Height = 0.1875!
        Me.Shape19.Left = 0.5625!
        Me.Shape19.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape19.Name = "Shape19"
        Me.Shape19.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape19.Top = 0.3125!
        Me.Shape19.Width = 9.375!
        Me.Line17.Height = 0!
        Me.Line17.Left = 0.5625!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 0.5!
        Me.Line17.Width = 9.375!
        Me.Line17.X1 = 0.5625!
        Me.Line17.X2 = 9.9375!
        Me.Line17.Y1 = 0.5!
        Me.Line17.Y2 = 0.5!
        Me.Line18.Height = 0!
        Me.Line18.Left = 0.5625!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0.3125!
        Me.Line18.Width = 9.375!
        Me.Line18.X1 = 0.5625!
        Me.Line18.X2 = 9.9375!
        Me.Line18.Y1 = 0.3125!
        Me.Line18.Y2 = 0.3125!
        Me.lblDebtNumberPAGE.Height = 0.1875!
        Me.lblDebtNumberPAGE.HyperLink = Nothing
        Me.lblDebtNumberPAGE.Left = 0.5625!
        Me.lblDebtNumberPAGE.Name = "lblDebtNumberPAGE"
        Me.lblDebtNumberPAGE.Style = ""
        Me.lblDebtNumberPAGE.Text = "Debt #"
        Me.lblDebtNumberPAGE.Top = 0.3125!
        Me.lblDebtNumberPAGE.Width = 1.1875!
        Me.lblTagNamePAGE.Height = 0.1875!
        Me.lblTagNamePAGE.HyperLink = Nothing
        Me.lblTagNamePAGE.Left = 1.8125!
        Me.lblTagNamePAGE.Name = "lblTagNamePAGE"
        Me.lblTagNamePAGE.Style = ""
        Me.lblTagNamePAGE.Text = "Tag"
        Me.lblTagNamePAGE.Top = 0.3125!
        Me.lblTagNamePAGE.Width = 2.3125!
        Me.lblTotalDebtPAGE.Height = 0.1875!
        Me.lblTotalDebtPAGE.HyperLink = Nothing
        Me.lblTotalDebtPAGE.Left = 7.1875!
        Me.lblTotalDebtPAGE.Name = "lblTotalDebtPAGE"
        Me.lblTotalDebtPAGE.Style = "text-align: right"
        Me.lblTotalDebtPAGE.Text = "Debt"
        Me.lblTotalDebtPAGE.Top = 0.3125!
        Me.lblTotalDebtPAGE.Width = 0.9375!
        Me.lblPaymentPAGE.Height = 0.1875!
        Me.lblPaymentPAGE.HyperLink = Nothing
        Me.lblPaymentPAGE.Left = 9.0625!
        Me.lblPaymentPAGE.Name = "lblPaymentPAGE"
        Me.lblPaymentPAGE.Style = "text-align: right"
        Me.lblPaymentPAGE.Text = "Payment"
        Me.lblPaymentPAGE.Top = 0.3125!
        Me.lblPaymentPAGE.Width = 0.875!
        Me.lblDebtStatusPAGE.Height = 0.1875!
        Me.lblDebtStatusPAGE.HyperLink = Nothing
        Me.lblDebtStatusPAGE.Left = 6.0!
        Me.lblDebtStatusPAGE.Name = "lblDebtStatusPAGE"
        Me.lblDebtStatusPAGE.Style = ""
        Me.lblDebtStatusPAGE.Text = "Debt Stat."
        Me.lblDebtStatusPAGE.Top = 0.3125!
        Me.lblDebtStatusPAGE.Width = 1.1875!
        Me.lblRemainingPAGE.Height = 0.1875!
        Me.lblRemainingPAGE.HyperLink = Nothing
        Me.lblRemainingPAGE.Left = 8.125!
        Me.lblRemainingPAGE.Name = "lblRemainingPAGE"
        Me.lblRemainingPAGE.Style = "text-align: right"
        Me.lblRemainingPAGE.Text = "Remaining"
        Me.lblRemainingPAGE.Top = 0.3125!
        Me.lblRemainingPAGE.Width = 0.9375!
        Me.lblTag.Height = 0.1875!
        Me.lblTag.HyperLink = Nothing
        Me.lblTag.Left = 0.0625!
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Style = "font-size: 12.75pt; font-weight: bold; text-decoration: underline; ddo-char-set: 0"
        Me.lblTag.Text = "Tag Name"
        Me.lblTag.Top = 0.0625!
        Me.lblTag.Width = 3.5!
        Me.lblResidentName.Height = 0.1875!
        Me.lblResidentName.HyperLink = Nothing
        Me.lblResidentName.Left = 0.3125!
        Me.lblResidentName.Name = "lblResidentName"
        Me.lblResidentName.Style = ""
        Me.lblResidentName.Text = "Resident"
        Me.lblResidentName.Top = 0.0625!
        Me.lblResidentName.Width = 3.5!
        Me.Shape18.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape18.Height = 0.1875!
        Me.Shape18.Left = 0.5625!
        Me.Shape18.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape18.Name = "Shape18"
        Me.Shape18.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape18.Top = 0.3125!
        Me.Shape18.Width = 9.375!
        Me.Line11.Height = 0!
        Me.Line11.Left = 0.5625!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 0.5!
        Me.Line11.Width = 9.375!
        Me.Line11.X1 = 0.5625!
        Me.Line11.X2 = 9.9375!
        Me.Line11.Y1 = 0.5!
        Me.Line11.Y2 = 0.5!
        Me.Line12.Height = 0!
        Me.Line12.Left = 0.5625!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0.3125!
        Me.Line12.Width = 9.375!
        Me.Line12.X1 = 0.5625!
        Me.Line12.X2 = 9.9375!
        Me.Line12.Y1 = 0.3125!
        Me.Line12.Y2 = 0.3125!
        Me.lblDebtNumberHDR.Height = 0.1875!
        Me.lblDebtNumberHDR.HyperLink = Nothing
        Me.lblDebtNumberHDR.Left = 0.5625!
        Me.lblDebtNumberHDR.Name = "lblDebtNumberHDR"
        Me.lblDebtNumberHDR.Style = ""
        Me.lblDebtNumberHDR.Text = "Debt #"
        Me.lblDebtNumberHDR.Top = 0.3125!
        Me.lblDebtNumberHDR.Width = 1.1875!
        Me.lblTagNameHDR.Height = 0.1875!
        Me.lblTagNameHDR.HyperLink = Nothing
        Me.lblTagNameHDR.Left = 1.8125!
        Me.lblTagNameHDR.Name = "lblTagNameHDR"
        Me.lblTagNameHDR.Style = ""
        Me.lblTagNameHDR.Text = "Tag"
        Me.lblTagNameHDR.Top = 0.3125!
        Me.lblTagNameHDR.Width = 2.3125!
        Me.lblTotalDebtHDR.Height = 0.1875!
        Me.lblTotalDebtHDR.HyperLink = Nothing
        Me.lblTotalDebtHDR.Left = 7.1875!
        Me.lblTotalDebtHDR.Name = "lblTotalDebtHDR"
        Me.lblTotalDebtHDR.Style = "text-align: right"
        Me.lblTotalDebtHDR.Text = "Debt"
        Me.lblTotalDebtHDR.Top = 0.3125!
        Me.lblTotalDebtHDR.Width = 0.9375!
        Me.lblPaymentHDR.Height = 0.1875!
        Me.lblPaymentHDR.HyperLink = Nothing
        Me.lblPaymentHDR.Left = 9.0625!
        Me.lblPaymentHDR.Name = "lblPaymentHDR"
        Me.lblPaymentHDR.Style = "text-align: right"
        Me.lblPaymentHDR.Text = "Payment"
        Me.lblPaymentHDR.Top = 0.3125!
        Me.lblPaymentHDR.Width = 0.875!
        Me.lblDebtStatusHDR.Height = 0.1875!
        Me.lblDebtStatusHDR.HyperLink = Nothing
        Me.lblDebtStatusHDR.Left = 6.0!
        Me.lblDebtStatusHDR.Name = "lblDebtStatusHDR"
        Me.lblDebtStatusHDR.Style = ""
        Me.lblDebtStatusHDR.Text = "Debt Stat."
        Me.lblDebtStatusHDR.Top = 0.3125!
        Me.lblDebtStatusHDR.Width = 1.1875!
        Me.lblRemainingHDR.Height = 0.1875!
        Me.lblRemainingHDR.HyperLink = Nothing
        Me.lblRemainingHDR.Left = 8.125!
        Me.lblRemainingHDR.Name = "lblRemainingHDR"
        Me.lblRemainingHDR.Style = "text-align: right"
        Me.lblRemainingHDR.Text = "Remaining"
        Me.lblRemainingHDR.Top = 0.3125!
        Me.lblRemainingHDR.Width = 0.9375!
        Me.lblResidentStatus.Height = 0.1875!
        Me.lblResidentStatus.HyperLink = Nothing
        Me.lblResidentStatus.Left = 4.0!
        Me.lblResidentStatus.Name = "lblResidentStatus"
        Me.lblResidentStatus.Style = ""
        Me.lblResidentStatus.Text = "Status"
        Me.lblResidentStatus.Top = 0.0625!
        Me.lblResidentStatus.Width = 1.3125!
        Me.lblAutoTransNumber.Height = 0.1875!
        Me.lblAutoTransNumber.HyperLink = Nothing
        Me.lblAutoTransNumber.Left = 0.5625!
        Me.lblAutoTransNumber.Name = "lblAutoTransNumber"
        Me.lblAutoTransNumber.Style = ""
        Me.lblAutoTransNumber.Text = "Debt #"
        Me.lblAutoTransNumber.Top = 0.0625!
        Me.lblAutoTransNumber.Width = 1.1875!
        Me.lblTagName.Height = 0.1875!
        Me.lblTagName.HyperLink = Nothing
        Me.lblTagName.Left = 1.8125!
        Me.lblTagName.Name = "lblTagName"
        Me.lblTagName.Style = ""
        Me.lblTagName.Text = "Tag"
        Me.lblTagName.Top = 0.0625!
        Me.lblTagName.Width = 2.3125!
        Me.lblTotalDebt.Height = 0.1875!
        Me.lblTotalDebt.HyperLink = Nothing
        Me.lblTotalDebt.Left = 7.1875!
        Me.lblTotalDebt.Name = "lblTotalDebt"
        Me.lblTotalDebt.Style = "text-align: right"
        Me.lblTotalDebt.Text = "Debt"
        Me.lblTotalDebt.Top = 0.0625!
        Me.lblTotalDebt.Width = 0.9375!
        Me.lblDebtStatus.Height = 0.1875!
        Me.lblDebtStatus.HyperLink = Nothing
        Me.lblDebtStatus.Left = 6.0!
        Me.lblDebtStatus.Name = "lblDebtStatus"
        Me.lblDebtStatus.Style = ""
        Me.lblDebtStatus.Text = "Debt Stat."
        Me.lblDebtStatus.Top = 0.0625!
        Me.lblDebtStatus.Width = 1.1875!
        Me.lblRemainingDebt.Height = 0.1875!
        Me.lblRemainingDebt.HyperLink = Nothing
        Me.lblRemainingDebt.Left = 8.125!
        Me.lblRemainingDebt.Name = "lblRemainingDebt"
        Me.lblRemainingDebt.Style = "text-align: right"
        Me.lblRemainingDebt.Text = "Remaining"
        Me.lblRemainingDebt.Top = 0.0625!
        Me.lblRemainingDebt.Width = 0.9375!
        Me.Line13.Height = 0!
        Me.Line13.Left = 0.5625!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 0.25!
        Me.Line13.Width = 9.375!
        Me.Line13.X1 = 0.5625!
        Me.Line13.X2 = 9.9375!
        Me.Line13.Y1 = 0.25!
        Me.Line13.Y2 = 0.25!
        Me.Line14.Height = 0!
        Me.Line14.Left = 0.5625!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 0.0625!
        Me.Line14.Width = 9.375!
        Me.Line14.X1 = 0.5625!
        Me.Line14.X2 = 9.9375!
        Me.Line14.Y1 = 0.0625!
        Me.Line14.Y2 = 0.0625!
        Me.lblExtraTransID.Height = 0.1875!
        Me.lblExtraTransID.HyperLink = Nothing
        Me.lblExtraTransID.Left = 0.5625!
        Me.lblExtraTransID.Name = "lblExtraTransID"
        Me.lblExtraTransID.Style = ""
        Me.lblExtraTransID.Text = "Debt #"
        Me.lblExtraTransID.Top = 0.0625!
        Me.lblExtraTransID.Width = 1.1875!
        Me.lblExtraTransType.Height = 0.1875!
        Me.lblExtraTransType.HyperLink = Nothing
        Me.lblExtraTransType.Left = 3.0625!
        Me.lblExtraTransType.Name = "lblExtraTransType"
        Me.lblExtraTransType.Style = ""
        Me.lblExtraTransType.Text = "Trans Type"
        Me.lblExtraTransType.Top = 0.0625!
        Me.lblExtraTransType.Width = 1.125!
        Me.lblExtraTransAmount.Height = 0.1875!
        Me.lblExtraTransAmount.HyperLink = Nothing
        Me.lblExtraTransAmount.Left = 9.0625!
        Me.lblExtraTransAmount.Name = "lblExtraTransAmount"
        Me.lblExtraTransAmount.Style = "text-align: right"
        Me.lblExtraTransAmount.Text = "Amount"
        Me.lblExtraTransAmount.Top = 0.0625!
        Me.lblExtraTransAmount.Width = 0.875!
        Me.Line15.Height = 0!
        Me.Line15.Left = 0.5625!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 0.4375!
        Me.Line15.Width = 9.375!
        Me.Line15.X1 = 0.5625!
        Me.Line15.X2 = 9.9375!
        Me.Line15.Y1 = 0.4375!
        Me.Line15.Y2 = 0.4375!
        Me.Line16.Height = 0!
        Me.Line16.Left = 0.5625!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 0.0625!
        Me.Line16.Width = 9.375!
        Me.Line16.X1 = 0.5625!
        Me.Line16.X2 = 9.9375!
        Me.Line16.Y1 = 0.0625!
        Me.Line16.Y2 = 0.0625!
        Me.lblExtraTransDate.Height = 0.1875!
        Me.lblExtraTransDate.HyperLink = Nothing
        Me.lblExtraTransDate.Left = 1.8125!
        Me.lblExtraTransDate.Name = "lblExtraTransDate"
        Me.lblExtraTransDate.Style = ""
        Me.lblExtraTransDate.Text = "Trans Date"
        Me.lblExtraTransDate.Top = 0.0625!
        Me.lblExtraTransDate.Width = 1.1875!
        Me.lblExtraTransComment.Height = 0.1875!
        Me.lblExtraTransComment.Left = 1.0!
        Me.lblExtraTransComment.Name = "lblExtraTransComment"
        Me.lblExtraTransComment.Style = "font-style: italic"
        Me.lblExtraTransComment.Text = "comment"
        Me.lblExtraTransComment.Top = 0.25!
        Me.lblExtraTransComment.Width = 8.0625!
        Me.lblTransDate.Height = 0.140625!
        Me.lblTransDate.HyperLink = Nothing
        Me.lblTransDate.Left = 2.1875!
        Me.lblTransDate.Name = "lblTransDate"
        Me.lblTransDate.Style = "font-size: 8.75pt; ddo-char-set: 1"
        Me.lblTransDate.Text = "date"
        Me.lblTransDate.Top = 0.0625!
        Me.lblTransDate.Width = 1.25!
        Me.lblTransType.Height = 0.140625!
        Me.lblTransType.HyperLink = Nothing
        Me.lblTransType.Left = 3.4375!
        Me.lblTransType.Name = "lblTransType"
        Me.lblTransType.Style = "font-size: 8.75pt; ddo-char-set: 1"
        Me.lblTransType.Text = "trans type"
        Me.lblTransType.Top = 0.0625!
        Me.lblTransType.Width = 0.8125!
        Me.lblTransID.Height = 0.140625!
        Me.lblTransID.HyperLink = Nothing
        Me.lblTransID.Left = 1.0!
        Me.lblTransID.Name = "lblTransID"
        Me.lblTransID.Style = "font-size: 8.75pt; ddo-char-set: 1"
        Me.lblTransID.Text = "transid"
        Me.lblTransID.Top = 0.0625!
        Me.lblTransID.Width = 1.1875!
        Me.lblTransAmount.Height = 0.140625!
        Me.lblTransAmount.HyperLink = Nothing
        Me.lblTransAmount.Left = 8.5625!
        Me.lblTransAmount.Name = "lblTransAmount"
        Me.lblTransAmount.Style = "font-size: 8.75pt; text-align: right; ddo-char-set: 1"
        Me.lblTransAmount.Text = "trans amount"
        Me.lblTransAmount.Top = 0.0625!
        Me.lblTransAmount.Width = 0.875!
        Me.lblTransComment.Height = 0.141!
        Me.lblTransComment.Left = 1.25!
        Me.lblTransComment.Name = "lblTransComment"
        Me.lblTransComment.Style = "font-size: 8.75pt; font-style: italic; ddo-char-set: 1"
        Me.lblTransComment.Text = "Comment"
        Me.lblTransComment.Top = 0.203125!
        Me.lblTransComment.Width = 7.3125!
        Me.Label50.Height = 0.1875!
        Me.Label50.HyperLink = Nothing
        Me.Label50.Left = 0.5!
        Me.Label50.Name = "Label50"
        Me.Label50.Style = "font-size: 8.75pt; font-style: italic; ddo-char-set: 1"
        Me.Label50.Text = "Total transaction payment"
        Me.Label50.Top = 0.0625!
        Me.Label50.Width = 4.75!
        Me.lblPayment.Height = 0.1875!
        Me.lblPayment.HyperLink = Nothing
        Me.lblPayment.Left = 9.0625!
        Me.lblPayment.Name = "lblPayment"
        Me.lblPayment.Style = "text-align: right"
        Me.lblPayment.Text = "Payment"
        Me.lblPayment.Top = 0.0625!
        Me.lblPayment.Width = 0.875!
        Me.lblResidentTotal.Height = 0.1875!
        Me.lblResidentTotal.HyperLink = Nothing
        Me.lblResidentTotal.Left = 1.9375!
        Me.lblResidentTotal.Name = "lblResidentTotal"
        Me.lblResidentTotal.Style = "text-align: right"
        Me.lblResidentTotal.Text = "Payment"
        Me.lblResidentTotal.Top = 0.0625!
        Me.lblResidentTotal.Width = 0.875!
        Me.Label62.Height = 0.1875!
        Me.Label62.HyperLink = Nothing
        Me.Label62.Left = 0.3125!
        Me.Label62.Name = "Label62"
        Me.Label62.Style = "text-align: left"
        Me.Label62.Text = "Resident Total:"
        Me.Label62.Top = 0.0625!
        Me.Label62.Width = 1.625!
        Me.lblTagTotal.Height = 0.1875!
        Me.lblTagTotal.HyperLink = Nothing
        Me.lblTagTotal.Left = 1.6875!
        Me.lblTagTotal.Name = "lblTagTotal"
        Me.lblTagTotal.Style = "text-align: right"
        Me.lblTagTotal.Text = "Payment"
        Me.lblTagTotal.Top = 0.0625!
        Me.lblTagTotal.Width = 0.875!
        Me.Label65.Height = 0.1875!
        Me.Label65.HyperLink = Nothing
        Me.Label65.Left = 0.0625!
        Me.Label65.Name = "Label65"
        Me.Label65.Style = "text-align: left"
        Me.Label65.Text = "Tag Total:"
        Me.Label65.Top = 0.0625!
        Me.Label65.Width = 1.625!
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 3.0!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 9.875!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 9.9375!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 8.9375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 9.625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.0625!
        Me.txtPageCount.Width = 0.3125!
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.0625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap"
        Me.Label8.Text = "TOTAL TRANSACTIONS"
        Me.Label8.Top = 0.0625!
        Me.Label8.Width = 1.5625!
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 8.375!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "font-size: 9.75pt; font-weight: normal; text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "$999999999.99"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.5625!
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.25!
        Me.Line4.Width = 9.875!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 9.9375!
        Me.Line4.Y1 = 0.25!
        Me.Line4.Y2 = 0.25!
        Me.Line5.Height = 0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 3.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.0625!
        Me.Line5.Width = 9.875!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 9.9375!
        Me.Line5.Y1 = 0.0625!
        Me.Line5.Y2 = 0.0625!
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader4)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.GroupHeader3)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter3)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.GroupFooter4)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebtNumberPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTagNamePAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalDebtPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaymentPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebtStatusPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemainingPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebtNumberHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTagNameHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalDebtHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaymentHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebtStatusHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemainingHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAutoTransNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTagName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebtStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemainingDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtraTransID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtraTransType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtraTransAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtraTransDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtraTransComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTagTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
