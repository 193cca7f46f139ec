<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptOutstandingDebtExtraFieldsMELNOVIA
	Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblCollectionActivityNotesHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomerHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TotalHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl180HDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl6090HDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl90180HDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl3060HDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl30HDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomer As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl3060 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl6090 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl90180 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl180 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCollectionActivityNotes As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalFTR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lbl180FTR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl90180FTR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl6090FTR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl3060FTR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl30FTR As GrapeCity.ActiveReports.SectionReportModel.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptOutstandingDebtExtraFieldsMELNOVIA))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblCustomer = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl3060 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl6090 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl90180 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl180 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectionActivityNotes = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lblTotalFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalLBL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl180FTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl90180FTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl6090FTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl3060FTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl30FTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblCollectionActivityNotesHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TotalHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl180HDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl6090HDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl90180HDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl3060HDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl30HDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl3060, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl6090, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl90180, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl180, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectionActivityNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl180FTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl90180FTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl6090FTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl3060FTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl30FTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectionActivityNotesHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl180HDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl6090HDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl90180HDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl3060HDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl30HDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCustomer, Me.lbl30, Me.lbl3060, Me.lbl6090, Me.lbl90180, Me.lbl180, Me.lblTotal, Me.lblCollectionActivityNotes})
        Me.Detail.Height = 0.3958333!
        Me.Detail.Name = "Detail"
        '
        'lblCustomer
        '
        Me.lblCustomer.Height = 0.1875!
        Me.lblCustomer.HyperLink = Nothing
        Me.lblCustomer.Left = 0.625!
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Style = ""
        Me.lblCustomer.Text = "Customer"
        Me.lblCustomer.Top = 0!
        Me.lblCustomer.Width = 2.0625!
        '
        'lbl30
        '
        Me.lbl30.Height = 0.1875!
        Me.lbl30.HyperLink = Nothing
        Me.lbl30.Left = 2.6875!
        Me.lbl30.Name = "lbl30"
        Me.lbl30.Style = "text-align: right"
        Me.lbl30.Text = "< 30"
        Me.lbl30.Top = 0!
        Me.lbl30.Width = 0.875!
        '
        'lbl3060
        '
        Me.lbl3060.Height = 0.1875!
        Me.lbl3060.HyperLink = Nothing
        Me.lbl3060.Left = 3.5625!
        Me.lbl3060.Name = "lbl3060"
        Me.lbl3060.Style = "text-align: right"
        Me.lbl3060.Text = "30 - 60"
        Me.lbl3060.Top = 0!
        Me.lbl3060.Width = 0.9375!
        '
        'lbl6090
        '
        Me.lbl6090.Height = 0.1875!
        Me.lbl6090.HyperLink = Nothing
        Me.lbl6090.Left = 4.5!
        Me.lbl6090.Name = "lbl6090"
        Me.lbl6090.Style = "text-align: right"
        Me.lbl6090.Text = "60 - 90"
        Me.lbl6090.Top = 0!
        Me.lbl6090.Width = 0.9375!
        '
        'lbl90180
        '
        Me.lbl90180.Height = 0.1875!
        Me.lbl90180.HyperLink = Nothing
        Me.lbl90180.Left = 5.4375!
        Me.lbl90180.Name = "lbl90180"
        Me.lbl90180.Style = "text-align: right"
        Me.lbl90180.Text = "90 - 180"
        Me.lbl90180.Top = 0!
        Me.lbl90180.Width = 0.875!
        '
        'lbl180
        '
        Me.lbl180.Height = 0.1875!
        Me.lbl180.HyperLink = Nothing
        Me.lbl180.Left = 6.3125!
        Me.lbl180.Name = "lbl180"
        Me.lbl180.Style = "text-align: right"
        Me.lbl180.Text = "> 180"
        Me.lbl180.Top = 0!
        Me.lbl180.Width = 0.9375!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.1875!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 7.3125!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: right"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 0!
        Me.lblTotal.Width = 1.0625!
        '
        'lblCollectionActivityNotes
        '
        Me.lblCollectionActivityNotes.Height = 0.1875!
        Me.lblCollectionActivityNotes.HyperLink = Nothing
        Me.lblCollectionActivityNotes.Left = 0.625!
        Me.lblCollectionActivityNotes.Name = "lblCollectionActivityNotes"
        Me.lblCollectionActivityNotes.Style = ""
        Me.lblCollectionActivityNotes.Text = "Collection Activity Notes"
        Me.lblCollectionActivityNotes.Top = 0.1875!
        Me.lblCollectionActivityNotes.Width = 6.625!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8854167!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.8125!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.8125!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.125!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.4375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.1875!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.4375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.3125!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5625!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.3125!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.4375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.4375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.5625!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.4375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.5625!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.3125!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.4375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.3125!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.5625!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.1875!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.375!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.125!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalFTR, Me.lblTotalLBL, Me.Line4, Me.lbl180FTR, Me.lbl90180FTR, Me.lbl6090FTR, Me.lbl3060FTR, Me.lbl30FTR})
        Me.ReportFooter.Height = 0.21875!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalFTR
        '
        Me.lblTotalFTR.Height = 0.1875!
        Me.lblTotalFTR.HyperLink = Nothing
        Me.lblTotalFTR.Left = 7.25!
        Me.lblTotalFTR.Name = "lblTotalFTR"
        Me.lblTotalFTR.Style = "text-align: right"
        Me.lblTotalFTR.Text = "Total"
        Me.lblTotalFTR.Top = 0!
        Me.lblTotalFTR.Width = 1.125!
        '
        'lblTotalLBL
        '
        Me.lblTotalLBL.Height = 0.1875!
        Me.lblTotalLBL.HyperLink = Nothing
        Me.lblTotalLBL.Left = 0.625!
        Me.lblTotalLBL.Name = "lblTotalLBL"
        Me.lblTotalLBL.Style = "text-align: left"
        Me.lblTotalLBL.Text = "Total Debt:"
        Me.lblTotalLBL.Top = 0!
        Me.lblTotalLBL.Width = 2.0625!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0!
        Me.Line4.Width = 7.75!
        Me.Line4.X1 = 0.625!
        Me.Line4.X2 = 8.375!
        Me.Line4.Y1 = 0!
        Me.Line4.Y2 = 0!
        '
        'lbl180FTR
        '
        Me.lbl180FTR.Height = 0.1875!
        Me.lbl180FTR.HyperLink = Nothing
        Me.lbl180FTR.Left = 6.3125!
        Me.lbl180FTR.Name = "lbl180FTR"
        Me.lbl180FTR.Style = "text-align: right"
        Me.lbl180FTR.Text = "Total"
        Me.lbl180FTR.Top = 0!
        Me.lbl180FTR.Width = 0.9375!
        '
        'lbl90180FTR
        '
        Me.lbl90180FTR.Height = 0.1875!
        Me.lbl90180FTR.HyperLink = Nothing
        Me.lbl90180FTR.Left = 5.4375!
        Me.lbl90180FTR.Name = "lbl90180FTR"
        Me.lbl90180FTR.Style = "text-align: right"
        Me.lbl90180FTR.Text = "Total"
        Me.lbl90180FTR.Top = 0!
        Me.lbl90180FTR.Width = 0.875!
        '
        'lbl6090FTR
        '
        Me.lbl6090FTR.Height = 0.1875!
        Me.lbl6090FTR.HyperLink = Nothing
        Me.lbl6090FTR.Left = 4.5!
        Me.lbl6090FTR.Name = "lbl6090FTR"
        Me.lbl6090FTR.Style = "text-align: right"
        Me.lbl6090FTR.Text = "Total"
        Me.lbl6090FTR.Top = 0!
        Me.lbl6090FTR.Width = 0.9375!
        '
        'lbl3060FTR
        '
        Me.lbl3060FTR.Height = 0.1875!
        Me.lbl3060FTR.HyperLink = Nothing
        Me.lbl3060FTR.Left = 3.5625!
        Me.lbl3060FTR.Name = "lbl3060FTR"
        Me.lbl3060FTR.Style = "text-align: right"
        Me.lbl3060FTR.Text = "Total"
        Me.lbl3060FTR.Top = 0!
        Me.lbl3060FTR.Width = 0.9375!
        '
        'lbl30FTR
        '
        Me.lbl30FTR.Height = 0.1875!
        Me.lbl30FTR.HyperLink = Nothing
        Me.lbl30FTR.Left = 2.6875!
        Me.lbl30FTR.Name = "lbl30FTR"
        Me.lbl30FTR.Style = "text-align: right"
        Me.lbl30FTR.Text = "Total"
        Me.lbl30FTR.Top = 0!
        Me.lbl30FTR.Width = 0.875!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblCollectionActivityNotesHDR, Me.lblCustomerHDR, Me.TotalHDR, Me.lbl180HDR, Me.lbl6090HDR, Me.lbl90180HDR, Me.lbl3060HDR, Me.lbl30HDR, Me.Line2, Me.Line3, Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.7069445!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 7.75!
        '
        'lblCollectionActivityNotesHDR
        '
        Me.lblCollectionActivityNotesHDR.Height = 0.1875!
        Me.lblCollectionActivityNotesHDR.HyperLink = Nothing
        Me.lblCollectionActivityNotesHDR.Left = 0.625!
        Me.lblCollectionActivityNotesHDR.Name = "lblCollectionActivityNotesHDR"
        Me.lblCollectionActivityNotesHDR.Style = ""
        Me.lblCollectionActivityNotesHDR.Text = "Collection Activity Notes"
        Me.lblCollectionActivityNotesHDR.Top = 0.5!
        Me.lblCollectionActivityNotesHDR.Width = 4.0625!
        '
        'lblCustomerHDR
        '
        Me.lblCustomerHDR.Height = 0.1875!
        Me.lblCustomerHDR.HyperLink = Nothing
        Me.lblCustomerHDR.Left = 0.625!
        Me.lblCustomerHDR.Name = "lblCustomerHDR"
        Me.lblCustomerHDR.Style = ""
        Me.lblCustomerHDR.Text = "Customer"
        Me.lblCustomerHDR.Top = 0.3125!
        Me.lblCustomerHDR.Width = 2.0625!
        '
        'TotalHDR
        '
        Me.TotalHDR.Height = 0.1875!
        Me.TotalHDR.HyperLink = Nothing
        Me.TotalHDR.Left = 7.3125!
        Me.TotalHDR.Name = "TotalHDR"
        Me.TotalHDR.Style = "text-align: right"
        Me.TotalHDR.Text = "Total"
        Me.TotalHDR.Top = 0.3125!
        Me.TotalHDR.Width = 1.0625!
        '
        'lbl180HDR
        '
        Me.lbl180HDR.Height = 0.1875!
        Me.lbl180HDR.HyperLink = Nothing
        Me.lbl180HDR.Left = 6.3125!
        Me.lbl180HDR.Name = "lbl180HDR"
        Me.lbl180HDR.Style = "text-align: right"
        Me.lbl180HDR.Text = "> 180"
        Me.lbl180HDR.Top = 0.3125!
        Me.lbl180HDR.Width = 0.9375!
        '
        'lbl6090HDR
        '
        Me.lbl6090HDR.Height = 0.1875!
        Me.lbl6090HDR.HyperLink = Nothing
        Me.lbl6090HDR.Left = 4.5!
        Me.lbl6090HDR.Name = "lbl6090HDR"
        Me.lbl6090HDR.Style = "text-align: right"
        Me.lbl6090HDR.Text = "60 - 90"
        Me.lbl6090HDR.Top = 0.3125!
        Me.lbl6090HDR.Width = 0.9375!
        '
        'lbl90180HDR
        '
        Me.lbl90180HDR.Height = 0.1875!
        Me.lbl90180HDR.HyperLink = Nothing
        Me.lbl90180HDR.Left = 5.4375!
        Me.lbl90180HDR.Name = "lbl90180HDR"
        Me.lbl90180HDR.Style = "text-align: right"
        Me.lbl90180HDR.Text = "90 - 180"
        Me.lbl90180HDR.Top = 0.3125!
        Me.lbl90180HDR.Width = 0.875!
        '
        'lbl3060HDR
        '
        Me.lbl3060HDR.Height = 0.1875!
        Me.lbl3060HDR.HyperLink = Nothing
        Me.lbl3060HDR.Left = 3.5625!
        Me.lbl3060HDR.Name = "lbl3060HDR"
        Me.lbl3060HDR.Style = "text-align: right"
        Me.lbl3060HDR.Text = "30 - 60"
        Me.lbl3060HDR.Top = 0.3125!
        Me.lbl3060HDR.Width = 0.9375!
        '
        'lbl30HDR
        '
        Me.lbl30HDR.Height = 0.1875!
        Me.lbl30HDR.HyperLink = Nothing
        Me.lbl30HDR.Left = 2.6875!
        Me.lbl30HDR.Name = "lbl30HDR"
        Me.lbl30HDR.Style = "text-align: right"
        Me.lbl30HDR.Text = "< 30"
        Me.lbl30HDR.Top = 0.3125!
        Me.lbl30HDR.Width = 0.875!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.6875!
        Me.Line2.Width = 7.75!
        Me.Line2.X1 = 0.625!
        Me.Line2.X2 = 8.375!
        Me.Line2.Y1 = 0.6875!
        Me.Line2.Y2 = 0.6875!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 7.75!
        Me.Line3.X1 = 0.625!
        Me.Line3.X2 = 8.375!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.8125!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line5, Me.lblPage, Me.TextBox1, Me.lblPrintDate})
        Me.PageFooter.Height = 0.34375!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.510417!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0!
        Me.lblSiteName.Width = 4.0!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0.625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0!
        Me.Line5.Width = 7.75!
        Me.Line5.X1 = 0.625!
        Me.Line5.X2 = 8.375!
        Me.Line5.Y1 = 0!
        Me.Line5.Y2 = 0!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.lblPage.RightToLeft = True
        Me.lblPage.Style = "font-size: 8.25pt"
        Me.lblPage.Text = "Page 280 of"
        Me.lblPage.Top = 0!
        Me.lblPage.Width = 0.6875!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.2!
        Me.TextBox1.Left = 8.0625!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 8.25pt"
        Me.TextBox1.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.TextBox1.Text = "280"
        Me.TextBox1.Top = 0!
        Me.TextBox1.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.344!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.6145834!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018 12:00:00 AM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "By TEST USER"
        Me.lblPrintDate.Top = 0!
        Me.lblPrintDate.Width = 1.729417!
        '
        'rptOutstandingDebtExtraFieldsMELNOVIA
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.947917!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl3060, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl6090, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl90180, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl180, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectionActivityNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl180FTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl90180FTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl6090FTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl3060FTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl30FTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectionActivityNotesHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl180HDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl6090HDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl90180HDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl3060HDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl30HDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
