Partial Class rptINVMasterInvoice
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "ActiveReports Report Designer generated code"
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
	Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Shape24 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private lblOtherMasterInvoice As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private Shape19 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private Shape18 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblMasterInvoice As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblUser As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPeriod As GrapeCity.ActiveReports.SectionReportModel.Label
	Private picInvoiceLogo As GrapeCity.ActiveReports.SectionReportModel.Picture
	Private Shape26 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private lblTotalHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblCreditsHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblOrdersHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblCustomerHDR As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblCustomer As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblOrders As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblCredits As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblRemitAddress As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Shape25 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private Shape23 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private Shape21 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private Shape22 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private lblRemitLabel As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTaxAmount As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Shape20 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private lblPayTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTaxLabel As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVMasterInvoice))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape24 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblOtherMasterInvoice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape19 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape18 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMasterInvoice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPeriod = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.picInvoiceLogo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Shape26 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTotalHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCreditsHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOrdersHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCustomer = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblOrders = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCredits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemitAddress = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape25 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape23 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape21 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape22 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblRemitLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape20 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblPayTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblOtherMasterInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMasterInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInvoiceLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditsHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrdersHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemitAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemitLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCustomer, Me.lblTotal, Me.Label23, Me.Label18, Me.Label17, Me.Label16, Me.Line16, Me.Line17, Me.lblOrders, Me.lblCredits})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.CanGrow = False
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line2})
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.CanGrow = False
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape24, Me.lblOtherMasterInvoice, Me.Shape15, Me.Shape19, Me.Shape18, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Label27, Me.lblMasterInvoice, Me.lblUser, Me.lblDate, Me.Line3, Me.Label15, Me.Label12, Me.lblPeriod, Me.picInvoiceLogo})
        Me.GroupHeader1.DataField = "InvoiceHeader"
        Me.GroupHeader1.Height = 1.7625!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanGrow = False
        Me.GroupFooter1.ColumnLayout = False
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblRemitAddress, Me.Shape25, Me.Shape23, Me.Shape21, Me.Shape22, Me.lblRemitLabel, Me.Label26, Me.lblSubtotal, Me.lblTaxAmount, Me.Line5, Me.Shape20, Me.lblPayTotalLabel, Me.lblTaxLabel, Me.Label21, Me.lblTotalAmount, Me.Line9, Me.Line11, Me.Line4})
        Me.GroupFooter1.Height = 2.0!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'GroupHeader2
        '
        Me.GroupHeader2.CanGrow = False
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape26, Me.lblTotalHDR, Me.lblCreditsHDR, Me.lblOrdersHDR, Me.lblCustomerHDR, Me.Line13, Me.Line12})
        Me.GroupHeader2.DataField = "ProductHeader"
        Me.GroupHeader2.Height = 0.1875!
        Me.GroupHeader2.Name = "GroupHeader2"
        Me.GroupHeader2.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPage
        '
        'GroupFooter2
        '
        Me.GroupFooter2.CanGrow = False
        Me.GroupFooter2.Height = 0.0!
        Me.GroupFooter2.Name = "GroupFooter2"
        Me.GroupFooter2.Visible = False
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.8125!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 1.8125!
        Me.Line2.Y2 = 1.8125!
        '
        'Shape24
        '
        Me.Shape24.Height = 1.25!
        Me.Shape24.Left = 0.0625!
        Me.Shape24.Name = "Shape24"
        Me.Shape24.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape24.Top = 0.5!
        Me.Shape24.Width = 4.8125!
        '
        'lblOtherMasterInvoice
        '
        Me.lblOtherMasterInvoice.Height = 0.4375!
        Me.lblOtherMasterInvoice.HyperLink = Nothing
        Me.lblOtherMasterInvoice.Left = 0.125!
        Me.lblOtherMasterInvoice.Name = "lblOtherMasterInvoice"
        Me.lblOtherMasterInvoice.Style = "color: Gray; font-size: 24pt; font-weight: bold; text-align: left; vertical-align" &
    ": bottom; ddo-char-set: 0"
        Me.lblOtherMasterInvoice.Text = "Master Invoice"
        Me.lblOtherMasterInvoice.Top = 0.5!
        Me.lblOtherMasterInvoice.Width = 4.75!
        '
        'Shape15
        '
        Me.Shape15.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape15.Height = 0.625!
        Me.Shape15.Left = 4.875!
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape15.Top = 0.5!
        Me.Shape15.Width = 1.5!
        '
        'Shape19
        '
        Me.Shape19.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape19.Height = 0.375!
        Me.Shape19.Left = 4.875!
        Me.Shape19.Name = "Shape19"
        Me.Shape19.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape19.Top = 1.375!
        Me.Shape19.Width = 1.5!
        '
        'Shape18
        '
        Me.Shape18.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape18.Height = 0.25!
        Me.Shape18.Left = 4.875!
        Me.Shape18.Name = "Shape18"
        Me.Shape18.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape18.Top = 1.125!
        Me.Shape18.Width = 1.5!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.25!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Label27
        '
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 4.9375!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.Label27.Text = "Due upon receipt"
        Me.Label27.Top = 1.5!
        Me.Label27.Width = 1.375!
        '
        'lblMasterInvoice
        '
        Me.lblMasterInvoice.Height = 0.4375!
        Me.lblMasterInvoice.HyperLink = Nothing
        Me.lblMasterInvoice.Left = 0.0625!
        Me.lblMasterInvoice.Name = "lblMasterInvoice"
        Me.lblMasterInvoice.Style = "background-color: Black; color: White; font-size: 24pt; font-weight: bold; text-" &
    "align: center; ddo-char-set: 0"
        Me.lblMasterInvoice.Text = "Master Invoice"
        Me.lblMasterInvoice.Top = 0.0625!
        Me.lblMasterInvoice.Width = 6.3125!
        '
        'lblUser
        '
        Me.lblUser.Height = 0.2!
        Me.lblUser.HyperLink = Nothing
        Me.lblUser.Left = 5.0625!
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Style = "text-align: left; white-space: nowrap"
        Me.lblUser.Text = "Operator, Jail"
        Me.lblUser.Top = 1.5625!
        Me.lblUser.Visible = False
        Me.lblUser.Width = 1.25!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 5.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.6875!
        Me.lblDate.Width = 0.9375!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.75!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 1.75!
        Me.Line3.Y2 = 1.75!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.9375!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label15.Text = "Sent By:"
        Me.Label15.Top = 1.375!
        Me.Label15.Visible = False
        Me.Label15.Width = 1.0625!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 4.9375!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label12.Text = "Date:"
        Me.Label12.Top = 0.5!
        Me.Label12.Width = 0.6875!
        '
        'lblPeriod
        '
        Me.lblPeriod.Height = 0.2!
        Me.lblPeriod.HyperLink = Nothing
        Me.lblPeriod.Left = 0.125!
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Style = "white-space: nowrap"
        Me.lblPeriod.Text = "For the period"
        Me.lblPeriod.Top = 1.5!
        Me.lblPeriod.Width = 4.5!
        '
        'picInvoiceLogo
        '
        Me.picInvoiceLogo.Height = 0.563!
        Me.picInvoiceLogo.ImageData = Nothing
        Me.picInvoiceLogo.Left = 3.375!
        Me.picInvoiceLogo.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picInvoiceLogo.Name = "picInvoiceLogo"
        Me.picInvoiceLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picInvoiceLogo.Top = 0.5625!
        Me.picInvoiceLogo.Width = 1.438!
        '
        'Shape26
        '
        Me.Shape26.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape26.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape26.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape26.Height = 0.1875!
        Me.Shape26.Left = 0.0625!
        Me.Shape26.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape26.Name = "Shape26"
        Me.Shape26.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape26.Top = 0.0!
        Me.Shape26.Width = 6.3125!
        '
        'lblTotalHDR
        '
        Me.lblTotalHDR.Height = 0.2!
        Me.lblTotalHDR.HyperLink = Nothing
        Me.lblTotalHDR.Left = 5.4375!
        Me.lblTotalHDR.Name = "lblTotalHDR"
        Me.lblTotalHDR.Style = "text-align: right"
        Me.lblTotalHDR.Text = "Total"
        Me.lblTotalHDR.Top = 0.0!
        Me.lblTotalHDR.Width = 0.9375!
        '
        'lblCreditsHDR
        '
        Me.lblCreditsHDR.Height = 0.2!
        Me.lblCreditsHDR.HyperLink = Nothing
        Me.lblCreditsHDR.Left = 4.3125!
        Me.lblCreditsHDR.Name = "lblCreditsHDR"
        Me.lblCreditsHDR.Style = "text-align: right"
        Me.lblCreditsHDR.Text = "Credits"
        Me.lblCreditsHDR.Top = 0.0!
        Me.lblCreditsHDR.Width = 1.0!
        '
        'lblOrdersHDR
        '
        Me.lblOrdersHDR.Height = 0.2!
        Me.lblOrdersHDR.HyperLink = Nothing
        Me.lblOrdersHDR.Left = 3.25!
        Me.lblOrdersHDR.Name = "lblOrdersHDR"
        Me.lblOrdersHDR.Style = "text-align: right"
        Me.lblOrdersHDR.Text = "Orders"
        Me.lblOrdersHDR.Top = 0.0!
        Me.lblOrdersHDR.Width = 1.010417!
        '
        'lblCustomerHDR
        '
        Me.lblCustomerHDR.Height = 0.2!
        Me.lblCustomerHDR.HyperLink = Nothing
        Me.lblCustomerHDR.Left = 0.0625!
        Me.lblCustomerHDR.Name = "lblCustomerHDR"
        Me.lblCustomerHDR.Style = "text-align: left"
        Me.lblCustomerHDR.Text = "Customer"
        Me.lblCustomerHDR.Top = 0.0!
        Me.lblCustomerHDR.Width = 3.0625!
        '
        'Line13
        '
        Me.Line13.Height = 0.1875!
        Me.Line13.Left = 6.375!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 0.0!
        Me.Line13.Width = 0.0!
        Me.Line13.X1 = 6.375!
        Me.Line13.X2 = 6.375!
        Me.Line13.Y1 = 0.0!
        Me.Line13.Y2 = 0.1875!
        '
        'Line12
        '
        Me.Line12.Height = 0.1875!
        Me.Line12.Left = 0.0625!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0.0!
        Me.Line12.Width = 0.0!
        Me.Line12.X1 = 0.0625!
        Me.Line12.X2 = 0.0625!
        Me.Line12.Y1 = 0.0!
        Me.Line12.Y2 = 0.1875!
        '
        'lblCustomer
        '
        Me.lblCustomer.Height = 0.2!
        Me.lblCustomer.HyperLink = Nothing
        Me.lblCustomer.Left = 0.0625!
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Style = "text-align: left"
        Me.lblCustomer.Text = "Customer"
        Me.lblCustomer.Top = 0.0!
        Me.lblCustomer.Width = 2.75!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 5.4375!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: right"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 0.0!
        Me.lblTotal.Width = 0.9375!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 7.5!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label23.Text = "Tax:"
        Me.Label23.Top = 5.125!
        Me.Label23.Width = 1.0625!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 7.5!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: right"
        Me.Label18.Text = "Amount"
        Me.Label18.Top = 2.5!
        Me.Label18.Width = 0.875!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 7.25!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: right"
        Me.Label17.Text = "Amount"
        Me.Label17.Top = 2.25!
        Me.Label17.Width = 0.875!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 7.0!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: right"
        Me.Label16.Text = "Amount"
        Me.Label16.Top = 1.5!
        Me.Label16.Width = 0.875!
        '
        'Line16
        '
        Me.Line16.Height = 0.1875!
        Me.Line16.Left = 6.375!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 0.0!
        Me.Line16.Width = 0.0!
        Me.Line16.X1 = 6.375!
        Me.Line16.X2 = 6.375!
        Me.Line16.Y1 = 0.0!
        Me.Line16.Y2 = 0.1875!
        '
        'Line17
        '
        Me.Line17.Height = 0.1875!
        Me.Line17.Left = 0.0625!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 0.0!
        Me.Line17.Width = 0.0!
        Me.Line17.X1 = 0.0625!
        Me.Line17.X2 = 0.0625!
        Me.Line17.Y1 = 0.0!
        Me.Line17.Y2 = 0.1875!
        '
        'lblOrders
        '
        Me.lblOrders.Height = 0.2!
        Me.lblOrders.HyperLink = Nothing
        Me.lblOrders.Left = 3.25!
        Me.lblOrders.Name = "lblOrders"
        Me.lblOrders.Style = "text-align: right"
        Me.lblOrders.Text = "Orders"
        Me.lblOrders.Top = 0.0!
        Me.lblOrders.Width = 1.010417!
        '
        'lblCredits
        '
        Me.lblCredits.Height = 0.2!
        Me.lblCredits.HyperLink = Nothing
        Me.lblCredits.Left = 4.3125!
        Me.lblCredits.Name = "lblCredits"
        Me.lblCredits.Style = "text-align: right"
        Me.lblCredits.Text = "Credits"
        Me.lblCredits.Top = 0.0!
        Me.lblCredits.Width = 1.0!
        '
        'lblRemitAddress
        '
        Me.lblRemitAddress.Height = 0.875!
        Me.lblRemitAddress.HyperLink = Nothing
        Me.lblRemitAddress.Left = 0.25!
        Me.lblRemitAddress.Name = "lblRemitAddress"
        Me.lblRemitAddress.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblRemitAddress.Text = "Company"
        Me.lblRemitAddress.Top = 0.5!
        Me.lblRemitAddress.Width = 2.3125!
        '
        'Shape25
        '
        Me.Shape25.Height = 1.1875!
        Me.Shape25.Left = 0.0625!
        Me.Shape25.Name = "Shape25"
        Me.Shape25.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape25.Top = 0.1875!
        Me.Shape25.Width = 2.5625!
        '
        'Shape23
        '
        Me.Shape23.Height = 1.1875!
        Me.Shape23.Left = 0.0625!
        Me.Shape23.Name = "Shape23"
        Me.Shape23.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape23.Top = 0.1875!
        Me.Shape23.Width = 4.8125!
        '
        'Shape21
        '
        Me.Shape21.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape21.Height = 0.625!
        Me.Shape21.Left = 4.875!
        Me.Shape21.Name = "Shape21"
        Me.Shape21.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape21.Top = 0.1875!
        Me.Shape21.Width = 1.5!
        '
        'Shape22
        '
        Me.Shape22.Height = 0.5625!
        Me.Shape22.Left = 4.875!
        Me.Shape22.Name = "Shape22"
        Me.Shape22.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape22.Top = 0.8125!
        Me.Shape22.Width = 1.5!
        '
        'lblRemitLabel
        '
        Me.lblRemitLabel.Height = 0.2!
        Me.lblRemitLabel.HyperLink = Nothing
        Me.lblRemitLabel.Left = 0.125!
        Me.lblRemitLabel.Name = "lblRemitLabel"
        Me.lblRemitLabel.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblRemitLabel.Text = "Remit Payment To:"
        Me.lblRemitLabel.Top = 0.25!
        Me.lblRemitLabel.Width = 1.6875!
        '
        'Label26
        '
        Me.Label26.Height = 0.3125!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 1.114583!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-family: Times New Roman; font-size: 18pt; font-style: italic; text-align: cen" &
    "ter; white-space: nowrap; ddo-char-set: 1"
        Me.Label26.Text = "We appreciate your business!"
        Me.Label26.Top = 1.6875!
        Me.Label26.Width = 4.25!
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Height = 0.2!
        Me.lblSubtotal.HyperLink = Nothing
        Me.lblSubtotal.Left = 5.0625!
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblSubtotal.Text = "Subtotal"
        Me.lblSubtotal.Top = 0.25!
        Me.lblSubtotal.Width = 1.25!
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.Height = 0.2!
        Me.lblTaxAmount.HyperLink = Nothing
        Me.lblTaxAmount.Left = 5.0625!
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblTaxAmount.Text = "TaxAmount"
        Me.lblTaxAmount.Top = 0.5!
        Me.lblTaxAmount.Width = 1.25!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.1875!
        Me.Line5.Width = 6.3125!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 6.375!
        Me.Line5.Y1 = 0.1875!
        Me.Line5.Y2 = 0.1875!
        '
        'Shape20
        '
        Me.Shape20.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape20.Height = 0.1875!
        Me.Shape20.Left = 0.0625!
        Me.Shape20.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape20.Name = "Shape20"
        Me.Shape20.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape20.Top = 0.0!
        Me.Shape20.Width = 6.3125!
        '
        'lblPayTotalLabel
        '
        Me.lblPayTotalLabel.Height = 0.3125!
        Me.lblPayTotalLabel.HyperLink = Nothing
        Me.lblPayTotalLabel.Left = 3.0625!
        Me.lblPayTotalLabel.Name = "lblPayTotalLabel"
        Me.lblPayTotalLabel.Style = "font-size: 15.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblPayTotalLabel.Text = "Pay This Total:"
        Me.lblPayTotalLabel.Top = 0.9375!
        Me.lblPayTotalLabel.Width = 1.75!
        '
        'lblTaxLabel
        '
        Me.lblTaxLabel.Height = 0.2!
        Me.lblTaxLabel.HyperLink = Nothing
        Me.lblTaxLabel.Left = 3.75!
        Me.lblTaxLabel.Name = "lblTaxLabel"
        Me.lblTaxLabel.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblTaxLabel.Text = "Tax:"
        Me.lblTaxLabel.Top = 0.5!
        Me.lblTaxLabel.Width = 1.0625!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 3.75!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.Label21.Text = "Subtotal:"
        Me.Label21.Top = 0.25!
        Me.Label21.Width = 1.0625!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Height = 0.3125!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.0625!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "font-size: 15.75pt; text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "TotalAmount"
        Me.lblTotalAmount.Top = 0.9375!
        Me.lblTotalAmount.Width = 1.25!
        '
        'Line9
        '
        Me.Line9.Height = 0.1875!
        Me.Line9.Left = 6.375!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 0.0!
        Me.Line9.Width = 0.0!
        Me.Line9.X1 = 6.375!
        Me.Line9.X2 = 6.375!
        Me.Line9.Y1 = 0.0!
        Me.Line9.Y2 = 0.1875!
        '
        'Line11
        '
        Me.Line11.Height = 0.1875!
        Me.Line11.Left = 0.0625!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 0.0!
        Me.Line11.Width = 0.0!
        Me.Line11.X1 = 0.0625!
        Me.Line11.X2 = 0.0625!
        Me.Line11.Y1 = 0.0!
        Me.Line11.Y2 = 0.1875!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0!
        Me.Line4.Width = 6.3125!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 6.375!
        Me.Line4.Y1 = 0.0!
        Me.Line4.Y2 = 0.0!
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
        Me.Line1.Height = 0.0!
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
        'rptINVMasterInvoice
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.489583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight:" &
            " bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblOtherMasterInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMasterInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInvoiceLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditsHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrdersHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemitAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemitLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub

#End Region
End Class
