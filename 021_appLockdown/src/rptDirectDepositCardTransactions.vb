' Renders a section report that lists direct deposit card transactions, one detail row per item in
' the assigned TransactionList, with a signed running total and a transaction count in the report
' footer. Before the report runs, the caller sets Transactions, which also loads the resident
' list, plus Title, an optional SubTitle and, when ACH rows exist, ACHs. FetchData advances the
' enumerator and stores the current transaction in a field. Detail_Format reads that field to fill
' the row, resolve the resident and add to the total. The page events share a page counter that
' ReportStart resets, and the page header uses it to show the small title only after the first
' page.
#Region "Option Statements"
Option Explicit On
Option Infer Off
#End Region

#Region "Imports Statements"
Imports GrapeCity.ActiveReports
Imports libLockdown
Imports GrapeCity.ActiveReports.Controls
Imports System.Drawing
#End Region



Public Class rptDirectDepositCardTransactions
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Class Level Variables"
    ''' <summary>
    ''' Starts as an empty list, so the enumerator stays Nothing until the Transactions setter runs.
    ''' The footer count reads this list directly.
    ''' </summary>
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' Holds the row that FetchData fetched last. Detail_Format reads it, and it becomes Nothing
    ''' once the list runs out.
    ''' </summary>
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' The Transactions setter fills this list, and each Detail_Format searches it by entity ID.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Starts False, so the first detail row is white and the second is gray.
    ''' </summary>
    Private _Shade As Boolean
    ''' <summary>
    ''' This holds the running signed total that the report footer displays.
    ''' </summary>
    Private _Totals As Int32 = 0
    ''' <summary>
    ''' PageFooter_Format raises this counter and PageHeader_Format tests it against zero.
    ''' </summary>
    Private _iPageNumber As Int64 = 0
    ''' <summary>
    ''' Both the report header's large title and the per-page header title read this value.
    ''' </summary>
    Private _sTitle As String = ""
#End Region

#Region "Properties"
    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
            ' FetchData reads rows from this enumerator, so Transactions must be assigned before
            ' the report runs. Assigning it again starts the row walk over from the first item.
            _TransactionEnumerator = _Transactions.GetEnumerator
            ' Every row looks up its resident name and ID in this list, so the list is loaded once
            ' here rather than queried per row.
            _Residents.DBFind(False, FinancialEntityList.DBFindEnum.All, 0)
        End Set
    End Property

    ''' <summary>
    ''' Both header bands read the stored value when they format, so it must be set before the
    ''' report runs.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' This keeps the document name matched to the title.
            Me.Document.Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Auto-implemented, and read only once, when the report header formats on the first page.
    ''' </summary>
    Public Property SubTitle() As String

    ''' <summary>
    ''' Kept apart from Transactions and never iterated by the report; rows only look items up in
    ''' it.
    ''' </summary>
    Public Property ACHs() As TransactionList
