Partial Class rptBondSweep
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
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
    Private txtCommentOrig As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblCaseNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCitationNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWarrantNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblArrestNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayees As GrapeCity.ActiveReports.SectionReportModel.Label
    Private subBondPayees As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCauseNumberHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCauseNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCourtDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtCourtRoom As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblComment As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrintTime As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptBondSweep))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
        Me.txtCommentOrig = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCaseNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCitationNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWarrantNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblArrestNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayees = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.subBondPayees = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCauseNumberHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCauseNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCourtDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCourtRoom = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblComment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommentOrig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCaseNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCitationNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWarrantNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblArrestNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCauseNumberHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCauseNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCourtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCourtRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.txtAddress, Me.lblCaseNumber, Me.lblCitationNumber, Me.lblWarrantNumber, Me.lblArrestNumber, Me.lblPayees, Me.subBondPayees, Me.txtComment, Me.Label1, Me.Label2, Me.Label3, Me.Label5, Me.lblCauseNumberHDR, Me.lblCauseNumber, Me.Label9, Me.lblCourtDate, Me.Label11, Me.txtCourtRoom, Me.lblComment, Me.Label14, Me.Shape14, Me.Line2, Me.Line3, Me.txtName})
        Me.Detail.Height = 2.2!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSubTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.txtCommentOrig})
        Me.ReportHeader.Height = 1.114583!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.Label8, Me.Line4})
        Me.ReportFooter.Height = 0.3534722!
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.34375!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintTime})
        Me.PageFooter.Height = 0.46875!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5625!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.5!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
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
        'Shape1
        '
        Me.Shape1.Height = 0.5625!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'txtCommentOrig
        '
        Me.txtCommentOrig.Height = 0.1875!
        Me.txtCommentOrig.Left = 0.5!
        Me.txtCommentOrig.Name = "txtCommentOrig"
        Me.txtCommentOrig.Style = "font-size: 9.75pt; text-align: center; ddo-char-set: 1"
        Me.txtCommentOrig.Text = "Orig Comment"
        Me.txtCommentOrig.Top = 0.825!
        Me.txtCommentOrig.Width = 5.5!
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
        'lblAmount
        '
        Me.lblAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.3125!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 2.0!
        Me.lblAmount.Width = 1.0625!
        '
        'txtAddress
        '
        Me.txtAddress.Height = 0.2!
        Me.txtAddress.Left = 3.5!
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtAddress.Text = "Address"
        Me.txtAddress.Top = 1.0!
        Me.txtAddress.Width = 2.9375!
        '
        'lblCaseNumber
        '
        Me.lblCaseNumber.Height = 0.2!
        Me.lblCaseNumber.HyperLink = Nothing
        Me.lblCaseNumber.Left = 1.375!
        Me.lblCaseNumber.Name = "lblCaseNumber"
        Me.lblCaseNumber.Style = "text-align: left; white-space: inherit"
        Me.lblCaseNumber.Text = "Court Case#"
        Me.lblCaseNumber.Top = 0.625!
        Me.lblCaseNumber.Width = 2.0625!
        '
        'lblCitationNumber
        '
        Me.lblCitationNumber.Height = 0.2!
        Me.lblCitationNumber.HyperLink = Nothing
        Me.lblCitationNumber.Left = 4.3125!
        Me.lblCitationNumber.Name = "lblCitationNumber"
        Me.lblCitationNumber.Style = "text-align: left; white-space: inherit"
        Me.lblCitationNumber.Text = "Citation#"
        Me.lblCitationNumber.Top = 0.25!
        Me.lblCitationNumber.Width = 2.125!
        '
        'lblWarrantNumber
        '
        Me.lblWarrantNumber.Height = 0.2!
        Me.lblWarrantNumber.HyperLink = Nothing
        Me.lblWarrantNumber.Left = 1.375!
        Me.lblWarrantNumber.Name = "lblWarrantNumber"
        Me.lblWarrantNumber.Style = "text-align: left; white-space: inherit"
        Me.lblWarrantNumber.Text = "Warrant#"
        Me.lblWarrantNumber.Top = 0.25!
        Me.lblWarrantNumber.Width = 2.063!
        '
        'lblArrestNumber
        '
        Me.lblArrestNumber.Height = 0.2!
        Me.lblArrestNumber.HyperLink = Nothing
        Me.lblArrestNumber.Left = 1.375!
        Me.lblArrestNumber.Name = "lblArrestNumber"
        Me.lblArrestNumber.Style = "text-align: left; white-space: inherit"
        Me.lblArrestNumber.Text = "CR/Agency Arrest#"
        Me.lblArrestNumber.Top = 0.4375!
        Me.lblArrestNumber.Width = 2.063!
        '
        'lblPayees
        '
        Me.lblPayees.Height = 0.1875!
        Me.lblPayees.HyperLink = Nothing
        Me.lblPayees.Left = 0.25!
        Me.lblPayees.Name = "lblPayees"
        Me.lblPayees.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.lblPayees.Text = "Payees"
        Me.lblPayees.Top = 1.4375!
        Me.lblPayees.Width = 6.1875!
        '
        'subBondPayees
        '
        Me.subBondPayees.CloseBorder = False
        Me.subBondPayees.Height = 0.313!
        Me.subBondPayees.Left = 0.25!
        Me.subBondPayees.Name = "subBondPayees"
        Me.subBondPayees.Report = Nothing
        Me.subBondPayees.ReportName = ""
        Me.subBondPayees.Tag = ""
        Me.subBondPayees.Top = 1.625!
        Me.subBondPayees.Width = 6.1875!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 1.375!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtComment.Text = "Bond Comment"
        Me.txtComment.Top = 1.205!
        Me.txtComment.Width = 5.0625!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.Label1.Text = "Court Case#"
        Me.Label1.Top = 0.625!
        Me.Label1.Width = 0.8125!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.5!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.Label2.Text = "Citation#"
        Me.Label2.Top = 0.25!
        Me.Label2.Width = 0.625!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.0625!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.Label3.Text = "Warrant#"
        Me.Label3.Top = 0.25!
        Me.Label3.Width = 0.625!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.0625!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.Label5.Text = "CR/Agency Arrest#"
        Me.Label5.Top = 0.4375!
        Me.Label5.Width = 1.25!
        '
        'lblCauseNumberHDR
        '
        Me.lblCauseNumberHDR.Height = 0.2!
        Me.lblCauseNumberHDR.HyperLink = Nothing
        Me.lblCauseNumberHDR.Left = 3.5!
        Me.lblCauseNumberHDR.Name = "lblCauseNumberHDR"
        Me.lblCauseNumberHDR.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.lblCauseNumberHDR.Text = "Cause#"
        Me.lblCauseNumberHDR.Top = 0.4375!
        Me.lblCauseNumberHDR.Width = 0.625!
        '
        'lblCauseNumber
        '
        Me.lblCauseNumber.Height = 0.2!
        Me.lblCauseNumber.HyperLink = Nothing
        Me.lblCauseNumber.Left = 4.3125!
        Me.lblCauseNumber.Name = "lblCauseNumber"
        Me.lblCauseNumber.Style = "text-align: left; white-space: inherit"
        Me.lblCauseNumber.Text = "Cause#"
        Me.lblCauseNumber.Top = 0.4375!
        Me.lblCauseNumber.Width = 2.125!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 3.5!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.Label9.Text = "Court Date:"
        Me.Label9.Top = 0.625!
        Me.Label9.Width = 0.75!
        '
        'lblCourtDate
        '
        Me.lblCourtDate.Height = 0.2!
        Me.lblCourtDate.HyperLink = Nothing
        Me.lblCourtDate.Left = 4.3125!
        Me.lblCourtDate.Name = "lblCourtDate"
        Me.lblCourtDate.Style = "text-align: left; white-space: inherit"
        Me.lblCourtDate.Text = "Court Date"
        Me.lblCourtDate.Top = 0.625!
        Me.lblCourtDate.Width = 2.125!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.0625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.Label11.Text = "Court Room:"
        Me.Label11.Top = 0.8125!
        Me.Label11.Width = 0.875!
        '
        'txtCourtRoom
        '
        Me.txtCourtRoom.Height = 0.2!
        Me.txtCourtRoom.Left = 1.375!
        Me.txtCourtRoom.Name = "txtCourtRoom"
        Me.txtCourtRoom.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtCourtRoom.Text = "Court Room"
        Me.txtCourtRoom.Top = 0.8125!
        Me.txtCourtRoom.Width = 5.0625!
        '
        'lblComment
        '
        Me.lblComment.Height = 0.2!
        Me.lblComment.HyperLink = Nothing
        Me.lblComment.Left = 0.063!
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.lblComment.Text = "Comment:"
        Me.lblComment.Top = 1.205!
        Me.lblComment.Width = 0.75!
        '
        'Label14
        '
        Me.Label14.Height = 0.171875!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.0625!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.Label14.Text = "Resident:"
        Me.Label14.Top = 1.015625!
        Me.Label14.Width = 0.875!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0!
        Me.Shape14.Width = 6.5!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1875!
        Me.Line2.Width = 6.5625!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 6.5625!
        Me.Line2.Y1 = 0.1875!
        Me.Line2.Y2 = 0.1875!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0!
        Me.Line3.Width = 6.5625!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 6.5625!
        Me.Line3.Y1 = 0!
        Me.Line3.Y2 = 0!
        '
        'txtName
        '
        Me.txtName.Height = 0.188!
        Me.txtName.Left = 1.375!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtName.Text = "Inmate Name"
        Me.txtName.Top = 1.015!
        Me.txtName.Width = 2.063!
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
        'lblPrintTime
        '
        Me.lblPrintTime.Height = 0.2!
        Me.lblPrintTime.HyperLink = Nothing
        Me.lblPrintTime.Left = 0.0625!
        Me.lblPrintTime.Name = "lblPrintTime"
        Me.lblPrintTime.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintTime.Text = "12:00:00 AM"
        Me.lblPrintTime.Top = 0.1875!
        Me.lblPrintTime.Width = 1.125!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.375!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.125!
        Me.lblTotalAmount.Width = 1.0!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 4.75!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.Label8.Text = "Total:"
        Me.Label8.Top = 0.125!
        Me.Label8.Width = 0.625!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0!
        Me.Line4.Width = 6.5625!
        Me.Line4.X1 = 0!
        Me.Line4.X2 = 6.5625!
        Me.Line4.Y1 = 0!
        Me.Line4.Y2 = 0!
        '
        'rptBondSweep
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.427083!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommentOrig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCaseNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCitationNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWarrantNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblArrestNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCauseNumberHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCauseNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCourtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCourtRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
