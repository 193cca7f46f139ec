' Builds a balancing report with one block per bank account, starting from the latest reconciled
' balance, adding outstanding deposits, subtracting outstanding checks and adding drawer holdings.
' The caller sets BankAccountID, which builds the account enumerator, and also sets SinceDate and
' StartDate before the report runs. ReportStart loads the account change sets. For each record,
' FetchData moves to the next bank account and stores its filtered accounts and latest reconcile
' in fields, and Detail_Format reads those fields to fill the labels. The page counter is shared:
' the footer raises it and the header reads it.
Imports System.Text
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' One detail record is printed per bank account, and FetchData supplies the records. Ending
''' balance = reconciled end balance + outstanding deposits - outstanding checks + cash drawer
''' holdings.
''' </summary>
Public Class rptISBABalancing
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' FetchData refills and filters this list for each bank account, and Detail_Format loops over
    ''' the filtered rows.
    ''' </summary>
    Public _Accounts As New AccountList
    Private _Journal As JournalEntry
    Private _BankAccountEnumerator As BankAccountList.BankAccountsEnumerator
    ''' <summary>
    ''' Holds the changes made after SinceDate, which Detail_Format subtracts from current balances
    ''' to roll the drawer accounts back to that date.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges
    Private _StartAcctChanges As clDatabase.AccountChanges
    Private _SinceDate As Date
    Private _StartDate As Date
    Private _BankAccount As BankAccount
    Private _BankAccountID As Integer
    Private _BankAccounts As New BankAccountList
    ''' <summary>
    ''' Reloaded for each bank account; its filtered view holds that account's reconciles dated on
    ''' or before SinceDate, newest first.
    ''' </summary>
    Private _Reconciles As New ReconcileList
    ''' <summary>
    ''' FetchData sets this to the chosen reconcile or to Nothing, and Detail_Format throws when it
    ''' is Nothing.
    ''' </summary>
    Private _Reconcile As Reconcile
    ''' <summary>
    ''' Counts formatted pages; ReportStart resets it, PageFooter_Format raises it and only
    ''' PageHeader_Format reads it.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property SinceDate() As Date
        Get
            Return _SinceDate
        End Get
        Set(value As Date)
            _SinceDate = value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(value As Date)
            _StartDate = value
        End Set
    End Property

    Public Property BankAccountID() As Integer
        Get
            Return _BankAccountID
        End Get
        Set(value As Integer)
            _BankAccountID = value
            ' An ID of 0 copies every bank account from GlobalSettings; any other value loads just
            ' that one. Set this before the report runs, because FetchData walks the enumerator
            ' built here.
            If BankAccountID = 0 Then
                GlobalSettings.BankAccounts.CopyInto(_BankAccounts.BaseDataset, "", DataViewRowState.CurrentRows)
            Else
                _BankAccounts.DBFind(BankAccountList.DBFindEnum.ByID, _BankAccountID)
            End If
            _BankAccountEnumerator = _BankAccounts.GetLockedEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Keeps the document name equal to the title, so the rendered document carries the
            ' same name.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEndBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCashDrawers As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOutstandingChecks As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOutstandingDeposit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBeginBalance As GrapeCity.ActiveReports.SectionReportModel.Label


    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer... 
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptISBABalancing))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEndBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashDrawers = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOutstandingChecks = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOutstandingDeposit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBeginBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashDrawers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOutstandingChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOutstandingDeposit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBeginBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.lblEndBalance, Me.lblCashDrawers, Me.lblSubTotal, Me.lblOutstandingChecks, Me.lblOutstandingDeposit, Me.lblBeginBalance})
        Me.Detail.Height = 1.509722!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.lblDate, Me.Line1})
        Me.PageHeader.Height = 0.3020833!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.1875!
        Me.PageFooter.Name = "PageFooter"
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.125!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = "Date:"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 0.4375!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.5625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-decoration: none"
        Me.lblDate.Text = "1/1/1900"
        Me.lblDate.Top = 0.0625!
        Me.lblDate.Width = 0.8125!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.5625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.25!
        Me.Line1.Width = 0.8125!
        Me.Line1.X1 = 1.375!
        Me.Line1.X2 = 0.5625!
        Me.Line1.Y1 = 0.25!
        Me.Line1.Y2 = 0.25!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.125!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "Ending Balance from Reconciliation Report:"
        Me.Label2.Top = 0.0625!
        Me.Label2.Width = 2.75!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.4375!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = ""
        Me.Label3.Text = "Add Outstanding Deposits:"
        Me.Label3.Top = 0.3125!
        Me.Label3.Width = 1.8125!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.4375!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "color: Red"
        Me.Label4.Text = "Deduct Outstanding Checks:"
        Me.Label4.Top = 0.5!
        Me.Label4.Width = 1.875!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.4375!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = ""
        Me.Label5.Text = "Add Amount Holding in Money Machines:"
        Me.Label5.Top = 1.0!
        Me.Label5.Width = 2.6875!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.1875!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = ""
        Me.Label6.Text = "Ending Balance ISBA Reporting: CAR 1/Form 380:"
        Me.Label6.Top = 1.25!
        Me.Label6.Width = 3.1875!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 2.75!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-style: italic; ddo-char-set: 0"
        Me.Label7.Text = "Subtotal:"
        Me.Label7.Top = 0.6875!
        Me.Label7.Width = 0.625!
        '
        'lblEndBalance
        '
        Me.lblEndBalance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblEndBalance.Height = 0.2!
        Me.lblEndBalance.HyperLink = Nothing
        Me.lblEndBalance.Left = 3.375!
        Me.lblEndBalance.Name = "lblEndBalance"
        Me.lblEndBalance.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblEndBalance.Text = "EndBalance"
        Me.lblEndBalance.Top = 1.25!
        Me.lblEndBalance.Width = 1.125!
        '
        'lblCashDrawers
        '
        Me.lblCashDrawers.Height = 0.2!
        Me.lblCashDrawers.HyperLink = Nothing
        Me.lblCashDrawers.Left = 3.375!
        Me.lblCashDrawers.Name = "lblCashDrawers"
        Me.lblCashDrawers.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblCashDrawers.Text = "CashDrawers"
        Me.lblCashDrawers.Top = 1.0!
        Me.lblCashDrawers.Width = 1.125!
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSubTotal.Height = 0.2!
        Me.lblSubTotal.HyperLink = Nothing
        Me.lblSubTotal.Left = 3.375!
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblSubTotal.Text = "SubTotal"
        Me.lblSubTotal.Top = 0.6875!
        Me.lblSubTotal.Width = 1.125!
        '
        'lblOutstandingChecks
        '
        Me.lblOutstandingChecks.Height = 0.2!
        Me.lblOutstandingChecks.HyperLink = Nothing
        Me.lblOutstandingChecks.Left = 3.375!
        Me.lblOutstandingChecks.Name = "lblOutstandingChecks"
        Me.lblOutstandingChecks.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblOutstandingChecks.Text = "OutstandingChecks"
        Me.lblOutstandingChecks.Top = 0.5!
        Me.lblOutstandingChecks.Width = 1.125!
        '
        'lblOutstandingDeposit
        '
        Me.lblOutstandingDeposit.Height = 0.2!
        Me.lblOutstandingDeposit.HyperLink = Nothing
        Me.lblOutstandingDeposit.Left = 3.375!
        Me.lblOutstandingDeposit.Name = "lblOutstandingDeposit"
        Me.lblOutstandingDeposit.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblOutstandingDeposit.Text = "OutstandingDepo"
        Me.lblOutstandingDeposit.Top = 0.3125!
        Me.lblOutstandingDeposit.Width = 1.125!
        '
        'lblBeginBalance
        '
        Me.lblBeginBalance.Height = 0.1875!
        Me.lblBeginBalance.HyperLink = Nothing
        Me.lblBeginBalance.Left = 3.375!
        Me.lblBeginBalance.Name = "lblBeginBalance"
        Me.lblBeginBalance.Style = "font-size: 9pt; font-weight: normal; text-align: right; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblBeginBalance.Text = "BeginBalance"
        Me.lblBeginBalance.Top = 0.0625!
        Me.lblBeginBalance.Width = 1.125!
        '
        'rptISBABalancing
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.625!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashDrawers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOutstandingChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOutstandingDeposit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBeginBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Runs after each page body, so every header after the first sees a nonzero count.
        _iPageNumber += 1
    End Sub

    ''' <summary>
    ''' Both change sets must be loaded before the first Detail_Format, which reads _AccountChanges
    ''' for the drawer balances.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Resetting here makes a rerun treat its first page as page 0, so its header is shown
        ' again.
        _iPageNumber = 0
        ' Applies the shared section formatting before any page is built.
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
        ' Each change set gets its own date assigned before its loads are called.
        _AccountChanges.SinceDate = _SinceDate
        _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, False, 0, 0)
        _AccountChanges.LoadChangesByAccountNumber(GlobalSettings.Database)
        _StartAcctChanges = New clDatabase.AccountChanges
        _StartAcctChanges.SinceDate = _StartDate
        _StartAcctChanges.LoadChangesByAccountID(GlobalSettings.Database, True, 0, 0)
        _StartAcctChanges.LoadChangesByAccountNumber(GlobalSettings.Database)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The footer increments the counter only after a page is formatted, so this is 0 while the
        ' first page's header is built. The first page always gets a header; later pages follow
        ' the user option.
        lblDate.Text = _SinceDate.ToShortDateString()
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' These locals are declared inside the handler, so they start fresh on every call and one
        ' bank account's totals never carry into the next.
        Dim CurrentCashDrawers As Integer = 0
        Dim OutstandingDeposits As Integer = 0
        Dim OutstandingChecks As Integer = 0
        Dim BeginBalance As Integer

        If _BankAccount Is Nothing = False Then
            BeginBalance = 0
            CurrentCashDrawers = 0
            ' Loads the bank account's own accounts, while the drawer sum below walks _Accounts as
            ' FetchData filtered it.
            _BankAccount.LoadAccounts()
            Dim acc As Account
            For Each acc In _Accounts
                ' Both cash drawer and cash-in-transit accounts count toward the single drawer
                ' holdings line.
                If acc.AccountNumber = AccountList.AccountType.ASSET_CASH_DRAWER Or acc.AccountNumber = AccountList.AccountType.ASSET_CASH_IN_TRANSIT Then
                    ' Subtracting the changes made after SinceDate from the current balance gives
                    ' the balance as of SinceDate. For example, 5,000 now minus 1,200 of later
                    ' changes gives 3,800.
                    CurrentCashDrawers += acc.Balance - _AccountChanges.GetBalanceChangeByID(acc.AccountID, acc.IsDebitBalance)
                End If
            Next
            If _Reconcile Is Nothing = False Then
                ' Transactions are loaded before the outstanding amounts are read from the
                ' reconcile.
                _Reconcile.LoadTransactions()
                OutstandingDeposits = _Reconcile.OutstandingDepositAmount
                OutstandingChecks = _Reconcile.OutstandingCheckAmount
                BeginBalance = _Reconcile.EndBalance
            Else
                ' With no reconcile there is no starting balance, so the report stops instead of
                ' printing a total.
                Throw New Exception("Could not find the last reconcile.")
            End If
            ' Sets the header date label again here, with the same value PageHeader_Format gives
            ' it.
            lblDate.Text = _SinceDate.ToShortDateString()
            lblBeginBalance.Text = MoneyFormat(BeginBalance)
            lblOutstandingDeposit.Text = MoneyFormat(OutstandingDeposits)
            lblOutstandingChecks.Text = MoneyFormat(OutstandingChecks)
            ' For example, 10,000 + 2,000 - 500 = 11,500. Adding 3,800 of drawer holdings on the
            ' next line gives an ending balance of 15,300.
            lblSubTotal.Text = MoneyFormat(BeginBalance + OutstandingDeposits - OutstandingChecks)
            lblCashDrawers.Text = MoneyFormat(CurrentCashDrawers)
            ' The subtotal is computed again here rather than read back from its label, and the
            ' drawer holdings are then added to it.
            lblEndBalance.Text = MoneyFormat(BeginBalance + OutstandingDeposits - OutstandingChecks + CurrentCashDrawers)
        End If

    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each successful MoveNext yields one detail record. Setting EOF to True ends the report.
        If _BankAccountEnumerator.MoveNext = True Then
            eArgs.EOF = False
            ' FetchData and Detail_Format both read this current account, so it stays set until
            ' the next fetch replaces it.
            _BankAccount = _BankAccountEnumerator.Current
            ' Only the account numbers in the filter below are kept, and Detail_Format sums just
            ' 1100 and 1050 from them.
            _Accounts.DBFind(True, AccountList.DBFindEnum.AllByBankAccountID, _BankAccount.BankAccountID)
            ' Row filter over the account list's data; rows with other account numbers drop out of
            ' the view that Detail_Format iterates.
            Dim strWHERE As String = "AccountNumber = 1000 OR AccountNumber = 1100 OR AccountNumber = 1050 OR AccountNumber = 2100 OR AccountNumber = 2000 OR AccountNumber = 5301" &
            " OR AccountNumber = 5600 OR AccountNumber = 5606 OR AccountNumber = 5303 OR AccountNumber = 5602 OR AccountNumber = 5603 OR AccountNumber = 5360" &
            " OR AccountNumber = 4603 OR AccountNumber = 4601 OR AccountNumber = 4600 OR AccountNumber = 4606 OR AccountNumber = 4350 OR AccountNumber = 4360"
            ' Sorts the filtered rows by type, then account number, sub-account and entity, which
            ' fixes the order the drawer loop visits them.
            Dim strORDER As String = "Type ASC, AccountNumber ASC, SubAccountKey ASC, EntityID ASC"
            _Accounts.ActivateFilter(strWHERE, strORDER, DataViewRowState.CurrentRows)

            ' Loads every reconcile for this bank account, and the date filter on the next line
            ' narrows them.
            _Reconciles.DBFind(ReconcileList.DBFindEnum.AllByBankAccountID, 0, _BankAccount.BankAccountID)
            ' Sorting descending puts the most recent statement dated on or before SinceDate at
            ' index 0.
            _Reconciles.ActivateFilter("StatementDate <= #" & Me.SinceDate.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#", "StatementDate DESC", DataViewRowState.CurrentRows)
            ' Cleared first so that a bank account with no matching reconcile does not reuse the
            ' previous account's reconcile, which leads Detail_Format to throw.
            _Reconcile = Nothing
            If _Reconciles.Count > 0 Then
                _Reconcile = _Reconciles(0)
            End If
        Else
            ' Clearing the account makes Detail_Format skip the final pass, which formats no
            ' values.
            _BankAccount = Nothing
            eArgs.EOF = True
        End If
    End Sub
End Class
