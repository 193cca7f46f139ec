' Builds a one-page cash proof report with ActiveReports, and Detail_Format computes every figure
' on it. FetchData supplies a single row, so the detail section formats exactly once. The balance
' of each bank, cash drawer, cash-in-transit and transfer-in-transit account as of a date is its
' current balance minus the changes recorded since that date. When a reconciliation exists for
' BankAccountID, the first one found before the day after EndDate supplies the statement,
' outstanding and available figures. ReportStart resets the page counter and the single-row flag,
' so running the report again starts from the same state.
Imports GrapeCity.ActiveReports
Imports libLockdown
Imports libLockdown.Globals

Public Class rptCashProof

	Private _AccountChanges As New clDatabase.AccountChanges
	Public Property StartDate As Date
	Public Property EndDate As Date
	Public Property BankAccountID As Int32
	''' <summary>
	''' Set once FetchData has handed out its one row, so the next fetch reports end of data.
	''' </summary>
	Private _bFirstPass As Boolean
	''' <summary>
	''' Counts pages as the footers format, and PageHeader_Format reads it, so the header still sees
	''' zero while the first page is laid out.
	''' </summary>
	Private _iPageNumber As Long = 0
	Private _sTitle As String = ""
	Private _sSubTitle As String = ""

	Public Sub New()
		InitializeComponent()
	End Sub

	Public Property Title() As String
		Get
			Title = _sTitle
		End Get
		Set(ByVal Value As String)
			_sTitle = Value
			' Setting the title also names the generated document.
			Me.Document.Name = Value
		End Set
	End Property

	Public Property SubTitle() As String
		Get
			SubTitle = _sSubTitle
		End Get
		Set(ByVal Value As String)
			_sSubTitle = Value
		End Set
	End Property

	Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
		_iPageNumber += 1 ' increment the page number
		ReportFooterSettings(lblSiteName)

		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Today.ToShortDateString
	End Sub

	Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
		_iPageNumber = 0
		lblTitlePerPage.Visible = False
		_bFirstPass = False

		Call FormatHeader(Me.ReportHeader)
		Call FormatPageFooter(Me.PageFooter)
		Call FormatPageHeader(Me.PageHeader)
	End Sub

	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
		lblTitlePerPage.Text = _sTitle
		' The first page always shows its header, while later pages follow the user option. The
		' per-page title only appears from page two on, because the report header already carries
		' the title on page one.
		If _iPageNumber = 0 Then
			Me.PageHeader.Visible = True
		Else
			Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
		End If
		If _iPageNumber > 0 Then
			lblTitlePerPage.Visible = True
		End If
	End Sub

	Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
		lblTitle.Text = _sTitle
		' An empty subtitle hides the label instead of leaving a blank line.
		If _sSubTitle.Length > 0 Then
			lblSubTitle.Text = _sSubTitle
			lblSubTitle.Visible = True
		Else
			lblSubTitle.Visible = False
		End If
	End Sub

	Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
		Dim accounts As New AccountList
		Dim lRegisterBalance As Int64
		Dim lBeginBalance As Int64
		Dim lCashDrawers As Int64
		Dim lCashInTransit As Int64
		Dim lAvailableBalance As Int64
		Dim Reconciles As ReconcileList
		Dim Reconcile As Reconcile
		Dim Trans As TransactionList
		Dim lTotalStatementDisburse As Int64
		Dim actBegin As Account

        accounts.DBFind(True, AccountList.DBFindEnum.OrderByAccountNo, AccountList.AccountType.ASSET_BANK_ACCOUNT)

        For Each actBegin In accounts
            ' The same changes object serves both dates, so SinceDate is set again before each
            ' load. For example, a current balance of 1,000 with 300 of changes since StartDate
            ' gives a begin balance of 700.
            _AccountChanges.SinceDate = StartDate
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, True, actBegin.AccountID, 0)
            lBeginBalance += (actBegin.Balance - _AccountChanges.GetBalanceChangeByID(actBegin.AccountID, actBegin.IsDebitBalance))
            _AccountChanges.SinceDate = EndDate
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, True, actBegin.AccountID, 0)
            lRegisterBalance += (actBegin.Balance - _AccountChanges.GetBalanceChangeByID(actBegin.AccountID, actBegin.IsDebitBalance))
        Next

        lblEndBankBalance.Text = MoneyFormat(lRegisterBalance)

        Reconciles = New ReconcileList
        ' Passing the day after EndDate lets a reconciliation dated on EndDate itself fall before
        ' the cutoff.
        Reconciles.DBFind(ReconcileList.DBFindEnum.PriorTo, EndDate.AddDays(1), BankAccountID)

        If Reconciles.Count > 0 Then
            Reconcile = Reconciles(0)
            Trans = Reconcile.LoadTransactions
            Reconcile.ItemGroupFilter(Reconcile.ReconcileItemGroupEnum.rsgTransactions)
            Trans.ActivateFilter(Reconcile.ItemGroupFilter(Reconcile.ReconcileItemGroupEnum.rsgTransactions), "", DataViewRowState.CurrentRows)
            lTotalStatementDisburse = Trans.TotalWriteAmount(0)

            lblOutChecks.Text = MoneyFormat(Reconcile.OutstandingCheckAmount)
            lblEndBankBalance.Text = MoneyFormat(Reconcile.EndBalanceStatement)
            ' With a reconciliation, the available balance is its register end balance. Without
            ' one, it is the sum of every bank account's balance at EndDate (see the other
            ' branch).
            lAvailableBalance = Reconcile.EndBalanceRegister
            lblAvailableBalance.Text = MoneyFormat(Reconcile.EndBalanceRegister)
            lblOutDeposits.Text = MoneyFormat(Reconcile.OutstandingDepositAmount)
        Else
            ' With no reconciliation, the statement-side figures show zero.
            lblOutChecks.Text = MoneyFormat(0)
            lblEndBankBalance.Text = MoneyFormat(0)
            lblOutDeposits.Text = MoneyFormat(0)
            lAvailableBalance = lRegisterBalance
            lblAvailableBalance.Text = MoneyFormat(lRegisterBalance)
        End If

        accounts.DBFind(True, AccountList.DBFindEnum.OrderByAccountNo, AccountList.AccountType.ASSET_CASH_DRAWER)

        For Each actBegin In accounts
            ' Cash drawers are measured only at EndDate, the same way as the bank accounts.
            _AccountChanges.SinceDate = EndDate
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, True, actBegin.AccountID, 0)
            lCashDrawers += (actBegin.Balance - _AccountChanges.GetBalanceChangeByID(actBegin.AccountID, actBegin.IsDebitBalance))
        Next

        lblCashDrawers.Text = MoneyFormat(lCashDrawers)

        accounts.DBFind(True, AccountList.DBFindEnum.OrderByAccountNo, AccountList.AccountType.ASSET_CASH_IN_TRANSIT)

        For Each actBegin In accounts
            _AccountChanges.SinceDate = EndDate
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, True, actBegin.AccountID, 0)
            lCashInTransit += (actBegin.Balance - _AccountChanges.GetBalanceChangeByID(actBegin.AccountID, actBegin.IsDebitBalance))
        Next

        lblCashInTransit.Text = MoneyFormat(lCashInTransit)

        accounts.DBFind(True, AccountList.DBFindEnum.OrderByAccountNo, AccountList.AccountType.ASSET_BANK_TRANSFERS_IN_TRANSIT)

        For Each actBegin In accounts
            _AccountChanges.SinceDate = EndDate
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, True, actBegin.AccountID, 0)
            ' Transfers in transit accumulate into the same total as cash in transit, so the label
            ' set below shows both kinds combined and replaces the earlier text.
            lCashInTransit += (actBegin.Balance - _AccountChanges.GetBalanceChangeByID(actBegin.AccountID, actBegin.IsDebitBalance))
        Next

        lblCashInTransit.Text = MoneyFormat(lCashInTransit)

        ' End-of-month cash is available balance plus drawers plus in-transit amounts, for example
        ' 5,000 + 200 + 300 = 5,500. The same value fills both end-balance labels.
        lblEndMonthBalance.Text = MoneyFormat(lAvailableBalance + lCashDrawers + lCashInTransit)
        lblEndBalance.Text = lblEndMonthBalance.Text
    End Sub

	Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
		' The first call returns one row with EOF False, and the second ends the data.
		If _bFirstPass Then
			eArgs.EOF = True
		Else
			eArgs.EOF = False
			_bFirstPass = True
		End If
	End Sub

End Class
