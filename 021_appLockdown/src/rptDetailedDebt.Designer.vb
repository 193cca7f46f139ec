Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rptDetailedDebt

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupFundHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupContractNumberHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupContractNumberFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupCategoryFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblTitle As Label
    Private Shape2 As Shape
    Private Shape3 As Shape
    Private Shape4 As Shape
    Private Shape5 As Shape
    Private Shape8 As Shape
    Private Shape11 As Shape
    Private Shape12 As Shape
    Private Shape13 As Shape
    Private Shape1 As Shape
    Private lblSubTitle As TextBox
    Private Line2 As Line
    Private lblTitlePerPage As Label
    Private Line13 As Line
    Private lblGroupCategory As Label
    Private lblResidentID As Label
    Private txtResidentName As TextBox
    Private lblContractNumber As Label
    Private lblContractDate As Label
    Private lblAmount As Label
    Private Shape14 As Shape
    Private lblResidentIDHDR As Label
    Private TotalHDR As Label
    Private Line3 As Line
    Private lblResidentNameHDR As Label
    Private lblDebtDateHDR As Label
    Private Label4 As Label
    Private Label9 As Label
    Private lblTotalPayment As Label
    Private Line9 As Line
    Private subPaymentReport As SubReport
    Private lblCategoryTotal As Label
    Private lblCategoryPaymentAmount As Label
    Private Label5 As Label
    Private Label6 As Label
    Private lblCategoryTotalPayments As Label
    Private Label11 As Label
    Private Line10 As Line
    Private Line7 As Line
    Private lblSiteName As Label
    Private Line5 As Line
    Private lblPage As Label
    Private TextBox1 As TextBox
    Private lblPrintDate As TextBox
    Private Label2 As Label
    Private txtPaymentsMade As TextBox
    Private Label3 As Label
    Private txtDebtPayments As TextBox
    Private Label8 As Label
    Private Label13 As Label
    Private txtTotalPayments As TextBox
    Private Line11 As Line
    Private Line12 As Line

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptDetailedDebt))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.subPaymentReport = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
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
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPaymentsMade = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDebtPayments = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalPayments = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFundHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblGroupCategory = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupCategoryFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblCategoryTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCategoryPaymentAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCategoryTotalPayments = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupContractNumberHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtResidentName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblContractNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblContractDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblResidentIDHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TotalHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblResidentNameHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDebtDateHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalPayment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupContractNumberFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCategoryAdjustmentTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCategoryAdjustmentAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAdjustmentPayments = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAdjustmentsMade = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentsMade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDebtPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategoryTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategoryPaymentAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategoryTotalPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblContractNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblContractDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentIDHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentNameHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebtDateHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategoryAdjustmentTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategoryAdjustmentAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdjustmentPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdjustmentsMade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subPaymentReport})
        Me.Detail.Height = 0.8229167!
        Me.Detail.Name = "Detail"
        '
        'subPaymentReport
        '
        Me.subPaymentReport.CloseBorder = False
        Me.subPaymentReport.Height = 0.688!
        Me.subPaymentReport.Left = 2.0625!
        Me.subPaymentReport.Name = "subPaymentReport"
        Me.subPaymentReport.Report = Nothing
        Me.subPaymentReport.Top = 0.0625!
        Me.subPaymentReport.Width = 4.896001!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.8541667!
        Me.ReportHeader.Name = "ReportHeader"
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
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.4375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundedRectangle
        Me.Shape2.Top = 0.1875!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.4375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundedRectangle
        Me.Shape3.Top = 0.3125!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5625!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundedRectangle
        Me.Shape4.Top = 0.3125!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.4375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundedRectangle
        Me.Shape5.Top = 0.4375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.5625!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundedRectangle
        Me.Shape8.Top = 0.4375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.5625!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundedRectangle
        Me.Shape11.Top = 0.3125!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.4375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundedRectangle
        Me.Shape12.Top = 0.3125!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.5625!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundedRectangle
        Me.Shape13.Top = 0.1875!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.375!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundedRectangle
        Me.Shape1.Top = 0.125!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 1.8125!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center; vertical-align: middle"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label2, Me.txtPaymentsMade, Me.Label3, Me.txtDebtPayments, Me.Label8, Me.Label13, Me.txtTotalPayments, Me.Line11, Me.Line12, Me.Label14, Me.Label15, Me.txtAdjustmentPayments, Me.txtAdjustmentsMade})
        Me.ReportFooter.Height = 1.022!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.239!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-weight: bold; text-align: right"
        Me.Label2.Text = "Payments Made:"
        Me.Label2.Top = 0.49!
        Me.Label2.Width = 1.1875!
        '
        'txtPaymentsMade
        '
        Me.txtPaymentsMade.Height = 0.2!
        Me.txtPaymentsMade.Left = 3.427!
        Me.txtPaymentsMade.Name = "txtPaymentsMade"
        Me.txtPaymentsMade.Text = "$0.00"
        Me.txtPaymentsMade.Top = 0.49!
        Me.txtPaymentsMade.Width = 0.8125!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.25!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-weight: bold; text-align: right"
        Me.Label3.Text = "Debt Payments: "
        Me.Label3.Top = 0.49!
        Me.Label3.Width = 1.125!
        '
        'txtDebtPayments
        '
        Me.txtDebtPayments.Height = 0.2!
        Me.txtDebtPayments.Left = 1.375!
        Me.txtDebtPayments.Name = "txtDebtPayments"
        Me.txtDebtPayments.Text = "1"
        Me.txtDebtPayments.Top = 0.49!
        Me.txtDebtPayments.Width = 0.5625!
        '
        'Label8
        '
        Me.Label8.Height = 0.25!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 3.25!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 11.25pt; font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.Label8.Text = "Grand Totals"
        Me.Label8.Top = 0.125!
        Me.Label8.Width = 2.5625!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 2.916!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: right"
        Me.Label13.Text = "Total Payments/Adjustments:"
        Me.Label13.Top = 0.78!
        Me.Label13.Width = 1.989!
        '
        'txtTotalPayments
        '
        Me.txtTotalPayments.Height = 0.2!
        Me.txtTotalPayments.Left = 4.906!
        Me.txtTotalPayments.Name = "txtTotalPayments"
        Me.txtTotalPayments.Text = "$0.00"
        Me.txtTotalPayments.Top = 0.78!
        Me.txtTotalPayments.Width = 0.8125!
        '
        'Line11
        '
        Me.Line11.Height = 0.0!
        Me.Line11.Left = 0.0!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 0.4045!
        Me.Line11.Width = 8.885!
        Me.Line11.X1 = 0.0!
        Me.Line11.X2 = 8.885!
        Me.Line11.Y1 = 0.4045!
        Me.Line11.Y2 = 0.4045!
        '
        'Line12
        '
        Me.Line12.Height = 0.0!
        Me.Line12.Left = 0.0!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0.375!
        Me.Line12.Width = 8.885!
        Me.Line12.X1 = 0.0!
        Me.Line12.X2 = 8.885!
        Me.Line12.Y1 = 0.375!
        Me.Line12.Y2 = 0.375!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line2, Me.lblTitlePerPage, Me.Line13})
        Me.PageHeader.Height = 0.46875!
        Me.PageHeader.Name = "PageHeader"
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5!
        Me.Line2.Width = 7.75!
        Me.Line2.X1 = 0.625!
        Me.Line2.X2 = 8.375!
        Me.Line2.Y1 = 0.5!
        Me.Line2.Y2 = 0.5!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.8125!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Line13
        '
        Me.Line13.Height = 0.0!
        Me.Line13.Left = 1.8125!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 0.25!
        Me.Line13.Width = 5.5!
        Me.Line13.X1 = 1.8125!
        Me.Line13.X2 = 7.3125!
        Me.Line13.Y1 = 0.25!
        Me.Line13.Y2 = 0.25!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line5, Me.lblPage, Me.TextBox1, Me.lblPrintDate})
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
        Me.lblSiteName.Top = 0.0!
        Me.lblSiteName.Width = 4.0!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.0!
        Me.Line5.Width = 8.9375!
        Me.Line5.X1 = 0.0!
        Me.Line5.X2 = 8.9375!
        Me.Line5.Y1 = 0.0!
        Me.Line5.Y2 = 0.0!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.875!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0!
        Me.lblPage.Width = 0.6875!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.2!
        Me.TextBox1.Left = 8.5625!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 8.25pt"
        Me.TextBox1.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.TextBox1.Text = "TextBox1"
        Me.TextBox1.Top = 0.0!
        Me.TextBox1.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.Left = 0.0!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; vertical-align: top; ddo-char-set: 1"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0!
        Me.lblPrintDate.Width = 1.3125!
        '
        'GroupFundHeader
        '
        Me.GroupFundHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGroupCategory})
        Me.GroupFundHeader.DataField = "Category"
        Me.GroupFundHeader.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
        Me.GroupFundHeader.Height = 0.3222222!
        Me.GroupFundHeader.Name = "GroupFundHeader"
        '
        'lblGroupCategory
        '
        Me.lblGroupCategory.DataField = "Category"
        Me.lblGroupCategory.Height = 0.25!
        Me.lblGroupCategory.HyperLink = Nothing
        Me.lblGroupCategory.Left = 1.8125!
        Me.lblGroupCategory.Name = "lblGroupCategory"
        Me.lblGroupCategory.Style = "font-size: 14.25pt; text-align: center"
        Me.lblGroupCategory.Text = "Category"
        Me.lblGroupCategory.Top = 0.0!
        Me.lblGroupCategory.Width = 5.5!
        '
        'GroupCategoryFooter
        '
        Me.GroupCategoryFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCategoryTotal, Me.lblCategoryPaymentAmount, Me.Label5, Me.Label6, Me.lblCategoryTotalPayments, Me.Label11, Me.Line10, Me.Line7, Me.Label1, Me.lblCategoryAdjustmentTotal, Me.Label10, Me.lblCategoryAdjustmentAmount})
        Me.GroupCategoryFooter.Height = 0.615!
        Me.GroupCategoryFooter.KeepTogether = True
        Me.GroupCategoryFooter.Name = "GroupCategoryFooter"
        Me.GroupCategoryFooter.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'lblCategoryTotal
        '
        Me.lblCategoryTotal.Height = 0.1875!
        Me.lblCategoryTotal.HyperLink = Nothing
        Me.lblCategoryTotal.Left = 1.375!
        Me.lblCategoryTotal.Name = "lblCategoryTotal"
        Me.lblCategoryTotal.Style = "text-align: left"
        Me.lblCategoryTotal.Text = "1"
        Me.lblCategoryTotal.Top = 0.137!
        Me.lblCategoryTotal.Width = 0.5625!
        '
        'lblCategoryPaymentAmount
        '
        Me.lblCategoryPaymentAmount.Height = 0.188!
        Me.lblCategoryPaymentAmount.HyperLink = Nothing
        Me.lblCategoryPaymentAmount.Left = 3.426!
        Me.lblCategoryPaymentAmount.Name = "lblCategoryPaymentAmount"
        Me.lblCategoryPaymentAmount.Style = "text-align: left"
        Me.lblCategoryPaymentAmount.Text = "$0.00"
        Me.lblCategoryPaymentAmount.Top = 0.137!
        Me.lblCategoryPaymentAmount.Width = 0.813!
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.25!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-weight: bold; text-align: right"
        Me.Label5.Text = "Debt Payments: "
        Me.Label5.Top = 0.125!
        Me.Label5.Width = 1.125!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 2.239!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold; text-align: right"
        Me.Label6.Text = "Payments Made:"
        Me.Label6.Top = 0.124!
        Me.Label6.Width = 1.1875!
        '
        'lblCategoryTotalPayments
        '
        Me.lblCategoryTotalPayments.Height = 0.188!
        Me.lblCategoryTotalPayments.HyperLink = Nothing
        Me.lblCategoryTotalPayments.Left = 4.905!
        Me.lblCategoryTotalPayments.Name = "lblCategoryTotalPayments"
        Me.lblCategoryTotalPayments.Style = "text-align: left"
        Me.lblCategoryTotalPayments.Text = "$0.00"
        Me.lblCategoryTotalPayments.Top = 0.427!
        Me.lblCategoryTotalPayments.Width = 0.813!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 2.916!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-weight: bold; text-align: right"
        Me.Label11.Text = "Total Payments/Adjustments:"
        Me.Label11.Top = 0.415!
        Me.Label11.Width = 1.9895!
        '
        'Line10
        '
        Me.Line10.Height = 0.0!
        Me.Line10.Left = 0.0!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 0.033!
        Me.Line10.Width = 8.885!
        Me.Line10.X1 = 0.0!
        Me.Line10.X2 = 8.885!
        Me.Line10.Y1 = 0.033!
        Me.Line10.Y2 = 0.033!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.0!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.0625!
        Me.Line7.Width = 8.885!
        Me.Line7.X1 = 0.0!
        Me.Line7.X2 = 8.885!
        Me.Line7.Y1 = 0.0625!
        Me.Line7.Y2 = 0.0625!
        '
        'GroupContractNumberHeader
        '
        Me.GroupContractNumberHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentID, Me.txtResidentName, Me.lblContractNumber, Me.lblContractDate, Me.lblAmount, Me.Shape14, Me.lblResidentIDHDR, Me.TotalHDR, Me.Line3, Me.lblResidentNameHDR, Me.lblDebtDateHDR, Me.Label4, Me.Label9, Me.lblTotalPayment, Me.Line9})
        Me.GroupContractNumberHeader.DataField = "OriginalTransactionID"
        Me.GroupContractNumberHeader.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.All
        Me.GroupContractNumberHeader.Height = 0.40625!
        Me.GroupContractNumberHeader.Name = "GroupContractNumberHeader"
        '
        'lblResidentID
        '
        Me.lblResidentID.Height = 0.1875!
        Me.lblResidentID.HyperLink = Nothing
        Me.lblResidentID.Left = 1.125!
        Me.lblResidentID.Name = "lblResidentID"
        Me.lblResidentID.Style = "font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblResidentID.Text = "999999"
        Me.lblResidentID.Top = 0.1875!
        Me.lblResidentID.Width = 1.0!
        '
        'txtResidentName
        '
        Me.txtResidentName.Height = 0.1875!
        Me.txtResidentName.Left = 2.1875!
        Me.txtResidentName.Name = "txtResidentName"
        Me.txtResidentName.Style = "font-weight: bold; vertical-align: middle"
        Me.txtResidentName.Text = "Jane Doe"
        Me.txtResidentName.Top = 0.1875!
        Me.txtResidentName.Width = 3.3125!
        '
        'lblContractNumber
        '
        Me.lblContractNumber.Height = 0.1875!
        Me.lblContractNumber.HyperLink = Nothing
        Me.lblContractNumber.Left = 0.0625!
        Me.lblContractNumber.Name = "lblContractNumber"
        Me.lblContractNumber.Style = "font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblContractNumber.Text = "999999"
        Me.lblContractNumber.Top = 0.1875!
        Me.lblContractNumber.Width = 1.0625!
        '
        'lblContractDate
        '
        Me.lblContractDate.Height = 0.1875!
        Me.lblContractDate.HyperLink = Nothing
        Me.lblContractDate.Left = 5.5!
        Me.lblContractDate.Name = "lblContractDate"
        Me.lblContractDate.Style = "font-weight: bold; text-align: center; vertical-align: middle"
        Me.lblContractDate.Text = "1/1/1990"
        Me.lblContractDate.Top = 0.1875!
        Me.lblContractDate.Width = 1.1875!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.1875!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 6.6875!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblAmount.Text = "$0.00"
        Me.lblAmount.Top = 0.1875!
        Me.lblAmount.Width = 1.0625!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.0!
        Me.Shape14.Width = 8.875!
        '
        'lblResidentIDHDR
        '
        Me.lblResidentIDHDR.Height = 0.1875!
        Me.lblResidentIDHDR.HyperLink = Nothing
        Me.lblResidentIDHDR.Left = 1.125!
        Me.lblResidentIDHDR.Name = "lblResidentIDHDR"
        Me.lblResidentIDHDR.Style = "font-weight: bold; text-align: right"
        Me.lblResidentIDHDR.Text = "Resident ID"
        Me.lblResidentIDHDR.Top = 0.0!
        Me.lblResidentIDHDR.Width = 1.0!
        '
        'TotalHDR
        '
        Me.TotalHDR.Height = 0.1875!
        Me.TotalHDR.HyperLink = Nothing
        Me.TotalHDR.Left = 6.677083!
        Me.TotalHDR.Name = "TotalHDR"
        Me.TotalHDR.Style = "font-weight: bold; text-align: right"
        Me.TotalHDR.Text = "Bill Amount"
        Me.TotalHDR.Top = 0.0!
        Me.TotalHDR.Width = 1.072917!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0!
        Me.Line3.Width = 8.875!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 8.875!
        Me.Line3.Y1 = 0.0!
        Me.Line3.Y2 = 0.0!
        '
        'lblResidentNameHDR
        '
        Me.lblResidentNameHDR.Height = 0.1875!
        Me.lblResidentNameHDR.HyperLink = Nothing
        Me.lblResidentNameHDR.Left = 2.1875!
        Me.lblResidentNameHDR.Name = "lblResidentNameHDR"
        Me.lblResidentNameHDR.Style = "font-weight: bold; text-align: left"
        Me.lblResidentNameHDR.Text = "Name"
        Me.lblResidentNameHDR.Top = 0.0!
        Me.lblResidentNameHDR.Width = 3.3125!
        '
        'lblDebtDateHDR
        '
        Me.lblDebtDateHDR.Height = 0.1875!
        Me.lblDebtDateHDR.HyperLink = Nothing
        Me.lblDebtDateHDR.Left = 5.5!
        Me.lblDebtDateHDR.Name = "lblDebtDateHDR"
        Me.lblDebtDateHDR.Style = "font-weight: bold; text-align: center"
        Me.lblDebtDateHDR.Text = "Transaction Date"
        Me.lblDebtDateHDR.Top = 0.0!
        Me.lblDebtDateHDR.Width = 1.1875!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.0625!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-weight: bold; text-align: right"
        Me.Label4.Text = "Transaction ID"
        Me.Label4.Top = 0.0!
        Me.Label4.Width = 1.0625!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 7.75!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-weight: bold; text-align: right"
        Me.Label9.Text = "Total Payments"
        Me.Label9.Top = 0.0!
        Me.Label9.Width = 1.125!
        '
        'lblTotalPayment
        '
        Me.lblTotalPayment.Height = 0.1875!
        Me.lblTotalPayment.HyperLink = Nothing
        Me.lblTotalPayment.Left = 7.75!
        Me.lblTotalPayment.Name = "lblTotalPayment"
        Me.lblTotalPayment.Style = "font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblTotalPayment.Text = "$0.00"
        Me.lblTotalPayment.Top = 0.1875!
        Me.lblTotalPayment.Width = 1.125!
        '
        'Line9
        '
        Me.Line9.Height = 0.0!
        Me.Line9.Left = 0.0!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 0.1875!
        Me.Line9.Width = 8.875!
        Me.Line9.X1 = 0.0!
        Me.Line9.X2 = 8.875!
        Me.Line9.Y1 = 0.1875!
        Me.Line9.Y2 = 0.1875!
        '
        'GroupContractNumberFooter
        '
        Me.GroupContractNumberFooter.Height = 0.0!
        Me.GroupContractNumberFooter.Name = "GroupContractNumberFooter"
        Me.GroupContractNumberFooter.Visible = False
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 4.686!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-weight: bold; text-align: right"
        Me.Label1.Text = "Adjustments: "
        Me.Label1.Top = 0.112!
        Me.Label1.Width = 0.948!
        '
        'lblCategoryAdjustmentTotal
        '
        Me.lblCategoryAdjustmentTotal.Height = 0.1875!
        Me.lblCategoryAdjustmentTotal.HyperLink = Nothing
        Me.lblCategoryAdjustmentTotal.Left = 5.634!
        Me.lblCategoryAdjustmentTotal.Name = "lblCategoryAdjustmentTotal"
        Me.lblCategoryAdjustmentTotal.Style = "text-align: left"
        Me.lblCategoryAdjustmentTotal.Text = "1"
        Me.lblCategoryAdjustmentTotal.Top = 0.125!
        Me.lblCategoryAdjustmentTotal.Width = 0.5625!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 6.442!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-weight: bold; text-align: right"
        Me.Label10.Text = "Adjustments Made:"
        Me.Label10.Top = 0.124!
        Me.Label10.Width = 1.375!
        '
        'lblCategoryAdjustmentAmount
        '
        Me.lblCategoryAdjustmentAmount.Height = 0.188!
        Me.lblCategoryAdjustmentAmount.HyperLink = Nothing
        Me.lblCategoryAdjustmentAmount.Left = 7.817!
        Me.lblCategoryAdjustmentAmount.Name = "lblCategoryAdjustmentAmount"
        Me.lblCategoryAdjustmentAmount.Style = "text-align: left"
        Me.lblCategoryAdjustmentAmount.Text = "$0.00"
        Me.lblCategoryAdjustmentAmount.Top = 0.137!
        Me.lblCategoryAdjustmentAmount.Width = 0.813!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 4.686!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-weight: bold; text-align: right"
        Me.Label14.Text = "Adjustments: "
        Me.Label14.Top = 0.49!
        Me.Label14.Width = 0.948!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 6.442!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-weight: bold; text-align: right"
        Me.Label15.Text = "Adjustments Made:"
        Me.Label15.Top = 0.49!
        Me.Label15.Width = 1.375!
        '
        'txtAdjustmentPayments
        '
        Me.txtAdjustmentPayments.Height = 0.1875!
        Me.txtAdjustmentPayments.HyperLink = Nothing
        Me.txtAdjustmentPayments.Left = 5.634!
        Me.txtAdjustmentPayments.Name = "txtAdjustmentPayments"
        Me.txtAdjustmentPayments.Style = "text-align: left"
        Me.txtAdjustmentPayments.Text = "1"
        Me.txtAdjustmentPayments.Top = 0.503!
        Me.txtAdjustmentPayments.Width = 0.5625!
        '
        'txtAdjustmentsMade
        '
        Me.txtAdjustmentsMade.Height = 0.188!
        Me.txtAdjustmentsMade.HyperLink = Nothing
        Me.txtAdjustmentsMade.Left = 7.817!
        Me.txtAdjustmentsMade.Name = "txtAdjustmentsMade"
        Me.txtAdjustmentsMade.Style = "text-align: left"
        Me.txtAdjustmentsMade.Text = "$0.00"
        Me.txtAdjustmentsMade.Top = 0.502!
        Me.txtAdjustmentsMade.Width = 0.813!
        '
        'rptDetailedDebt
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.885!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupFundHeader)
        Me.Sections.Add(Me.GroupContractNumberHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupContractNumberFooter)
        Me.Sections.Add(Me.GroupCategoryFooter)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weig" &
            "ht: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; fo" &
            "nt-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inhe" &
            "rit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weig" &
            "ht: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentsMade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDebtPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategoryTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategoryPaymentAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategoryTotalPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblContractNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblContractDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentIDHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentNameHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebtDateHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategoryAdjustmentTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategoryAdjustmentAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdjustmentPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdjustmentsMade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
