Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class rptTransReceiptThermal
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTransReceiptThermal))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcctNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PicSignature = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtReprint = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDisclaimer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtReleaseVerbiageOutput = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblLogBy = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblAddNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPriorBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPriorBalanceLabel = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReprint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReleaseVerbiageOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLogBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriorBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriorBalanceLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.lblBillAmount, Me.lblType, Me.txtComment, Me.Label22})
        Me.Detail.Height = 0.4895833!
        Me.Detail.Name = "Detail"
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 1.75!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-size: 8.75pt; text-align: right; vertical-align: top; white-space: nowrap; dd" & _
            "o-char-set: 1"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.8125!
        '
        'lblBillAmount
        '
        Me.lblBillAmount.Height = 0.2!
        Me.lblBillAmount.HyperLink = Nothing
        Me.lblBillAmount.Left = 1.375!
        Me.lblBillAmount.Name = "lblBillAmount"
        Me.lblBillAmount.Style = "font-size: 8.75pt; text-align: center; vertical-align: top; white-space: nowrap; d" & _
            "do-char-set: 1"
        Me.lblBillAmount.Text = "AMOUNT"
        Me.lblBillAmount.Top = 0.0!
        Me.lblBillAmount.Visible = False
        Me.lblBillAmount.Width = 1.1875!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 0.05208326!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "font-size: 8.75pt; text-align: left; vertical-align: top; white-space: nowrap; ddo-" & _
            "char-set: 1"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0.0!
        Me.lblType.Width = 0.6979167!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 0.75!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 7pt; vertical-align: top; ddo-char-set: 1"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.25!
        Me.txtComment.Width = 1.8125!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0.05208326!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 7pt; text-align: left; vertical-align: top; white-space: nowrap; ddo-ch" & _
            "ar-set: 1"
        Me.Label22.Text = "Comment:"
        Me.Label22.Top = 0.25!
        Me.Label22.Width = 0.6979167!
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line4, Me.Label21, Me.txtBalance, Me.txtAcct, Me.txtAcctNumber, Me.PicSignature, Me.txtReprint, Me.txtDisclaimer, Me.Label23, Me.txtReleaseVerbiageOutput})
        Me.ReportFooter.Height = 1.949!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0625!
        Me.Line4.Width = 2.5!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 2.5625!
        Me.Line4.Y1 = 0.0625!
        Me.Line4.Y2 = 0.0625!
        '
        'Label21
        '
        Me.Label21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.05250002!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 8.75pt; text-align: left; ddo-char-set: 1"
        Me.Label21.Text = "Sign:"
        Me.Label21.Top = 1.2065!
        Me.Label21.Width = 2.5!
        '
        'txtBalance
        '
        Me.txtBalance.Height = 0.2!
        Me.txtBalance.Left = 1.6875!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Style = "font-size: 8.75pt; text-align: right; vertical-align: middle; white-space: nowrap" & _
            "; ddo-char-set: 1"
        Me.txtBalance.Text = "Balance"
        Me.txtBalance.Top = 0.375!
        Me.txtBalance.Width = 0.875!
        '
        'txtAcct
        '
        Me.txtAcct.Height = 0.2!
        Me.txtAcct.Left = 0.0625!
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.Style = "font-size: 8.75pt; text-align: right; vertical-align: middle; white-space: nowrap; " & _
            "ddo-char-set: 1"
        Me.txtAcct.Text = "Account Name"
        Me.txtAcct.Top = 0.375!
        Me.txtAcct.Width = 1.625!
        '
        'txtAcctNumber
        '
        Me.txtAcctNumber.Height = 0.2!
        Me.txtAcctNumber.Left = 0.0625!
        Me.txtAcctNumber.Name = "txtAcctNumber"
        Me.txtAcctNumber.Style = "font-size: 8pt; text-align: left; vertical-align: middle; white-space: nowrap; dd" & _
            "o-char-set: 1"
        Me.txtAcctNumber.Text = "Account #"
        Me.txtAcctNumber.Top = 0.125!
        Me.txtAcctNumber.Width = 1.9375!
        '
        'PicSignature
        '
        Me.PicSignature.Height = 0.376!
        Me.PicSignature.ImageData = Nothing
        Me.PicSignature.Left = 0.365!
        Me.PicSignature.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PicSignature.Name = "PicSignature"
        Me.PicSignature.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.PicSignature.Top = 1.019!
        Me.PicSignature.Width = 2.17!
        '
        'txtReprint
        '
        Me.txtReprint.Height = 0.2!
        Me.txtReprint.Left = 1.688!
        Me.txtReprint.Name = "txtReprint"
        Me.txtReprint.Style = "font-size: 10pt; text-align: right; vertical-align: middle; white-space: nowrap; " & _
            "ddo-char-set: 1"
        Me.txtReprint.Text = "RePrint"
        Me.txtReprint.Top = 0.563!
        Me.txtReprint.Visible = False
        Me.txtReprint.Width = 0.875!
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Height = 0.2!
        Me.txtDisclaimer.Left = 0.05250002!
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.Style = "font-size: 8pt; text-align: left; vertical-align: middle; white-space: inherit; dd" & _
            "o-char-set: 1"
        Me.txtDisclaimer.Text = "Disclaimer"
        Me.txtDisclaimer.Top = 1.7065!
        Me.txtDisclaimer.Width = 2.5!
        '
        'Label23
        '
        Me.Label23.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.05300002!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-size: 8.75pt; text-align: left; ddo-char-set: 1"
        Me.Label23.Text = ""
        Me.Label23.Top = 1.4565!
        Me.Label23.Width = 2.5!
        '
        'txtReleaseVerbiageOutput
        '
        Me.txtReleaseVerbiageOutput.CanShrink = True
        Me.txtReleaseVerbiageOutput.Height = 0.0625!
        Me.txtReleaseVerbiageOutput.Left = 0.06579149!
        Me.txtReleaseVerbiageOutput.Name = "txtReleaseVerbiageOutput"
        Me.txtReleaseVerbiageOutput.Style = "font-size: 8pt; vertical-align: top; ddo-char-set: 1"
        Me.txtReleaseVerbiageOutput.Text = Nothing
        Me.txtReleaseVerbiageOutput.Top = 0.84375!
        Me.txtReleaseVerbiageOutput.Visible = False
        Me.txtReleaseVerbiageOutput.Width = 2.483!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblLogBy, Me.lblLocation, Me.lblDate, Me.Line2, Me.lblName, Me.Line3, Me.lblAddNumber, Me.lblSiteName, Me.lblReference, Me.txtPriorBalance, Me.txtPriorBalanceLabel})
        Me.PageHeader.Height = 2.041667!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblLogBy
        '
        Me.lblLogBy.Height = 0.1875!
        Me.lblLogBy.HyperLink = Nothing
        Me.lblLogBy.Left = 0.0625!
        Me.lblLogBy.Name = "lblLogBy"
        Me.lblLogBy.Style = "font-size: 8.75pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblLogBy.Text = "By: ADMIN From: Cash Drawer #1"
        Me.lblLogBy.Top = 1.5!
        Me.lblLogBy.Width = 2.5625!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.1875!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.0625!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "font-size: 8.75pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblLocation.Text = "Location: UNIT 1 POD A CELL 3"
        Me.lblLocation.Top = 1.25!
        Me.lblLocation.Width = 2.5625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.5625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 10pt; text-align: center; white-space: nowrap; ddo-char-set: 1"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.3125!
        Me.lblDate.Width = 1.875!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 2.0!
        Me.Line2.Width = 2.5625!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 2.625!
        Me.Line2.Y1 = 2.0!
        Me.Line2.Y2 = 2.0!
        '
        'lblName
        '
        Me.lblName.Height = 0.25!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.0625!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "font-size: 8.75pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblName.Text = "Inmate, John Doe"
        Me.lblName.Top = 0.9375!
        Me.lblName.Width = 2.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.9375!
        Me.Line3.Width = 2.5625!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 2.625!
        Me.Line3.Y1 = 1.9375!
        Me.Line3.Y2 = 1.9375!
        '
        'lblAddNumber
        '
        Me.lblAddNumber.Height = 0.25!
        Me.lblAddNumber.HyperLink = Nothing
        Me.lblAddNumber.Left = 0.0625!
        Me.lblAddNumber.Name = "lblAddNumber"
        Me.lblAddNumber.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblAddNumber.Text = "Reference"
        Me.lblAddNumber.Top = 0.0625!
        Me.lblAddNumber.Width = 0.6875!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.25!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 0.0625!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 12pt; text-align: center; white-space: nowrap"
        Me.lblSiteName.Text = "SITE NAME"
        Me.lblSiteName.Top = 0.625!
        Me.lblSiteName.Width = 2.5625!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.25!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 2.0!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap"
        Me.lblReference.Text = "Reference"
        Me.lblReference.Top = 0.0625!
        Me.lblReference.Width = 0.625!
        '
        'txtPriorBalance
        '
        Me.txtPriorBalance.Height = 0.2!
        Me.txtPriorBalance.Left = 1.75!
        Me.txtPriorBalance.Name = "txtPriorBalance"
        Me.txtPriorBalance.Style = "font-size: 8.75pt; text-align: right; vertical-align: middle; white-space: nowrap" & _
            "; ddo-char-set: 1"
        Me.txtPriorBalance.Text = "Balance"
        Me.txtPriorBalance.Top = 1.75!
        Me.txtPriorBalance.Width = 0.875!
        '
        'txtPriorBalanceLabel
        '
        Me.txtPriorBalanceLabel.Height = 0.2!
        Me.txtPriorBalanceLabel.Left = 0.625!
        Me.txtPriorBalanceLabel.Name = "txtPriorBalanceLabel"
        Me.txtPriorBalanceLabel.Style = "font-size: 8.75pt; text-align: right; vertical-align: middle; white-space: nowrap" & _
            "; ddo-char-set: 1"
        Me.txtPriorBalanceLabel.Text = "Prior Balance:"
        Me.txtPriorBalanceLabel.Top = 1.75!
        Me.txtPriorBalanceLabel.Width = 1.0!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'rptTransReceiptThermal
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.DefaultPaperSource = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Left = 0.2!
        Me.PageSettings.Margins.Right = 0.0!
        Me.PageSettings.Margins.Top = 0.3!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 20.0!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperName = "Custom paper"
        Me.PageSettings.PaperSource = System.Drawing.Printing.PaperSourceKind.Custom
        Me.PageSettings.PaperSourceName = "Roll Paper"
        Me.PageSettings.PaperWidth = 3.15!
        Me.PrintWidth = 2.614583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " & _
                    "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReprint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReleaseVerbiageOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLogBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriorBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriorBalanceLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblLogBy As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblAddNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReference As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPriorBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPriorBalanceLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBillAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcctNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private PicSignature As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private txtReprint As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtReleaseVerbiageOutput As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDisclaimer As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
