Partial Class rptGeneralLedger
    Inherits GrapeCity.ActiveReports.SectionReport
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private lblDetailName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDetailBalanceDB As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblDetailDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDetailNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDetailType As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDetailBalanceCR As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Label36 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private lblDBTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCRTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Label40 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label31 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label32 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label41 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label42 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private WithEvents ghType As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private lblTypeName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private WithEvents gfType As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private lblTypeCRTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblTypeDBTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblTypeTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private WithEvents ghAccount As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private lblAccountNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAccountName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAccountDBTotalHDR As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblAccountCRTotalHDR As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Label33 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private WithEvents gfAccount As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private lblAccountDBTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblAccountCRTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblAccountName2 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label38 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private WithEvents ghSubAccount As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private lblSubAccountName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSubAccountNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSubDBTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSubCRTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private WithEvents gfSubAccount As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private lblSubTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSubAccountName2 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label37 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private Label39 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblHeader1BalanceCR As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblHeader1BalanceDB As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblHeader1Name As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptGeneralLedger))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblDetailName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailBalanceDB = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDetailDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailBalanceCR = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lblDBTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCRTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ghType = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblTypeName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.gfType = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblTypeCRTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTypeDBTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTypeTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ghAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountDBTotalHDR = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAccountCRTotalHDR = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.gfAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblAccountDBTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAccountCRTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAccountName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ghSubAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblSubAccountName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSubDBTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSubCRTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.gfSubAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblSubTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSubAccountName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHeader1BalanceCR = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblHeader1BalanceDB = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblHeader1Name = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailBalanceDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailBalanceCR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDBTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeDBTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountDBTotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountDBTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubDBTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader1BalanceCR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader1BalanceDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader1Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDetailName, Me.lblDetailBalanceDB, Me.lblDetailDate, Me.lblDetailNumber, Me.lblDetailType, Me.lblDetailBalanceCR, Me.Label36})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'lblDetailName
        '
        Me.lblDetailName.Height = 0.17!
        Me.lblDetailName.HyperLink = Nothing
        Me.lblDetailName.Left = 3.562!
        Me.lblDetailName.Name = "lblDetailName"
        Me.lblDetailName.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblDetailName.Text = "Resident Name y"
        Me.lblDetailName.Top = 0!
        Me.lblDetailName.Width = 2.0625!
        '
        'lblDetailBalanceDB
        '
        Me.lblDetailBalanceDB.Height = 0.140625!
        Me.lblDetailBalanceDB.HyperLink = Nothing
        Me.lblDetailBalanceDB.Left = 5.625!
        Me.lblDetailBalanceDB.Name = "lblDetailBalanceDB"
        Me.lblDetailBalanceDB.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblDetailBalanceDB.Text = "TransDB"
        Me.lblDetailBalanceDB.Top = 0!
        Me.lblDetailBalanceDB.Width = 0.8125!
        '
        'lblDetailDate
        '
        Me.lblDetailDate.Height = 0.140625!
        Me.lblDetailDate.HyperLink = Nothing
        Me.lblDetailDate.Left = 1.875!
        Me.lblDetailDate.Name = "lblDetailDate"
        Me.lblDetailDate.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblDetailDate.Text = "TransDate"
        Me.lblDetailDate.Top = 0!
        Me.lblDetailDate.Width = 0.8125!
        '
        'lblDetailNumber
        '
        Me.lblDetailNumber.Height = 0.140625!
        Me.lblDetailNumber.HyperLink = Nothing
        Me.lblDetailNumber.Left = 2.6875!
        Me.lblDetailNumber.Name = "lblDetailNumber"
        Me.lblDetailNumber.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblDetailNumber.Text = "TransNumber"
        Me.lblDetailNumber.Top = 0!
        Me.lblDetailNumber.Width = 0.8125!
        '
        'lblDetailType
        '
        Me.lblDetailType.Height = 0.228!
        Me.lblDetailType.HyperLink = Nothing
        Me.lblDetailType.Left = 1.0625!
        Me.lblDetailType.Name = "lblDetailType"
        Me.lblDetailType.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1; ddo-wrap-mode: nowrap"
        Me.lblDetailType.Text = "TransType"
        Me.lblDetailType.Top = 0!
        Me.lblDetailType.Width = 0.8125!
        '
        'lblDetailBalanceCR
        '
        Me.lblDetailBalanceCR.Height = 0.140625!
        Me.lblDetailBalanceCR.HyperLink = Nothing
        Me.lblDetailBalanceCR.Left = 6.4375!
        Me.lblDetailBalanceCR.Name = "lblDetailBalanceCR"
        Me.lblDetailBalanceCR.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblDetailBalanceCR.Text = "TransCR"
        Me.lblDetailBalanceCR.Top = 0!
        Me.lblDetailBalanceCR.Width = 0.8125!
        '
        'Label36
        '
        Me.Label36.Height = 0.140625!
        Me.Label36.HyperLink = Nothing
        Me.Label36.Left = 0.114583!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Label36.Text = "detail"
        Me.Label36.Top = 0!
        Me.Label36.Visible = False
        Me.Label36.Width = 0.8125!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.7916667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.78125!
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
        Me.lblTitle.Left = 1.78125!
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
        Me.Shape2.Left = 1.40625!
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
        Me.Shape3.Left = 1.40625!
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
        Me.Shape4.Left = 1.53125!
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
        Me.Shape5.Left = 1.40625!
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
        Me.Shape8.Left = 7.53125!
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
        Me.Shape11.Left = 7.53125!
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
        Me.Shape12.Left = 7.40625!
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
        Me.Shape13.Left = 7.53125!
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
        Me.Shape1.Left = 1.34375!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.125!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDBTotal, Me.lblCRTotal, Me.Label40})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblDBTotal
        '
        Me.lblDBTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblDBTotal.Height = 0.2!
        Me.lblDBTotal.HyperLink = Nothing
        Me.lblDBTotal.Left = 7.25!
        Me.lblDBTotal.Name = "lblDBTotal"
        Me.lblDBTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblDBTotal.Text = "TypeDBTotal"
        Me.lblDBTotal.Top = 0.0625!
        Me.lblDBTotal.Width = 0.8125!
        '
        'lblCRTotal
        '
        Me.lblCRTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblCRTotal.Height = 0.2!
        Me.lblCRTotal.HyperLink = Nothing
        Me.lblCRTotal.Left = 8.0625!
        Me.lblCRTotal.Name = "lblCRTotal"
        Me.lblCRTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCRTotal.Text = "TypeCRTotal"
        Me.lblCRTotal.Top = 0.0625!
        Me.lblCRTotal.Width = 0.8125!
        '
        'Label40
        '
        Me.Label40.Height = 0.2!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 4.125!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-size: 9pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label40.Text = "Grand Total: "
        Me.Label40.Top = 0.0625!
        Me.Label40.Width = 3.125!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Label31, Me.Label32, Me.Label41, Me.Label42})
        Me.PageHeader.Height = 0.46875!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.78125!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label31
        '
        Me.Label31.Height = 0.2!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 5.625!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "text-align: right; text-decoration: underline; ddo-char-set: 1"
        Me.Label31.Text = "Debit"
        Me.Label31.Top = 0.25!
        Me.Label31.Width = 0.8125!
        '
        'Label32
        '
        Me.Label32.Height = 0.2!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 6.4375!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "text-align: right; text-decoration: underline; ddo-char-set: 1"
        Me.Label32.Text = "Credit"
        Me.Label32.Top = 0.25!
        Me.Label32.Width = 0.8125!
        '
        'Label41
        '
        Me.Label41.Height = 0.2!
        Me.Label41.HyperLink = Nothing
        Me.Label41.Left = 7.25!
        Me.Label41.Name = "Label41"
        Me.Label41.Style = "text-align: right; text-decoration: underline; ddo-char-set: 1"
        Me.Label41.Text = "Debit"
        Me.Label41.Top = 0.25!
        Me.Label41.Width = 0.8125!
        '
        'Label42
        '
        Me.Label42.Height = 0.2!
        Me.Label42.HyperLink = Nothing
        Me.Label42.Left = 8.0625!
        Me.Label42.Name = "Label42"
        Me.Label42.Style = "text-align: right; text-decoration: underline; ddo-char-set: 1"
        Me.Label42.Text = "Credit"
        Me.Label42.Top = 0.25!
        Me.Label42.Width = 0.8125!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.txtPageCount, Me.lblPrintDate, Me.lblPage, Me.Line1})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.1875!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 6.625!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.8125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.875!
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
        Me.txtPageCount.Left = 8.530001!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.062!
        Me.txtPageCount.Width = 0.323!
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
        'ghType
        '
        Me.ghType.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTypeName})
        Me.ghType.DataField = "Type"
        Me.ghType.Height = 0.2909722!
        Me.ghType.Name = "ghType"
        '
        'lblTypeName
        '
        Me.lblTypeName.Height = 0.2!
        Me.lblTypeName.HyperLink = Nothing
        Me.lblTypeName.Left = 2.572917!
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Style = "font-size: 12pt; font-weight: bold; text-align: center"
        Me.lblTypeName.Text = "Assets"
        Me.lblTypeName.Top = 0!
        Me.lblTypeName.Width = 3.927083!
        '
        'gfType
        '
        Me.gfType.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTypeCRTotal, Me.lblTypeDBTotal, Me.lblTypeTotal})
        Me.gfType.Height = 0.28125!
        Me.gfType.Name = "gfType"
        '
        'lblTypeCRTotal
        '
        Me.lblTypeCRTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTypeCRTotal.Height = 0.2!
        Me.lblTypeCRTotal.HyperLink = Nothing
        Me.lblTypeCRTotal.Left = 8.0625!
        Me.lblTypeCRTotal.Name = "lblTypeCRTotal"
        Me.lblTypeCRTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblTypeCRTotal.Text = "TypeCRTotal"
        Me.lblTypeCRTotal.Top = 0.0625!
        Me.lblTypeCRTotal.Width = 0.8125!
        '
        'lblTypeDBTotal
        '
        Me.lblTypeDBTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTypeDBTotal.Height = 0.2!
        Me.lblTypeDBTotal.HyperLink = Nothing
        Me.lblTypeDBTotal.Left = 7.25!
        Me.lblTypeDBTotal.Name = "lblTypeDBTotal"
        Me.lblTypeDBTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblTypeDBTotal.Text = "TypeDBTotal"
        Me.lblTypeDBTotal.Top = 0.0625!
        Me.lblTypeDBTotal.Width = 0.8125!
        '
        'lblTypeTotal
        '
        Me.lblTypeTotal.Height = 0.2!
        Me.lblTypeTotal.HyperLink = Nothing
        Me.lblTypeTotal.Left = 4.125!
        Me.lblTypeTotal.Name = "lblTypeTotal"
        Me.lblTypeTotal.Style = "font-size: 9pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblTypeTotal.Text = "Assets"
        Me.lblTypeTotal.Top = 0.0625!
        Me.lblTypeTotal.Width = 3.125!
        '
        'ghAccount
        '
        Me.ghAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountNumber, Me.lblAccountName, Me.lblAccountDBTotalHDR, Me.lblAccountCRTotalHDR, Me.Label33})
        Me.ghAccount.DataField = "AccountNumber"
        Me.ghAccount.Height = 0.2291667!
        Me.ghAccount.Name = "ghAccount"
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.Height = 0.1875!
        Me.lblAccountNumber.HyperLink = Nothing
        Me.lblAccountNumber.Left = 0.0625!
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblAccountNumber.Text = "Number"
        Me.lblAccountNumber.Top = 0!
        Me.lblAccountNumber.Width = 0.625!
        '
        'lblAccountName
        '
        Me.lblAccountName.Height = 0.1875!
        Me.lblAccountName.HyperLink = Nothing
        Me.lblAccountName.Left = 0.6875!
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblAccountName.Text = "Account Name"
        Me.lblAccountName.Top = 0!
        Me.lblAccountName.Width = 3.927083!
        '
        'lblAccountDBTotalHDR
        '
        Me.lblAccountDBTotalHDR.Height = 0.2!
        Me.lblAccountDBTotalHDR.HyperLink = Nothing
        Me.lblAccountDBTotalHDR.Left = 5.625!
        Me.lblAccountDBTotalHDR.Name = "lblAccountDBTotalHDR"
        Me.lblAccountDBTotalHDR.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountDBTotalHDR.Text = "AcctDBTotal"
        Me.lblAccountDBTotalHDR.Top = 0!
        Me.lblAccountDBTotalHDR.Visible = False
        Me.lblAccountDBTotalHDR.Width = 0.8125!
        '
        'lblAccountCRTotalHDR
        '
        Me.lblAccountCRTotalHDR.Height = 0.2!
        Me.lblAccountCRTotalHDR.HyperLink = Nothing
        Me.lblAccountCRTotalHDR.Left = 6.4375!
        Me.lblAccountCRTotalHDR.Name = "lblAccountCRTotalHDR"
        Me.lblAccountCRTotalHDR.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotalHDR.Text = "AcctCRTotal"
        Me.lblAccountCRTotalHDR.Top = 0!
        Me.lblAccountCRTotalHDR.Visible = False
        Me.lblAccountCRTotalHDR.Width = 0.8125!
        '
        'Label33
        '
        Me.Label33.Height = 0.140625!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 4.6875!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Label33.Text = "ghAccount"
        Me.Label33.Top = 0!
        Me.Label33.Visible = False
        Me.Label33.Width = 0.8125!
        '
        'gfAccount
        '
        Me.gfAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountDBTotal, Me.lblAccountCRTotal, Me.lblAccountName2, Me.lblTotalLabel, Me.Line2, Me.Label38})
        Me.gfAccount.Height = 0.3222222!
        Me.gfAccount.Name = "gfAccount"
        '
        'lblAccountDBTotal
        '
        Me.lblAccountDBTotal.Height = 0.2!
        Me.lblAccountDBTotal.HyperLink = Nothing
        Me.lblAccountDBTotal.Left = 7.25!
        Me.lblAccountDBTotal.Name = "lblAccountDBTotal"
        Me.lblAccountDBTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountDBTotal.Text = "AcctDBTotal"
        Me.lblAccountDBTotal.Top = 0!
        Me.lblAccountDBTotal.Width = 0.8125!
        '
        'lblAccountCRTotal
        '
        Me.lblAccountCRTotal.Height = 0.2!
        Me.lblAccountCRTotal.HyperLink = Nothing
        Me.lblAccountCRTotal.Left = 8.0625!
        Me.lblAccountCRTotal.Name = "lblAccountCRTotal"
        Me.lblAccountCRTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotal.Text = "AcctCRTotal"
        Me.lblAccountCRTotal.Top = 0!
        Me.lblAccountCRTotal.Width = 0.8125!
        '
        'lblAccountName2
        '
        Me.lblAccountName2.Height = 0.2!
        Me.lblAccountName2.HyperLink = Nothing
        Me.lblAccountName2.Left = 1.25!
        Me.lblAccountName2.Name = "lblAccountName2"
        Me.lblAccountName2.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblAccountName2.Text = "Account Name"
        Me.lblAccountName2.Top = 0!
        Me.lblAccountName2.Width = 3.3125!
        '
        'lblTotalLabel
        '
        Me.lblTotalLabel.Height = 0.2!
        Me.lblTotalLabel.HyperLink = Nothing
        Me.lblTotalLabel.Left = 0.75!
        Me.lblTotalLabel.Name = "lblTotalLabel"
        Me.lblTotalLabel.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblTotalLabel.Text = "Total:"
        Me.lblTotalLabel.Top = 0!
        Me.lblTotalLabel.Width = 0.5!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.75!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0!
        Me.Line2.Width = 8.125!
        Me.Line2.X1 = 0.75!
        Me.Line2.X2 = 8.875!
        Me.Line2.Y1 = 0!
        Me.Line2.Y2 = 0!
        '
        'Label38
        '
        Me.Label38.Height = 0.140625!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 0.0625!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Label38.Text = "gfAcct"
        Me.Label38.Top = 0!
        Me.Label38.Visible = False
        Me.Label38.Width = 0.5!
        '
        'ghSubAccount
        '
        Me.ghSubAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubAccountName, Me.lblSubAccountNumber, Me.Label34, Me.lblSubDBTotal, Me.lblSubCRTotal})
        Me.ghSubAccount.DataField = "SubAccountKey"
        Me.ghSubAccount.Height = 0.2076389!
        Me.ghSubAccount.Name = "ghSubAccount"
        '
        'lblSubAccountName
        '
        Me.lblSubAccountName.Height = 0.1875!
        Me.lblSubAccountName.HyperLink = Nothing
        Me.lblSubAccountName.Left = 0.8125!
        Me.lblSubAccountName.Name = "lblSubAccountName"
        Me.lblSubAccountName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblSubAccountName.Text = "SubAccount Name"
        Me.lblSubAccountName.Top = 0!
        Me.lblSubAccountName.Width = 3.927083!
        '
        'lblSubAccountNumber
        '
        Me.lblSubAccountNumber.Height = 0.1875!
        Me.lblSubAccountNumber.HyperLink = Nothing
        Me.lblSubAccountNumber.Left = 0.1875!
        Me.lblSubAccountNumber.Name = "lblSubAccountNumber"
        Me.lblSubAccountNumber.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblSubAccountNumber.Text = "Number"
        Me.lblSubAccountNumber.Top = 0!
        Me.lblSubAccountNumber.Visible = False
        Me.lblSubAccountNumber.Width = 0.625!
        '
        'Label34
        '
        Me.Label34.Height = 0.140625!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 4.75!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Label34.Text = "ghSubAccount"
        Me.Label34.Top = 0!
        Me.Label34.Visible = False
        Me.Label34.Width = 0.8125!
        '
        'lblSubDBTotal
        '
        Me.lblSubDBTotal.Height = 0.140625!
        Me.lblSubDBTotal.HyperLink = Nothing
        Me.lblSubDBTotal.Left = 5.625!
        Me.lblSubDBTotal.Name = "lblSubDBTotal"
        Me.lblSubDBTotal.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblSubDBTotal.Text = "SubDBTotal"
        Me.lblSubDBTotal.Top = 0!
        Me.lblSubDBTotal.Width = 0.8125!
        '
        'lblSubCRTotal
        '
        Me.lblSubCRTotal.Height = 0.140625!
        Me.lblSubCRTotal.HyperLink = Nothing
        Me.lblSubCRTotal.Left = 6.4375!
        Me.lblSubCRTotal.Name = "lblSubCRTotal"
        Me.lblSubCRTotal.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblSubCRTotal.Text = "SubCRTotal"
        Me.lblSubCRTotal.Top = 0!
        Me.lblSubCRTotal.Width = 0.8125!
        '
        'gfSubAccount
        '
        Me.gfSubAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTotal, Me.lblSubAccountName2, Me.Label37, Me.Line3})
        Me.gfSubAccount.Height = 0.3333333!
        Me.gfSubAccount.Name = "gfSubAccount"
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Height = 0.1875!
        Me.lblSubTotal.HyperLink = Nothing
        Me.lblSubTotal.Left = 4.8125!
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblSubTotal.Text = "TypeDBTotal"
        Me.lblSubTotal.Top = 0.0625!
        Me.lblSubTotal.Width = 0.8125!
        '
        'lblSubAccountName2
        '
        Me.lblSubAccountName2.Height = 0.1875!
        Me.lblSubAccountName2.HyperLink = Nothing
        Me.lblSubAccountName2.Left = 0.9375!
        Me.lblSubAccountName2.Name = "lblSubAccountName2"
        Me.lblSubAccountName2.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblSubAccountName2.Text = "SubAccount Name"
        Me.lblSubAccountName2.Top = 0.0625!
        Me.lblSubAccountName2.Width = 3.0625!
        '
        'Label37
        '
        Me.Label37.Height = 0.140625!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 0.0625!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Label37.Text = "gfSubAcct"
        Me.Label37.Top = 0.0625!
        Me.Label37.Visible = False
        Me.Label37.Width = 0.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.9375!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0625!
        Me.Line3.Width = 4.6875!
        Me.Line3.X1 = 0.9375!
        Me.Line3.X2 = 5.625!
        Me.Line3.Y1 = 0.0625!
        Me.Line3.Y2 = 0.0625!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label39, Me.lblHeader1BalanceCR, Me.lblHeader1BalanceDB, Me.lblHeader1Name})
        Me.GroupHeader1.DataField = "AccountID"
        Me.GroupHeader1.Height = 0.1666667!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Label39
        '
        Me.Label39.Height = 0.140625!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 4.75!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Label39.Text = "gh1"
        Me.Label39.Top = 0!
        Me.Label39.Visible = False
        Me.Label39.Width = 0.8125!
        '
        'lblHeader1BalanceCR
        '
        Me.lblHeader1BalanceCR.Height = 0.140625!
        Me.lblHeader1BalanceCR.HyperLink = Nothing
        Me.lblHeader1BalanceCR.Left = 6.4375!
        Me.lblHeader1BalanceCR.Name = "lblHeader1BalanceCR"
        Me.lblHeader1BalanceCR.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblHeader1BalanceCR.Text = "TypeCRTotal"
        Me.lblHeader1BalanceCR.Top = 0!
        Me.lblHeader1BalanceCR.Width = 0.8125!
        '
        'lblHeader1BalanceDB
        '
        Me.lblHeader1BalanceDB.Height = 0.140625!
        Me.lblHeader1BalanceDB.HyperLink = Nothing
        Me.lblHeader1BalanceDB.Left = 5.625!
        Me.lblHeader1BalanceDB.Name = "lblHeader1BalanceDB"
        Me.lblHeader1BalanceDB.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.lblHeader1BalanceDB.Text = "TypeDBTotal"
        Me.lblHeader1BalanceDB.Top = 0!
        Me.lblHeader1BalanceDB.Width = 0.8125!
        '
        'lblHeader1Name
        '
        Me.lblHeader1Name.Height = 0.140625!
        Me.lblHeader1Name.HyperLink = Nothing
        Me.lblHeader1Name.Left = 1.0!
        Me.lblHeader1Name.Name = "lblHeader1Name"
        Me.lblHeader1Name.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblHeader1Name.Text = "Resident Name"
        Me.lblHeader1Name.Top = 0!
        Me.lblHeader1Name.Width = 3.0!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.21875!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'rptGeneralLedger
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.927083!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.ghType)
        Me.Sections.Add(Me.ghAccount)
        Me.Sections.Add(Me.ghSubAccount)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.gfSubAccount)
        Me.Sections.Add(Me.gfAccount)
        Me.Sections.Add(Me.gfType)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailBalanceDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailBalanceCR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDBTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeDBTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountDBTotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountDBTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubDBTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader1BalanceCR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader1BalanceDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader1Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
