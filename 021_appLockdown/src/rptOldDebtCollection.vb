' Builds an ActiveReports section report listing residents' releases, with the unpaid debt each
' one ran up during the stay and after leaving. Before the run the caller sets Transactions (the
' release rows), OpenTransactions, Residents and the other lists. The Transactions setter also
' creates the enumerator that FetchData walks, so it has to be assigned first. For each row,
' FetchData finds the open transactions on either side of the release and asks
' TransactionList.DBSum for the debt in each window. Detail_Format then shows those amounts and
' adds them to totals that the report footer prints.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown

Public Class rptOldDebtCollection

	''' <summary>
	''' Per-row amounts set by FetchData and read by the Detail_Format that follows it; each fetch
	''' resets them to 0.
	''' </summary>
	Private _DuringDebtAmount As Integer = 0
	Private _AfterDebtAmount As Integer = 0
	''' <summary>
	''' Running sums over every shown row, printed in the report footer.
	''' </summary>
	Private _TotalDuringDebtAmount As Integer = 0
	Private _TotalAfterDebtAmount As Integer = 0
	Private _ReleaseCount As Integer = 0

	Private _OpenTransactions As New TransactionList
	Private _Transactions As New TransactionList
	Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
	Private _Transaction As Transaction

	''' <summary>
	''' Keyed by PrimaryEntityID and holding during plus after debt, summed over all of that
	''' resident's rows.
	''' </summary>
	Private _ResDebtHash As New Hashtable

	Private _Residents As New FinancialEntityList

	Private _ReportStartDate As DateTime
	Private _ReportEndDate As DateTime

	Private _Accounts As New AccountList
	Private _BankAccountIDs As New BankAccountList

	Private _iPageNumber As Long = 0
	Private _sTitle As String = ""
	Private _sSubTitle As String = ""

	Public Property Transactions() As TransactionList
		Get
			Return _Transactions
		End Get
		Set(ByVal Value As TransactionList)
			' Assigning a list also restarts enumeration from its first row, which FetchData
			' depends on.
			_Transactions = Value
			_TransactionEnumerator = _Transactions.GetEnumerator
		End Set
	End Property

	Public Property OpenTransactions() As TransactionList
		Get
			Return _OpenTransactions
		End Get
		Set(ByVal Value As TransactionList)
			_OpenTransactions = Value
		End Set
	End Property

	Public Property StartDate() As DateTime
		Get
			Return _ReportStartDate
		End Get
		Set(ByVal Value As DateTime)
			_ReportStartDate = Value
		End Set
	End Property

	Public Property EndDate() As DateTime
		Get
			Return _ReportEndDate
		End Get
		Set(ByVal Value As DateTime)
			_ReportEndDate = Value
		End Set
	End Property

	Public Property Residents() As FinancialEntityList
		Get
			Return _Residents
		End Get
		Set(ByVal Value As FinancialEntityList)
			_Residents = Value
		End Set
	End Property

	Public Property Accounts() As AccountList
		Get
			Return _Accounts
		End Get
		Set(ByVal Value As AccountList)
			_Accounts = Value
		End Set
	End Property

	Public Property BankAccountIDs() As BankAccountList
		Get
			Return _BankAccountIDs
		End Get
		Set(ByVal Value As BankAccountList)
			_BankAccountIDs = Value
		End Set
	End Property

	Public Property Title() As String
		Get
			Return _sTitle
		End Get
		Set(ByVal Value As String)
			_sTitle = Value
			' The title also becomes the generated document's name.
			Me.Document.Name = Value
		End Set
	End Property

	Public Property SubTitle() As String
		Get
			Return _sSubTitle
		End Get
		Set(ByVal Value As String)
			_sSubTitle = Value
		End Set
	End Property
	Public Sub New()

		'This call is required by the ActiveReports Designer.
		InitializeComponent()

	End Sub

	Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

		' The count rises in the footer, so when page one's header is formatted the number is
		' still 0.
		_iPageNumber += 1

		ReportFooterSettings(lblSiteName)
		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

	End Sub

	Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
		'Need to set _iPageNumber to 0
		'Otherwise when we run the report twice, page header will not print
		'for the second run since this will be non 0.
		_iPageNumber = 0

		FormatHeader(ReportHeader)
		FormatPageFooter(PageFooter)
		FormatPageHeader(PageHeader)

	End Sub

	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format

		lblTitlePerPage.Text = _sTitle

		' Page one always gets its header. Later pages follow the user option, and only they show
		' the per-page title label.
		If _iPageNumber = 0 Then
			PageHeader.Visible = True
		Else
			PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
		End If

		If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

	End Sub

	Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format

		lblTitle.Text = _sTitle
		If _sSubTitle.Length > 0 Then
			lblSubTitle.Text = _sSubTitle
			lblSubTitle.Visible = True
		Else
			lblSubTitle.Visible = False
		End If

	End Sub

	Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

		' Made visible again on each pass because the final pass after EOF hides it.
		Detail.Visible = True

		If _Transaction IsNot Nothing Then

			lblResident.Text = _Residents.Find(_Transaction.PrimaryEntityID).DisplayNameID
			lblReleaseDate.Text = _Transaction.DatePosted.ToShortDateString

			lblDebtAccruedDuringStay.Text = MoneyFormat(_DuringDebtAmount)
			lblDebtAccruedAfterStay.Text = MoneyFormat(_AfterDebtAmount)

			_TotalDuringDebtAmount += _DuringDebtAmount
			_TotalAfterDebtAmount += _AfterDebtAmount

			' A resident with several releases accumulates all of them under one key.
			If Not _ResDebtHash.Contains(_Transaction.PrimaryEntityID) Then
				_ResDebtHash.Add(_Transaction.PrimaryEntityID, _DuringDebtAmount + _AfterDebtAmount)
			Else
				_ResDebtHash(_Transaction.PrimaryEntityID) += _DuringDebtAmount + _AfterDebtAmount
			End If

			_ReleaseCount += 1
		Else
			Detail.Visible = False
		End If

	End Sub

	Private Sub rptOldDebtCollection_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

		' Cleared first so that a fetch reaching EOF leaves no amounts from the previous row.
		_DuringDebtAmount = 0
		_AfterDebtAmount = 0

		If _TransactionEnumerator.MoveNext Then
			eArgs.EOF = False
			_Transaction = _TransactionEnumerator.Current

			'now find debt amounts
			_OpenTransactions.ActivateFilter("PrimaryEntityID = " & _Transaction.PrimaryEntityID & " AND TransactionID < " & _Transaction.TransactionID, "TransactionID DESC", DataViewRowState.CurrentRows)
			' The filter is sorted by descending TransactionID, so index 0 is the resident's
			' latest open before this release. The during-stay window therefore runs from that
			' open's date to the release date.
			Dim transOpen As Transaction = _OpenTransactions(0)
			Dim dtEndDate As Date = transOpen.DatePosted
			Dim dtStartDate As Date = _Transaction.DatePosted

			_DuringDebtAmount = TransactionList.DBSum(TransactionList.DBSumEnum.UnpaidDebt, _Transaction.PrimaryEntityID, 0, 0, dtEndDate, dtStartDate)
			' Opens after this release, in ascending order, so index 0 is the resident's next
			' return.
			_OpenTransactions.ActivateFilter("PrimaryEntityID = " & _Transaction.PrimaryEntityID & " AND TransactionID > " & _Transaction.TransactionID, "TransactionID ASC", DataViewRowState.CurrentRows)

			' With no later open, the after-release window runs up to the present moment.
			Dim dtEndAfter As Date = DateTime.Now
			If _OpenTransactions.Count > 0 Then
				Dim transList As New TransactionList
				Dim transCurrent As Transaction = _OpenTransactions(0)
				' transList points at _Transactions itself, so the filter lands on that list and
				' is removed again by DeactivateFilter below.
				transList = _Transactions 'only look for transactions after this close
				transList.ActivateFilter("PrimaryEntityID = " & transCurrent.PrimaryEntityID & " AND DatePosted >= '" & transCurrent.DatePosted & "' AND TransactionID > " & transCurrent.TransactionID, "", DataViewRowState.CurrentRows)

				' Example: release on day 5, next open (ID 30) on day 9. If _Transactions holds a
				' row for that resident posted on or after day 9 with an ID above 30, the window
				' ends on day 9; otherwise it runs to now.
				If transList.Count > 0 Then dtEndAfter = transCurrent.DatePosted Else dtEndAfter = DateTime.Now
				transList.DeactivateFilter()
			End If

			Dim afterDebt As Integer = TransactionList.DBSum(TransactionList.DBSumEnum.UnpaidDebt, _Transaction.PrimaryEntityID, 0, 0, dtStartDate, dtEndAfter)
			' A negative sum, such as -5, is shown as 0.
			If afterDebt > 0 Then
				_AfterDebtAmount = afterDebt
			Else
				_AfterDebtAmount = 0
			End If

		Else
			' Ends the data loop; clearing _Transaction makes the last Detail_Format pass hide the
			' section.
			eArgs.EOF = True
			_Transaction = Nothing
		End If

	End Sub

	Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format

		' The integer count is converted to text implicitly.
		lblTotalReleases.Text = _ReleaseCount
		lblTotalDebtDuring.Text = MoneyFormat(_TotalDuringDebtAmount)
		lblTotalDebtAfter.Text = MoneyFormat(_TotalAfterDebtAmount)
	End Sub

	''' <summary>
	''' Filters _Accounts to the resident and adds up each account's balance change between the two
	''' dates. It reuses one AccountChanges object, whose date range stays fixed across the loop.
	''' </summary>
	Private Function BalanceChangesBetweenOpens(ByVal StartDate As Date, ByVal EndDate As Date, ByVal ResidentID As Integer) As Integer

		Dim TotalBalanceChanges As Integer = 0
		Dim Change As New clDatabase.AccountChanges
		Change.SinceDate = StartDate
		Change.UseEndDate = True
		Change.EndDate = EndDate

		_Accounts.ActivateFilter("EntityID = " & ResidentID, "", DataViewRowState.CurrentRows)
		For Each acct As Account In _Accounts

			Change.LoadChangesByAccountID(GlobalSettings.Database, True, acct.AccountID, acct.Type)

			Change.LoadChangesByAccountNumber(GlobalSettings.Database)
			TotalBalanceChanges += Change.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
		Next
		Return TotalBalanceChanges

	End Function

End Class
