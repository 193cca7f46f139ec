' Builds a printed checks register. On ReportStart it works out the opening balance for one bank
' account, or the sum over all bank accounts when BankAccountID is 0. It also loads the site funds
' used to name each check's source fund. FetchData then walks the assigned TransactionList one row
' at a time, alternating row shading. Detail_Format signs each amount by transaction type and adds
' it to a running total that is shown as the balance. Transactions must be assigned before the
' report runs, because only its setter creates the enumerator that FetchData advances.
Imports libLockdown

Public Class rptChecksRegister
	Public _Transactions As TransactionList = New TransactionList()
	Private _Transaction As Transaction
	Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
	''' <summary>
	''' Signed sum of every amount printed so far; each row's balance and the footer show
	''' _BeginningBalance plus this value.
	''' </summary>
	Private _TotalAmount As Integer
	Private _StartDate As Date
	Private _EndDate As Date
	Private _UseVoidDates As Boolean
	Private _tempTransactions As New TransactionList
	Private _IsPostingRpt As Boolean
	Private _Funds As New FinancialEntityList
	Private _BeginningBalance As Integer
	Private _BankAccountID As Integer
	''' <summary>
	''' Flipped after each fetched row, so detail rows alternate between white and gray backgrounds.
	''' </summary>
	Private _Shade As Boolean = False

	''' <summary>
	''' Raised only in the page footer, so it is still 0 while the first page header formats; the
	''' header uses this to tell the first page from later ones.
	''' </summary>
	Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

	Public Property BankAccountID As Integer
		Get
			Return _BankAccountID
		End Get
		Set(value As Integer)
			_BankAccountID = value
		End Set
	End Property

	Public Property StartDate As Date
		Get
			Return _StartDate
		End Get
		Set(value As Date)
			_StartDate = value
		End Set
	End Property

	Public Property EndDate As Date
		Get
			Return _EndDate
		End Get
		Set(value As Date)
			_EndDate = value
		End Set
	End Property

	Public Property UseVoidDates As Boolean
		Get
			Return _UseVoidDates
		End Get
		Set(value As Boolean)
			_UseVoidDates = value
		End Set
	End Property

	Public Property Transactions As TransactionList
		Get
			Return _Transactions
		End Get
		Set(value As TransactionList)
			_Transactions = value
			' FetchData advances this enumerator, so assigning a new list restarts the walk from
			' its first item.
			_TransactionEnumerator = _Transactions.GetEnumerator
		End Set
	End Property

	Public Property IsPostingReport As Boolean
		Get
			Return _IsPostingRpt
		End Get
		Set(value As Boolean)
			_IsPostingRpt = value
		End Set
	End Property

	Public Property Title As String
		Get
			Return _sTitle
		End Get
		Set(value As String)
			_sTitle = value
			' Keeps the report document's name in step with the printed title.
			Me.Document.Name = value
		End Set
	End Property

	Public Property SubTitle As String
		Get
			Return _sSubTitle
		End Get
		Set(value As String)
			_sSubTitle = value
		End Set
	End Property

	Public Sub New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' Counts pages as each footer formats and stamps the print date and the current user's name.
	''' </summary>
	Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
		_iPageNumber += 1

		ReportFooterSettings(lblSiteName)
		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString & vbCrLf & "By " & Globals.GlobalSettings.CurrentUser.UserName
	End Sub

	Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
		'Get beginning balance...
		Dim accounts As New AccountList
		accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.ASSET_BANK_ACCOUNT)
		Dim bankAccounts As New BankAccountList
		' An ID of 0 means the opening balance is the sum of every bank account's register balance
		' as of StartDate.
		If _BankAccountID = 0 Then
			'All funds...
			bankAccounts.DBFind(BankAccountList.DBFindEnum.All, "")
			For Each account As BankAccount In bankAccounts
				_BeginningBalance += account.GetRegisterBalance(_StartDate)
			Next
		Else
			bankAccounts.DBFind(BankAccountList.DBFindEnum.ByID, _BankAccountID)
			' The lookup by ID is expected to return the matching account as its first row.
			_BeginningBalance = bankAccounts(0).GetRegisterBalance(_StartDate)
		End If

		' Detail_Format looks up each check's PrimaryEntityID in this fund list to show which fund
		' it was drawn from.
		_Funds.DBFind(True, FinancialEntityList.DBFindEnum.SiteFunds, 0)

		' Reset here so that a rerun of the report numbers its pages from 1 again.
		_iPageNumber = 0

		FormatHeader(ReportHeader)
		FormatPageFooter(PageFooter)
		FormatPageHeader(PageHeader)

	End Sub

	Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
		lblTitlePerPage.Text = _sTitle

		' The first page header is always shown; later page headers follow the user's report
		' header/footer option.
		If _iPageNumber = 0 Then
			PageHeader.Visible = True
		Else
			PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
		End If

		' The beginning-balance labels appear only on the first page; later pages show just the
		' per-page title.
		If _iPageNumber > 0 Then
			lblBeginningBalance.Visible = False
			lblBeginningBalanceText.Visible = False
			lblTitlePerPage.Visible = True
		Else
			lblBeginningBalance.Visible = True
			lblBeginningBalance.Text = CStr(True)
		End If

		lblBeginningBalance.Text = MoneyFormat(_BeginningBalance)
	End Sub

	Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
		lblTitle.Text = _sTitle

		If _sSubTitle.Length > 0 Then
			lblSubTitle.Text = _sSubTitle
			lblSubTitle.Visible = True
		Else
			lblSubTitle.Visible = False
		End If
	End Sub

	Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
		Detail.Visible = True

		Dim iAmount As Long
		' Sign applied to the amount: money leaving the account is -1 and money entering is +1.
		Dim multiplier As Integer = 1
		If _Transaction IsNot Nothing Then
			lblDate.Text = _Transaction.DatePosted.ToShortDateString

			Select Case _Transaction.Type
				Case Transaction.TransactionType.Check
					txtComment.Text = _Transaction.PayableTo
					txtFrom.Visible = True
					txtFrom.Text = _Funds.Find(_Transaction.PrimaryEntityID).DisplayName
                    lblNumber.Visible = True
                    lblNumber.Text = _Transaction.DisplayCheckNumber
                    multiplier = -1
                Case Transaction.TransactionType.Deposit, Transaction.TransactionType.eDebitMemo6000, Transaction.TransactionType.eJournal7001, Transaction.TransactionType.BankMiscCredit, Transaction.TransactionType.eInterestCreditCard9001, Transaction.TransactionType.eDebitCardPurchase19201, Transaction.TransactionType.eTransfer31001, Transaction.TransactionType.eCreditCardPayment32000
					txtComment.Text = _Transaction.CommentOrig
					lblNumber.Visible = True
					lblNumber.Text = _Transaction.DisplayType
					multiplier = 1
					txtFrom.Visible = False
				Case Transaction.TransactionType.CheckVoid
					' A check void holds only a link to the original check, so the original is
					' loaded to get its payee and check number.
					_tempTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Transaction.OrigTransactionID)
					' Voiding a check puts its money back, so the amount counts as positive here,
					' while deposit-type voids below count as negative.
					multiplier = 1
					If _tempTransactions.Count < 1 Then
						txtComment.Text = "UNKNOWN VOIDED CHECK"
						txtFrom.Visible = False
						lblNumber.Text = ""
					Else
                        With _tempTransactions.Item(0)
                            txtComment.Text = .PayableTo
                            txtFrom.Visible = True
                            txtFrom.Text = _Funds.Find(_Transaction.PrimaryEntityID).DisplayName
                            lblNumber.Text = CStr(.CheckNumber) & "V"
                            lblNumber.Visible = True
                        End With
					End If
				Case Transaction.TransactionType.DepositVoid, Transaction.TransactionType.eDebitMemoVoid6001, Transaction.TransactionType.eJournalVoid7000, Transaction.TransactionType.BankMiscCreditVoid, Transaction.TransactionType.eInterestCreditCardVoid9000, Transaction.TransactionType.eDebitCardPurchaseVoid19200, Transaction.TransactionType.eTransferVoid31000, Transaction.TransactionType.eCreditCardPaymentVoid32001
					txtFrom.Visible = False
					lblNumber.Visible = True
					lblNumber.Text = _Transaction.DisplayType
					txtComment.Text = _Transaction.CommentOrig
					multiplier = -1
				' Types not listed are hidden and exit before the running total changes, so they
				' never affect the balance.
				Case Else
					Detail.Visible = False
					Exit Sub
			End Select
			If _Transaction.IsVoided Then
				lblVoid.Visible = True
			Else
				lblVoid.Visible = False
			End If
            iAmount = _Transaction.WriteAmount
            ' In a posting report, the void transactions themselves are also flagged, not only the
            ' transactions they voided.
            If _IsPostingRpt = True And _Transaction.IsVoidTransaction = True Then
                lblVoid.Visible = True
            End If

            ' For example, with a 1000 opening balance, a 250 check makes the total -250 and the
            ' balance 750, and a following 100 deposit makes it -150 and 850.
            _TotalAmount += iAmount * multiplier

			lblBalance.Text = MoneyFormat(_BeginningBalance + _TotalAmount)
            lblAmount.Text = MoneyFormat(iAmount * multiplier)
		End If
	End Sub

	Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData
		' Once the list runs out, setting EOF ends the detail section, and the null _Transaction
		' makes Detail_Format print nothing.
		If _TransactionEnumerator.MoveNext Then
			eArgs.EOF = False
			_Transaction = _TransactionEnumerator.Current
		Else
			eArgs.EOF = True
			_Transaction = Nothing
		End If

		If _Shade Then
			Detail.BackColor = Color.Gainsboro
		Else
			Detail.BackColor = Color.White
		End If

		_Shade = Not _Shade

	End Sub

	Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
		' The closing balance is the opening balance plus the signed total of every printed row.
		lblTotalAmount.Text = MoneyFormat(_BeginningBalance + _TotalAmount)
	End Sub
End Class
