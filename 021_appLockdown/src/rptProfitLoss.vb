' Builds a profit-and-loss section report from an AccountList, grouped by account type, account
' number and sub-account key, with debit and credit totals and a net figure at the end. FetchData
' hands the report one account per record, skipping some account numbers and types. Detail_Format
' works out each account's balance and can roll it back to SinceDate; PseudoCloseBalance can move
' income and expense activity before StartDate into equity accounts 9000 and 9001. The group
' footers then roll totals upward from sub-account to account to type to the whole report,
' resetting each level as they go. The Accounts property must be set before the report runs,
' because it creates the enumerator that FetchData reads, and ReportStart loads the lookup lists
' and change sets.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptProfitLoss
    Inherits SectionReport

    ''' <summary>
    ''' Assigning this field directly does not sort it or create an enumerator; only the Accounts
    ''' property setter does that.
    ''' </summary>
    Public _Accounts As New AccountList
    Private _Account As Account
    Private _AccountEnumerator As AccountList.AccountsEnumerator
    Private _Journal As JournalEntry
    ''' <summary>
    ''' Running totals. Detail adds to the sub-account total, and each footer folds its level into
    ''' the next one up and then clears it.
    ''' </summary>
    Private _SubAccountTotal As Long
    Private _AccountTotal As Long
    Private _TypeDBTotal As Long
    Private _TypeCRTotal As Long
    Private _DBTotal As Long
    Private _CRTotal As Long
    ''' <summary>
    ''' Values from the last detail row. The group footers read these because by the time a footer
    ''' formats, _Account may already hold the next fetched row or Nothing.
    ''' </summary>
    Private _IsDBAccount As Boolean
    Private _LastAcctNumber As Long
    Private _LastSubAcctKey As Long
    Private _LastEntityID As Long
    Private _LastBankAccountID As Integer
    Private BankAccounts As New BankAccountList
    Private CashDrawers As New CashDrawerList
    Private SiteFunds As New FinancialEntityList
    Private Vendors As New FinancialEntityList
    Private CustomerSites As New FinancialEntityList
    Private AllEntities As FinancialEntityList
    Private Products As New ProductList
    ''' <summary>
    ''' Holds changes after SinceDate. Detail subtracts them from each current balance to show the
    ''' balance as of that date.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges
    ''' <summary>
    ''' Holds changes after StartDate. It is created and loaded in ReportStart only when
    ''' UseStartDate is set, and only PseudoCloseBalance reads it under that same flag.
    ''' </summary>
    Private _StartAcctChanges As clDatabase.AccountChanges
    Private _bShowSubAccounts As Boolean = True
    Private _bUseSinceDate As Boolean
    Private _SinceDate As DateTime
    Private _bUseStartDate As Boolean = False
    Private _StartDate As DateTime
    ''' <summary>
    ''' Income and expense amounts taken out of their accounts, keyed by sub-account key (or 0 for
    ''' some account numbers). Equity rows add these back: 9000 reads _REAdjust and 9001 reads
    ''' _UnrealREAdjust.
    ''' </summary>
    Private _REAdjust As New Hashtable
    Private _UnrealREAdjust As New Hashtable
    Private _bShowDetails As Boolean
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' Cut-off date for _AccountChanges. It only takes effect when UseSinceDate is True at report
    ''' start.
    ''' </summary>
    Public Property SinceDate() As System.DateTime
        Get
            Return _SinceDate
        End Get
        Set(ByVal value As System.DateTime)
            _SinceDate = value
        End Set
    End Property

    ''' <summary>
    ''' Cut-off date for the pseudo-close in PseudoCloseBalance. It only takes effect when
    ''' UseStartDate is True at report start.
    ''' </summary>
    Public Property StartDate() As System.DateTime
        Get
            Return _StartDate
        End Get
        Set(ByVal value As System.DateTime)
            _StartDate = value
        End Set
    End Property

    Public Property UseSinceDate() As Boolean
        Get
            Return _bUseSinceDate
        End Get
        Set(ByVal Value As Boolean)
            _bUseSinceDate = Value
        End Set
    End Property

    Public Property UseStartDate() As Boolean
        Get
            Return _bUseStartDate
        End Get
        Set(ByVal Value As Boolean)
            _bUseStartDate = Value
        End Set
    End Property

    Public Property ShowDetails() As Boolean
        Get
            Return _bShowDetails
        End Get
        Set(ByVal Value As Boolean)
            _bShowDetails = Value
        End Set
    End Property

    Public Property ShowSubAccounts() As Boolean
        Get
            Return _bShowSubAccounts
        End Get
        Set(ByVal value As Boolean)
            _bShowSubAccounts = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the list re-sorts it in the same order as the report's group keys (type, account
    ''' number, sub-account key, entity) and creates a fresh locked enumerator. Group breaks depend
    ''' on that order, so set this property before running the report.
    ''' </summary>
    Public Property Accounts() As AccountList
        Get
            Return _Accounts
        End Get
        Set(ByVal Value As AccountList)
            _Accounts = Value
            _Accounts.ActivateFilter("", "Type ASC, AccountNumber ASC, SubAccountKey ASC, EntityID ASC", DataViewRowState.CurrentRows)
            _AccountEnumerator = _Accounts.GetLockedEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The document name is also set, so it follows the title.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counts pages as footers format. PageHeader_Format reads this count, which is still 0
        ' while the first page header is being formatted.
        _iPageNumber += 1

        modPrinting.ReportFooterSettings(Me.lblSiteName)

        lblPage.Text = "Page " & CStr(_iPageNumber) & " of "

        lblPrintDate.Text = "Printed " & System.DateTime.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Resets the type and grand totals and clears the retained-earnings adjustments, so a second
    ''' run does not carry amounts from the first. It then loads the lookup lists that the
    ''' sub-account name lookups and detail names need.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        _TypeDBTotal = 0
        _TypeCRTotal = 0
        _DBTotal = 0
        _CRTotal = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        _REAdjust.Clear()
        _UnrealREAdjust.Clear()
        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0, True)
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.AllActive, 0, True)
        SiteFunds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 2)
        Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 3)
        CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 5)
        Products.DBFind(True, ProductList.DBFindEnum.All, 0)
        ' AllEntities is loaded only when details are shown. Detail_Format reads it only under
        ' that same condition.
        If _bShowDetails Then
            AllEntities = New FinancialEntityList
            AllEntities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        End If
        If _bUseSinceDate Then
            _AccountChanges.SinceDate = _SinceDate
            _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0)
            _AccountChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)
        End If
        If _bUseStartDate Then
            _StartAcctChanges = New clDatabase.AccountChanges
            _StartAcctChanges.SinceDate = _StartDate
            _StartAcctChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, 0, 0)
            _StartAcctChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)
        End If
        ' The account footer stays visible in both branches; only the sub-account footer and the
        ' account header depend on ShowSubAccounts.
        If _bShowSubAccounts Then
            gfSubAccount.Visible = True
            ghAccount.Visible = True
            gfAccount.Visible = True
        Else
            gfSubAccount.Visible = False
            ghAccount.Visible = False
            gfAccount.Visible = True
        End If
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header; later pages follow the user's header and footer
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' The balance starts as the account's current balance less the change since SinceDate.
        ' PseudoCloseBalance then adjusts it, and it is added to the sub-account total even when
        ' the detail row is hidden.
        Dim Balance As Long

        Dim fe As FinancialEntity

        If Not _Account Is Nothing Then
            Balance = _Account.Balance - _AccountChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
            PseudoCloseBalance(Balance)
            ' A detail line prints only if the balance is non-zero, details are on, and the
            ' account has an entity found in AllEntities. In every other case it is hidden but
            ' still counted.
            If Balance <> 0 And _bShowDetails Then
                lblDetailBalance.Text = MoneyFormat(Balance)
                If _Account.EntityID > 0 Then
                    fe = AllEntities.Find(_Account.EntityID)
                    If Not fe Is Nothing Then
                        lblDetailName.Text = fe.DisplayName
                        Detail.Visible = True
                    Else
                        Detail.Visible = False
                    End If
                Else
                    Detail.Visible = False
                End If
            Else
                Detail.Visible = False
            End If
            ' Values are captured here for the footers that follow, because _Account will have
            ' moved on by the time they format.
            _SubAccountTotal += Balance
            _IsDBAccount = _Account.IsDebitBalance
            _LastAcctNumber = _Account.AccountNumber
            _LastSubAcctKey = _Account.SubAccountKey
            _LastEntityID = _Account.EntityID
            _LastBankAccountID = _Account.BankAccountID
        End If
    End Sub

    ''' <summary>
    ''' Simulates closing the books at StartDate: income or expense activity before StartDate is
    ''' removed from the row's balance and credited to equity. Example: an income row has Balance
    ''' 500, and the account's current balance less its change since StartDate is 200
    ''' (ChangedBalance). The row then shows 300 and the 200 is added to its adjustment table. An
    ''' expense row with the same numbers records -200 instead, so the equity figure nets income
    ''' against expense.
    ''' </summary>
    Private Sub PseudoCloseBalance(ByRef Balance As Long)
        Dim ChangedBalance As Long

        If _bUseStartDate Then
            If _Account.Type = Account.AccountType.Income Then
                ChangedBalance = _Account.Balance - _StartAcctChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
                If ChangedBalance <> 0 Then
                    Balance -= ChangedBalance
                    ' Income account 4300 goes to the unrealized table keyed by sub-account; 4700
                    ' and 4900 are pooled under key 0; every other income account is keyed by its
                    ' own sub-account key.
                    If _Account.AccountNumber = 4300 Then
                        If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then
                            _UnrealREAdjust(_Account.SubAccountKey) += ChangedBalance
                        Else
                            _UnrealREAdjust.Add(_Account.SubAccountKey, ChangedBalance)
                        End If
                    ElseIf _Account.AccountNumber = 4700 Or _Account.AccountNumber = 4900 Then
                        If _REAdjust.ContainsKey(0) Then
                            _REAdjust(0) += ChangedBalance
                        Else
                            _REAdjust.Add(0, ChangedBalance)
                        End If
                    Else
                        If _REAdjust.ContainsKey(_Account.SubAccountKey) Then
                            _REAdjust(_Account.SubAccountKey) += ChangedBalance
                        Else
                            _REAdjust.Add(_Account.SubAccountKey, ChangedBalance)
                        End If
                    End If
                End If
            ElseIf _Account.Type = Account.AccountType.Expense Then
                ChangedBalance = _Account.Balance - _StartAcctChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
                If ChangedBalance <> 0 Then
                    Balance -= ChangedBalance
                    ' Expense accounts follow the same pattern with the sign flipped: 5302 and
                    ' 5350 go to the unrealized table, and 5900 is pooled under key 0.
                    If _Account.AccountNumber = 5302 Or _Account.AccountNumber = 5350 Then
                        If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then
                            _UnrealREAdjust(_Account.SubAccountKey) -= ChangedBalance
                        Else
                            _UnrealREAdjust.Add(_Account.SubAccountKey, CLng(-1) * ChangedBalance)
                        End If
                    ElseIf _Account.AccountNumber = 5900 Then
                        If _REAdjust.ContainsKey(0) Then
                            _REAdjust(0) -= ChangedBalance
                        Else
                            _REAdjust.Add(0, CLng(-1) * ChangedBalance)
                        End If
                    Else
                        If _REAdjust.ContainsKey(_Account.SubAccountKey) Then
                            _REAdjust(_Account.SubAccountKey) -= ChangedBalance
                        Else
                            _REAdjust.Add(_Account.SubAccountKey, CLng(-1) * ChangedBalance)
                        End If
                    End If
                End If
            ElseIf _Account.Type = Account.AccountType.Equity Then
                ' Equity rows only pick up amounts already added to the tables by rows processed
                ' before them, so the result depends on the sort placing income and expense rows
                ' earlier.
                If _Account.AccountNumber = 9000 Then
                    If _REAdjust.ContainsKey(_Account.SubAccountKey) Then
                        Balance += _REAdjust(_Account.SubAccountKey)
                    End If
                ElseIf _Account.AccountNumber = 9001 Then
                    If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then
                        Balance += _UnrealREAdjust(_Account.SubAccountKey)
                    End If
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Supplies one record per call. The four fields set here drive the group headers, and EOF ends
    ''' the report once NextAccount finds no more qualifying accounts.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData
        If NextAccount() Then
            eArgs.EOF = False
            _Account = _AccountEnumerator.Current
            Fields("Type").Value = _Account.Type
            Fields("AccountNumber").Value = _Account.AccountNumber
            Fields("SubAccountKey").Value = _Account.SubAccountKey
            Fields("EntityID").Value = _Account.EntityID
        Else
            eArgs.EOF = True
            ' Clearing _Account lets the format handlers tell that no row is current; they check
            ' for Nothing before using it.
            _Account = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Moves the shared enumerator forward to the next account that is not number 1999 or 2999 and
    ''' not of type CollectCommissary or Inventory. It returns False when the list runs out.
    ''' </summary>
    Private Function NextAccount() As Boolean
        Dim bFound As Boolean = False

        While _AccountEnumerator.MoveNext And Not bFound
            _Account = _AccountEnumerator.Current
            If Not _Account.AccountNumber = 1999 And Not _Account.AccountNumber = 2999 And Not _Account.Type = Account.AccountType.CollectCommissary And Not _Account.Type = Account.AccountType.Inventory Then
                bFound = True
                Exit While
            End If
        End While

        Return bFound
    End Function

    ''' <summary>
    ''' These field names must match those assigned in FetchData, since the group sections break on
    ''' them.
    ''' </summary>
    Private Sub rptReconcile_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Fields.Add("Type")
        Fields.Add("AccountNumber")
        Fields.Add("SubAccountKey")
        Fields.Add("EntityID")
    End Sub

    Private Sub ghType_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ghType.Format
        If Not _Account Is Nothing Then
            lblTypeName.Text = _Account.Type.ToString
        End If
    End Sub

    Private Sub ghAccount_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ghAccount.Format
        Dim a As Account

        If Not _Account Is Nothing Then
            lblAccountNumber.Text = _Account.AccountNumber
            ' Only sets labels; when sub-accounts are hidden the account header is suppressed here
            ' as well.
            lblAccountName.Text = _Accounts.GetAccountTypeGroupName(_Account.AccountNumber)
            If Not _bShowSubAccounts Then
                ghAccount.Visible = False
                a = _Accounts.Find(AccountList.FindEnum.ByID, _Account.AccountID)


            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the finished sub-account using values captured from the last detail row. The subtotal
    ''' is added to the account total even when this footer is hidden. The footer is hidden for zero
    ''' totals, when sub-accounts are off, and for account numbers 5900, 4700, 4900 and 1900.
    ''' </summary>
    Private Sub gfSubAccount_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gfSubAccount.Format

        lblSubAccountNumber2.Text = _LastSubAcctKey
        lblSubAccountName2.Text = _Accounts.GetAccountSubGroupName(_LastAcctNumber, _LastSubAcctKey, _LastEntityID, _LastBankAccountID, CashDrawers, SiteFunds, Vendors, CustomerSites, Products)
        lblSubTotal.Text = MoneyFormat(_SubAccountTotal)
        _AccountTotal += _SubAccountTotal
        If _SubAccountTotal = 0 Or Not _bShowSubAccounts Or _LastAcctNumber = 5900 Or _LastAcctNumber = 4700 Or _LastAcctNumber = 4900 Or _LastAcctNumber = 1900 Then
            gfSubAccount.Visible = False
        Else
            gfSubAccount.Visible = True
        End If
        _SubAccountTotal = 0
    End Sub

    ''' <summary>
    ''' The whole account total goes to the debit or credit column according to the last detail
    ''' row's IsDebitBalance. It is added to the matching type total and then cleared for the next
    ''' account.
    ''' </summary>
    Private Sub gfAccount_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gfAccount.Format
        lblAccountName2.Text = Me._Accounts.GetAccountTypeGroupName(_LastAcctNumber)
        If Not _bShowSubAccounts Then
            lblTotalLabel.Text = _LastAcctNumber
            Line2.Visible = False
            ' When sub-accounts are hidden, this footer becomes the account's only line: the
            ' number goes in the total label and the footer is shrunk to one row.
            gfAccount.Height = 0.198
        End If
        If _IsDBAccount Then
            lblAccountCRTotal.Visible = False
            lblAccountDBTotal.Visible = True
            lblAccountDBTotal.Text = MoneyFormat(_AccountTotal)
            _TypeDBTotal += _AccountTotal
        Else
            lblAccountCRTotal.Visible = True
            lblAccountDBTotal.Visible = False
            lblAccountCRTotal.Text = MoneyFormat(_AccountTotal)
            _TypeCRTotal += _AccountTotal
        End If
        _AccountTotal = 0
    End Sub

    ''' <summary>
    ''' Shows the type's debit and credit totals, adds them to the report totals, and clears them so
    ''' the next type starts from zero.
    ''' </summary>
    Private Sub gfType_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gfType.Format
        lblTypeDBTotal.Text = MoneyFormat(_TypeDBTotal)
        lblTypeCRTotal.Text = MoneyFormat(_TypeCRTotal)
        _DBTotal += _TypeDBTotal
        _CRTotal += _TypeCRTotal
        _TypeDBTotal = 0
        _TypeCRTotal = 0

    End Sub

    Private Sub ghSubAccount_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ghSubAccount.Format
        If Not _Account Is Nothing Then
            lblSubAccountNumber.Text = _Account.SubAccountKey
            lblSubAccountName.Text = Me._Accounts.GetAccountSubGroupName(_Account.AccountNumber, _Account.SubAccountKey, _Account.EntityID, _Account.BankAccountID, CashDrawers, SiteFunds, Vendors, CustomerSites, Products)
        End If

    End Sub

    ''' <summary>
    ''' Net income is credits minus debits. For example, credits of 10000 and debits of 7500 show
    ''' 2500. The debit total is printed with a leading "- " to show it is subtracted.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblDBTotal.Text = "- " & MoneyFormat(_DBTotal)
        lblCRTotal.Text = MoneyFormat(_CRTotal)
        lblNetIncome.Text = MoneyFormat(_CRTotal - _DBTotal)
    End Sub


End Class
