Partial Public Class rptBondPaymentDetails
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDatePaid As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDepositor As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDepositorAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCauseNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtResidentID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalBondCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalPaperBonds As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotalBonds As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Public Sub New()
        MyBase.New()
        '
        'Required for Windows Form Designer support
        '
        Me.InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptBondPaymentDetails))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDatePaid = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDepositor = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDepositorAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCauseNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtResidentID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalBondCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalPaperBonds = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalBonds = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDatePaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepositor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepositorAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCauseNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalBondCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPaperBonds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalBonds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDatePaid, Me.txtName, Me.txtDepositor, Me.txtDepositorAddress, Me.txtAmount, Me.txtCauseNumber, Me.txtType, Me.txtResidentID})
        Me.Detail.Height = 0.40625!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSubTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.9569445!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalBondCount, Me.Label15, Me.lblTotalPaperBonds, Me.lblTotalBonds})
        Me.ReportFooter.Height = 0.4!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Line2, Me.Line3, Me.Label9, Me.Label10, Me.Label11, Me.Label13, Me.Label14, Me.Label16, Me.Label17})
        Me.PageHeader.Height = 0.6!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.4180556!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.DataField = "Date"
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5625!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.325!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.0!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.625!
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
        Me.Shape3.Left = 0.625!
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
        Me.Shape4.Left = 0.75!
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
        Me.Shape5.Left = 0.625!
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
        Me.Shape8.Left = 6.75!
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
        Me.Shape11.Left = 6.75!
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
        Me.Shape12.Left = 6.625!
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
        Me.Shape13.Left = 6.75!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5625!
        Me.Shape1.Left = 0.5625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.0!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 8.875!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 8.875!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 8.875!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 8.875!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 8.875!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.0!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: center; white-space: nowrap"
        Me.Label9.Text = "Date"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.75!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 1.75!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: left; white-space: nowrap"
        Me.Label10.Text = "Resident Name"
        Me.Label10.Top = 0.375!
        Me.Label10.Width = 1.0625!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 2.938!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: left; white-space: nowrap"
        Me.Label11.Text = "Depositor"
        Me.Label11.Top = 0.375!
        Me.Label11.Width = 0.75!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 6.688001!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: right; white-space: nowrap"
        Me.Label13.Text = "Amount"
        Me.Label13.Top = 0.375!
        Me.Label13.Width = 0.8125!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 6.0!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: left; white-space: nowrap"
        Me.Label14.Text = "Cause #"
        Me.Label14.Top = 0.375!
        Me.Label14.Width = 0.5625!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 5.25!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: left; white-space: nowrap"
        Me.Label16.Text = "Type"
        Me.Label16.Top = 0.375!
        Me.Label16.Width = 0.5625!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 0.8125!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: right; white-space: nowrap"
        Me.Label17.Text = "Resident ID"
        Me.Label17.Top = 0.375!
        Me.Label17.Width = 0.875!
        '
        'lblDatePaid
        '
        Me.lblDatePaid.DataField = "Date"
        Me.lblDatePaid.Height = 0.2!
        Me.lblDatePaid.HyperLink = Nothing
        Me.lblDatePaid.Left = 0.0!
        Me.lblDatePaid.Name = "lblDatePaid"
        Me.lblDatePaid.Style = "text-align: center; white-space: nowrap"
        Me.lblDatePaid.Text = "12/20/2010"
        Me.lblDatePaid.Top = 0.0!
        Me.lblDatePaid.Width = 0.75!
        '
        'txtName
        '
        Me.txtName.Height = 0.2!
        Me.txtName.Left = 1.75!
        Me.txtName.Name = "txtName"
        Me.txtName.Top = 0.0!
        Me.txtName.Width = 1.125!
        '
        'txtDepositor
        '
        Me.txtDepositor.Height = 0.2!
        Me.txtDepositor.Left = 2.938!
        Me.txtDepositor.Name = "txtDepositor"
        Me.txtDepositor.Top = 0.0!
        Me.txtDepositor.Width = 2.25!
        '
        'txtDepositorAddress
        '
        Me.txtDepositorAddress.Height = 0.2!
        Me.txtDepositorAddress.Left = 2.938!
        Me.txtDepositorAddress.Name = "txtDepositorAddress"
        Me.txtDepositorAddress.Style = "font-style: italic"
        Me.txtDepositorAddress.Top = 0.2!
        Me.txtDepositorAddress.Width = 2.25!
        '
        'txtAmount
        '
        Me.txtAmount.Height = 0.2!
        Me.txtAmount.Left = 6.688001!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Style = "text-align: right"
        Me.txtAmount.Top = 0.0!
        Me.txtAmount.Width = 0.8125!
        '
        'txtCauseNumber
        '
        Me.txtCauseNumber.Height = 0.2!
        Me.txtCauseNumber.Left = 6.0!
        Me.txtCauseNumber.Name = "txtCauseNumber"
        Me.txtCauseNumber.Top = 0.0!
        Me.txtCauseNumber.Width = 0.625!
        '
        'txtType
        '
        Me.txtType.Height = 0.2!
        Me.txtType.Left = 5.25!
        Me.txtType.Name = "txtType"
        Me.txtType.Top = 0.0!
        Me.txtType.Width = 0.7!
        '
        'txtResidentID
        '
        Me.txtResidentID.Height = 0.2!
        Me.txtResidentID.Left = 0.8125!
        Me.txtResidentID.Name = "txtResidentID"
        Me.txtResidentID.Style = "text-align: right"
        Me.txtResidentID.Top = 0.0!
        Me.txtResidentID.Width = 0.875!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.75!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.01!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Width = 8.875!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 8.875!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 6.4375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.01!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 7.125!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.01!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.4!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.01!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.01!
        Me.lblPrintDate.Width = 1.125!
        '
        'lblTotalBondCount
        '
        Me.lblTotalBondCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalBondCount.Height = 0.2!
        Me.lblTotalBondCount.HyperLink = Nothing
        Me.lblTotalBondCount.Left = 6.0!
        Me.lblTotalBondCount.Name = "lblTotalBondCount"
        Me.lblTotalBondCount.Style = "text-align: right"
        Me.lblTotalBondCount.Text = "Total: "
        Me.lblTotalBondCount.Top = 0.125!
        Me.lblTotalBondCount.Width = 0.6875!
        '
        'Label15
        '
        Me.Label15.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.125!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: right"
        Me.Label15.Text = "Total Payments:"
        Me.Label15.Top = 0.125!
        Me.Label15.Width = 1.0625!
        '
        'lblTotalPaperBonds
        '
        Me.lblTotalPaperBonds.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalPaperBonds.Height = 0.2!
        Me.lblTotalPaperBonds.Left = 6.6875!
        Me.lblTotalPaperBonds.Name = "lblTotalPaperBonds"
        Me.lblTotalPaperBonds.Style = "text-align: right"
        Me.lblTotalPaperBonds.Top = 0.125!
        Me.lblTotalPaperBonds.Width = 0.8125!
        '
        'lblTotalBonds
        '
        Me.lblTotalBonds.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalBonds.Height = 0.2!
        Me.lblTotalBonds.Left = 5.1875!
        Me.lblTotalBonds.Name = "lblTotalBonds"
        Me.lblTotalBonds.Style = "text-align: right"
        Me.lblTotalBonds.Top = 0.125!
        Me.lblTotalBonds.Width = 0.8125!
        '
        'rptBondPaymentDetails
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
            "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDatePaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepositor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepositorAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCauseNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalBondCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPaperBonds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalBonds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
