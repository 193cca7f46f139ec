' Prints a narrow transaction receipt on 2-inch custom paper, one detail row per fetched
' transaction, with a header for the main transaction and resident and a footer with account
' balances, disclaimer and signature image. The caller sets Transactions, and optionally Resident
' and IsWindowReceipt, before running. ReportStart then loads the resident's accounts, and
' FetchData walks the shared enumerator into _Transaction. Detail_Format renders each row and
' records its date, ID and type, which the footer later feeds into the balance list.
' _MainTransaction is chosen when Transactions is set and replaced by FetchData whenever a
' top-level row is fetched, and the header and footer both read it.
#Region "Imports"
Option Infer Off
Option Strict On

Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports IO = System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary

Imports System.Text
#End Region

''' <summary>
''' <para>Creates a topaz style Receipt.</para>
''' </summary>
Public Class rptTransReceipt55MM
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Variables"
    ''' <summary>
    ''' The list passed to Transactions. The header also reads its element 0 to pick the account
    ''' used for the prior balance.
    ''' </summary>
    Private _Transactions As TransactionList
    ''' <summary>
    ''' Made only by the Transactions setter and advanced only by FetchData, so a second run of the
    ''' same instance starts from wherever the walk stopped unless Transactions is set again.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' The row being rendered. It is Nothing before the first fetch and after the last one, which
    ''' is how Detail_Format knows to skip work.
    ''' </summary>
    Private _Transaction As Transaction
    ''' <summary>
    ''' Filled once, for the whole list, by the Transactions setter. Detail_Format and the footer
    ''' search it by transaction ID for depositor data, the printed flag and the signature GUID.
    ''' </summary>
    Private _TransactionDetails As New TransactionDetailList
    Private _Resident As FinancialEntity
    Private _GroupSubtotal As Long
    Private _GroupTaxes As Long
    Private _GroupTotal As Long
    Private _GroupBalanceAfter As Long
    ''' <summary>
    ''' False by default, so a receipt is a full resident receipt unless IsWindowReceipt is set.
    ''' </summary>
    Private _WindowReceipt As Boolean = False
    ''' <summary>
    ''' Handed to ReportFunctions.BuildReceiptAccountBalanceList by the footer. It is kept apart
    ''' from _PriorAccountChanges, whose SinceDate and SinceTransactionID the header sets for the
    ''' prior balance.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges
    ''' <summary>
    ''' Used only by the header. It is loaded with every change since the main transaction so those
    ''' changes can be taken back off the current balance.
    ''' </summary>
    Private _PriorAccountChanges As New clDatabase.AccountChanges
    ''' <summary>
    ''' These hold the type, date and ID of the last detail row formatted. The footer reads them to
    ''' build the balance list.
    ''' </summary>
    Private _LastTransType As Transaction.TransactionType
    Private _LastTransDate As DateTime
    Private _LastTransID As Long
    ''' <summary>
    ''' The header's date, reference, add number, user and bank account all come from this row, and
    ''' so does the footer's signature.
    ''' </summary>
    Private _MainTransaction As Transaction

#End Region

#Region "Designer"
    ''' <summary>
    ''' Only builds the designer layout. Data must be supplied through the properties before the
    ''' report runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTransReceipt55MM))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcctNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PicSignature = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtReprint = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBookingId = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDisclaimer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblLogBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriorBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriorBalanceLabel, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.txtBookingId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.lblBillAmount, Me.lblType, Me.txtComment, Me.Label22})
        Me.Detail.Height = 0.4895833!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblLogBy, Me.lblLocation, Me.lblDate, Me.Line2, Me.lblName, Me.Line3, Me.lblAddNumber, Me.lblSiteName, Me.lblReference, Me.txtPriorBalance, Me.txtPriorBalanceLabel})
        Me.ReportHeader.Height = 1.665972!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line4, Me.Label21, Me.txtBalance, Me.txtAcct, Me.txtAcctNumber, Me.PicSignature, Me.txtReprint, Me.txtBookingId, Me.txtDisclaimer, Me.Label23})
        Me.ReportFooter.Height = 1.625!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'lblLogBy
        '
        Me.lblLogBy.Height = 0.1875!
        Me.lblLogBy.HyperLink = Nothing
        Me.lblLogBy.Left = 0.0!
        Me.lblLogBy.Name = "lblLogBy"
        Me.lblLogBy.Style = "font-size: 8.75pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblLogBy.Text = "By: ADMIN From: Cash Drawer #1"
        Me.lblLogBy.Top = 1.125!
        Me.lblLogBy.Width = 1.5!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.1875!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.0!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "font-size: 8pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblLocation.Text = "Location: UNIT 1 POD A CELL 3"
        Me.lblLocation.Top = 0.9375!
        Me.lblLocation.Width = 1.5!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 10pt; text-align: center; white-space: nowrap; ddo-char-set: 1"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.25!
        Me.lblDate.Width = 1.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.625!
        Me.Line2.Width = 1.5!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 1.5!
        Me.Line2.Y1 = 1.625!
        Me.Line2.Y2 = 1.625!
        '
        'lblName
        '
        Me.lblName.Height = 0.1875!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.0!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "font-size: 8.75pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblName.Text = "Inmate, John Doe"
        Me.lblName.Top = 0.75!
        Me.lblName.Width = 1.5!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.5625!
        Me.Line3.Width = 1.5!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 1.5!
        Me.Line3.Y1 = 1.5625!
        Me.Line3.Y2 = 1.5625!
        '
        'lblAddNumber
        '
        Me.lblAddNumber.Height = 0.25!
        Me.lblAddNumber.HyperLink = Nothing
        Me.lblAddNumber.Left = 0.0!
        Me.lblAddNumber.Name = "lblAddNumber"
        Me.lblAddNumber.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblAddNumber.Text = "Reference"
        Me.lblAddNumber.Top = 0.0!
        Me.lblAddNumber.Width = 0.6875!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.1875!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 0.0!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 12pt; text-align: center; white-space: nowrap"
        Me.lblSiteName.Text = "SITE NAME"
        Me.lblSiteName.Top = 0.5625!
        Me.lblSiteName.Width = 1.5!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.25!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 0.875!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap"
        Me.lblReference.Text = "Reference"
        Me.lblReference.Top = 0.0!
        Me.lblReference.Width = 0.625!
        '
        'txtPriorBalance
        '
        Me.txtPriorBalance.Height = 0.2!
        Me.txtPriorBalance.Left = 0.875!
        Me.txtPriorBalance.Name = "txtPriorBalance"
        Me.txtPriorBalance.Style = "font-size: 8.75pt; text-align: right; vertical-align: middle; white-space: nowrap" &
    "; ddo-char-set: 1"
        Me.txtPriorBalance.Text = "Balance"
        Me.txtPriorBalance.Top = 1.375!
        Me.txtPriorBalance.Width = 0.625!
        '
        'txtPriorBalanceLabel
        '
        Me.txtPriorBalanceLabel.Height = 0.2!
        Me.txtPriorBalanceLabel.Left = 0.0!
        Me.txtPriorBalanceLabel.Name = "txtPriorBalanceLabel"
        Me.txtPriorBalanceLabel.Style = "font-size: 8.75pt; text-align: right; vertical-align: middle; white-space: nowrap" &
    "; ddo-char-set: 1"
        Me.txtPriorBalanceLabel.Text = "Prior Balance:"
        Me.txtPriorBalanceLabel.Top = 1.375!
        Me.txtPriorBalanceLabel.Width = 0.875!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 1.0!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-size: 8.75pt; text-align: right; vertical-align: top; white-space: nowrap; dd" &
    "o-char-set: 1"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.5!
        '
        'lblBillAmount
        '
        Me.lblBillAmount.Height = 0.2!
        Me.lblBillAmount.HyperLink = Nothing
        Me.lblBillAmount.Left = 0.5625!
        Me.lblBillAmount.Name = "lblBillAmount"
        Me.lblBillAmount.Style = "font-size: 8.75pt; text-align: center; vertical-align: top; white-space: nowrap; d" &
    "do-char-set: 1"
        Me.lblBillAmount.Text = "AMOUNT"
        Me.lblBillAmount.Top = 0.0!
        Me.lblBillAmount.Visible = False
        Me.lblBillAmount.Width = 0.75!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 0.05208326!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "font-size: 8.75pt; text-align: left; vertical-align: top; white-space: nowrap; dd" &
    "o-char-set: 1"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0.0!
        Me.lblType.Width = 0.5104167!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 0.625!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 7pt; vertical-align: top; ddo-char-set: 1"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.25!
        Me.txtComment.Width = 0.875!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0.05208326!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 7pt; text-align: left; vertical-align: top; white-space: nowrap; ddo-c" &
    "har-set: 1"
        Me.Label22.Text = "Comment:"
        Me.Label22.Top = 0.25!
        Me.Label22.Width = 0.5729167!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0625!
        Me.Line4.Width = 1.4375!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 1.5!
        Me.Line4.Y1 = 0.0625!
        Me.Line4.Y2 = 0.0625!
        '
        'Label21
        '
        Me.Label21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.0625!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 8.75pt; text-align: left; ddo-char-set: 1"
        Me.Label21.Text = "Sign:"
        Me.Label21.Top = 0.875!
        Me.Label21.Width = 1.4375!
        '
        'txtBalance
        '
        Me.txtBalance.Height = 0.2!
        Me.txtBalance.Left = 1.0!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Style = "font-size: 8.75pt; text-align: right; vertical-align: middle; white-space: nowrap" &
    "; ddo-char-set: 1"
        Me.txtBalance.Text = "Balance"
        Me.txtBalance.Top = 0.375!
        Me.txtBalance.Width = 0.5!
        '
        'txtAcct
        '
        Me.txtAcct.Height = 0.2!
        Me.txtAcct.Left = 0.0625!
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.Style = "font-size: 8.75pt; text-align: right; vertical-align: middle; white-space: nowrap" &
    "; ddo-char-set: 1"
        Me.txtAcct.Text = "Account Name"
        Me.txtAcct.Top = 0.375!
        Me.txtAcct.Width = 0.9375!
        '
        'txtAcctNumber
        '
        Me.txtAcctNumber.Height = 0.2!
        Me.txtAcctNumber.Left = 0.0625!
        Me.txtAcctNumber.Name = "txtAcctNumber"
        Me.txtAcctNumber.Style = "font-size: 8pt; text-align: left; vertical-align: middle; white-space: nowrap; dd" &
    "o-char-set: 1"
        Me.txtAcctNumber.Text = "Account #"
        Me.txtAcctNumber.Top = 0.125!
        Me.txtAcctNumber.Width = 1.4375!
        '
        'PicSignature
        '
        Me.PicSignature.Height = 0.376!
        Me.PicSignature.ImageData = Nothing
        Me.PicSignature.Left = 0.375!
        Me.PicSignature.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PicSignature.Name = "PicSignature"
        Me.PicSignature.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.PicSignature.Top = 0.6875!
        Me.PicSignature.Width = 1.125!
        '
        'txtReprint
        '
        Me.txtReprint.Height = 0.2!
        Me.txtReprint.Left = 1.0!
        Me.txtReprint.Name = "txtReprint"
        Me.txtReprint.Style = "font-size: 10pt; text-align: right; vertical-align: middle; white-space: nowrap; " &
    "ddo-char-set: 1"
        Me.txtReprint.Text = "RePrint"
        Me.txtReprint.Top = 0.5625!
        Me.txtReprint.Visible = False
        Me.txtReprint.Width = 0.5!
        '
        'txtBookingId
        '
        Me.txtBookingId.Height = 0.2!
        Me.txtBookingId.Left = 0.0625!
        Me.txtBookingId.Name = "txtBookingId"
        Me.txtBookingId.Style = "font-size: 8pt; text-align: left; vertical-align: middle; white-space: nowrap; dd" &
    "o-char-set: 1"
        Me.txtBookingId.Text = "BookingID"
        Me.txtBookingId.Top = 0.5625!
        Me.txtBookingId.Width = 0.9375!
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Height = 0.2!
        Me.txtDisclaimer.Left = 0.0625!
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.Style = "font-size: 8pt; text-align: left; vertical-align: middle; white-space: inherit; d" &
    "do-char-set: 1"
        Me.txtDisclaimer.Text = "Disclaimer"
        Me.txtDisclaimer.Top = 1.3125!
        Me.txtDisclaimer.Width = 1.4375!
        '
        'Label23
        '
        Me.Label23.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.063!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-size: 8.75pt; text-align: left; ddo-char-set: 1"
        Me.Label23.Text = ""
        Me.Label23.Top = 1.125!
        Me.Label23.Width = 1.4375!
        '
        'rptTransReceipt55MM
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Left = 0.0!
        Me.PageSettings.Margins.Right = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 8.0!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperName = "Custom paper"
        Me.PageSettings.PaperWidth = 2.0!
        Me.PrintWidth = 1.520833!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
            "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblLogBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriorBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriorBalanceLabel, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.txtBookingId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    ''' <summary>
    ''' The page header and page footer have zero height and the page footer is hidden, so
    ''' everything prints from the report header, detail and report footer.
    ''' </summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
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
    ''' <summary>
    ''' Shown only for a resident on a non-window receipt when the ReceiptCurrentBalance option is
    ''' off.
    ''' </summary>
    Private txtPriorBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPriorBalanceLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Hidden by the designer. Detail_Format shows it for the combo, fee and bill types, where it
    ''' replaces lblAmount.
    ''' </summary>
    Private lblBillAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcctNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Starts with no image and designer Zoom sizing. The footer switches it to Stretch only when a
    ''' signature is found.
    ''' </summary>
    Private PicSignature As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Hidden by the designer. It is switched on only in Detail_Format and never hidden again
    ''' during a run.
    ''' </summary>
    Private txtReprint As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBookingId As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDisclaimer As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
#End Region

#Region "Properties"
    ''' <summary>
    ''' Setting this also restarts the row enumerator and reloads the details for every transaction
    ''' in the list, so it must be set before the report runs. A later assignment starts the walk
    ''' over.
    ''' </summary>
    Public Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
            ' CType throws InvalidCastException if GetEnumerator returns any other enumerator
            ' type.
            _TransactionEnumerator = CType(_Transactions.GetEnumerator, TransactionList.TransactionsEnumerator)

            ' Get the main transactions
            For Each oTrans As Transaction In _Transactions
                ' This keeps the last top-level row, not the first. With none, the first row in
                ' the list is used as the main transaction.
                If oTrans.ParentTransactionID = 0 Then
                    _MainTransaction = oTrans
                End If
            Next

            ' Go ahead and load the transaction details
            _TransactionDetails.DBFind(_Transactions, TransactionDetailList.DBFindListEnum.ByTransactionID)
            If _MainTransaction Is Nothing Then
                _MainTransaction = _Transactions(0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' When Nothing, the receipt is treated as a bank transaction. Name, location, prior balance,
    ''' account and booking fields are blanked.
    ''' </summary>
    Public Property Resident As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
        End Set
    End Property

    ''' <summary>
    ''' A window receipt prints only top-level rows. It omits the location, prior balance and
    ''' account/balance list.
    ''' </summary>
    Public Property IsWindowReceipt As Boolean
        Get
            Return _WindowReceipt
        End Get
        Set(ByVal Value As Boolean)
            _WindowReceipt = Value
        End Set
    End Property
#End Region

#Region "Event Handlers"

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' FetchData sets this to Nothing once the rows run out.
        If _Transaction Is Nothing Then
            Exit Sub
        End If

        ' The row is hidden unless the resident is the primary, second or third entity. Its fields
        ' are still filled below, so the text of a hidden row is set all the same.
        If Not _Resident Is Nothing Then
            If (_Transaction.PrimaryEntityID = _Resident.EntityID) Or (_Transaction.SecEntityID = _Resident.EntityID) Or (_Transaction.ThirdEntityID = _Resident.EntityID) Then
                Detail.Visible = True
            Else
                Detail.Visible = False
            End If

        Else
            Detail.Visible = True
        End If

        ' These are recorded whether or not the row is visible. A hidden last row still supplies
        ' the date, ID and type the footer uses.
        _LastTransDate = _Transaction.DatePosted
        _LastTransID = _Transaction.TransactionID
        _LastTransType = _Transaction.Type

        ' Display the Transaction Type
        lblType.Text = _Transaction.DisplayType(_Resident)

        ' We just want to do a central AUD and everything else in this select case will just be abbrieviations
        lblBillAmount.Visible = False

        Select Case _Transaction.Type

            ' For these types the plain amount is hidden. Only a food-charge combo shows an
            ' amount: plain on a window receipt, otherwise tagged ADBL. Other combo types show no
            ' amount.
            Case Transaction.TransactionType.ttComboFoodOtherCommissary, _
                 Transaction.TransactionType.ttComboFoodCommissary, _
                 Transaction.TransactionType.ttFoodService, _
                 Transaction.TransactionType.ttAdminDeduction, _
                 Transaction.TransactionType.ttReturnRestitution, _
                 Transaction.TransactionType.ttCourtFee

                ' Bill Amount Visible means we will treat it as a banking transaction
                lblAmount.Visible = False
                If _Transaction.ComboType = Transaction.ComboTypeEnum.FoodCharge Then
                    If _WindowReceipt Then
                        lblAmount.Visible = True
                    Else
                        lblBillAmount.Visible = True
                        lblBillAmount.Text = _Transaction.DisplayWriteAmount & " ADBL"
                    End If
                End If

            ' Bill types swap the plain amount for the tagged amount. For example, a charge of
            ' 12.50 where the resident is primary prints "12.50 CHRG", assuming DisplayWriteAmount
            ' renders it that way.
            Case Transaction.TransactionType.ttCharge, Transaction.TransactionType.ttCredit, _
                 Transaction.TransactionType.ttPayment, Transaction.TransactionType.ttRefund

                lblAmount.Visible = False
                lblBillAmount.Visible = True

                If Not _Resident Is Nothing Then
                    ' And binds tighter than Or. Charge or refund where the resident is primary
                    ' prints CHRG. Credit or payment where the resident is not primary also prints
                    ' CHRG. Every other case prints CRED.
                    If (((_Resident.EntityID = _Transaction.PrimaryEntityID) And (_Transaction.Type = Transaction.TransactionType.ttCharge Or _Transaction.Type = Transaction.TransactionType.ttRefund)) Or ((_Transaction.Type = Transaction.TransactionType.ttCredit) Or (_Transaction.Type = Transaction.TransactionType.ttPayment)) And (Not _Resident.EntityID = _Transaction.PrimaryEntityID)) Then
                        lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CHRG"
                    Else
                        lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CRED"
                    End If
                Else
                    ' On a bank receipt the tagged label stays visible but empty, and lblAmount,
                    ' filled in below, stays hidden for these types.
                    lblBillAmount.Text = ""
                End If

            ' Types not named above show only the plain amount column.
            Case Else
                lblAmount.Visible = True
        End Select

        ' Display the Transaction Comment
        If _Resident Is Nothing Then
            ' With no resident the amounts are not adjusted to any side. A clearing adjustment
            ' shows its clear amount, and every other type shows the written amount.
            If _Transaction.Type = Transaction.TransactionType.ttClrAdjust Then
                lblAmount.Text = _Transaction.DisplayClrAmount
            Else
                lblAmount.Text = _Transaction.DisplayWriteAmount
            End If
            ' Entity 0 is passed because there is no resident to view the comment from.
            txtComment.Text = _Transaction.DisplayComment(0)
        Else
            ' The row belongs to none of this resident's entity IDs. Name, comment, amount and
            ' type are then shown from the primary entity's side.
            If Not (_Resident.EntityID = _Transaction.PrimaryEntityID) And Not (_Resident.EntityID = _Transaction.SecEntityID) And Not (_Resident.EntityID = _Transaction.ThirdEntityID) Then
                ' Looks up the primary entity by ID. If nothing is found, none of the four fields
                ' are reset here.
                Dim fl As New FinancialEntityList
                fl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)

                If fl.Count > 0 Then
                    Dim fe As FinancialEntity = fl(0)
                    txtComment.Text = fe.DisplayName & vbNewLine & _Transaction.DisplayComment(fe.EntityID)
                    lblAmount.Text = _Transaction.DisplayAdjustAmount(fe)
                    lblType.Text = _Transaction.DisplayType(fe)

                    ' Type/Ammount handling
                    If _Transaction.Type = Transaction.TransactionType.ttCharge Or _Transaction.Type = Transaction.TransactionType.ttCredit Then
                        ' The same precedence as the earlier check applies, with fe in place of
                        ' the resident. Since fe was looked up by PrimaryEntityID, a charge prints
                        ' CHRG and a credit CRED whenever the lookup returns that entity.
                        ' Visibility of lblBillAmount was already decided in the Select Case
                        ' above.
                        If (fe.EntityID = _Transaction.PrimaryEntityID And _Transaction.Type = Transaction.TransactionType.ttCharge) Or (_Transaction.Type = Transaction.TransactionType.ttCredit) And (Not fe.EntityID = _Transaction.PrimaryEntityID) Then
                            lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CHRG"
                        Else
                            lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CRED"
                        End If

                    End If
                End If
            Else
                ' The detail row is needed only for depositor data on the resident's own rows.
                Dim td As TransactionDetail = _TransactionDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _Transaction.TransactionID)
                ' Both the comment and the amount are shown from the resident's side, so the sign
                ' can differ from the written amount.
                txtComment.Text = _Transaction.DisplayComment(_Resident.EntityID)
                lblAmount.Text = _Transaction.DisplayAdjustAmount(_Resident)

                If Not td Is Nothing Then
                    ' The paid-by lines are added only when a depositor name was recorded.
                    If Not td.DepositorName = "" Then
                        txtComment.Text &= vbNewLine & "Paid By: " & td.DepositorName & vbNewLine & td.DepositorAddress
                    End If

                End If

            End If
        End If

        ' This is appended to the end of the comment, so it follows its last line.
        If _Transaction.IsVoided Then
            txtComment.Text &= " VOID!"
        End If

        ' A second lookup of the same detail row. It runs for every row, including bank receipts,
        ' so the reprint mark does not depend on the resident.
        Dim tdc As TransactionDetail = _TransactionDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _Transaction.TransactionID)

        ' Set the Reprint value here..
        If Not tdc Is Nothing Then
            ' Reprint is only ever switched on, never back off. One previously printed row marks
            ' the whole receipt, and the mark shows once, in the footer.
            If (tdc.Printed And GlobalSettings.UserOptions.ReceiptShowReprint) Then
                txtReprint.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call yields one row or signals the end. A window receipt skips child rows by calling
    ''' itself again, so one call can consume several rows. For example, with parent, child, child,
    ''' parent, the second call passes both children and returns the second parent. Skipped rows
    ''' never reach Detail_Format, so they do not update the last date, ID and type.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' EOF must be cleared on every fetched row. Otherwise the report stops after the first
        ' row.
        If _TransactionEnumerator.MoveNext = True Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
            ' The main transaction moves to the latest fetched top-level row, so the footer's
            ' signature lookup and balance list use the last parent seen.
            If _Transaction.ParentTransactionID = 0 Then
                _MainTransaction = _Transaction
            End If

            ' If the window receipt, we want to suppress the transaction if it's not the main transaction
            If _WindowReceipt Then
                If _Transaction.ParentTransactionID > 0 Then
                    ' If the list runs out during this skip, the inner call sets EOF and clears
                    ' _Transaction, and that result is what the report sees.
                    rptTransactions_FetchData(sender, eArgs)
                End If
            End If

        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this handles the report header, so it runs once per report. It reads
    ''' _MainTransaction, which is Nothing, and throws, if Transactions was never set.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        ' A booking ID is shown only when both options are on. The footer repeats the same test
        ' before filling in the text.
        If GlobalSettings.UserOptions.DisplayBookingID() AndAlso GlobalSettings.UserOptions.RequireBookingID() Then
            txtBookingId.Visible = True
        Else
            txtBookingId.Visible = False
        End If

        If _Resident Is Nothing Then
            ' If there is no resident, then this is a bank transaction
            lblLocation.Text = ""
            lblName.Text = ""
            txtPriorBalanceLabel.Visible = False
            txtPriorBalance.Visible = False
            txtAcctNumber.Text = ""
            txtBookingId.Text = ""
        Else
            ' A window receipt prints the plain Name, while a full receipt uses ReceiptName.
            If _WindowReceipt Then
                lblLocation.Text = ""
                lblName.Text = _Resident.Name
                txtPriorBalanceLabel.Visible = False
                txtPriorBalance.Visible = False
            Else
                ' When the option to show the current balance is on, the prior balance is left
                ' out, and the footer's balance list presumably carries the figure.
                If GlobalSettings.UserOptions.ReceiptCurrentBalance() Then
                    txtPriorBalanceLabel.Visible = False
                    txtPriorBalance.Visible = False
                Else
                    txtPriorBalanceLabel.Visible = True
                    txtPriorBalance.Visible = True

                    Dim fa As Account
                    Dim lUndoAmount As Long
                    ' The prior balance is the account's current balance minus all changes since
                    ' the main transaction. For example, Balance 5000 with 1200 of changes prints
                    ' 3800. The account is chosen from the first row's bank account, which need
                    ' not be the main transaction's.
                    fa = _Resident.GetPrimaryAccount(CInt(_Transactions(0).BankAccountID))

                    ' We don't really care what account this resident has
                    _PriorAccountChanges.SinceDate = _MainTransaction.DatePosted
                    ' The walk starts at the main transaction's date and ID, so its changes and
                    ' those after it are included in the amount taken off.
                    _PriorAccountChanges.SinceTransactionID = CInt(_MainTransaction.TransactionID)
                    ' Loads changes for the one account only. The change amount is then read back
                    ' by that same account ID.
                    _PriorAccountChanges.LoadChangesByAccountID(GlobalSettings.Database, True, CInt(fa.AccountID), 0)
                    ' The debit-balance flag lets the sum follow the account's sign convention
                    ' before it is subtracted.
                    lUndoAmount = _PriorAccountChanges.GetBalanceChangeByID(CInt(fa.AccountID), fa.IsDebitBalance)
                    lUndoAmount = fa.Balance - lUndoAmount

                    ' MoneyFormat turns the stored Long into display text, so the subtraction is
                    ' done on the unformatted value.
                    txtPriorBalance.Text = MoneyFormat(lUndoAmount)

                    fa.Remove()
                End If

                ' If they are only a resident, not a visitor, then they have a location
                If _Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                    ' Only entities in the Resident group get a location line. Every other group
                    ' prints "Site Fund" instead.
                    Dim sCheckBlank As String
                    ' The spaces are joined in, so a trimmed length of zero means all four parts
                    ' are blank.
                    sCheckBlank = _Resident.Location1 & " " & _Resident.Location2 & " " & _Resident.Location3 & " " & _Resident.Location4

                    If sCheckBlank.Trim.Length > 0 Then
                        ' The four parts are printed as stored and joined by single spaces, so
                        ' blank middle parts leave double spaces.
                        lblLocation.Text = "Loc: " & _Resident.Location1 & " " & _Resident.Location2 & " " & _Resident.Location3 & " " & _Resident.Location4
                    Else
                        lblLocation.Text = ""
                    End If
                Else
                    lblLocation.Text = "Site Fund"
                End If

                lblName.Text = _Resident.ReceiptName
            End If
        End If

        ' The site name is the default. The bank account check below can replace it.
        lblSiteName.Text = GlobalSettings.Site.Name

        Dim bal As New BankAccountList
        ' Loads every bank account so the count decides whether the account name is shown.
        bal.DBFind(BankAccountList.DBFindEnum.All, 0, True)

        ' The site name is replaced by the bank account name only when the user may see more than
        ' one bank account.
        If bal.Count > 1 Then
            ' If the main transaction's bank account is not in the list, the site name is left as
            ' it is.
            Dim bao As BankAccount = bal.Find(BankAccountList.FindEnum.ByID, _MainTransaction.BankAccountID)
            If Not bao Is Nothing Then
                lblSiteName.Text = bao.AccountName
            End If
        End If

        ' The default DateTime ToString is used, so the format follows the current culture.
        lblDate.Text = _MainTransaction.DateWritten.ToString

        ' A zero add number leaves the label blank instead of printing "Add 0".
        If _MainTransaction.AddNumber > 0 Then
            lblAddNumber.Text = "Add " & _MainTransaction.AddNumber.ToString
        Else
            lblAddNumber.Text = ""
        End If

        ' The reference is the main transaction's ID, not the ID of any child row printed in the
        ' detail.
        lblReference.Text = _MainTransaction.TransactionID.ToString

        ' This clears the designer sample text. With no user ID or no matching user, the line
        ' stays empty.
        lblLogBy.Text = ""

        ' A user ID of zero skips the lookup entirely, and the line stays blank.
        If _MainTransaction.UserID > 0 Then
            Dim ul As New UserList
            ul.DBFind(UserList.DBFindEnum.ByUserID, _MainTransaction.UserID)
            If ul.Count > 0 Then
                lblLogBy.Text = "By: " & ul(0).UserName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the balance list, account number, booking ID, disclaimer and signature once, after
    ''' every detail row is done. It relies on the header and Detail_Format having set
    ''' _MainTransaction and the last-row fields.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        ' The header has already set booking ID visibility from the same options. Here it is only
        ' forced off for window receipts.
        If _WindowReceipt Then
            txtAcct.Visible = False
            txtBalance.Visible = False
            txtBookingId.Visible = False
        Else
            txtAcct.Visible = True
            txtBalance.Visible = True
            ' This only ever switches the booking ID on. The header has already switched it off
            ' when the options are not both set.
            If GlobalSettings.UserOptions.DisplayBookingID() AndAlso GlobalSettings.UserOptions.RequireBookingID() Then
                txtBookingId.Visible = True
            End If
        End If

        ' With a resident, the account and balance columns are filled as two parallel texts, one
        ' StringBuilder each, built by the shared report function.
        If Not _Resident Is Nothing Then
            Dim sbAccount As New StringBuilder
            Dim sbBalance As New StringBuilder

            ' The last date, ID and type come from the last detail row formatted. With no rows
            ' formatted they stay at DateTime.MinValue and 0.
            ReportFunctions.BuildReceiptAccountBalanceList(_Resident, _MainTransaction, _AccountChanges, _LastTransDate, CInt(_LastTransID), _WindowReceipt, 0, sbAccount, sbBalance)
            txtAcct.Text = sbAccount.ToString
            txtBalance.Text = sbBalance.ToString

            ' ResidentIDString is printed after the prefix, replacing the designer's sample
            ' "Account #" text.
            txtAcctNumber.Text = "Account #" & _Resident.ResidentIDString

            If GlobalSettings.UserOptions.DisplayBookingID() AndAlso GlobalSettings.UserOptions.RequireBookingID() Then
                txtBookingId.Text = _Resident.BookingID
            End If
        Else
            txtAcct.Text = ""
            txtBalance.Text = ""
            txtAcctNumber.Text = ""
            txtBookingId.Text = ""
        End If

        ' The text is always assigned, but it is shown only when non-empty, so an empty disclaimer
        ' takes up no visible line.
        txtDisclaimer.Text = GlobalSettings.UserOptions.TransactionReceiptDisclaimer
        If GlobalSettings.UserOptions.TransactionReceiptDisclaimer.Length > 0 Then
            txtDisclaimer.Visible = True
        Else
            txtDisclaimer.Visible = False
        End If

        ' The signature comes from the shared folder when allowed, otherwise from the shared
        ' document store. Either way it is looked up by the main transaction's signature GUID. If
        ' none is found, the picture keeps no image.
        If GlobalSettings.StationConfig.AllowSharedFolders Then

            ' Now lets show the signature if we have it
            Dim di As New IO.DirectoryInfo(GlobalSettings.StationConfig.SharedSignatureFolder)
            ' When the folder does not exist, no signature is loaded and the footer prints without
            ' one.
            If di.Exists Then
                ' The signature belongs to the main transaction, not to the last row printed.
                Dim td As TransactionDetail = _TransactionDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _MainTransaction.TransactionID)
                If Not td Is Nothing Then

                    ' The GUID plus ".dat" is used as a search pattern, and only the first match
                    ' is read.
                    Dim fa() As IO.FileInfo = di.GetFiles(td.SignatureGuid & ".dat")
                    Dim fi As IO.FileInfo
                    ' If no file matches the GUID, the picture keeps no image.
                    If fa.Length > 0 Then
                        fi = fa(0)
                        ' Next we need to get the image stream back from disk
                        Dim sSignature As String
                        ' FileShare.ReadWrite lets the file be opened even while another process
                        ' has it open for writing.
                        Using oStream As New IO.FileStream(fi.FullName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                            Dim oReader As New IO.StreamReader(oStream)
                            ' The whole file is read as text in the size:base64 form that
                            ' DeserializeBase64 expects.
                            sSignature = oReader.ReadToEnd
                            oReader.Close()
                            oStream.Close()
                        End Using

                        ' Stretch replaces the designer's Zoom, so the image fills the box without
                        ' keeping its aspect ratio.
                        PicSignature.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
                        ' DirectCast throws if the result is not an Image. The binder allows only
                        ' Bitmap, which is an Image.
                        PicSignature.Image = DirectCast(DeserializeBase64(sSignature), System.Drawing.Image)
                    End If
                End If
            End If

        Else

            Dim td As TransactionDetail = _TransactionDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _MainTransaction.TransactionID)
            If Not td Is Nothing Then
                ' The shared store is looked up by the same GUID-plus-".dat" name, but it returns
                ' a raw image stream decoded by Image.FromStream rather than the base64 form. When
                ' nothing is found, the picture keeps no image.
                Dim mSignature As IO.Stream = SharedDocument.GetDataByNameAndType("" & td.SignatureGuid & ".dat", SharedDocument.FileTypes.Signature)
                If Not mSignature Is Nothing Then
                    Dim oSignature As System.Drawing.Image = System.Drawing.Image.FromStream(mSignature)
                    PicSignature.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
                    PicSignature.Image = oSignature
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The stored text is "&lt;byte count&gt;:&lt;base64&gt;". Only the first byte-count bytes of
    ''' the decoded data are read. For example, "3:" with four decoded bytes reads just three.
    ''' </summary>
    Private Shared Function DeserializeBase64(ByVal sSerialized As String) As Object
        ' First get the size and slice off that value.
        Dim i As Integer = sSerialized.IndexOf(":")
        ' With no colon, IndexOf returns -1 and Substring throws. A non-numeric prefix makes
        ' ToInt32 throw FormatException.
        Dim iSize As Integer = System.Convert.ToInt32(sSerialized.Substring(0, i))
        ' Then get the base64 data, and decode it.
        Dim byteData() As Byte = System.Convert.FromBase64String(sSerialized.Substring(i + 1))
        ' If the stated size is larger than the decoded data, the MemoryStream constructor throws
        ' ArgumentException.
        Using oStream As New IO.MemoryStream(byteData, 0, iSize)
            Dim oBinaryFormatter As New BinaryFormatter
            ' Only a signature bitmap may be read back from the stored data
            oBinaryFormatter.Binder = New SignatureBinder
            ' The binder is asked about each type named in the stream, so any type other than
            ' Bitmap ends the whole read with an exception.
            Return oBinaryFormatter.Deserialize(oStream)
        End Using

    End Function

    ''' <summary>
    ''' Limits what BinaryFormatter may create from signature data to System.Drawing.Bitmap.
    ''' </summary>
    Private NotInheritable Class SignatureBinder
        Inherits SerializationBinder

        ''' <summary>
        ''' Version and key in assemblyName are ignored; only the simple name must match. Any other
        ''' type throws, which stops the whole deserialization.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim tBitmap As Type = GetType(System.Drawing.Bitmap)
            If typeName = tBitmap.FullName AndAlso New System.Reflection.AssemblyName(assemblyName).Name = tBitmap.Assembly.GetName().Name Then
                Return tBitmap
            End If
            Throw New SerializationException("Unexpected type in signature data: " & typeName)
        End Function
    End Class

    ''' <summary>
    ''' This runs before any section formats, so accounts are loaded before the header's prior
    ''' balance and the footer's balance list read them.
    ''' </summary>
    Private Sub rptTransReceipt_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Without a resident nothing is loaded. The header and footer then take their bank-receipt
        ' branches and never read accounts.
        If Not _Resident Is Nothing Then
            _Resident.LoadAccounts()
        End If
    End Sub

    ''' <summary>
    ''' 7 differs from the designer's 8-inch height, so only the first run of an instance uses 8
    ''' inches.
    ''' </summary>
    Private Sub rptTransReceipt_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' This changes the page settings after a run, so a later run of this same instance uses
        ' the new height.
        Me.PageSettings.PaperHeight = 7
    End Sub
#End Region

End Class
