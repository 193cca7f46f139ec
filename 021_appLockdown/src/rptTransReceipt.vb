' Prints a receipt for a list of transactions on custom 6.5 by 5.5 inch paper, optionally from one
' resident's point of view. The caller sets Transactions, which picks the main transaction and
' loads all transaction details. The caller then sets Resident, IsWindowReceipt and any photos
' before running. ReportStart loads the resident's accounts, FetchData walks the list's
' enumerator, and Detail_Format fills one row per fetched transaction while recording the last
' one. The page header describes the main transaction and a prior balance; the footer builds the
' balance list from that last row and adds the disclaimer, signature and photos.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports System.IO
Imports System.Text
Public Class rptTransReceipt
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Set only through the Transactions property, which also prepares the enumerator, the main
    ''' transaction and the details from it.
    ''' </summary>
    Private _Transactions As libLockdown.TransactionList
    ''' <summary>
    ''' Advanced only by FetchData; it is created once in the Transactions setter and is never
    ''' reset, so the report walks the list a single time.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' The row currently being formatted; FetchData sets it and clears it at the end of the list.
    ''' </summary>
    Private _Transaction As libLockdown.Transaction
    ''' <summary>
    ''' Filled once in the Transactions setter and searched by transaction ID for depositor names,
    ''' the printed flag and the signature key.
    ''' </summary>
    Private _TransactionDetails As New TransactionDetailList
    ''' <summary>
    ''' When Nothing, the receipt prints every row and blanks all resident-specific header and
    ''' footer fields.
    ''' </summary>
    Private _Resident As libLockdown.FinancialEntity
    Private _GroupSubtotal As Long
    Private _GroupTaxes As Long
    Private _GroupTotal As Long
    Private _GroupBalanceAfter As Long
    ''' <summary>
    ''' When True, FetchData skips child transactions, the header drops the location and prior
    ''' balance, and the footer hides the account and balance columns.
    ''' </summary>
    Private _WindowReceipt As Boolean = False
    ''' <summary>
    ''' Passed to the receipt balance builder in ReportFooter_Format; it is kept separate from the
    ''' prior-balance changes loaded by the header.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges
    ''' <summary>
    ''' Loaded in PageHeader_Format from the main transaction's date and ID to back changes out of
    ''' the account's current balance.
    ''' </summary>
    Private _PriorAccountChanges As New clDatabase.AccountChanges
    Private _LastTransType As Transaction.TransactionType
    ''' <summary>
    ''' This and _LastTransID are written by Detail_Format and read by ReportFooter_Format as the
    ''' point the balance list runs up to.
    ''' </summary>
    Private _LastTransDate As Date
    Private _LastTransID As Long
    ''' <summary>
    ''' Both photo pictures start hidden; only SetFaceImage and SetIdImage turn them on, and the
    ''' footer shrinks whichever is still hidden.
    ''' </summary>
    Private WithEvents pbFaceImage As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents pbIdImage As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' The Transactions setter chooses this first. FetchData then replaces it with each parentless
    ''' row it fetches, so the header and footer may see a different main transaction as rows
    ''' advance.
    ''' </summary>
    Private _MainTransaction As libLockdown.Transaction

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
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
    Private txtPriorBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPriorBalanceLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBillAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcctNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPIN As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPINHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private PicSignature As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private txtReprint As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBookingID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDisclaimer As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Must be called before the report footer formats, which shrinks any picture still hidden to
    ''' zero size.
    ''' </summary>
    Public Sub SetFaceImage(ByVal img As Image)
        pbFaceImage.Image = img
        pbFaceImage.Visible = True
    End Sub

    ''' <summary>
    ''' The same timing rule as SetFaceImage applies here; this picture sits below the face photo,
    ''' at 3.047 inches against 1.458.
    ''' </summary>
    Public Sub SetIdImage(ByVal img As Image)
        pbIdImage.Image = img
        pbIdImage.Visible = True
    End Sub

    ''' <summary>
    ''' Every designer field is set to Nothing before InitializeComponent builds each control and
    ''' places it in its section.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.ReportHeader = Nothing
        Me.PageHeader = Nothing
        Me.Detail = Nothing
        Me.PageFooter = Nothing
        Me.ReportFooter = Nothing
        Me.lblLogBy = Nothing
        Me.lblLocation = Nothing
        Me.lblDate = Nothing
        Me.Line2 = Nothing
        Me.lblName = Nothing
        Me.Line3 = Nothing
        Me.lblAddNumber = Nothing
        Me.lblSiteName = Nothing
        Me.lblReference = Nothing
        Me.txtPriorBalance = Nothing
        Me.txtPriorBalanceLabel = Nothing
        Me.lblAmount = Nothing
        Me.lblBillAmount = Nothing
        Me.lblType = Nothing
        Me.txtComment = Nothing
        Me.Line4 = Nothing
        Me.Label21 = Nothing
        Me.txtBalance = Nothing
        Me.txtAcct = Nothing
        Me.txtAcctNumber = Nothing
        Me.lblPIN = Nothing
        Me.lblPINHDR = Nothing
        Me.PicSignature = Nothing
        Me.txtReprint = Nothing
        Me.txtBookingID = Nothing
        Me.txtDisclaimer = Nothing
        Me.Label22 = Nothing
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTransReceipt))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblBillAmount = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtAcct = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtAcctNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblPIN = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblPINHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.PicSignature = New GrapeCity.ActiveReports.SectionReportModel.Picture
        Me.txtReprint = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtBookingID = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtDisclaimer = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.pbFaceImage = New GrapeCity.ActiveReports.SectionReportModel.Picture
        Me.pbIdImage = New GrapeCity.ActiveReports.SectionReportModel.Picture
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.lblLogBy = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblAddNumber = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtPriorBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtPriorBalanceLabel = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPINHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReprint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBookingID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFaceImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIdImage, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.lblBillAmount, Me.lblType, Me.txtComment})
        Me.Detail.Height = 0.2500832!
        Me.Detail.Name = "Detail"
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 4.0625!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.8125!
        '
        'lblBillAmount
        '
        Me.lblBillAmount.Height = 0.2!
        Me.lblBillAmount.HyperLink = Nothing
        Me.lblBillAmount.Left = 3.6875!
        Me.lblBillAmount.Name = "lblBillAmount"
        Me.lblBillAmount.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblBillAmount.Text = "Amount"
        Me.lblBillAmount.Top = 0!
        Me.lblBillAmount.Visible = False
        Me.lblBillAmount.Width = 1.1875!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 0.05208326!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0!
        Me.lblType.Width = 0.6979167!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 0.75!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 10pt; vertical-align: top; ddo-char-set: 1"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0!
        Me.txtComment.Width = 3.3125!
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.CanShrink = True
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line4, Me.Label21, Me.txtBalance, Me.txtAcct, Me.txtAcctNumber, Me.lblPIN, Me.lblPINHDR, Me.PicSignature, Me.txtReprint, Me.txtBookingID, Me.txtDisclaimer, Me.Label22, Me.pbFaceImage, Me.pbIdImage})
        Me.ReportFooter.Height = 4.665972!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0625!
        Me.Line4.Width = 4.8125!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 4.875!
        Me.Line4.Y1 = 0.0625!
        Me.Line4.Y2 = 0.0625!
        '
        'Label21
        '
        Me.Label21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.063!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "text-align: left"
        Me.Label21.Text = "Sign:"
        Me.Label21.Top = 0.691625!
        Me.Label21.Width = 3.0!
        '
        'txtBalance
        '
        Me.txtBalance.Height = 0.2!
        Me.txtBalance.Left = 4.0!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Style = "font-size: 10pt; text-align: right; vertical-align: middle; white-space: nowrap" & _
            "; ddo-char-set: 1"
        Me.txtBalance.Text = "Balance"
        Me.txtBalance.Top = 0.125!
        Me.txtBalance.Width = 0.875!
        '
        'txtAcct
        '
        Me.txtAcct.Height = 0.2!
        Me.txtAcct.Left = 1.0!
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.Style = "font-size: 10pt; text-align: right; vertical-align: middle; white-space: nowrap; d" & _
            "do-char-set: 1"
        Me.txtAcct.Text = "Account Name"
        Me.txtAcct.Top = 0.125!
        Me.txtAcct.Width = 3.0!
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
        'lblPIN
        '
        Me.lblPIN.Height = 0.1875!
        Me.lblPIN.HyperLink = Nothing
        Me.lblPIN.Left = 0.4375!
        Me.lblPIN.Name = "lblPIN"
        Me.lblPIN.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap"
        Me.lblPIN.Text = "Reference"
        Me.lblPIN.Top = 0.3125!
        Me.lblPIN.Visible = False
        Me.lblPIN.Width = 0.625!
        '
        'lblPINHDR
        '
        Me.lblPINHDR.Height = 0.1875!
        Me.lblPINHDR.HyperLink = Nothing
        Me.lblPINHDR.Left = 0.0625!
        Me.lblPINHDR.Name = "lblPINHDR"
        Me.lblPINHDR.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblPINHDR.Text = "PIN#:"
        Me.lblPINHDR.Top = 0.3125!
        Me.lblPINHDR.Visible = False
        Me.lblPINHDR.Width = 0.375!
        '
        'PicSignature
        '
        Me.PicSignature.Height = 0.376!
        Me.PicSignature.ImageData = Nothing
        Me.PicSignature.Left = 0.4375!
        Me.PicSignature.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PicSignature.Name = "PicSignature"
        Me.PicSignature.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.PicSignature.Top = 0.5!
        Me.PicSignature.Width = 2.625!
        '
        'txtReprint
        '
        Me.txtReprint.Height = 0.2!
        Me.txtReprint.Left = 3.5!
        Me.txtReprint.Name = "txtReprint"
        Me.txtReprint.Style = "font-size: 10pt; text-align: right; vertical-align: middle; white-space: nowrap; " & _
            "ddo-char-set: 1"
        Me.txtReprint.Text = "RePrint"
        Me.txtReprint.Top = 0.4375!
        Me.txtReprint.Visible = False
        Me.txtReprint.Width = 0.875!
        '
        'txtBookingID
        '
        Me.txtBookingID.Height = 0.2!
        Me.txtBookingID.Left = 1.0625!
        Me.txtBookingID.Name = "txtBookingID"
        Me.txtBookingID.Style = "font-size: 8pt; text-align: left; vertical-align: middle; white-space: nowrap; dd" & _
            "o-char-set: 1"
        Me.txtBookingID.Text = "BookingID"
        Me.txtBookingID.Top = 0.3125!
        Me.txtBookingID.Width = 0.9375!
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Height = 0.2!
        Me.txtDisclaimer.Left = 0.0625!
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.Style = "font-size: 8pt; text-align: left; vertical-align: middle; white-space: inherit; d" & _
            "do-char-set: 1"
        Me.txtDisclaimer.Text = "Disclaimer"
        Me.txtDisclaimer.Top = 1.1875!
        Me.txtDisclaimer.Width = 4.8125!
        '
        'Label22
        '
        Me.Label22.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0.063!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: left"
        Me.Label22.Text = ""
        Me.Label22.Top = 0.942!
        Me.Label22.Width = 3.0!
        '
        'pbFaceImage
        '
        Me.pbFaceImage.Height = 1.5!
        Me.pbFaceImage.ImageData = Nothing
        Me.pbFaceImage.Left = 1.47!
        Me.pbFaceImage.Name = "pbFaceImage"
        Me.pbFaceImage.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.pbFaceImage.Top = 1.458!
        Me.pbFaceImage.Visible = False
        Me.pbFaceImage.Width = 2.0!
        '
        'pbIdImage
        '
        Me.pbIdImage.Height = 1.5!
        Me.pbIdImage.HyperLink = Nothing
        Me.pbIdImage.ImageData = Nothing
        Me.pbIdImage.Left = 1.47!
        Me.pbIdImage.Name = "pbIdImage"
        Me.pbIdImage.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.pbIdImage.Top = 3.047!
        Me.pbIdImage.Visible = False
        Me.pbIdImage.Width = 2.0!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblLogBy, Me.lblLocation, Me.lblDate, Me.Line2, Me.lblName, Me.Line3, Me.lblAddNumber, Me.lblSiteName, Me.lblReference, Me.txtPriorBalance, Me.txtPriorBalanceLabel})
        Me.PageHeader.Height = 1.125!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblLogBy
        '
        Me.lblLogBy.Height = 0.1875!
        Me.lblLogBy.HyperLink = Nothing
        Me.lblLogBy.Left = 0.0625!
        Me.lblLogBy.Name = "lblLogBy"
        Me.lblLogBy.Style = "font-size: 10pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblLogBy.Text = "By: ADMIN From: Cash Drawer #1"
        Me.lblLogBy.Top = 0.875!
        Me.lblLogBy.Width = 2.9375!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.1875!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 1.9375!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "font-size: 10pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblLocation.Text = "Location: UNIT 1 POD A CELL 3"
        Me.lblLocation.Top = 0.6875!
        Me.lblLocation.Width = 2.9375!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 10pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.6875!
        Me.lblDate.Width = 1.875!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.125!
        Me.Line2.Width = 4.8125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 4.875!
        Me.Line2.Y1 = 1.125!
        Me.Line2.Y2 = 1.125!
        '
        'lblName
        '
        Me.lblName.Height = 0.3125!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.0625!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "font-size: 15.75pt; text-align: left; white-space: nowrap"
        Me.lblName.Text = "Inmate, John Doe"
        Me.lblName.Top = 0.375!
        Me.lblName.Width = 4.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.0625!
        Me.Line3.Width = 4.8125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 4.875!
        Me.Line3.Y1 = 1.0625!
        Me.Line3.Y2 = 1.0625!
        '
        'lblAddNumber
        '
        Me.lblAddNumber.Height = 0.25!
        Me.lblAddNumber.HyperLink = Nothing
        Me.lblAddNumber.Left = 3.5625!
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
        Me.lblSiteName.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblSiteName.Text = "SITE NAME"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 3.5!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.25!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 4.25!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap"
        Me.lblReference.Text = "Reference"
        Me.lblReference.Top = 0.0625!
        Me.lblReference.Width = 0.625!
        '
        'txtPriorBalance
        '
        Me.txtPriorBalance.Height = 0.2!
        Me.txtPriorBalance.Left = 4.0!
        Me.txtPriorBalance.Name = "txtPriorBalance"
        Me.txtPriorBalance.Style = "font-size: 10pt; text-align: right; vertical-align: middle; white-space: nowrap" & _
            "; ddo-char-set: 1"
        Me.txtPriorBalance.Text = "Balance"
        Me.txtPriorBalance.Top = 0.875!
        Me.txtPriorBalance.Width = 0.875!
        '
        'txtPriorBalanceLabel
        '
        Me.txtPriorBalanceLabel.Height = 0.2!
        Me.txtPriorBalanceLabel.Left = 3.0!
        Me.txtPriorBalanceLabel.Name = "txtPriorBalanceLabel"
        Me.txtPriorBalanceLabel.Style = "font-size: 10pt; text-align: right; vertical-align: middle; white-space: nowrap" & _
            "; ddo-char-set: 1"
        Me.txtPriorBalanceLabel.Text = "Prior Balance:"
        Me.txtPriorBalanceLabel.Top = 0.875!
        Me.txtPriorBalanceLabel.Width = 1.0!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'rptTransReceipt
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Left = 0.25!
        Me.PageSettings.Margins.Right = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 5.5!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperName = "Receipt"
        Me.PageSettings.PaperWidth = 6.5!
        Me.PrintWidth = 4.9375!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" & _
                    "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight:" & _
                    " bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" & _
                    "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPINHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReprint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBookingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFaceImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIdImage, System.ComponentModel.ISupportInitialize).EndInit()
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

    ''' <summary>
    ''' The enumerator is taken when the list is set, and FetchData walks it, so this list must be
    ''' assigned before the report runs and not be replaced while it runs.
    ''' </summary>
    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As TransactionList)
            ' A Nothing list fails on the next line, because GetEnumerator is called on it without
            ' a check.
            _Transactions = value
            _TransactionEnumerator = _Transactions.GetEnumerator

            ' The loop keeps overwriting, so the last transaction with no parent becomes the main
            ' one that the header and footer describe.
            For Each tran As libLockdown.Transaction In _Transactions
                If tran.ParentTransactionID = 0 Then
                    _MainTransaction = tran
                End If
            Next

            ' Details for every listed transaction are loaded once here; the detail rows and the
            ' footer look up the depositor, printed flag and signature in this list.
            _TransactionDetails.DBFind(_Transactions, TransactionDetailList.DBFindListEnum.ByTransactionID)
            ' With no parentless transaction, the first one stands in as main, so an empty list
            ' fails here.
            If _MainTransaction Is Nothing Then
                _MainTransaction = _Transactions(0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Must be set before the report starts, since ReportStart loads this entity's accounts only if
    ''' it is present at that moment.
    ''' </summary>
    Public Property Resident() As libLockdown.FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As libLockdown.FinancialEntity)
            _Resident = value
        End Set
    End Property
    ''' <summary>
    ''' Read by FetchData and by every format handler, so changing it while the report runs mixes
    ''' the two layouts.
    ''' </summary>
    Public Property IsWindowReceipt As Boolean
        Get
            Return _WindowReceipt
        End Get
        Set(ByVal value As Boolean)
            _WindowReceipt = value
        End Set
    End Property
    ''' <summary>
    ''' Runs once per fetched row; _Transaction is Nothing only after the last row has been fetched.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If _Transaction IsNot Nothing Then
            ' Without a resident every row prints; with one, only rows where the resident is the
            ' first, second or third entity print.
            If Resident Is Nothing Then
                Me.Detail.Visible = True
            Else
                If _Transaction.PrimaryEntityID = Resident.EntityID Or _Transaction.SecEntityID = Resident.EntityID Or _Transaction.ThirdEntityID = Resident.EntityID Then
                    Me.Detail.Visible = True
                Else
                    Me.Detail.Visible = False
                End If
            End If


            ' These are recorded even for hidden rows, and the footer's balance list is built from
            ' the last row formatted.
            _LastTransDate = _Transaction.DatePosted
            _LastTransID = _Transaction.TransactionID
            _LastTransType = _Transaction.Type
            ' The type text is taken from the resident's side here; the branch for rows where the
            ' resident is not a party replaces it with the primary entity's view.
            lblType.Text = _Transaction.DisplayType(_Resident)
            ' The detail controls are reused for every row, so the bill label's visibility and the
            ' comment width go back to their defaults each time. Without this reset, one bill row
            ' would leave later rows narrowed. The default width is 4.0625 - 0.75 = 3.3125 inches,
            ' which ends where the amount column begins.
            lblBillAmount.Visible = False
            txtComment.Width = lblAmount.Left - txtComment.Left

            ' These types print no plain amount; only combo type 12 shows one, as the amount
            ' column on a window receipt or as an "ADBL" bill amount otherwise.
            Select Case _Transaction.Type
                Case Transaction.TransactionType.MoneyCountError, Transaction.TransactionType.OpenEntity, Transaction.TransactionType.CloseEntity, Transaction.TransactionType.ResidentRelease, Transaction.TransactionType.ComboTransaction, Transaction.TransactionType.ComboTransactionVoid
                    lblAmount.Visible = False
                    If _Transaction.ComboType = Transaction.ComboTypeEnum.ReceiveAndBill Then
                        If _WindowReceipt Then
                            lblAmount.Visible = True
                        Else
                            lblBillAmount.Visible = True
                            lblBillAmount.Text = _Transaction.DisplayWriteAmount & " ADBL"
                        End If
                    End If
                ' The comment box is narrowed to end where the bill amount starts: 3.6875 - 0.75 =
                ' 2.9375 inches.
                Case Transaction.TransactionType.Bill, Transaction.TransactionType.BillVoid, Transaction.TransactionType.ResidentDebtWriteoff, Transaction.TransactionType.ResidentDebtWriteoffVoid
                    lblAmount.Visible = False
                    lblBillAmount.Visible = True
                    txtComment.Width = lblBillAmount.Left - txtComment.Left

                    ' Without a resident there is no side from which to tell a charge from a
                    ' credit, so the bill column prints blank.
                    If _Resident IsNot Nothing Then
                        ' Shows "CHRG" when the resident is the primary entity of a 4000 or 28001,
                        ' or is not the primary entity of a 4001 or 28000; every other case shows
                        ' "CRED".
                        If (_Resident.EntityID = _Transaction.PrimaryEntityID And (_Transaction.Type = Transaction.TransactionType.Bill Or _Transaction.Type = Transaction.TransactionType.ResidentDebtWriteoffVoid)) Or ((_Transaction.Type = Transaction.TransactionType.BillVoid Or _Transaction.Type = Transaction.TransactionType.ResidentDebtWriteoff) And _Resident.EntityID <> _Transaction.PrimaryEntityID) Then
                            lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CHRG"
                        Else
                            lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CRED"
                        End If
                    Else
                        lblBillAmount.Text = ""
                    End If
                ' Any type not listed above prints its amount in the normal right-aligned column.
                Case Else
                    lblAmount.Visible = True
            End Select
            ' With no resident, the comment has no entity context and the amount is the written
            ' amount, except for the type handled just below.
            If _Resident Is Nothing Then
                ' For type 10000 with no resident, the cleared amount is shown instead of the
                ' written amount.
                If _Transaction.Type = Transaction.TransactionType.MoneyCount Then
                    lblAmount.Text = _Transaction.DisplayClrAmount
                Else
                    lblAmount.Text = _Transaction.DisplayWriteAmount
                End If
                txtComment.Text = _Transaction.DisplayComment
            Else
                ' When the resident is not a party to the row, the comment, amount and type are
                ' shown from the primary entity's side; if that entity is not found, the texts set
                ' above stay.
                If _Resident.EntityID <> _Transaction.PrimaryEntityID And _Resident.EntityID <> _Transaction.SecEntityID And _Resident.EntityID <> _Transaction.ThirdEntityID Then
                    Dim primaryent As New FinancialEntityList
                    ' One database lookup is made per such row, by the primary entity's ID.
                    primaryent.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
                    If primaryent.Count > 0 Then
                        txtComment.Text = primaryent(0).DisplayName & vbCrLf & _Transaction.DisplayComment(primaryent(0).EntityID)
                        lblAmount.Text = _Transaction.DisplayAdjustAmount(primaryent(0))
                        lblType.Text = _Transaction.DisplayType(primaryent(0))
                        ' Only bills and bill voids get their charge or credit text redone here;
                        ' the write-off types keep the text set in the Select above.
                        If _Transaction.Type = Transaction.TransactionType.Bill Or _Transaction.Type = Transaction.TransactionType.BillVoid Then
                            ' This is the same charge/credit rule as in the Select, but it is
                            ' judged from the primary entity found above rather than from the
                            ' resident.
                            If (primaryent(0).EntityID = _Transaction.PrimaryEntityID And _Transaction.Type = Transaction.TransactionType.Bill) Or (_Transaction.Type = Transaction.TransactionType.BillVoid And primaryent(0).EntityID <> _Transaction.PrimaryEntityID) Then
                                lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CHRG"
                            Else
                                lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CRED"
                            End If
                        End If
                    End If
                Else
                    Dim tranDetail As libLockdown.TransactionDetail
                    ' This finds the detail for the row itself; a row with no stored detail simply
                    ' gets no depositor lines.
                    tranDetail = _TransactionDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _Transaction.TransactionID)
                    txtComment.Text = _Transaction.DisplayComment(_Resident.EntityID)
                    ' The adjusted amount is computed for the resident, so the same transaction
                    ' can print a different figure on another resident's receipt.
                    lblAmount.Text = _Transaction.DisplayAdjustAmount(_Resident)
                    If tranDetail IsNot Nothing Then
                        ' The depositor lines are added only when a name was recorded; the address
                        ' is not printed without it.
                        If tranDetail.DepositorName <> "" Then
                            txtComment.Text = txtComment.Text & vbCrLf & "Paid By: " & tranDetail.DepositorName & vbCrLf & tranDetail.DepositorAddress
                        End If
                    End If
                End If
            End If
            ' The mark is added after all other comment text, so it follows the depositor lines
            ' when they are present.
            If _Transaction.IsVoided Then
                txtComment.Text &= " VOID!"
            End If

            ' This repeats the lookup by the same ID as above, because that result exists only in
            ' the branch where the resident is a party.
            Dim tran = _TransactionDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _Transaction.TransactionID)
            If tran IsNot Nothing Then
                ' Once shown, the reprint mark stays visible for the rest of the report.
                If tran.Printed And Globals.GlobalSettings.UserOptions.ReceiptShowReprint() Then
                    Me.txtReprint.Visible = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call hands the report one transaction; the report ends when EOF is True.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each successful MoveNext hands the report exactly one row; EOF stays False so that
        ' Detail_Format runs for it.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
            ' The main transaction is reset to each parentless row as it is fetched.
            If _Transaction.ParentTransactionID = 0 Then
                _MainTransaction = _Transaction
            End If
            ' A window receipt skips child transactions, so only the parentless rows print.
            If _WindowReceipt Then
                ' The skip works through recursion: the call fetches the next row inside the same
                ' event, so a child row never reaches Detail_Format. For example, with a parent
                ' followed by two children, the second event recurses twice, reaches the end, and
                ' sets EOF through the shared eArgs.
                If _Transaction.ParentTransactionID > 0 Then
                    rptTransactions_FetchData(sender, eArgs)
                Else
                End If
            End If
        Else
            ' Setting EOF to True ends the detail section.
            eArgs.EOF = True
            ' Cleared so Detail_Format skips the final call after the last row.
            _Transaction = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Runs on every page. Each label is therefore set again in full, from the resident, the
    ''' options and the current main transaction.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        ' The booking ID shows only when both options are on.
        If GlobalSettings.UserOptions.DisplayBookingID() AndAlso GlobalSettings.UserOptions.RequireBookingID Then
            txtBookingID.Visible = True
        Else
            txtBookingID.Visible = False
        End If

        ' Without a resident, the name, location and prior balance are cleared. The account number
        ' and booking ID in the footer are also blanked here.
        If _Resident Is Nothing Then
            lblLocation.Text = ""
            lblName.Text = ""
            txtPriorBalanceLabel.Visible = False
            txtPriorBalance.Visible = False
            txtAcctNumber.Text = ""
            txtBookingID.Text = ""
        Else
            ' Window receipts print the plain Name, while other receipts print ReceiptName further
            ' down.
            If _WindowReceipt Then
                lblLocation.Text = ""
                lblName.Text = _Resident.Name
                txtPriorBalanceLabel.Visible = False
                txtPriorBalance.Visible = False

            Else
                ' The prior balance shows only on non-window receipts for a resident when the
                ' current-balance option is off.
                If Globals.GlobalSettings.UserOptions.ReceiptCurrentBalance() Then
                    txtPriorBalanceLabel.Visible = False
                    txtPriorBalance.Visible = False
                Else
                    txtPriorBalanceLabel.Visible = True
                    txtPriorBalance.Visible = True
                    Dim priorBalance As Long
                    ' If the resident has no primary account for that bank account, the later
                    ' reads of tacct fail, because the result is used without a check.
                    Dim tacct As Account
                    ' The account is chosen by the first transaction's bank account, not the main
                    ' transaction's.
                    tacct = _Resident.GetPrimaryAccount(_Transactions(0).BankAccountID)

                    ' Changes are counted from the main transaction's date and ID, so the main
                    ' transaction itself is among the changes backed out.
                    _PriorAccountChanges.SinceDate = _MainTransaction.DatePosted
                    _PriorAccountChanges.SinceTransactionID = _MainTransaction.TransactionID
                    ' The flag passed as True and the account ID limit the loaded changes to this
                    ' one account.
                    _PriorAccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, tacct.AccountID)


                    ' The prior balance is the current balance less those changes; a balance of
                    ' 5000 with 1200 of changes since gives 3800.
                    priorBalance = tacct.Balance - _PriorAccountChanges.GetBalanceChangeByID(tacct.AccountID, tacct.IsDebitBalance)
                    ' The result is formatted as money through MoneyFormat, the same helper used
                    ' for other amounts.
                    txtPriorBalance.Text = MoneyFormat(priorBalance)

                    tacct.Remove()
                End If
                ' The location and booking ID apply only to residents; any other entity group
                ' prints a fixed "Site Fund" label instead.
                If _Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                    ' The four parts are joined and trimmed so a location made only of blanks
                    ' prints nothing.
                    If (String.Concat(_Resident.Location1, " ", _Resident.Location2, " ", _Resident.Location3, " ", _Resident.Location4).Trim.Length > 0) Then
                        ' Each part is joined with a single space even when it is blank, so one
                        ' empty middle part leaves two spaces in the printed text.
                        lblLocation.Text = "Loc: " & _Resident.Location1 & " " & _Resident.Location2 & " " & _Resident.Location3 & " " & _Resident.Location4
                    Else
                        lblLocation.Text = ""
                    End If
                    txtBookingID.Text = _Resident.BookingID
                Else
                    lblLocation.Text = "Site Fund"
                End If
                lblName.Text = _Resident.ReceiptName
            End If
        End If

        ' The site name is the default heading, and the bank account check below may replace it.
        lblSiteName.Text = Globals.GlobalSettings.Site.Name
        lblSiteName.Text = Globals.GlobalSettings.Site.Name
        Dim banks As New BankAccountList
        ' Every bank account matching the flag passed as True is loaded each time the header
        ' formats.
        banks.DBFind(BankAccountList.DBFindEnum.All, 0, True)
        ' The bank account name takes the place of the site name only when more than one bank
        ' account is shown on cash drawers and the main transaction's account is among them.
        If banks.Count > 1 Then
            Dim fBank As BankAccount
            fBank = banks.Find(BankAccountList.FindEnum.ByID, _MainTransaction.BankAccountID)
            If fBank IsNot Nothing Then
                lblSiteName.Text = fBank.AccountName
            End If
        End If

        ' The header prints the written date, while the prior balance above is counted from the
        ' posted date.
        lblDate.Text = _MainTransaction.DateWritten.ToString
        ' A zero or negative add number leaves the label empty rather than printing "Add 0".
        If _MainTransaction.AddNumber > 0 Then
            lblAddNumber.Text = "Add " & _MainTransaction.AddNumber.ToString
        Else
            lblAddNumber.Text = ""
        End If

        ' The reference is the main transaction's own ID, not the ID of whichever row is being
        ' printed.
        lblReference.Text = _MainTransaction.TransactionID.ToString

        ' The label is cleared first, so that a missing user or drawer leaves no sample text
        ' behind.
        lblLogBy.Text = ""
        If _MainTransaction.UserID > 0 Then
            Dim users As New UserList
            ' If no user matches, the label stays empty and the drawer name, if found, is printed
            ' alone.
            users.DBFind(UserList.DBFindEnum.ByUserID, _MainTransaction.UserID)
            If users.Count > 0 Then
                lblLogBy.Text = "By: " & users(0).UserName
            End If
        End If

        If _MainTransaction.CashDrawerID > 0 Then
            Dim drawers As New CashDrawerList
            drawers.DBFind(CashDrawerList.DBFindEnum.ByID, _MainTransaction.CashDrawerID)
            If drawers.Count > 0 Then
                ' A space separates the user and the drawer only when a user name was printed.
                If lblLogBy.Text.Trim.Length > 0 Then
                    lblLogBy.Text &= " "
                End If
                ' With both found, the result looks like "By: name From: drawer"; with only the
                ' drawer, it is "From: drawer".
                lblLogBy.Text &= "From: " & drawers(0).Name
            End If
        End If

    End Sub

    ''' <summary>
    ''' The footer prints once, after all the detail rows, so it sees the final values of the
    ''' last-row fields and of the main transaction.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' On window receipts the account and balance columns are hidden, though their text is
        ' still built below.
        If _WindowReceipt Then
            txtAcct.Visible = False
            txtBalance.Visible = False
        Else
            txtAcct.Visible = True
            txtBalance.Visible = True
        End If

        If _Resident IsNot Nothing Then
            Dim AccountStatement As New StringBuilder
            Dim BalanceStatement As New StringBuilder

            ' The PIN pair is hidden by default and is only turned on here.
            If Globals.GlobalSettings.UserOptions.CalbemexInterfaceEnabled Then
                lblPINHDR.Visible = True
                lblPIN.Visible = True
                ' The PIN is printed as the text form of the resident's phone password.
                lblPIN.Text = CStr(_Resident.PhonePassword)
            End If

            ' Uses the last transaction date and ID recorded by Detail_Format, so the footer must
            ' be formatted after the detail rows.
            ReportFunctions.BuildReceiptAccountBalanceList(_Resident, _MainTransaction, _AccountChanges, _LastTransDate, _LastTransID, _WindowReceipt, 0, AccountStatement, BalanceStatement)

            ' The builder fills both StringBuilders, and each becomes the whole text of its
            ' column.
            txtAcct.Text = AccountStatement.ToString
            txtBalance.Text = BalanceStatement.ToString
        Else
            ' Without a resident, the footer's account fields and booking ID are blanked, matching
            ' what the header does.
            txtAcct.Text = ""
            txtBalance.Text = ""
            txtAcctNumber.Text = ""
            txtBookingID.Text = ""
        End If

        'txtDisclaimer
        txtDisclaimer.Text = Globals.GlobalSettings.UserOptions.TransactionReceiptDisclaimer
        ' An empty disclaimer hides the box; this lets the footer, which can shrink, close up the
        ' space.
        If Globals.GlobalSettings.UserOptions.TransactionReceiptDisclaimer.Length > 0 Then
            txtDisclaimer.Visible = True
        Else
            txtDisclaimer.Visible = False
        End If

        ' With shared folders the signature is a "<guid>.dat" text file holding a length-prefixed
        ' Base64 serialized image; otherwise the stored document stream is read as a plain image.
        If GlobalSettings.StationConfig.AllowSharedFolders Then
            ' If the folder does not exist, no signature is printed and no error is raised.
            Dim DirInfo As New IO.DirectoryInfo(GlobalSettings.StationConfig.SharedSignatureFolder)
            If DirInfo.Exists Then
                ' The signature always belongs to the main transaction, whichever rows were
                ' printed.
                Dim detail = _TransactionDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _MainTransaction.TransactionID)
                If detail IsNot Nothing Then
                    ' The search pattern is the full file name, and only the first match is read.
                    Dim FileInfos() As System.IO.FileInfo = DirInfo.GetFiles(String.Concat(detail.SignatureGuid, ".dat"))
                    If FileInfos.Length > 0 Then
                        Dim Serialized As String
                        ' FileShare.ReadWrite lets the file be read even while another process
                        ' still holds it open for writing.
                        Using input As New System.IO.FileStream(FileInfos(0).FullName, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
                            Dim file As New IO.StreamReader(input)
                            Serialized = file.ReadToEnd
                            file.Close()
                            input.Close()
                        End Using
                        ' Stretch fills the picture box exactly, replacing the Zoom mode set in
                        ' the designer.
                        PicSignature.SizeMode = SectionReportModel.SizeModes.Stretch
                        ' DeserializeBase64 returns an Object; its binder allows only a Bitmap, so
                        ' anything else throws instead of reaching the picture.
                        PicSignature.Image = DeserializeBase64(Serialized)
                    End If
                End If
            End If
        Else
            Dim detail = _TransactionDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _MainTransaction.TransactionID)
            If detail IsNot Nothing Then
                ' This branch uses the same "<guid>.dat" name but reads it from stored documents;
                ' a Nothing stream leaves the signature blank.
                Dim imageStream As Stream = SharedDocument.GetDataByNameAndType(String.Concat(detail.SignatureGuid, ".dat"), SharedDocument.FileTypes.Signature)
                If imageStream IsNot Nothing Then
                    ' The stream is decoded directly as an image file, with no length prefix or
                    ' Base64 step.
                    Dim signImage As Image = Image.FromStream(imageStream)
                    PicSignature.SizeMode = SectionReportModel.SizeModes.Stretch
                    PicSignature.Image = signImage
                End If
            End If
        End If
        ' Hidden photos are shrunk to zero size so they keep no room in the footer, which can
        ' shrink.
        If Not pbFaceImage.Visible Then
            ' A zero size removes the picture's room from the footer.
            pbFaceImage.Size = New SizeF(0.0, 0.0)

        End If
        If Not pbIdImage.Visible Then
            pbIdImage.Size = New SizeF(0.0, 0.0)
        End If
    End Sub
    ''' <summary>
    ''' Expects "&lt;byte count&gt;:&lt;Base64&gt;"; only the first byte-count bytes of the decoded
    ''' data are deserialized. With no colon, IndexOf gives -1 and Substring throws; a count beyond
    ''' the decoded length makes the MemoryStream throw.
    ''' </summary>
    Friend Shared Function DeserializeBase64(ByVal sSerialized As String) As Object
        Dim A As Integer, EncodedBytes() As Byte, B As String
        A = sSerialized.IndexOf(":")
        ' B holds the decimal byte count written before the colon; Convert.ToInt32 below throws if
        ' it is not a number.
        B = sSerialized.Substring(0, A)
        EncodedBytes = Convert.FromBase64String(sSerialized.Substring(A + 1))
        ' Only the first B decoded bytes are exposed to the formatter. For example, a count of 100
        ' over 120 decoded bytes leaves the last 20 unread.
        Using osData As New MemoryStream(EncodedBytes, 0, Convert.ToInt32(B))
            Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            ' The binder is set before Deserialize, so the type check applies to every type named
            ' in the stream.
            binaryFormatter.Binder = New SignatureImageBinder()
            Return binaryFormatter.Deserialize(osData)
        End Using
    End Function

    ''' <summary>
    ''' Limits deserialization to Bitmap; the assembly name is ignored and any other type name
    ''' throws SerializationException, failing the whole read.
    ''' </summary>
    Private NotInheritable Class SignatureImageBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            ' Only the full name System.Drawing.Bitmap is matched, in any assembly; subclasses and
            ' other image types are refused.
            If typeName = GetType(Bitmap).FullName Then
                Return GetType(Bitmap)
            End If
            ' The message includes the rejected type name, which makes bad signature files easier
            ' to tell apart.
            Throw New System.Runtime.Serialization.SerializationException("Unexpected type in signature data: " & typeName)
        End Function
    End Class

    ''' <summary>
    ''' Accounts are loaded before any section formats, since the header and footer read the
    ''' resident's balances.
    ''' </summary>
    Private Sub rptTransReceipt_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Accounts are loaded only when a resident is set; with no resident, the header and footer
        ' do not touch accounts.
        If _Resident IsNot Nothing Then
            _Resident.LoadAccounts()
        End If
    End Sub

    Private Sub rptTransReceipt_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
    End Sub

End Class
