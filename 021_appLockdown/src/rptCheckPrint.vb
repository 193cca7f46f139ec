' Prints a batch of checks as an unbound section report, one Detail section per transaction.
' ReportStart runs first: it adds custom text boxes from user options, reads the list of control
' names to hide, loads the signature and logo images, and sets the MICR controls' visibility and
' fonts. FetchData then advances the enumerator set up by the Transactions property and stores the
' current item in _Transaction. Each Detail_Format positions every control from saved settings and
' fills dates, payee, amounts, words, photos and memo text, the last of which is built from
' contact or transaction-detail addresses. It then copies text, size and font from each original
' control onto its custom copy. Transactions and Residents must be set before the report runs, and
' the Transactions setter also caches the bank accounts that the MICR lines read.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports DDCssLib
Imports libLockdown
Imports System.Text.RegularExpressions

''' <summary>
''' One detail section prints each check. Each Format places the controls from saved settings and
''' fills them from the current transaction.
''' </summary>
Public Class rptCheckPrint
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' InitializeComponent must run first because it creates Detail and gives it the 9-inch height
    ''' that a saved option may then replace.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the ActiveReports Designer
        InitializeComponent()

        ' A nonzero saved height replaces the designer's 9 inches. Saved Y positions scale with
        ' this height, so changing it moves every control vertically.
        If Globals.GlobalSettings.UserOptions.CheckPrintDetailHeight <> 0 Then
            Me.Detail.Height = Globals.GlobalSettings.UserOptions.CheckPrintDetailHeight
        End If
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCheckPrint))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.picLogo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.lblVoid = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateLabel1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateLabel2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountLabel1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountLabel2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMemoLabel1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMemoLabel2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayTo1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayTo2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayTo3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPaidBy1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPaidBy2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPaidToLabel1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPaidToLabel2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountInWords = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtMemo1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMemo2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMemo3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPaidByLabel1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPaidByLabel2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRcpt1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRcpt2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.picSignature = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.picResident1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.picResident2 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.lblCheckNumber1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckNumber2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMicrRouting = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMicrCheckNum = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMicrAccount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAccountInfo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBankInfo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSignatureLine = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMemoLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMemoLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayTo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayTo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayTo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaidBy1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaidBy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaidToLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaidToLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountInWords, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaidByLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaidByLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRcpt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRcpt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picResident1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picResident2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckNumber1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckNumber2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMicrRouting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMicrCheckNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMicrAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSignatureLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picLogo, Me.lblVoid, Me.lblDateLabel1, Me.lblDateLabel2, Me.lblDate1, Me.lblDate2, Me.lblDate3, Me.lblAmountLabel1, Me.lblAmountLabel2, Me.lblMemoLabel1, Me.lblMemoLabel2, Me.lblPayTo1, Me.lblPayTo2, Me.lblPayTo3, Me.lblPaidBy1, Me.lblPaidBy2, Me.lblPaidToLabel1, Me.lblPaidToLabel2, Me.lblAmountInWords, Me.txtMemo1, Me.txtMemo2, Me.txtMemo3, Me.lblPaidByLabel1, Me.lblPaidByLabel2, Me.lblAmount1, Me.lblAmount2, Me.lblAmount3, Me.lblRcpt1, Me.lblRcpt2, Me.picSignature, Me.picResident1, Me.picResident2, Me.lblCheckNumber1, Me.lblCheckNumber2, Me.lblMicrRouting, Me.lblMicrCheckNum, Me.lblMicrAccount, Me.txtAccountInfo, Me.txtBankInfo, Me.lblSignatureLine})
        Me.Detail.Height = 9.0!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'picLogo
        '
        Me.picLogo.Height = 0.625!
        Me.picLogo.ImageData = CType(resources.GetObject("picLogo.ImageData"), System.IO.Stream)
        Me.picLogo.Left = 3.875!
        Me.picLogo.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Solid
        Me.picLogo.Name = "picLogo"
        Me.picLogo.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.picLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picLogo.Top = 5.5!
        Me.picLogo.Width = 0.8125!
        '
        'lblVoid
        '
        Me.lblVoid.Height = 1.45!
        Me.lblVoid.HyperLink = Nothing
        Me.lblVoid.Left = 0.0625!
        Me.lblVoid.Name = "lblVoid"
        Me.lblVoid.Style = "color: #E0E0E0; font-size: 108pt; font-weight: bold; text-align: center; vertica" &
    "l-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblVoid.Text = "VOID"
        Me.lblVoid.Top = 2.875!
        Me.lblVoid.Visible = False
        Me.lblVoid.Width = 3.9375!
        '
        'lblDateLabel1
        '
        Me.lblDateLabel1.Height = 0.2!
        Me.lblDateLabel1.HyperLink = Nothing
        Me.lblDateLabel1.Left = 0.05208326!
        Me.lblDateLabel1.Name = "lblDateLabel1"
        Me.lblDateLabel1.Style = "text-align: left; vertical-align: middle"
        Me.lblDateLabel1.Text = "Date:"
        Me.lblDateLabel1.Top = 0.0!
        Me.lblDateLabel1.Width = 0.4479167!
        '
        'lblDateLabel2
        '
        Me.lblDateLabel2.Height = 0.2!
        Me.lblDateLabel2.HyperLink = Nothing
        Me.lblDateLabel2.Left = 0.0625!
        Me.lblDateLabel2.Name = "lblDateLabel2"
        Me.lblDateLabel2.Style = "text-align: left; vertical-align: middle"
        Me.lblDateLabel2.Text = "Date:"
        Me.lblDateLabel2.Top = 0.1875!
        Me.lblDateLabel2.Width = 0.4479167!
        '
        'lblDate1
        '
        Me.lblDate1.Height = 0.2!
        Me.lblDate1.HyperLink = Nothing
        Me.lblDate1.Left = 0.0625!
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Style = "text-align: left; vertical-align: middle"
        Me.lblDate1.Text = "1/31/04"
        Me.lblDate1.Top = 0.5!
        Me.lblDate1.Width = 0.75!
        '
        'lblDate2
        '
        Me.lblDate2.Height = 0.2!
        Me.lblDate2.HyperLink = Nothing
        Me.lblDate2.Left = 0.0625!
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Style = "text-align: left; vertical-align: middle"
        Me.lblDate2.Text = "1/31/04"
        Me.lblDate2.Top = 0.6875!
        Me.lblDate2.Width = 0.75!
        '
        'lblDate3
        '
        Me.lblDate3.Height = 0.2!
        Me.lblDate3.HyperLink = Nothing
        Me.lblDate3.Left = 0.0625!
        Me.lblDate3.Name = "lblDate3"
        Me.lblDate3.Style = "text-align: left; vertical-align: middle"
        Me.lblDate3.Text = "1/31/04"
        Me.lblDate3.Top = 0.875!
        Me.lblDate3.Width = 0.75!
        '
        'lblAmountLabel1
        '
        Me.lblAmountLabel1.Height = 0.2!
        Me.lblAmountLabel1.HyperLink = Nothing
        Me.lblAmountLabel1.Left = 0.0625!
        Me.lblAmountLabel1.Name = "lblAmountLabel1"
        Me.lblAmountLabel1.Style = "text-align: left; vertical-align: middle"
        Me.lblAmountLabel1.Text = "Amount:"
        Me.lblAmountLabel1.Top = 1.125!
        Me.lblAmountLabel1.Width = 0.75!
        '
        'lblAmountLabel2
        '
        Me.lblAmountLabel2.Height = 0.2!
        Me.lblAmountLabel2.HyperLink = Nothing
        Me.lblAmountLabel2.Left = 0.0625!
        Me.lblAmountLabel2.Name = "lblAmountLabel2"
        Me.lblAmountLabel2.Style = "text-align: left; vertical-align: middle"
        Me.lblAmountLabel2.Text = "Amount:"
        Me.lblAmountLabel2.Top = 1.3125!
        Me.lblAmountLabel2.Width = 0.75!
        '
        'lblMemoLabel1
        '
        Me.lblMemoLabel1.Height = 0.2!
        Me.lblMemoLabel1.HyperLink = Nothing
        Me.lblMemoLabel1.Left = 1.0!
        Me.lblMemoLabel1.Name = "lblMemoLabel1"
        Me.lblMemoLabel1.Style = "text-align: left; vertical-align: middle"
        Me.lblMemoLabel1.Text = "Memo:"
        Me.lblMemoLabel1.Top = 0.0!
        Me.lblMemoLabel1.Width = 0.75!
        '
        'lblMemoLabel2
        '
        Me.lblMemoLabel2.Height = 0.2!
        Me.lblMemoLabel2.HyperLink = Nothing
        Me.lblMemoLabel2.Left = 1.0!
        Me.lblMemoLabel2.Name = "lblMemoLabel2"
        Me.lblMemoLabel2.Style = "text-align: left; vertical-align: middle"
        Me.lblMemoLabel2.Text = "Memo:"
        Me.lblMemoLabel2.Top = 0.1875!
        Me.lblMemoLabel2.Width = 0.75!
        '
        'lblPayTo1
        '
        Me.lblPayTo1.Height = 0.2!
        Me.lblPayTo1.HyperLink = Nothing
        Me.lblPayTo1.Left = 1.0!
        Me.lblPayTo1.Name = "lblPayTo1"
        Me.lblPayTo1.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblPayTo1.Text = "PAYABLE TO"
        Me.lblPayTo1.Top = 0.5!
        Me.lblPayTo1.Width = 3.6!
        '
        'lblPayTo2
        '
        Me.lblPayTo2.Height = 0.2!
        Me.lblPayTo2.HyperLink = Nothing
        Me.lblPayTo2.Left = 1.0!
        Me.lblPayTo2.Name = "lblPayTo2"
        Me.lblPayTo2.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblPayTo2.Text = "PAYABLE TO"
        Me.lblPayTo2.Top = 0.6875!
        Me.lblPayTo2.Width = 3.6!
        '
        'lblPayTo3
        '
        Me.lblPayTo3.Height = 0.2!
        Me.lblPayTo3.HyperLink = Nothing
        Me.lblPayTo3.Left = 1.0!
        Me.lblPayTo3.Name = "lblPayTo3"
        Me.lblPayTo3.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblPayTo3.Text = "PAYABLE TO"
        Me.lblPayTo3.Top = 0.875!
        Me.lblPayTo3.Width = 3.6!
        '
        'lblPaidBy1
        '
        Me.lblPaidBy1.Height = 0.2!
        Me.lblPaidBy1.HyperLink = Nothing
        Me.lblPaidBy1.Left = 1.0!
        Me.lblPaidBy1.Name = "lblPaidBy1"
        Me.lblPaidBy1.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblPaidBy1.Text = "PAIDBY"
        Me.lblPaidBy1.Top = 1.125!
        Me.lblPaidBy1.Width = 3.6!
        '
        'lblPaidBy2
        '
        Me.lblPaidBy2.Height = 0.2!
        Me.lblPaidBy2.HyperLink = Nothing
        Me.lblPaidBy2.Left = 1.0!
        Me.lblPaidBy2.Name = "lblPaidBy2"
        Me.lblPaidBy2.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblPaidBy2.Text = "PAIDBY"
        Me.lblPaidBy2.Top = 1.3125!
        Me.lblPaidBy2.Width = 3.6!
        '
        'lblPaidToLabel1
        '
        Me.lblPaidToLabel1.Height = 0.2!
        Me.lblPaidToLabel1.HyperLink = Nothing
        Me.lblPaidToLabel1.Left = 2.0!
        Me.lblPaidToLabel1.Name = "lblPaidToLabel1"
        Me.lblPaidToLabel1.Style = "text-align: left; vertical-align: middle"
        Me.lblPaidToLabel1.Text = "Paid To:"
        Me.lblPaidToLabel1.Top = 0.0!
        Me.lblPaidToLabel1.Width = 0.75!
        '
        'lblPaidToLabel2
        '
        Me.lblPaidToLabel2.Height = 0.2!
        Me.lblPaidToLabel2.HyperLink = Nothing
        Me.lblPaidToLabel2.Left = 2.0!
        Me.lblPaidToLabel2.Name = "lblPaidToLabel2"
        Me.lblPaidToLabel2.Style = "text-align: left; vertical-align: middle"
        Me.lblPaidToLabel2.Text = "Paid To:"
        Me.lblPaidToLabel2.Top = 0.1875!
        Me.lblPaidToLabel2.Width = 0.75!
        '
        'lblAmountInWords
        '
        Me.lblAmountInWords.Height = 0.2!
        Me.lblAmountInWords.HyperLink = Nothing
        Me.lblAmountInWords.Left = 0.0625!
        Me.lblAmountInWords.Name = "lblAmountInWords"
        Me.lblAmountInWords.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblAmountInWords.Text = "AMOUNT IN WORDS"
        Me.lblAmountInWords.Top = 1.8125!
        Me.lblAmountInWords.Width = 6.9375!
        '
        'txtMemo1
        '
        Me.txtMemo1.Height = 0.625!
        Me.txtMemo1.Left = 0.0625!
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.Text = "MEMO"
        Me.txtMemo1.Top = 1.8125!
        Me.txtMemo1.Width = 2.938!
        '
        'txtMemo2
        '
        Me.txtMemo2.Height = 0.625!
        Me.txtMemo2.Left = 0.0625!
        Me.txtMemo2.Name = "txtMemo2"
        Me.txtMemo2.Text = "MEMO"
        Me.txtMemo2.Top = 2.5625!
        Me.txtMemo2.Width = 2.938!
        '
        'txtMemo3
        '
        Me.txtMemo3.Height = 0.625!
        Me.txtMemo3.Left = 0.0625!
        Me.txtMemo3.Name = "txtMemo3"
        Me.txtMemo3.Text = "MEMO"
        Me.txtMemo3.Top = 3.0625!
        Me.txtMemo3.Width = 2.938!
        '
        'lblPaidByLabel1
        '
        Me.lblPaidByLabel1.Height = 0.2!
        Me.lblPaidByLabel1.HyperLink = Nothing
        Me.lblPaidByLabel1.Left = 3.0!
        Me.lblPaidByLabel1.Name = "lblPaidByLabel1"
        Me.lblPaidByLabel1.Style = "text-align: left; vertical-align: middle"
        Me.lblPaidByLabel1.Text = "Paid By:"
        Me.lblPaidByLabel1.Top = 0.0!
        Me.lblPaidByLabel1.Width = 0.75!
        '
        'lblPaidByLabel2
        '
        Me.lblPaidByLabel2.Height = 0.2!
        Me.lblPaidByLabel2.HyperLink = Nothing
        Me.lblPaidByLabel2.Left = 3.0!
        Me.lblPaidByLabel2.Name = "lblPaidByLabel2"
        Me.lblPaidByLabel2.Style = "text-align: left; vertical-align: middle"
        Me.lblPaidByLabel2.Text = "Paid By:"
        Me.lblPaidByLabel2.Top = 0.1875!
        Me.lblPaidByLabel2.Width = 0.75!
        '
        'lblAmount1
        '
        Me.lblAmount1.Height = 0.2!
        Me.lblAmount1.HyperLink = Nothing
        Me.lblAmount1.Left = 3.25!
        Me.lblAmount1.Name = "lblAmount1"
        Me.lblAmount1.Style = "text-align: left; vertical-align: middle"
        Me.lblAmount1.Text = "AMOUNT"
        Me.lblAmount1.Top = 2.0625!
        Me.lblAmount1.Width = 1.0!
        '
        'lblAmount2
        '
        Me.lblAmount2.Height = 0.2!
        Me.lblAmount2.HyperLink = Nothing
        Me.lblAmount2.Left = 3.25!
        Me.lblAmount2.Name = "lblAmount2"
        Me.lblAmount2.Style = "text-align: left; vertical-align: middle"
        Me.lblAmount2.Text = "AMOUNT"
        Me.lblAmount2.Top = 2.25!
        Me.lblAmount2.Width = 1.0!
        '
        'lblAmount3
        '
        Me.lblAmount3.Height = 0.2!
        Me.lblAmount3.HyperLink = Nothing
        Me.lblAmount3.Left = 3.25!
        Me.lblAmount3.Name = "lblAmount3"
        Me.lblAmount3.Style = "text-align: left; vertical-align: middle"
        Me.lblAmount3.Text = "AMOUNT"
        Me.lblAmount3.Top = 2.4375!
        Me.lblAmount3.Width = 1.0!
        '
        'lblRcpt1
        '
        Me.lblRcpt1.Height = 0.2!
        Me.lblRcpt1.HyperLink = Nothing
        Me.lblRcpt1.Left = 5.125!
        Me.lblRcpt1.Name = "lblRcpt1"
        Me.lblRcpt1.Style = "text-align: left; vertical-align: middle"
        Me.lblRcpt1.Text = "Rcpt:  12345    Check #12345"
        Me.lblRcpt1.Top = 0.6875!
        Me.lblRcpt1.Width = 2.3125!
        '
        'lblRcpt2
        '
        Me.lblRcpt2.Height = 0.2!
        Me.lblRcpt2.HyperLink = Nothing
        Me.lblRcpt2.Left = 5.125!
        Me.lblRcpt2.Name = "lblRcpt2"
        Me.lblRcpt2.Style = "text-align: left; vertical-align: middle"
        Me.lblRcpt2.Text = "Rcpt:  12345    Check #12345"
        Me.lblRcpt2.Top = 0.875!
        Me.lblRcpt2.Width = 2.3125!
        '
        'picSignature
        '
        Me.picSignature.Height = 1.125!
        Me.picSignature.ImageData = CType(resources.GetObject("picSignature.ImageData"), System.IO.Stream)
        Me.picSignature.Left = 4.125!
        Me.picSignature.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picSignature.Name = "picSignature"
        Me.picSignature.Top = 3.1875!
        Me.picSignature.Width = 3.0!
        '
        'picResident1
        '
        Me.picResident1.Height = 0.875!
        Me.picResident1.ImageData = Nothing
        Me.picResident1.Left = 4.4375!
        Me.picResident1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picResident1.Name = "picResident1"
        Me.picResident1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picResident1.Top = 2.0!
        Me.picResident1.Width = 1.0!
        '
        'picResident2
        '
        Me.picResident2.Height = 0.875!
        Me.picResident2.ImageData = Nothing
        Me.picResident2.Left = 5.4375!
        Me.picResident2.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picResident2.Name = "picResident2"
        Me.picResident2.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picResident2.Top = 2.0!
        Me.picResident2.Width = 1.0!
        '
        'lblCheckNumber1
        '
        Me.lblCheckNumber1.Height = 0.2!
        Me.lblCheckNumber1.HyperLink = Nothing
        Me.lblCheckNumber1.Left = 0.0625!
        Me.lblCheckNumber1.Name = "lblCheckNumber1"
        Me.lblCheckNumber1.Style = "text-align: left; vertical-align: middle"
        Me.lblCheckNumber1.Text = "Check #"
        Me.lblCheckNumber1.Top = 4.625!
        Me.lblCheckNumber1.Visible = False
        Me.lblCheckNumber1.Width = 1.1875!
        '
        'lblCheckNumber2
        '
        Me.lblCheckNumber2.Height = 0.2!
        Me.lblCheckNumber2.HyperLink = Nothing
        Me.lblCheckNumber2.Left = 0.0625!
        Me.lblCheckNumber2.Name = "lblCheckNumber2"
        Me.lblCheckNumber2.Style = "text-align: left; vertical-align: middle"
        Me.lblCheckNumber2.Text = "Check #"
        Me.lblCheckNumber2.Top = 4.8125!
        Me.lblCheckNumber2.Visible = False
        Me.lblCheckNumber2.Width = 1.1875!
        '
        'lblMicrRouting
        '
        Me.lblMicrRouting.Height = 0.2!
        Me.lblMicrRouting.HyperLink = Nothing
        Me.lblMicrRouting.Left = 0.3125!
        Me.lblMicrRouting.Name = "lblMicrRouting"
        Me.lblMicrRouting.Style = "font-family: CCodeMICR; font-size: 12pt; text-align: left; vertical-align: middl" &
    "e; white-space: nowrap; ddo-char-set: 1"
        Me.lblMicrRouting.Text = "a084107628a"
        Me.lblMicrRouting.Top = 2.1875!
        Me.lblMicrRouting.Width = 1.5625!
        '
        'lblMicrCheckNum
        '
        Me.lblMicrCheckNum.Height = 0.2!
        Me.lblMicrCheckNum.HyperLink = Nothing
        Me.lblMicrCheckNum.Left = 1.875!
        Me.lblMicrCheckNum.Name = "lblMicrCheckNum"
        Me.lblMicrCheckNum.Style = "font-family: CCodeMICR; font-size: 12pt; text-align: left; vertical-align: middl" &
    "e; white-space: nowrap; ddo-char-set: 1"
        Me.lblMicrCheckNum.Text = "c111111c"
        Me.lblMicrCheckNum.Top = 2.1875!
        Me.lblMicrCheckNum.Width = 1.1875!
        '
        'lblMicrAccount
        '
        Me.lblMicrAccount.Height = 0.2!
        Me.lblMicrAccount.HyperLink = Nothing
        Me.lblMicrAccount.Left = 3.0625!
        Me.lblMicrAccount.Name = "lblMicrAccount"
        Me.lblMicrAccount.Style = "font-family: CCodeMICR; font-size: 12pt; text-align: left; vertical-align: middl" &
    "e; white-space: nowrap; ddo-char-set: 1"
        Me.lblMicrAccount.Text = "14d543d1c999999999"
        Me.lblMicrAccount.Top = 2.1875!
        Me.lblMicrAccount.Width = 2.5!
        '
        'txtAccountInfo
        '
        Me.txtAccountInfo.Height = 0.813!
        Me.txtAccountInfo.Left = 1.375!
        Me.txtAccountInfo.Name = "txtAccountInfo"
        Me.txtAccountInfo.Style = "font-size: 8.25pt"
        Me.txtAccountInfo.Text = "PRISON NAME"
        Me.txtAccountInfo.Top = 4.5625!
        Me.txtAccountInfo.Width = 2.25!
        '
        'txtBankInfo
        '
        Me.txtBankInfo.Height = 0.813!
        Me.txtBankInfo.Left = 3.875!
        Me.txtBankInfo.Name = "txtBankInfo"
        Me.txtBankInfo.Style = "font-size: 8.25pt"
        Me.txtBankInfo.Text = "BANK INFO"
        Me.txtBankInfo.Top = 4.5625!
        Me.txtBankInfo.Width = 2.25!
        '
        'lblSignatureLine
        '
        Me.lblSignatureLine.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSignatureLine.Height = 0.2!
        Me.lblSignatureLine.HyperLink = Nothing
        Me.lblSignatureLine.Left = 0.0625!
        Me.lblSignatureLine.Name = "lblSignatureLine"
        Me.lblSignatureLine.Style = "text-align: left"
        Me.lblSignatureLine.Text = "X"
        Me.lblSignatureLine.Top = 5.75!
        Me.lblSignatureLine.Visible = False
        Me.lblSignatureLine.Width = 3.4375!
        '
        'rptCheckPrint
        '
        Me.MasterReport = False
        Me.PageSettings.Collate = GrapeCity.ActiveReports.PageSettings.PrinterCollate.DontCollate
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Duplex = System.Drawing.Printing.Duplex.Horizontal
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
            " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMemoLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMemoLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayTo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayTo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayTo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaidBy1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaidBy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaidToLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaidToLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountInWords, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaidByLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaidByLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRcpt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRcpt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picResident1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picResident2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckNumber1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckNumber2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMicrRouting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMicrCheckNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMicrAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSignatureLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Report Sections"

    ''' <summary>
    ''' All five sections are declared WithEvents, but only Detail.Format is handled.
    ''' InitializeComponent sets the header and footer sections to zero height and hides them.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader

    ''' <summary>
    ''' Detail is the only visible section. ReportStart adds custom copy controls to its Controls
    ''' collection, and Detail_Format walks that collection twice per check.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

#End Region

    ''' <summary>
    ''' Every control here is placed on each check from ChkX and ChkY settings keyed by its Name.
    ''' The removed-controls list and the copy controls also match on that Name, so renaming a
    ''' control detaches it from all three.
    ''' </summary>
    Dim picLogo As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Hidden in the designer. Detail_Format shows it only on training sites, aligned with the
    ''' amount-in-words line.
    ''' </summary>
    Dim lblVoid As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblDateLabel1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblDateLabel2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' All three date labels get the same DateWritten text. The payee, amount and memo sets below
    ''' likewise repeat one value each, so the same data can print in several places.
    ''' </summary>
    Dim lblDate1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblDate2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblDate3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblAmountLabel1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblAmountLabel2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblMemoLabel1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblMemoLabel2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Of the three payee labels, only lblPayTo2 can carry the "Pay To: " prefix added when MICR
    ''' printing is on.
    ''' </summary>
    Dim lblPayTo1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblPayTo2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblPayTo3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblPaidBy1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblPaidBy2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblPaidToLabel1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblPaidToLabel2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblAmountInWords As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim txtMemo1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Dim txtMemo2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Dim txtMemo3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Dim lblPaidByLabel1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblPaidByLabel2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblAmount1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblAmount2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblAmount3 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Both receipt labels have their saved positions overwritten in Detail_Format by offsets from
    ''' the matching date label.
    ''' </summary>
    Dim lblRcpt1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblRcpt2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim picSignature As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' The two resident pictures show the same photo. When the photo option is enabled, their X is
    ''' fixed and their Y follows the first and third amount labels.
    ''' </summary>
    Dim picResident1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Dim picResident2 As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Detail_Format fills and shows only lblCheckNumber1, and only when PrintCheckNumber is set.
    ''' </summary>
    Dim lblCheckNumber1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblCheckNumber2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The three MICR labels are wrapped in "a" and "c" delimiter characters in Detail_Format and
    ''' drawn in the font named by PrintOptions.MicrFont.
    ''' </summary>
    Dim lblMicrRouting As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblMicrCheckNum As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim lblMicrAccount As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Filled from the bank account's facility and bank print text, or from fixed sample text on a
    ''' test print.
    ''' </summary>
    Dim txtAccountInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Dim txtBankInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Hidden in the designer. ReportStart sets its visibility from CheckResidentSignatureLine on
    ''' every run.
    ''' </summary>
    Dim lblSignatureLine As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' The Transactions setter sets _Transactions and its enumerator together. FetchData advances
    ''' the enumerator into _Transaction, which Detail_Format reads.
    ''' </summary>
    Private _Transactions As TransactionList
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Transaction As Transaction
    ''' <summary>
    ''' Detail_Format filters _Residents to the transaction's entity for the length of one check and
    ''' then removes the filter, so Residents(0) is that entity while the check is built.
    ''' </summary>
    Private _Residents As FinancialEntityList
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' _Contacts is shared across checks and across address branches. Each branch calls DBFind
    ''' before filtering or enumerating it, and _Contact is the loop variable of those For Each
    ''' loops.
    ''' </summary>
    Private _Contacts As New ContactList
    Private _Contact As Contact
    ''' <summary>
    ''' When True, MICR lines keep their designer text, sample facility and bank text is used, and
    ''' the signature and MICR controls stay visible even without configured values.
    ''' </summary>
    Private _IsTestPrint As Boolean = False
    ''' <summary>
    ''' Set by the caller before the report runs. Each is ANDed with a user option in Detail_Format:
    ''' this one with CheckPrintAddress, PrintAccountInfo with CheckInsertAcctInfo.
    ''' </summary>
    Public PrintDefaultAddress As Boolean
    Public PrintAccountInfo As Boolean
    ''' <summary>
    ''' Cache of bank accounts, filled by the Transactions setter and searched by BankAccountID when
    ''' MICR text is printed for a non-test run.
    ''' </summary>
    Private _BankAccounts As New BankAccountList
    ''' <summary>
    ''' ReportStart replaces this only when the removed-controls option is non-empty. Otherwise the
    ''' default single entry stays in place for the hide loop.
    ''' </summary>
    Private _ControlsToRemove() As String = {String.Empty}

    ''' <summary>
    ''' These numeric values match the style and size fields of the custom text setting.
    ''' </summary>
    Public Enum CheckPrintFontStyles
        ''' <summary>
        ''' Bold is 1 and Italicized is 2 through implicit numbering. Inserting a member would shift
        ''' them and change how saved style fields are read.
        ''' </summary>
        Regular = 0
        Bold
        Italicized
    End Enum
    ''' <summary>
    ''' Arial10pt is 0 and Arial8pt is 1. ReportStart only copies txtMemo1's or txtBankInfo's font,
    ''' so the printed face and size are whatever those controls carry.
    ''' </summary>
    Public Enum CheckPrintFontSize
        Arial10pt = 0
        Arial8pt
    End Enum

    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            ' Setting the list restarts the enumeration and loads each bank account not yet
            ' cached, so the MICR step in Detail_Format can find it. Set this before the report
            ' runs.
            _Transactions = Value
            _TransactionEnumerator = _Transactions.GetEnumerator
            For Each t As Transaction In Transactions
                ' Find is tried before DBFind, so each distinct BankAccountID costs at most one
                ' query, provided DBFind adds the found account to _BankAccounts.
                If _BankAccounts.Find(BankAccountList.FindEnum.ByID, t.BankAccountID) Is Nothing Then
                    _BankAccounts.DBFind(False, BankAccountList.DBFindEnum.ByID, t.BankAccountID, False)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' The list must contain the primary entity of every transaction, because Detail_Format filters
    ''' by EntityID and reads Residents(0) for the payer name, the memo and the address choice.
    ''' </summary>
    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Residents = Value
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' ReportStart reads this flag as well as Detail_Format, so it must be set before the report
    ''' runs.
    ''' </summary>
    Public Property IsTestPrint() As Boolean
        Get
            Return _IsTestPrint
        End Get
        Set(ByVal Value As Boolean)
            _IsTestPrint = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs once per fetched record, after FetchData has set _Transaction. The steps run in a fixed
    ''' order: saved positions first, then the overrides that depend on them (receipt labels,
    ''' photos, the VOID mark), then text. Copy controls come last so they pick up each original's
    ''' final text, size and visibility.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' _Transaction is Nothing only after the list is exhausted, and nothing is filled in then.
        If Not _Transaction Is Nothing Then
            Dim con As ARControl
            Dim sType As String
            Dim Comment As String = ""
            ' The loop covers every control in Detail, including those added in ReportStart.
            ' Controls whose first three letters are not LBL, TXT or PIC keep their current
            ' position.
            For Each con In Detail.Controls
                sType = con.Name.Substring(0, 3).ToUpper
                If sType = "LBL" Or sType = "TXT" Or sType = "PIC" Then
                    ' Saved positions are fractions of the printable width and the detail height,
                    ' not inches. A stored ChkX of 0.5 with PrintWidth 7.5 puts the control at
                    ' 3.75 inches, and a missing setting puts it at 0. Every control name here
                    ' must be at least three characters long, or Substring throws.
                    con.Left = CDbl(Globals.GlobalSettings.Registry.GetSettingDB("ChkX" & con.Name, "0", Globals.GlobalSettings.Database, True, False)) * Me.PrintWidth
                    ' For example, a ChkY of 0.25 with the designer's 9-inch height places the
                    ' control at 2.25 inches. A saved value that is not numeric makes CDbl throw.
                    con.Top = CDbl(Globals.GlobalSettings.Registry.GetSettingDB("ChkY" & con.Name, "0", Globals.GlobalSettings.Database, True, False)) * Me.Detail.Height
                End If
            Next
            'why is receipt top changing?
            lblRcpt1.Top = lblDateLabel1.Top
            ' The receipt labels always follow the date labels and override their saved positions.
            ' With Left 0.0625 and width 0.4479, the receipt starts at about 2.30 inches. This
            ' must run after the positioning loop.
            lblRcpt1.Left = lblDateLabel1.Left + 5 * lblDateLabel1.Width
            lblRcpt2.Top = lblDateLabel2.Top
            lblRcpt2.Left = lblDateLabel2.Left + 5 * lblDateLabel2.Width
            ' TransactionID and CheckNumber are concatenated as they are, so the label reads like
            ' "Rcpt #1234    Check #567".
            lblRcpt1.Text = "Rcpt #" & _Transaction.TransactionID & "    Check #" & _Transaction.CheckNumber
            lblRcpt2.Text = "Rcpt #" & _Transaction.TransactionID & "    Check #" & _Transaction.CheckNumber
            ' The labels are still filled and positioned when hidden, and nothing in this method
            ' makes them visible again on later checks.
            If Globals.GlobalSettings.UserOptions.HideRectieptCheckNumber Then
                lblRcpt1.Visible = False
                lblRcpt2.Visible = False
            End If
            ' ToShortDateString follows the current culture's short date pattern, so all three
            ' dates print in that format.
            lblDate1.Text = _Transaction.DateWritten.ToShortDateString
            lblDate2.Text = _Transaction.DateWritten.ToShortDateString
            lblDate3.Text = _Transaction.DateWritten.ToShortDateString
            ' lblPayTo2 is rebuilt on every check. With MICR printing it gets a "Pay To: " prefix
            ' before the payee.
            If Globals.GlobalSettings.UserOptions.PrintOptions.PrintMicrOnChecks Then
                lblPayTo2.Text = "Pay To: "
            Else
                lblPayTo2.Text = ""
            End If
            ' lblPayTo1 and lblPayTo3 take the payee alone. Only lblPayTo2 appends it to the
            ' prefix set just above.
            lblPayTo1.Text = _Transaction.PayableTo
            lblPayTo2.Text &= _Transaction.PayableTo
            lblPayTo3.Text = _Transaction.PayableTo
            ' DisplayWriteAmount is printed exactly as returned, and the same string is parsed for
            ' the amount in words.
            lblAmount1.Text = _Transaction.DisplayWriteAmount
            lblAmount2.Text = _Transaction.DisplayWriteAmount
            lblAmount3.Text = _Transaction.DisplayWriteAmount
            ' The figure string must parse as a Double in the current culture. The words are
            ' followed by a run of asterisks.
            lblAmountInWords.Text = ConvertCurrencyToEnglish(CDbl(_Transaction.DisplayWriteAmount)) & "***********"
            'Residents
            'Photos - 1 or 2 or both
            If Globals.GlobalSettings.UserOptions.ResidentPhotosEnabled Then
                ' Photos are pinned 6 inches from the left, on the rows of the first and third
                ' amount labels, so this must follow the positioning loop.
                picResident1.Location = New PointF(6, lblAmount1.Location.Y)
                picResident2.Location = New PointF(6, lblAmount3.Location.Y)
                ' Clearing both images first means a check whose photo fails to load prints empty
                ' pictures rather than the previous check's photo.
                picResident1.Image = Nothing
                picResident2.Image = Nothing
                Dim RES As New FinancialEntityList
                ' The entity is queried fresh for each check by PrimaryEntityID. This query sits
                ' outside the Try, so only the photo loading below is covered by the handler. A
                ' count of zero leaves both pictures empty.
                RES.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
                Try
                    If RES.Count > 0 Then
                        Dim res2 As FinancialEntity = RES.Item(0)
                        ' AllowSharedFolders picks the source: a file path combined with
                        ' PhotoFolder, or a document fetched by name from the shared document
                        ' store.
                        If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                            If res2.PhotoFile.Length > 0 Then
                                ' Each picture gets its own Bitmap from the photo folder. With no
                                ' PhotoFile, the name falls back to the booking ID plus ".jpg". A
                                ' missing or unreadable file lands in the Catch below, and the
                                ' check prints without photos.
                                picResident1.Image = New System.Drawing.Bitmap(IO.Path.Combine(Globals.GlobalSettings.UserOptions.PhotoFolder, res2.PhotoFile))
                                picResident2.Image = New System.Drawing.Bitmap(IO.Path.Combine(Globals.GlobalSettings.UserOptions.PhotoFolder, res2.PhotoFile))
                            Else
                                picResident1.Image = New System.Drawing.Bitmap(IO.Path.Combine(Globals.GlobalSettings.UserOptions.PhotoFolder, res2.BookingID & ".jpg"))
                                picResident2.Image = New System.Drawing.Bitmap(IO.Path.Combine(Globals.GlobalSettings.UserOptions.PhotoFolder, res2.BookingID & ".jpg"))
                            End If
                        Else
                            If res2.PhotoFile.Length > 0 Then
                                ' Without shared folders the photo comes from the shared document
                                ' store, and one Bitmap is shown in both pictures.
                                Dim photo As System.Drawing.Bitmap = New System.Drawing.Bitmap(SharedDocument.GetDataByNameAndType(res2.PhotoFile, SharedDocument.FileTypes.PhotoFolder))
                                picResident1.Image = photo
                                picResident2.Image = photo
                            Else
                                Dim photo As System.Drawing.Bitmap = New System.Drawing.Bitmap(SharedDocument.GetDataByNameAndType(res2.BookingID & ".jpg", SharedDocument.FileTypes.PhotoFolder))
                                picResident1.Image = photo
                                picResident2.Image = photo
                            End If
                        End If
                    End If
                Catch ex As Exception
                    ' The message is written to both Log.WriteEntry and LogToLog4Net, and the
                    ' check continues without photos.
                    Globals.GlobalSettings.Log.WriteEntry("Check Print Photo Error: " & ex.Message)
                    LogToLog4Net("Check Print Photo Error: " & ex.Message, libLockdown.EventLogType.Error, New libLockdown.LogWrapper(Me.GetType))
                End Try
            Else
                ' With photos disabled both pictures are hidden, and nothing here shows them again
                ' for later checks.
                picResident1.Visible = False
                picResident2.Visible = False
            End If
            'void label
            If Globals.GlobalSettings.Site.IsTraining Then
                ' Lines the VOID mark's left edge up with the amount-in-words line, using that
                ' line's position after the saved settings were applied.
                lblVoid.Left = lblAmountInWords.Left
                Try
                    ' Centers the VOID mark vertically on the amount-in-words line: 1.8125 - 1.45
                    ' / 2 = 1.0875. If setting that top throws, the mark sits on the line's top
                    ' instead.
                    lblVoid.Top = lblAmountInWords.Top - (lblVoid.Height / 2)
                Catch ex As Exception
                    lblVoid.Top = lblAmountInWords.Top
                End Try
                ' On a training site every check gets the VOID mark, whether or not it is a test
                ' print.
                lblVoid.Visible = True
            End If
            'Name of Resident
            Residents.ActivateFilter("EntityID = " & _Transaction.PrimaryEntityID)
            ' Residents(0) is valid here only because the filter has just narrowed the list. The
            ' DeactivateFilter call at the end of the method restores the full list for the next
            ' check.
            lblPaidBy1.Text = Residents(0).DisplayName
            lblPaidBy2.Text = Residents(0).DisplayName
            'Memo
            If Globals.GlobalSettings.UserOptions.CheckInsertPayToInfo Then Comment = _Transaction.PayableTo & vbNewLine
            ' Addresses are added only when both the user option and the caller's
            ' PrintDefaultAddress flag are set.
            If Globals.GlobalSettings.UserOptions.CheckPrintAddress And PrintDefaultAddress Then
                'Do tx specific addr exist?
                Dim d As New TransactionDetailList
                d.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, _Transaction.TransactionID)
                If d.Count > 0 Then
                    ' d.Item(0) and d(0) are the same first detail row. Later detail rows are
                    ' ignored, and this row supplies either the business address or the
                    ' RefundedBondID used below.
                    Dim det As TransactionDetail = d.Item(0)
                    ' Bond-fund checks that are not refunds use the business addresses of active
                    ' contacts, first those of the ResidentAcct type and then those of any type.
                    ' The sort keeps their order stable.
                    If (Globals.GlobalSettings.UserOptions.FillBondAddress AndAlso Residents(0).IsBondFund) And _Transaction.CheckType <> Transaction.CheckTypes.BondRefund Then
                    'If Sheriff's Bond is going to a bondman, print the bondman
                    _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, _Transaction.PrimaryEntityID, Contact.ContactType.Primary)
                    _Contacts.ActivateFilter("IsActive = 1", "LastName ASC, FirstName ASC, ContactID ASC")
                    ' When the entity has no active Primary contact, the query widens to all of
                    ' its contacts and the same active filter and sort are applied again.
                    If _Contacts.Count = 0 Then
                        _Contacts.DBFind(ContactList.DBFindEnum.ByEntityID, _Transaction.PrimaryEntityID)
                        _Contacts.ActivateFilter("IsActive = 1", "LastName ASC, FirstName ASC, ContactID ASC")
                    End If
                    For Each _Contact In _Contacts
                        ' Each contact with a valid business address adds its street, then city,
                        ' state and ZIP, then a blank line. Several contacts stack in the sorted
                        ' order.
                        If _Contact.IsBusinessAddressValid Then Comment &= _Contact.BusinessStreet & vbLf & _Contact.BusinessCity & " " & _Contact.BusinessState & " " & _Contact.BusinessZIP & vbLf & vbLf
                    Next
                    ElseIf _Transaction.CheckType = Transaction.CheckTypes.BondRefund AndAlso Residents(0).IsBondFund Then
                        'If check is a bond refund to a person, print the depositor address
                        'First, the original transaction (the Sheriff's Bond deposit) must be identified
                        Dim ot As New TransactionList
                        ' The refund is traced back through the detail's RefundedBondID to the
                        ' original bond deposit, then to the transactions whose parent is that
                        ' deposit. An address is added only when exactly one such transaction
                        ' exists.
                        ot.DBFind(True, TransactionList.DBFindEnum.TransactionByID, d(0).RefundedBondID)
                        ' RefundedBondID must name an existing transaction for Item(0) to be the
                        ' bond deposit.
                        Dim st As Transaction = ot.Item(0)
                        'Second, the transaction that refunded the Sheriff's Bond must be identified
                        Dim rt As New TransactionList
                        rt.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, st.TransactionID)
                        If rt.Count = 1 Then
                            Dim rt2 As Transaction = rt.Item(0)
                            ' With no parent on that transaction, the home addresses of the
                            ' deposit's own entity are used; otherwise the DepositorAddress from
                            ' its parent's detail.
                            If rt2.ParentTransactionID = 0 Then
                                'If the bond was refunded to the person who deposited it, print their contact name/address
                                _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, st.PrimaryEntityID, Contact.ContactType.Primary)
                                _Contacts.ActivateFilter("IsActive = 1", "LastName ASC, FirstName ASC, ContactID ASC")
                                For Each _Contact In _Contacts
                                    ' Uses the home addresses of the deposit's entity, not of the
                                    ' check's entity, in the same street and city-state-ZIP
                                    ' layout, each followed by a blank line.
                                    If _Contact.IsHomeAddressValid Then Comment &= _Contact.HomeStreet & vbLf & _Contact.HomeCity & " " & _Contact.HomeState & " " & _Contact.HomeZIP & vbLf & vbLf
                                Next
                            Else
                                'If the bond was refunded to some other person or business, print that refund transaction's detail.
                                Dim rt3 As New TransactionList
                                rt3.DBFind(True, TransactionList.DBFindEnum.TransactionByID, rt2.ParentTransactionID)
                                If rt3.Count > 0 Then
                                    Dim rt4 As Transaction = rt3.Item(0)
                                    ' LoadDetail must run before Detail is read. DepositorAddress
                                    ' is appended as stored, with no line breaks added.
                                    rt4.LoadDetail()
                                    Comment &= rt4.Detail.DepositorAddress
                                End If
                            End If
                        End If
                    Else
                        Dim FixedZipCode As String
                        ' Underscores are dropped, and dashes too when six characters or fewer
                        ' remain. "72401-____" becomes "72401-" and then "72401", while
                        ' "72401-1234" keeps its dash. The completeness check below still tests
                        ' the raw ZIP value.
                        FixedZipCode = Replace(det.BusinessZipCode, "_", "")
                        If Not FixedZipCode Is Nothing Then
                            ' Trim affects only the length test. The string that prints keeps any
                            ' spaces it had.
                            If Not FixedZipCode.Trim.Length > 6 Then FixedZipCode = Replace(FixedZipCode, "-", "")
                        End If
                        ' The address is added only when all four parts are present.
                        If det.BusinessAddress <> "" AndAlso det.BusinessCity <> "" AndAlso det.BusinessState <> "" AndAlso det.BusinessZipCode <> "" Then Comment &= det.BusinessAddress & vbLf & det.BusinessCity & " " & det.BusinessState & " " & FixedZipCode & vbLf & vbLf
                    End If
                Else
                    ' Without transaction detail, the entity group decides: clients get home
                    ' addresses, businesses get business addresses, and other groups get none.
                    _Contacts.DBFind(ContactList.DBFindEnum.ByEntityID, _Transaction.PrimaryEntityID)
                    ' Only Primary contacts are considered here, and each one with a valid address
                    ' adds a block in the order the list returns them.
                    For Each _Contact In _Contacts
                        If _Contact.Type = Contact.ContactType.Primary Then
                            If Residents(0).EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                                If _Contact.IsHomeAddressValid Then Comment &= _Contact.HomeStreet & vbLf & _Contact.HomeCity & " " & _Contact.HomeState & " " & _Contact.HomeZIP & vbLf & vbLf
                            ElseIf Residents(0).EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund Then
                                If _Contact.IsBusinessAddressValid Then Comment &= _Contact.BusinessStreet & vbLf & _Contact.BusinessCity & " " & _Contact.BusinessState & " " & _Contact.BusinessZIP & vbLf & vbLf
                            End If
                        End If
                    Next
                End If
            End If
            ' Memo text is the payee and address blocks, then optionally the receipt name, then
            ' the original comment.
            If Globals.GlobalSettings.UserOptions.CheckInsertAcctInfo And PrintAccountInfo Then
                ' All three memo boxes get identical text. The ReceiptName line is inserted
                ' between Comment and CommentOrig only when both flags are true.
                txtMemo1.Text = Comment & Residents(0).ReceiptName & vbNewLine & _Transaction.CommentOrig
                txtMemo2.Text = Comment & Residents(0).ReceiptName & vbNewLine & _Transaction.CommentOrig
                txtMemo3.Text = Comment & Residents(0).ReceiptName & vbNewLine & _Transaction.CommentOrig
            Else
                ' When Comment is empty, the memo is just CommentOrig. Otherwise Comment's own
                ' trailing line break separates the two.
                txtMemo1.Text = Comment & _Transaction.CommentOrig
                txtMemo2.Text = Comment & _Transaction.CommentOrig
                txtMemo3.Text = Comment & _Transaction.CommentOrig
            End If
            txtMemo1.CanGrow = Globals.GlobalSettings.UserOptions.CheckMemoCanGrow
            txtMemo2.CanGrow = Globals.GlobalSettings.UserOptions.CheckMemoCanGrow
            txtMemo3.CanGrow = Globals.GlobalSettings.UserOptions.CheckMemoCanGrow
            ' Memo height comes from the options, and the width stays as set.
            txtMemo1.Size = New SizeF(txtMemo1.Size.Width, Globals.GlobalSettings.UserOptions.CheckMemoHeight)
            txtMemo2.Size = New SizeF(txtMemo2.Size.Width, Globals.GlobalSettings.UserOptions.CheckMemoHeight)
            txtMemo3.Size = New SizeF(txtMemo3.Size.Width, Globals.GlobalSettings.UserOptions.CheckMemoHeight)
            ' Without the option the label keeps its designer Visible False.
            If Globals.GlobalSettings.UserOptions.PrintCheckNumber Then
                lblCheckNumber1.Text = "Check #" & _Transaction.CheckNumber
                lblCheckNumber1.Visible = True
            End If
            If Globals.GlobalSettings.UserOptions.PrintOptions.PrintMicrOnChecks Then
                If Not _IsTestPrint Then
                    Dim ta As BankAccount = _BankAccounts.Find(BankAccountList.FindEnum.ByID, _Transaction.BankAccountID)
                    ' The account for every transaction was loaded when Transactions was set. The
                    ' check number is zero-padded to six digits, so 123 becomes "c000123c".
                    lblMicrRouting.Text = "a" & ta.Routing & "a"
                    ' The account text ends with a single "c" delimiter, while the routing and
                    ' check-number texts are wrapped on both sides.
                    lblMicrAccount.Text = ta.MicrAccount & "c"
                    lblMicrCheckNum.Text = "c" & _Transaction.CheckNumber.ToString.PadLeft(6, "0"c) & "c"
                    ' The facility and bank print text come from the account record and replace
                    ' the designer placeholders.
                    txtAccountInfo.Text = ta.FacilityCheckPrintInfo
                    txtBankInfo.Text = ta.BankCheckPrintInfo
                Else
                    ' A test print shows fixed sample facility and bank text instead of account
                    ' data.
                    txtAccountInfo.Text = "PRISON NAME" & vbCrLf & "123 PRISON DRIVE" & vbCrLf & "JONESBORO, AR  72401"
                    txtBankInfo.Text = "REGIONAL BANK" & vbCrLf & "123 FINANCIAL DRIVE" & vbCrLf & "JONESBORO, AR  72401"
                End If
            End If
            'Move the check print custom text control at Detail_Format
            Dim dCustCtl As ARControl
            ' This second pass over Detail.Controls runs after every original has its final values
            ' for this check, so the copies mirror them exactly.
            For Each dCustCtl In Detail.Controls
                ' The length test requires a name after the prefix.
                If dCustCtl.Name.Length > 14 AndAlso dCustCtl.Name.Substring(0, 14) = "txtCopyControl" Then
                    'In order to handle both label and text boxes correctly, the font, size, visibility, text, etc. must be applied as appropriate.
                    'Since the original control must exist on the form for deletion, here the original control will be set based on the cloned control control name.
                    Dim newTxt As GrapeCity.ActiveReports.SectionReportModel.TextBox = dCustCtl
                    Dim origTxt As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
                    Dim origLbl As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
                    ' Copy controls are named "txtCopyControl", then digits, then the original
                    ' control's name, so "txtCopyControl2lblMemoLabel1" maps back to
                    ' lblMemoLabel1. That original must exist in Detail.
                    Dim origCtlName As String = Regex.Replace(dCustCtl.Name, "txtCopyControl[0-9]+", "")
                    ' Detail.Controls is indexed by name, so the original must still carry exactly
                    ' the Name embedded in the copy's name.
                    Dim origControl As ARControl = Detail.Controls(origCtlName)
                    Try
                        ' Only the cast that matches the original's type succeeds. The other
                        ' throws and leaves its variable Nothing, which picks the branch below.
                        origTxt = origControl
                    Catch ex As Exception
                        'Do nothing
                    End Try
                    Try
                        origLbl = origControl
                    Catch ex As Exception
                        'Do nothing
                    End Try
                    ' Copying from a text box includes CanGrow. A copy made from a label keeps the
                    ' CanGrow True set in ReportStart.
                    If Not origTxt Is Nothing Then
                        newTxt.Text = origTxt.Text
                        newTxt.Size = origTxt.Size
                        newTxt.CanGrow = origTxt.CanGrow
                        newTxt.Visible = origTxt.Visible
                        ' Copying the font here replaces the font chosen from the size and style
                        ' fields in ReportStart, on every check.
                        newTxt.Font = origTxt.Font
                    Else
                        newTxt.Text = origLbl.Text
                        newTxt.Size = origLbl.Size
                        newTxt.Visible = origLbl.Visible
                        newTxt.Font = origLbl.Font
                    End If
                End If
                ' Any control listed in the removed-controls setting is hidden on every check,
                ' including custom copies.
                For Each ctlName As String In _ControlsToRemove
                    ' For a copy control this runs after its Visible was copied from the original,
                    ' so the hide takes precedence.
                    If dCustCtl.Name = ctlName Then
                        dCustCtl.Visible = False
                    End If
                Next
            Next
            'Remove the residents
            Residents.DeactivateFilter()
        End If
    End Sub

    ''' <summary>
    ''' The enumerator comes from the Transactions setter, so that property must be set before the
    ''' report runs.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' The report runs unbound: each MoveNext yields one check, and EOF ends the report once
        ' the list is exhausted.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            ' Clearing _Transaction at the end keeps any later Format pass from reusing the last
            ' check's data.
            _Transaction = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs once before the first record, so the custom controls, images, MICR visibility and fonts
    ''' are all in place before any Detail_Format.
    ''' </summary>
    Private Sub rptCheckPrint_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        'Add the new controls.
        If Globals.GlobalSettings.UserOptions.CheckPrintingCustomTextControls.Length > 0 Then
            ' Entries are separated by "||" and fields by "~~", in the order name, text, size,
            ' style. Each entry needs all four fields, and size and style must be integers.
            Dim s() As String = Regex.Split(Globals.GlobalSettings.UserOptions.CheckPrintingCustomTextControls, "\|\|")
            Dim ctl As String
            ' The setting must not end with "||", because Regex.Split then yields an empty last
            ' entry that has no fields to index.
            For Each ctl In s
                Dim txt As String() = Regex.Split(ctl, "~~")
                'This control should always be a text box (aka sub field).
                Dim newCtl As New GrapeCity.ActiveReports.SectionReportModel.TextBox()
                newCtl.CanShrink = True
                ' Detail_Format replaces this starting size with the original control's size. The
                ' position comes from the saved ChkX and ChkY settings because the name starts
                ' with "txt".
                newCtl.Size = New SizeF(10, 10)
                newCtl.CanGrow = True
                newCtl.Value = txt(1)
                ' Everything later keys off this Name: the copy-control prefix maps it back to an
                ' original, and ChkX and ChkY settings are looked up under it.
                newCtl.Name = txt(0)
                Dim f As System.Drawing.Font
                ' Size 0 copies txtMemo1's font and any other value copies txtBankInfo's. Style 0
                ' or an unknown value keeps that font as it is.
                If CInt(txt(2)) = CheckPrintFontSize.Arial10pt Then
                    ' With style 0 the copy shares the source control's Font object. A style
                    ' builds a new Font from it instead.
                    f = txtMemo1.Font
                Else
                    f = txtBankInfo.Font
                End If
                Select Case CInt(txt(3))
                    Case CheckPrintFontStyles.Bold
                        f = New System.Drawing.Font(f, System.Drawing.FontStyle.Bold)
                    Case CheckPrintFontStyles.Italicized
                        f = New System.Drawing.Font(f, System.Drawing.FontStyle.Italic)
                End Select
                newCtl.Font = f
                ' Sections("Detail") is the same section as Detail, so the new control joins the
                ' collection that both loops in Detail_Format walk.
                Me.Sections("Detail").Controls.Add(newCtl)
            Next
        End If
        If Globals.GlobalSettings.UserOptions.CheckPrintingRemovedControls.Length > 0 Then
            ' These entries are compared with control Names in Detail_Format and split on the same
            ' "||" separator as the custom-control setting.
            _ControlsToRemove = Regex.Split(Globals.GlobalSettings.UserOptions.CheckPrintingRemovedControls, "\|\|")
        End If

        ' The signature comes from a file path when shared folders are allowed, otherwise from the
        ' shared document store by priority. Without a configured image it is hidden, except on a
        ' test print, which keeps the designer image.
        If Globals.GlobalSettings.UserOptions.CheckSignatureImagePath.Length > 0 Then
            If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                picSignature.Image = System.Drawing.Image.FromFile(Globals.GlobalSettings.UserOptions.CheckSignatureImagePath)
            Else
                ' In the store branch the path option acts only as a switch. The image is fetched
                ' by the fixed CheckSignatureImage name and the configured priority.
                picSignature.Image = System.Drawing.Image.FromStream(SharedDocument.GetDataByNameAndTypeAndPriority(SharedDocument.GenericTemplateFileNames.CheckSignatureImage, SharedDocument.FileTypes.GenericTemplate, Globals.GlobalSettings.UserOptions.CheckSignatureImagePriority))
            End If
        ElseIf Not _IsTestPrint Then
            picSignature.Visible = False
        End If
        ' The logo follows the same file-or-store rule and is hidden when no path is set, test
        ' print or not.
        If Globals.GlobalSettings.UserOptions.CheckLogoImagePath.Length > 0 Then
            If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                picLogo.Image = System.Drawing.Image.FromFile(Globals.GlobalSettings.UserOptions.CheckLogoImagePath)
            Else
                picLogo.Image = System.Drawing.Image.FromStream(SharedDocument.GetDataByNameAndTypeAndPriority(SharedDocument.GenericTemplateFileNames.CheckLogoImage, SharedDocument.FileTypes.GenericTemplate, Globals.GlobalSettings.UserOptions.CheckLogoImagePriority))
            End If
        Else
            picLogo.Visible = False
        End If
        ' On a test print without MICR, the MICR labels and info boxes keep their designer
        ' visibility, so the layout can still be checked.
        If Globals.GlobalSettings.UserOptions.PrintOptions.PrintMicrOnChecks Then
            lblMicrAccount.Visible = True
            lblMicrCheckNum.Visible = True
            lblMicrRouting.Visible = True
            txtAccountInfo.Visible = True
            txtBankInfo.Visible = True
            ' Detail_Format resets CanGrow from CheckMemoCanGrow on every check, so this value
            ' does not last past the first record.
            txtMemo1.CanGrow = False
            txtMemo2.CanGrow = False
            txtMemo3.CanGrow = False
            ' Each MICR label gets a 12-point font of the family named in PrintOptions.MicrFont.
            lblMicrRouting.Font = New System.Drawing.Font(Globals.GlobalSettings.UserOptions.PrintOptions.MicrFont, 12)
            lblMicrAccount.Font = New System.Drawing.Font(Globals.GlobalSettings.UserOptions.PrintOptions.MicrFont, 12)
            lblMicrCheckNum.Font = New System.Drawing.Font(Globals.GlobalSettings.UserOptions.PrintOptions.MicrFont, 12)
        ElseIf Not _IsTestPrint Then
            lblMicrAccount.Visible = False
            lblMicrCheckNum.Visible = False
            lblMicrRouting.Visible = False
            txtAccountInfo.Visible = False
            txtBankInfo.Visible = False
        End If
        ' Set from the option on every run, overriding the designer's Visible False.
        lblSignatureLine.Visible = Globals.GlobalSettings.UserOptions.CheckResidentSignatureLine
    End Sub
End Class
