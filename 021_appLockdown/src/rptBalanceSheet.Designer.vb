Partial Public Class rptBalanceSheet
   Inherits GrapeCity.ActiveReports.SectionReport

   Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
   Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
   Private WithEvents ghType As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
   Private WithEvents ghAccount As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
   Private WithEvents ghSubAccount As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
   Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
   Private WithEvents gfSubAccount As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
   Private WithEvents gfAccount As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
   Private WithEvents gfType As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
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
   Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblTypeName As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblAccountDBTotalHDR As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblAccountCRTotalHDR As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblAccountNumber As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblAccountName As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblSubAccountName As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblSubAccountNumber As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblDetailBalance As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblDetailName As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblSubTotal As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblSubAccountNumber2 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblSubAccountName2 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblAccountDBTotal As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblAccountCRTotal As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblAccountName2 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label
   Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
   Private lblTypeCRTotal As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblTypeDBTotal As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
   Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
   Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
   Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblDBTotal As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblCRTotal As GrapeCity.ActiveReports.SectionReportModel.Label

   Private Sub InitializeComponent()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptBalanceSheet))
      Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
      Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
      Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
      Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
      Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
      Me.ghType = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
      Me.gfType = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
      Me.ghAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
      Me.gfAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
      Me.ghSubAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
      Me.gfSubAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
      Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblTypeName = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblAccountDBTotalHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblAccountCRTotalHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblAccountName = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblSubAccountName = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblSubAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblDetailBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblDetailName = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblSubAccountNumber2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblSubAccountName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblAccountDBTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblAccountCRTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblAccountName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.lblTypeCRTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblTypeDBTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblDBTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblCRTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
      CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblAccountDBTotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblAccountCRTotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblSubAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblSubAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblDetailBalance, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblSubAccountNumber2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblSubAccountName2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblAccountDBTotal, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblAccountCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblAccountName2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblTypeCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblTypeDBTotal, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblDBTotal, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
      '
      'Detail
      '
      Me.Detail.ColumnSpacing = 0!
      Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDetailBalance, Me.lblDetailName})
      Me.Detail.Height = 0.2076389!
      Me.Detail.Name = "Detail"
      Me.Detail.Visible = False
      '
      'ReportHeader
      '
      Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
      Me.ReportHeader.Height = 0.7694445!
      Me.ReportHeader.Name = "ReportHeader"
      '
      'ReportFooter
      '
      Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDBTotal, Me.lblCRTotal})
      Me.ReportFooter.Height = 0.3020833!
      Me.ReportFooter.Name = "ReportFooter"
      '
      'PageHeader
      '
      Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage})
      Me.PageHeader.Height = 0.3333333!
      Me.PageHeader.Name = "PageHeader"
      '
      'PageFooter
      '
      Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
      Me.PageFooter.Height = 0.2708333!
      Me.PageFooter.Name = "PageFooter"
      '
      'ghType
      '
      Me.ghType.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTypeName})
      Me.ghType.DataField = "Type"
      Me.ghType.Height = 0.3333333!
      Me.ghType.Name = "ghType"
      Me.ghType.Visible = False
      '
      'gfType
      '
      Me.gfType.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTypeCRTotal, Me.lblTypeDBTotal})
      Me.gfType.Height = 0.28125!
      Me.gfType.Name = "gfType"
      Me.gfType.Visible = False
      '
      'ghAccount
      '
      Me.ghAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountDBTotalHDR, Me.lblAccountCRTotalHDR, Me.lblAccountNumber, Me.lblAccountName})
      Me.ghAccount.DataField = "AccountNumber"
      Me.ghAccount.Height = 0.1979167!
      Me.ghAccount.Name = "ghAccount"
      '
      'gfAccount
      '
      Me.gfAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountDBTotal, Me.lblAccountCRTotal, Me.lblAccountName2, Me.lblTotalLabel, Me.Line2})
      Me.gfAccount.Height = 0.5104167!
      Me.gfAccount.Name = "gfAccount"
      '
      'ghSubAccount
      '
      Me.ghSubAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubAccountName, Me.lblSubAccountNumber})
      Me.ghSubAccount.DataField = "SubAccountKey"
      Me.ghSubAccount.Height = 0.1763889!
      Me.ghSubAccount.Name = "ghSubAccount"
      Me.ghSubAccount.Visible = False
      '
      'gfSubAccount
      '
      Me.gfSubAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTotal, Me.lblSubAccountNumber2, Me.lblSubAccountName2})
      Me.gfSubAccount.Height = 0.1763889!
      Me.gfSubAccount.Name = "gfSubAccount"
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
      Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
      Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
      Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
      Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
      Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
      Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
      Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
      Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
      Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
      Me.Shape13.Top = 0.125!
      Me.Shape13.Width = 0.0625!
      '
      'Shape1
      '
      Me.Shape1.Height = 0.5!
      Me.Shape1.Left = 0.0625!
      Me.Shape1.Name = "Shape1"
      Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
      'lblTypeName
      '
      Me.lblTypeName.Height = 0.2!
      Me.lblTypeName.HyperLink = Nothing
      Me.lblTypeName.Left = 1.265625!
      Me.lblTypeName.Name = "lblTypeName"
      Me.lblTypeName.Style = "font-size: 12pt; font-weight: bold; text-align: center"
      Me.lblTypeName.Text = "Assets"
      Me.lblTypeName.Top = 0.0!
      Me.lblTypeName.Width = 3.927083!
      '
      'lblAccountDBTotalHDR
      '
      Me.lblAccountDBTotalHDR.Height = 0.2!
      Me.lblAccountDBTotalHDR.HyperLink = Nothing
      Me.lblAccountDBTotalHDR.Left = 5.5625!
      Me.lblAccountDBTotalHDR.Name = "lblAccountDBTotalHDR"
      Me.lblAccountDBTotalHDR.Style = "text-align: right; white-space: nowrap"
      Me.lblAccountDBTotalHDR.Text = "AcctDBTotal"
      Me.lblAccountDBTotalHDR.Top = 0.0!
      Me.lblAccountDBTotalHDR.Visible = False
      Me.lblAccountDBTotalHDR.Width = 0.8125!
      '
      'lblAccountCRTotalHDR
      '
      Me.lblAccountCRTotalHDR.Height = 0.2!
      Me.lblAccountCRTotalHDR.HyperLink = Nothing
      Me.lblAccountCRTotalHDR.Left = 4.760417!
      Me.lblAccountCRTotalHDR.Name = "lblAccountCRTotalHDR"
      Me.lblAccountCRTotalHDR.Style = "text-align: right; white-space: nowrap"
      Me.lblAccountCRTotalHDR.Text = "AcctCRTotal"
      Me.lblAccountCRTotalHDR.Top = 0.0!
      Me.lblAccountCRTotalHDR.Visible = False
      Me.lblAccountCRTotalHDR.Width = 0.8125!
      '
      'lblAccountNumber
      '
      Me.lblAccountNumber.Height = 0.1875!
      Me.lblAccountNumber.HyperLink = Nothing
      Me.lblAccountNumber.Left = 0.0625!
      Me.lblAccountNumber.Name = "lblAccountNumber"
      Me.lblAccountNumber.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
      Me.lblAccountNumber.Text = "Number"
      Me.lblAccountNumber.Top = 0.0!
      Me.lblAccountNumber.Width = 0.625!
      '
      'lblAccountName
      '
      Me.lblAccountName.Height = 0.1875!
      Me.lblAccountName.HyperLink = Nothing
      Me.lblAccountName.Left = 0.6875!
      Me.lblAccountName.Name = "lblAccountName"
      Me.lblAccountName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
      Me.lblAccountName.Text = "Account Name"
      Me.lblAccountName.Top = 0.0!
      Me.lblAccountName.Width = 3.927083!
      '
      'lblSubAccountName
      '
      Me.lblSubAccountName.Height = 0.1875!
      Me.lblSubAccountName.HyperLink = Nothing
      Me.lblSubAccountName.Left = 0.9375!
      Me.lblSubAccountName.Name = "lblSubAccountName"
      Me.lblSubAccountName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
      Me.lblSubAccountName.Text = "SubAccount Name"
      Me.lblSubAccountName.Top = 0.0!
      Me.lblSubAccountName.Width = 3.927083!
      '
      'lblSubAccountNumber
      '
      Me.lblSubAccountNumber.Height = 0.1875!
      Me.lblSubAccountNumber.HyperLink = Nothing
      Me.lblSubAccountNumber.Left = 0.3125!
      Me.lblSubAccountNumber.Name = "lblSubAccountNumber"
      Me.lblSubAccountNumber.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
      Me.lblSubAccountNumber.Text = "Number"
      Me.lblSubAccountNumber.Top = 0.0!
      Me.lblSubAccountNumber.Visible = False
      Me.lblSubAccountNumber.Width = 0.625!
      '
      'lblDetailBalance
      '
      Me.lblDetailBalance.Height = 0.2!
      Me.lblDetailBalance.HyperLink = Nothing
      Me.lblDetailBalance.Left = 4.0!
      Me.lblDetailBalance.Name = "lblDetailBalance"
      Me.lblDetailBalance.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap"
      Me.lblDetailBalance.Text = "Balance"
      Me.lblDetailBalance.Top = 0.0!
      Me.lblDetailBalance.Width = 0.8125!
      '
      'lblDetailName
      '
      Me.lblDetailName.Height = 0.2!
      Me.lblDetailName.HyperLink = Nothing
      Me.lblDetailName.Left = 0.6875!
      Me.lblDetailName.Name = "lblDetailName"
      Me.lblDetailName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
      Me.lblDetailName.Text = "Fund Balance - Commissary"
      Me.lblDetailName.Top = 0.0!
      Me.lblDetailName.Width = 3.3125!
      '
      'lblSubTotal
      '
      Me.lblSubTotal.Height = 0.1875!
      Me.lblSubTotal.HyperLink = Nothing
      Me.lblSubTotal.Left = 4.0!
      Me.lblSubTotal.Name = "lblSubTotal"
      Me.lblSubTotal.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap"
      Me.lblSubTotal.Text = "TypeDBTotal"
      Me.lblSubTotal.Top = 0.0!
      Me.lblSubTotal.Width = 0.8125!
      '
      'lblSubAccountNumber2
      '
      Me.lblSubAccountNumber2.Height = 0.1875!
      Me.lblSubAccountNumber2.HyperLink = Nothing
      Me.lblSubAccountNumber2.Left = 0.3125!
      Me.lblSubAccountNumber2.Name = "lblSubAccountNumber2"
      Me.lblSubAccountNumber2.Style = "font-size: 9.75pt; font-weight: normal; text-align: right; white-space: nowrap; d" &
    "do-char-set: 0"
      Me.lblSubAccountNumber2.Text = "Number"
      Me.lblSubAccountNumber2.Top = 0.0!
      Me.lblSubAccountNumber2.Visible = False
      Me.lblSubAccountNumber2.Width = 0.625!
      '
      'lblSubAccountName2
      '
      Me.lblSubAccountName2.Height = 0.1875!
      Me.lblSubAccountName2.HyperLink = Nothing
      Me.lblSubAccountName2.Left = 0.9375!
      Me.lblSubAccountName2.Name = "lblSubAccountName2"
      Me.lblSubAccountName2.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
      Me.lblSubAccountName2.Text = "SubAccount Name"
      Me.lblSubAccountName2.Top = 0.0!
      Me.lblSubAccountName2.Width = 3.0625!
      '
      'lblAccountDBTotal
      '
      Me.lblAccountDBTotal.Height = 0.2!
      Me.lblAccountDBTotal.HyperLink = Nothing
      Me.lblAccountDBTotal.Left = 5.572917!
      Me.lblAccountDBTotal.Name = "lblAccountDBTotal"
      Me.lblAccountDBTotal.Style = "text-align: right; white-space: nowrap"
      Me.lblAccountDBTotal.Text = "AcctDBTotal"
      Me.lblAccountDBTotal.Top = 0.0!
      Me.lblAccountDBTotal.Width = 0.8125!
      '
      'lblAccountCRTotal
      '
      Me.lblAccountCRTotal.Height = 0.2!
      Me.lblAccountCRTotal.HyperLink = Nothing
      Me.lblAccountCRTotal.Left = 4.75!
      Me.lblAccountCRTotal.Name = "lblAccountCRTotal"
      Me.lblAccountCRTotal.Style = "text-align: right; white-space: nowrap"
      Me.lblAccountCRTotal.Text = "AcctCRTotal"
      Me.lblAccountCRTotal.Top = 0.0!
      Me.lblAccountCRTotal.Width = 0.8125!
      '
      'lblAccountName2
      '
      Me.lblAccountName2.Height = 0.2!
      Me.lblAccountName2.HyperLink = Nothing
      Me.lblAccountName2.Left = 1.4375!
      Me.lblAccountName2.Name = "lblAccountName2"
      Me.lblAccountName2.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
      Me.lblAccountName2.Text = "Account Name"
      Me.lblAccountName2.Top = 0.0!
      Me.lblAccountName2.Width = 3.3125!
      '
      'lblTotalLabel
      '
      Me.lblTotalLabel.Height = 0.2!
      Me.lblTotalLabel.HyperLink = Nothing
      Me.lblTotalLabel.Left = 0.9375!
      Me.lblTotalLabel.Name = "lblTotalLabel"
      Me.lblTotalLabel.Style = "font-size: 9.75pt; font-weight: normal; text-align: center; white-space: nowrap; d" &
    "do-char-set: 0"
      Me.lblTotalLabel.Text = "Total:"
      Me.lblTotalLabel.Top = 0.0!
      Me.lblTotalLabel.Width = 0.5!
      '
      'Line2
      '
      Me.Line2.Height = 0.0!
      Me.Line2.Left = 0.9375!
      Me.Line2.LineWeight = 1.0!
      Me.Line2.Name = "Line2"
      Me.Line2.Top = 0.0!
      Me.Line2.Width = 3.875!
      Me.Line2.X1 = 0.9375!
      Me.Line2.X2 = 4.8125!
      Me.Line2.Y1 = 0.0!
      Me.Line2.Y2 = 0.0!
      '
      'lblTypeCRTotal
      '
      Me.lblTypeCRTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblTypeCRTotal.Height = 0.2!
      Me.lblTypeCRTotal.HyperLink = Nothing
      Me.lblTypeCRTotal.Left = 4.75!
      Me.lblTypeCRTotal.Name = "lblTypeCRTotal"
      Me.lblTypeCRTotal.Style = "text-align: right; white-space: nowrap"
      Me.lblTypeCRTotal.Text = "TypeCRTotal"
      Me.lblTypeCRTotal.Top = 0.0625!
      Me.lblTypeCRTotal.Width = 0.8125!
      '
      'lblTypeDBTotal
      '
      Me.lblTypeDBTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblTypeDBTotal.Height = 0.2!
      Me.lblTypeDBTotal.HyperLink = Nothing
      Me.lblTypeDBTotal.Left = 5.5625!
      Me.lblTypeDBTotal.Name = "lblTypeDBTotal"
      Me.lblTypeDBTotal.Style = "text-align: right; white-space: nowrap"
      Me.lblTypeDBTotal.Text = "TypeDBTotal"
      Me.lblTypeDBTotal.Top = 0.0625!
      Me.lblTypeDBTotal.Width = 0.8125!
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
      'lblDBTotal
      '
      Me.lblDBTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
      Me.lblDBTotal.Height = 0.2!
      Me.lblDBTotal.HyperLink = Nothing
      Me.lblDBTotal.Left = 5.5625!
      Me.lblDBTotal.Name = "lblDBTotal"
      Me.lblDBTotal.Style = "text-align: right"
      Me.lblDBTotal.Text = "TypeDBTotal"
      Me.lblDBTotal.Top = 0.0625!
      Me.lblDBTotal.Width = 0.8125!
      '
      'lblCRTotal
      '
      Me.lblCRTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
      Me.lblCRTotal.Height = 0.2!
      Me.lblCRTotal.HyperLink = Nothing
      Me.lblCRTotal.Left = 4.75!
      Me.lblCRTotal.Name = "lblCRTotal"
      Me.lblCRTotal.Style = "text-align: right"
      Me.lblCRTotal.Text = "TypeCRTotal"
      Me.lblCRTotal.Top = 0.0625!
      Me.lblCRTotal.Width = 0.8125!
      '
      'rptBalanceSheet
      '
      Me.MasterReport = False
      Me.PageSettings.PaperHeight = 11.0!
      Me.PageSettings.PaperWidth = 8.5!
      Me.PrintWidth = 6.458333!
      Me.Sections.Add(Me.ReportHeader)
      Me.Sections.Add(Me.PageHeader)
      Me.Sections.Add(Me.ghType)
      Me.Sections.Add(Me.ghAccount)
      Me.Sections.Add(Me.ghSubAccount)
      Me.Sections.Add(Me.Detail)
      Me.Sections.Add(Me.gfSubAccount)
      Me.Sections.Add(Me.gfAccount)
      Me.Sections.Add(Me.gfType)
      Me.Sections.Add(Me.PageFooter)
      Me.Sections.Add(Me.ReportFooter)
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: " &
            "bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
      CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblTypeName, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblAccountDBTotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblAccountCRTotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblAccountName, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblSubAccountName, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblSubAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblDetailBalance, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblSubAccountNumber2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblSubAccountName2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblAccountDBTotal, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblAccountCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblAccountName2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblTypeCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblTypeDBTotal, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblDBTotal, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

   End Sub

End Class
