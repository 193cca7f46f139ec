Partial Class rptReconcile
    Inherits GrapeCity.ActiveReports.SectionReport

    '''<summary>
    '''Required designer variable.
    '''</summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter


    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptReconcile))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStartBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInterest = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeducts = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeposits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblChecks = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEndBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRegBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOutDeposits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOutChecks = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRegEndBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStatementLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStatementBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNotBalanced = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroupName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCheckNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtInterestComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDeductComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtReconcileComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStartBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInterest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRegBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOutDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOutChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRegEndBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatementLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatementBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotBalanced, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCheckNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInterestComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeductComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReconcileComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtComment, Me.txtDate, Me.txtAmount, Me.txtCheckNumber})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Label14, Me.lblStartBalance, Me.Label15, Me.lblInterest, Me.Label17, Me.lblDeducts, Me.Label18, Me.lblDeposits, Me.lblChecks, Me.Label20, Me.Label21, Me.lblEndBalance, Me.Label22, Me.lblRegBalance, Me.Label24, Me.lblOutDeposits, Me.Label25, Me.lblOutChecks, Me.Label26, Me.lblRegEndBalance, Me.Label27, Me.lblStatementLabel, Me.lblStatementBalance, Me.txtNotBalanced, Me.Shape1})
        Me.ReportHeader.Height = 2.145139!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtInterestComment, Me.Label28, Me.txtDeductComment, Me.Label29, Me.Label30, Me.txtReconcileComment})
        Me.ReportFooter.Height = 0.7291667!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.3020833!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGroupName})
        Me.GroupHeader1.DataField = "GroupID"
        Me.GroupHeader1.Height = 0.3333333!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotal})
        Me.GroupFooter1.Height = 0.2291667!
        Me.GroupFooter1.Name = "GroupFooter1"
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
        Me.lblSubTitle.Visible = False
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
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.125!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: left"
        Me.Label14.Text = "Start Balance"
        Me.Label14.Top = 0.875!
        Me.Label14.Width = 1.1875!
        '
        'lblStartBalance
        '
        Me.lblStartBalance.Height = 0.2!
        Me.lblStartBalance.HyperLink = Nothing
        Me.lblStartBalance.Left = 1.375!
        Me.lblStartBalance.Name = "lblStartBalance"
        Me.lblStartBalance.Style = "text-align: right; white-space: nowrap"
        Me.lblStartBalance.Text = "Amount"
        Me.lblStartBalance.Top = 0.875!
        Me.lblStartBalance.Width = 0.875!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0.125!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: left"
        Me.Label15.Text = "Interest/Additions"
        Me.Label15.Top = 1.0625!
        Me.Label15.Width = 1.1875!
        '
        'lblInterest
        '
        Me.lblInterest.Height = 0.2!
        Me.lblInterest.HyperLink = Nothing
        Me.lblInterest.Left = 1.375!
        Me.lblInterest.Name = "lblInterest"
        Me.lblInterest.Style = "text-align: right; white-space: nowrap"
        Me.lblInterest.Text = "Amount"
        Me.lblInterest.Top = 1.0625!
        Me.lblInterest.Width = 0.875!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 0.125!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: left"
        Me.Label17.Text = "Fees/Deductions"
        Me.Label17.Top = 1.25!
        Me.Label17.Width = 1.1875!
        '
        'lblDeducts
        '
        Me.lblDeducts.Height = 0.2!
        Me.lblDeducts.HyperLink = Nothing
        Me.lblDeducts.Left = 1.375!
        Me.lblDeducts.Name = "lblDeducts"
        Me.lblDeducts.Style = "text-align: right; white-space: nowrap"
        Me.lblDeducts.Text = "Amount"
        Me.lblDeducts.Top = 1.25!
        Me.lblDeducts.Width = 0.875!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 0.125!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: left"
        Me.Label18.Text = "Deposits"
        Me.Label18.Top = 1.4375!
        Me.Label18.Width = 1.25!
        '
        'lblDeposits
        '
        Me.lblDeposits.Height = 0.2!
        Me.lblDeposits.HyperLink = Nothing
        Me.lblDeposits.Left = 1.375!
        Me.lblDeposits.Name = "lblDeposits"
        Me.lblDeposits.Style = "text-align: right; white-space: nowrap"
        Me.lblDeposits.Text = "Amount"
        Me.lblDeposits.Top = 1.4375!
        Me.lblDeposits.Width = 0.875!
        '
        'lblChecks
        '
        Me.lblChecks.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblChecks.Height = 0.2!
        Me.lblChecks.HyperLink = Nothing
        Me.lblChecks.Left = 1.375!
        Me.lblChecks.Name = "lblChecks"
        Me.lblChecks.Style = "text-align: right; white-space: nowrap"
        Me.lblChecks.Text = "-$999999.99"
        Me.lblChecks.Top = 1.625!
        Me.lblChecks.Width = 0.875!
        '
        'Label20
        '
        Me.Label20.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 0.125!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "text-align: left"
        Me.Label20.Text = "Checks"
        Me.Label20.Top = 1.625!
        Me.Label20.Width = 1.25!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.125!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "text-align: left"
        Me.Label21.Text = "End Balance"
        Me.Label21.Top = 1.9375!
        Me.Label21.Width = 1.25!
        '
        'lblEndBalance
        '
        Me.lblEndBalance.Height = 0.2!
        Me.lblEndBalance.HyperLink = Nothing
        Me.lblEndBalance.Left = 1.375!
        Me.lblEndBalance.Name = "lblEndBalance"
        Me.lblEndBalance.Style = "text-align: right; white-space: nowrap"
        Me.lblEndBalance.Text = "-$999999.99"
        Me.lblEndBalance.Top = 1.9375!
        Me.lblEndBalance.Width = 0.875!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 4.0!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: left"
        Me.Label22.Text = "Register Balance"
        Me.Label22.Top = 1.25!
        Me.Label22.Width = 1.1875!
        '
        'lblRegBalance
        '
        Me.lblRegBalance.Height = 0.2!
        Me.lblRegBalance.HyperLink = Nothing
        Me.lblRegBalance.Left = 5.4375!
        Me.lblRegBalance.Name = "lblRegBalance"
        Me.lblRegBalance.Style = "text-align: right; white-space: nowrap"
        Me.lblRegBalance.Text = "Amount"
        Me.lblRegBalance.Top = 1.25!
        Me.lblRegBalance.Width = 0.875!
        '
        'Label24
        '
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 4.0!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "text-align: left"
        Me.Label24.Text = "Outstanding Deposits"
        Me.Label24.Top = 1.4375!
        Me.Label24.Width = 1.375!
        '
        'lblOutDeposits
        '
        Me.lblOutDeposits.Height = 0.2!
        Me.lblOutDeposits.HyperLink = Nothing
        Me.lblOutDeposits.Left = 5.4375!
        Me.lblOutDeposits.Name = "lblOutDeposits"
        Me.lblOutDeposits.Style = "text-align: right; white-space: nowrap"
        Me.lblOutDeposits.Text = "Amount"
        Me.lblOutDeposits.Top = 1.4375!
        Me.lblOutDeposits.Width = 0.875!
        '
        'Label25
        '
        Me.Label25.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label25.Height = 0.2!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 4.0!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "text-align: left"
        Me.Label25.Text = "Outstanding Checks"
        Me.Label25.Top = 1.625!
        Me.Label25.Width = 1.4375!
        '
        'lblOutChecks
        '
        Me.lblOutChecks.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblOutChecks.Height = 0.2!
        Me.lblOutChecks.HyperLink = Nothing
        Me.lblOutChecks.Left = 5.4375!
        Me.lblOutChecks.Name = "lblOutChecks"
        Me.lblOutChecks.Style = "text-align: right; white-space: nowrap"
        Me.lblOutChecks.Text = "Amount"
        Me.lblOutChecks.Top = 1.625!
        Me.lblOutChecks.Width = 0.875!
        '
        'Label26
        '
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 4.0!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "text-align: left"
        Me.Label26.Text = "End Balance"
        Me.Label26.Top = 1.9375!
        Me.Label26.Width = 1.25!
        '
        'lblRegEndBalance
        '
        Me.lblRegEndBalance.Height = 0.2!
        Me.lblRegEndBalance.HyperLink = Nothing
        Me.lblRegEndBalance.Left = 5.4375!
        Me.lblRegEndBalance.Name = "lblRegEndBalance"
        Me.lblRegEndBalance.Style = "text-align: right; white-space: nowrap"
        Me.lblRegEndBalance.Text = "-$999999.99"
        Me.lblRegEndBalance.Top = 1.9375!
        Me.lblRegEndBalance.Width = 0.875!
        '
        'Label27
        '
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 0.125!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "text-align: left"
        Me.Label27.Text = "End Balance"
        Me.Label27.Top = 1.9375!
        Me.Label27.Width = 1.25!
        '
        'lblStatementLabel
        '
        Me.lblStatementLabel.Height = 0.2!
        Me.lblStatementLabel.HyperLink = Nothing
        Me.lblStatementLabel.Left = 2.3125!
        Me.lblStatementLabel.Name = "lblStatementLabel"
        Me.lblStatementLabel.Style = "color: Red; font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.lblStatementLabel.Text = "Statement"
        Me.lblStatementLabel.Top = 1.9375!
        Me.lblStatementLabel.Visible = False
        Me.lblStatementLabel.Width = 0.75!
        '
        'lblStatementBalance
        '
        Me.lblStatementBalance.Height = 0.2!
        Me.lblStatementBalance.HyperLink = Nothing
        Me.lblStatementBalance.Left = 3.0625!
        Me.lblStatementBalance.Name = "lblStatementBalance"
        Me.lblStatementBalance.Style = "color: Red; font-size: 9.75pt; font-weight: normal; text-align: right; white-spac" &
    "e: nowrap"
        Me.lblStatementBalance.Text = "-$999999.99"
        Me.lblStatementBalance.Top = 1.9375!
        Me.lblStatementBalance.Visible = False
        Me.lblStatementBalance.Width = 0.875!
        '
        'txtNotBalanced
        '
        Me.txtNotBalanced.Height = 0.9375!
        Me.txtNotBalanced.Left = 2.625!
        Me.txtNotBalanced.Name = "txtNotBalanced"
        Me.txtNotBalanced.Style = "color: Red; font-size: 14.25pt; text-align: center; vertical-align: middle"
        Me.txtNotBalanced.Text = "Statement not Balanced"
        Me.txtNotBalanced.Top = 0.875!
        Me.txtNotBalanced.Visible = False
        Me.txtNotBalanced.Width = 1.0625!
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
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'lblGroupName
        '
        Me.lblGroupName.Height = 0.2!
        Me.lblGroupName.HyperLink = Nothing
        Me.lblGroupName.Left = 0.8229167!
        Me.lblGroupName.Name = "lblGroupName"
        Me.lblGroupName.Style = "font-size: 12pt; font-weight: bold; text-align: center"
        Me.lblGroupName.Text = "Cleared Deposits"
        Me.lblGroupName.Top = 0.0!
        Me.lblGroupName.Width = 4.8125!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 1.375!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.0!
        Me.txtComment.Width = 4.1875!
        '
        'txtDate
        '
        Me.txtDate.Height = 0.2!
        Me.txtDate.Left = 0.5625!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Style = "text-align: center; white-space: nowrap"
        Me.txtDate.Text = "Date"
        Me.txtDate.Top = 0.0!
        Me.txtDate.Width = 0.75!
        '
        'txtAmount
        '
        Me.txtAmount.Height = 0.2!
        Me.txtAmount.Left = 5.5625!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Style = "text-align: right; white-space: nowrap"
        Me.txtAmount.Text = "Amount"
        Me.txtAmount.Top = 0.0!
        Me.txtAmount.Width = 0.8125!
        '
        'txtCheckNumber
        '
        Me.txtCheckNumber.Height = 0.2!
        Me.txtCheckNumber.Left = 0.0625!
        Me.txtCheckNumber.Name = "txtCheckNumber"
        Me.txtCheckNumber.Style = "text-align: right; white-space: nowrap"
        Me.txtCheckNumber.Text = "Number"
        Me.txtCheckNumber.Top = 0.0!
        Me.txtCheckNumber.Width = 0.5!
        '
        'lblTotal
        '
        Me.lblTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 5.5!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 0.0!
        Me.lblTotal.Width = 0.875!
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
        'txtInterestComment
        '
        Me.txtInterestComment.Height = 0.2!
        Me.txtInterestComment.Left = 1.625!
        Me.txtInterestComment.Name = "txtInterestComment"
        Me.txtInterestComment.Text = "Comment"
        Me.txtInterestComment.Top = 0.0!
        Me.txtInterestComment.Width = 4.75!
        '
        'Label28
        '
        Me.Label28.Height = 0.2!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 0.07291666!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "text-align: left"
        Me.Label28.Text = "Interest/Addition Notes:"
        Me.Label28.Top = 0.0!
        Me.Label28.Width = 1.552083!
        '
        'txtDeductComment
        '
        Me.txtDeductComment.Height = 0.2!
        Me.txtDeductComment.Left = 1.614583!
        Me.txtDeductComment.Name = "txtDeductComment"
        Me.txtDeductComment.Text = "Comment"
        Me.txtDeductComment.Top = 0.25!
        Me.txtDeductComment.Width = 4.75!
        '
        'Label29
        '
        Me.Label29.Height = 0.2!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 0.0625!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "text-align: left"
        Me.Label29.Text = "Fees/Deductions Notes:"
        Me.Label29.Top = 0.25!
        Me.Label29.Width = 1.552083!
        '
        'Label30
        '
        Me.Label30.Height = 0.2!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 0.0625!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "text-align: left"
        Me.Label30.Text = "General Notes:"
        Me.Label30.Top = 0.5!
        Me.Label30.Width = 1.552083!
        '
        'txtReconcileComment
        '
        Me.txtReconcileComment.Height = 0.2!
        Me.txtReconcileComment.Left = 1.614583!
        Me.txtReconcileComment.Name = "txtReconcileComment"
        Me.txtReconcileComment.Text = "Comment"
        Me.txtReconcileComment.Top = 0.5!
        Me.txtReconcileComment.Width = 4.75!
        '
        'rptReconcile
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.458333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
            "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStartBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInterest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRegBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOutDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOutChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRegEndBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatementLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatementBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotBalanced, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCheckNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInterestComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeductComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReconcileComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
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
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStartBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInterest As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDeducts As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDeposits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblChecks As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEndBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRegBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOutDeposits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOutChecks As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRegEndBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStatementLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStatementBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtNotBalanced As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGroupName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCheckNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtInterestComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDeductComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtReconcileComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