#End Region

    ''' <summary>
    ''' All layout comes from InitializeComponent, and the caller sets the data properties
    ''' afterwards.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Runs once per page, after that page's detail rows, and fills the footer's site, page and
    ''' print-date labels.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' This counts footer formats, one per page, and ReportStart resets it so that a rerun
        ' starts again at page 1.
        _iPageNumber += 1

        ' Replaces the designer text with a fixed string on every page.
        lblSiteName.Text = "Example Corp. / Kiosk Unit"

        ' The total after "of" comes from txtPageCount, whose PageCount summary fills it in.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the date on which the page is formatted, written in the current culture's short
        ' date format.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString


    End Sub

    ''' <summary>
    ''' Runs once at the start of each run, before any band formats.
    ''' </summary>
    Private Sub rptDirectDepositCardTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        _iPageNumber = 0

    End Sub

    ''' <summary>
    ''' Runs at the top of each page before its detail rows, so the title text is refreshed from the
    ''' stored value on every page.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        ' The per-page title stays hidden on the first page, which already shows the large
        ' report-header title. After that page's footer has formatted, it becomes visible and
        ' stays visible.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Formats once per run, at the top of the first page.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle

        ' An empty or Nothing subtitle hides the label instead of showing blank space.
        If Not String.IsNullOrEmpty(Me.SubTitle) Then

            lblSubTitle.Text = Me.SubTitle

            lblSubTitle.Visible = True

        Else

            lblSubTitle.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Fills one row from the transaction that FetchData just stored. It resolves the resident's
    ''' display fields, applies the sign rules to the amount and the running total, and then toggles
    ''' the row shade.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        If _Transaction IsNot Nothing Then

            Dim resident As FinancialEntity

            'Check if entity is a client or resident...
            If _Transaction.AddType = Transaction.AddTypeEnum.eClient Then
                ' Client rows take the resident from the primary entity, and all other add types
                ' take it from the secondary entity.
                resident = _Residents.Find(_Transaction.PrimaryEntityID)
            Else
                resident = _Residents.Find(_Transaction.SecEntityID)
            End If

            ' The Trans ID column shows the transaction's own ID.
            lblGiftCardNumber.Text = _Transaction.TransactionID
            ' The date is always written in month/day/year order.
            lblDate.Text = _Transaction.DatePosted.ToString("MM/dd/yyyy")
            lblID.Text = resident.ResidentIDString

            ' Each part is trimmed and joined as last, first, middle and surname. For example,
            ' Public, John, Q and an empty surname give "Public, John Q" with a trailing space.
            txtName.Text = resident.LastName.Trim & ", " & resident.FirstName.Trim & " " & resident.MiddleName.Trim & " " & resident.SurName.Trim
            'Check if transaction types are ACH or ACH voided...
            If _Transaction.Type = Transaction.TransactionType.ACH Then
                ' Only eACH rows use ACHs, so ACHs must be set before rendering whenever such rows
                ' exist. The reference shown is the CheckNumber of the parent transaction.
                Dim ACH As Transaction = ACHs.Find(_Transaction.ParentTransactionID)
                ' A missing parent leaves the ACH column blank instead of failing the row.
                If ACH IsNot Nothing Then
                    txtACHID.Text = ACH.CheckNumber

                Else
                    txtACHID.Text = String.Empty
                End If

            Else
                ' Clearing the text here keeps the previous row's ACH reference from carrying
                ' over, since the same control renders every row.
                txtACHID.Text = String.Empty
            End If

            ' A void is subtracted and shown negated whatever its BillType. For example, a 25.00
            ' deposit followed by its 25.00 void nets to 0.00 in the footer total.
            If _Transaction.Type = Transaction.TransactionType.ACHVoid Then
                ' This note sits on the detail's second line. For other rows it is set empty, and
                ' the box can shrink.
                txtVoided.Text = "VOIDED: Trans ID #" & _Transaction.OrigTransactionID.ToString()
                _Totals -= _Transaction.WriteAmount
                lblAmount.Text = MoneyFormat(-_Transaction.WriteAmount)
            Else
                txtVoided.Text = ""
                ' Non-void withdrawals count negative and everything else counts positive. For
                ' example, a 40.00 deposit and a 15.00 withdrawal total 25.00.
                If _Transaction.BillType = Transaction.BillTypeEnum.eWithdrawal Then
                    _Totals -= _Transaction.WriteAmount
                    lblAmount.Text = MoneyFormat(-_Transaction.WriteAmount)
                Else
                    _Totals += _Transaction.WriteAmount
                    lblAmount.Text = MoneyFormat(_Transaction.WriteAmount)
                End If
            End If

        End If

        ' The shade flips on every Detail format, so adjacent rows alternate between gray and
        ' white.
        If _Shade Then
            Me.Detail.BackColor = Color.Gainsboro
        Else
            Me.Detail.BackColor = Color.White
        End If
        'Doesn't matter if the first row is the shaded color or not
        _Shade = Not _Shade


    End Sub

    ''' <summary>
    ''' Each successful MoveNext produces one Detail row. Setting EOF ends the detail band, and
    ''' clearing _Transaction makes Detail_Format skip filling the fields.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            ' Current is read only after MoveNext has returned True, so it is never a past-the-end
            ' item.
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If

    End Sub

    ''' <summary>
    ''' For an empty list no row adds anything, so the total stays at its initial 0 and the count
    ''' reads 0 Transactions.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        ' The report footer formats after the last Detail row, so _Totals holds every row's
        ' contribution by this point.
        lblTotalAmount.Text = MoneyFormat(_Totals)
        ' The count covers every transaction in the list, including voids.
        lblTransactionsTotal.Text = _Transactions.Count & " Transactions"

    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    ''' <summary>
    ''' The bands are declared WithEvents so that the Format handlers above attach to them.
    ''' </summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label30 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label33 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblGiftCardNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    ''' <summary>
    ''' Declared as a Label despite its txt prefix; Detail_Format sets its text for each row.
    ''' </summary>
    Private txtACHID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtVoided As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private filler As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private filler2 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Sits to the right of lblPage. The report engine fills it, so the code never sets its text.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Both footer labels carry a double top border, and only ReportFooter_Format fills them.
    ''' </summary>
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTransactionsTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing

#Region "ActiveReports Designer generated code"

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptDirectDepositCardTransactions))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGiftCardNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtACHID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtVoided = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.filler = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.filler2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransactionsTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGiftCardNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtACHID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoided, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.filler, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.filler2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransactionsTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.lblDate, Me.lblID, Me.lblGiftCardNumber, Me.txtName, Me.txtACHID, Me.txtVoided, Me.filler, Me.filler2})
        Me.Detail.Height = 0.5104167!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.6875!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-c" &
    "har-set: 1"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0625!
        Me.lblAmount.Width = 0.6875!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.8125!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "12/31/2006"
        Me.lblDate.Top = 0.0625!
        Me.lblDate.Width = 0.75!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 2.385417!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblID.Text = "1234567890"
        Me.lblID.Top = 0.0625!
        Me.lblID.Width = 0.8020833!
        '
        'lblGiftCardNumber
        '
        Me.lblGiftCardNumber.Height = 0.2!
        Me.lblGiftCardNumber.HyperLink = Nothing
        Me.lblGiftCardNumber.Left = 0.0625!
        Me.lblGiftCardNumber.Name = "lblGiftCardNumber"
        Me.lblGiftCardNumber.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblGiftCardNumber.Text = "123"
        Me.lblGiftCardNumber.Top = 0.0625!
        Me.lblGiftCardNumber.Width = 0.6875!
        '
        'txtName
        '
        Me.txtName.Height = 0.2!
        Me.txtName.Left = 3.25!
        Me.txtName.Name = "txtName"
        Me.txtName.Text = "Public, John Q"
        Me.txtName.Top = 0.0625!
        Me.txtName.Width = 2.4375!
        '
        'txtACHID
        '
        Me.txtACHID.Height = 0.2!
        Me.txtACHID.HyperLink = Nothing
        Me.txtACHID.Left = 1.5625!
        Me.txtACHID.Name = "txtACHID"
        Me.txtACHID.Style = "text-align: right"
        Me.txtACHID.Text = "123"
        Me.txtACHID.Top = 0.0625!
        Me.txtACHID.Width = 0.8125!
        '
        'txtVoided
        '
        Me.txtVoided.CanShrink = True
        Me.txtVoided.Height = 0.2!
        Me.txtVoided.Left = 0.8125!
        Me.txtVoided.Name = "txtVoided"
        Me.txtVoided.Style = "font-size: 9pt; font-style: italic; ddo-char-set: 1"
        Me.txtVoided.Text = Nothing
        Me.txtVoided.Top = 0.25!
        Me.txtVoided.Width = 2.375!
        '
        'filler
        '
        Me.filler.Height = 0.0625!
        Me.filler.Left = 0.1875!
        Me.filler.Name = "filler"
        Me.filler.Style = "font-size: 9pt; font-style: italic; ddo-char-set: 1"
        Me.filler.Text = Nothing
        Me.filler.Top = 0.25!
        Me.filler.Width = 0.4375!
        '
        'filler2
        '
        Me.filler2.Height = 0.0625!
        Me.filler2.Left = 0.1875!
        Me.filler2.Name = "filler2"
        Me.filler2.Style = "font-size: 9pt; font-style: italic; ddo-char-set: 1"
        Me.filler2.Text = Nothing
        Me.filler2.Top = 0!
        Me.filler2.Width = 0.4375!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.78125!
        Me.ReportHeader.Name = "ReportHeader"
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblTransactionsTotal})
        Me.ReportFooter.Height = 0.2618056!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.5!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 0.875!
        '
        'lblTransactionsTotal
        '
        Me.lblTransactionsTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTransactionsTotal.Height = 0.2!
        Me.lblTransactionsTotal.HyperLink = Nothing
        Me.lblTransactionsTotal.Left = 0.0625!
        Me.lblTransactionsTotal.Name = "lblTransactionsTotal"
        Me.lblTransactionsTotal.Style = "text-align: left; white-space: nowrap"
        Me.lblTransactionsTotal.Text = "XX Transactions"
        Me.lblTransactionsTotal.Top = 0.0625!
        Me.lblTransactionsTotal.Width = 5.4375!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label9, Me.Line2, Me.Label13, Me.Label30, Me.lblName, Me.Label33, Me.Label34, Me.Line3})
        Me.PageHeader.Height = 0.6041667!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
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
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.6875!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-weight: bold; text-align: right"
        Me.Label9.Text = "Amount"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.6875!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.8125!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0.375!
        Me.Label13.Width = 0.75!
        '
        'Label30
        '
        Me.Label30.Height = 0.2!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 2.375!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "font-weight: bold; text-align: right"
        Me.Label30.Text = "ID"
        Me.Label30.Top = 0.375!
        Me.Label30.Width = 0.8125!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 3.25!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "font-weight: bold; text-align: left"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.375!
        Me.lblName.Width = 2.4375!
        '
        'Label33
        '
        Me.Label33.Height = 0.2!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 0.0625!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-weight: bold; text-align: right"
        Me.Label33.Text = "Trans ID"
        Me.Label33.Top = 0.375!
        Me.Label33.Width = 0.6875!
        '
        'Label34
        '
        Me.Label34.Height = 0.2!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 1.5625!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-weight: bold; text-align: right"
        Me.Label34.Text = "ACH"
        Me.Label34.Top = 0.375!
        Me.Label34.Width = 0.8125!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.25!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Example Corp.                          Kiosk"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4!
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
        Me.txtPageCount.Text = Nothing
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
        'rptDirectDepositCardTransactions
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.4375!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: b" &
            "old; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGiftCardNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtACHID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoided, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.filler, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.filler2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransactionsTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
