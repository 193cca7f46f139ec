''' <summary>
''' Builds and saves a fund sweep. It computes a balance for each sweepable fund over a date range,
''' lets the caller mark funds to include, and moves the included balances into one sweep fund for a
''' chosen bank account. While _IsLoading is set, BindGridBalances does nothing, so the constructor
''' binds once at its end. Later date or group changes rebind, clearing and refilling the Hashtables
''' keyed by entity ID. Regular balances come from fund-balance liability accounts through
''' ParseFundAccount, and collections balances are summed from transactions loaded by
''' DateValueChanged.
''' </summary>
Public Class FundSweep


    Dim Accounts As New AccountList
    Dim _AccountChanges As New clDatabase.AccountChanges

    Dim _SweepFund As FinancialEntity

    ''' <summary>
    ''' Per-fund sweep amount keyed by entity ID, in whole units. Save and DisplaySweepAmount
    ''' multiply it by 100 to compare with account balances kept in hundredths.
    ''' </summary>
    Private _dctBalances As New Hashtable
    Private _dctBoundBalances As New Hashtable
    ''' <summary>
    ''' Per-fund include flag. It starts as the string "False" and IncludeFund stores a Boolean, so
    ''' readers convert with CBool or compare with True.
    ''' </summary>
    Private _dctInclude As New Hashtable
    ''' <summary>
    ''' Collections mode only: a per-fund TransactionList of the transactions that make up its
    ''' balance.
    ''' </summary>
    Private _dctTransactions As New Hashtable
    Dim _BindInProgress As Boolean = False
    ''' <summary>
    ''' StartDate as it was when binding began, kept because ParseFundAccount may overwrite
    ''' StartDate while later funds are still being processed.
    ''' </summary>
    Private _BindStartDate As Date

    Dim _Transactions As New TransactionList
    Dim _Transaction As Transaction
    ''' <summary>
    ''' GetGridFunds parses this as a parenthesized, comma-separated list whose entries may be
    ''' wrapped in single quotes.
    ''' </summary>
    Dim _SweepableFundGroupIDs As String
    Dim _TransactionsForFund As New Dictionary(Of Int64, String)
    Private Property SelectedFundGroup As FundGroup
    Dim Funds As New FinancialEntityList
    Dim _CashDrawerFundIDs As New ArrayList
    Public Property StartDate As Date
    Public Property EndDate As Date
    Public Property IsCollections As Boolean
    Public Property _BankAccount As BankAccount
    Private _IsLoading As Boolean = True

    Public Sub New()
        Dim flels As New FinancialEntityList
        StartDate = DateNow()
        EndDate = DateNow()
        flels.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.SweepEntityID)
        ' Without a sweep target there is nothing to sweep into, so construction fails here.
        If flels.Count < 1 Then Throw New Exception("The sweep fund will need to be selected in the options first.  This is only required once.")
        _SweepFund = flels(0)
        GetSweepableFunds()
        GetGridFunds(Nothing)
        Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_FUND_BALANCE)

        ' Cleared only now: GetGridFunds above already called BindGridBalances, which did nothing
        ' while loading.
        _IsLoading = False
        BindGridBalances()
    End Sub

    Public Sub SetStartDate(dt As Date)
        StartDate = dt
        DateValueChanged()
    End Sub
    Public Sub SetEndDate(dt As Date)
        EndDate = dt
        DateValueChanged()
    End Sub
    ''' <summary>
    ''' Collections mode reloads bill payments and voids for every fund in the new range and
    ''' rebinds. Regular mode rebinds only when sweeping by date is enabled; otherwise a date change
    ''' leaves the bound balances as they are.
    ''' </summary>
    Public Sub DateValueChanged()
        If IsCollections Then
            _Transactions.Clear()
            For Each ent As FinancialEntity In Funds
                _Transactions.DBFind(False, TransactionList.DBFindEnum.BillPaymentsAndVoidsInvolvingEntityID, ent.EntityID, 0, CDate(StartDate.ToString), MaxDayDate(CDate(EndDate.ToString)))
            Next
            BindGridBalances()
        Else
            If Globals.GlobalSettings.UserOptions.EnableFundSweepByDate Then
                BindGridBalances()
            Else
                'do nothing
            End If
        End If
    End Sub

    Public Sub GetSweepableFunds()
        Dim fgl As New FundGroupsList
        fgl.DBFind(FundGroupsList.DBFindEnum.AllActive_Sweepable_OrderedByName)
        _SweepableFundGroupIDs = FundGroupsList.GetSweepableFundGroupsString()
        fgl.Clear()
    End Sub
    ''' <summary>
    ''' Nothing loads funds from every sweepable group. A specific group is first checked against
    ''' _SweepableFundGroupIDs and rejected with an exception if absent; then its funds fill the
    ''' grid and it becomes SelectedFundGroup, used by Save.
    ''' </summary>
    Public Sub GetGridFunds(FundGroup As FundGroup)
        If FundGroup Is Nothing Then
            Funds.DBFind(True, FinancialEntityList.DBFindEnum.FundsToSweep, FinancialEntity.EntityGroupEnum.SiteFund, _SweepableFundGroupIDs)
        Else
            Dim found As Boolean = False
            ' Example: ('3','7') is stripped to '3','7', split, unquoted and parsed to 3 and 7. An
            ' entry that fails to parse leaves _int at 0.
            For Each fgID As String In _SweepableFundGroupIDs.TrimStart("(").TrimEnd(")").Split(",")
                Dim _int As Integer = 0
                Integer.TryParse(fgID.Trim("'"), _int)
                If _int = FundGroup.FundGroupID Then
                    found = True
                    Exit For
                End If
            Next
            If Not found Then
                Throw New Exception("The selected group is not sweepable.")
            Else
                Funds.DBFind(True, FinancialEntityList.DBFindEnum.FundsToSweep_InFundGroup, FundGroup.FundGroupID)
                SelectedFundGroup = FundGroup
            End If
        End If
        BindGridBalances()
    End Sub

    ''' <summary>
    ''' Rebuilds every per-fund table from scratch. The Hashtable Add calls below throw on a
    ''' duplicate key, so the clears must come first.
    ''' </summary>
    Private Sub BindGridBalances()
        If Not _IsLoading Then
            Dim tl As New TransactionList
            Dim tr As New Transaction
            _BindInProgress = True

            _dctInclude.Clear()
            _dctBalances.Clear()
            _dctBoundBalances.Clear()
            _dctTransactions.Clear()
            _TransactionsForFund.Clear()

            If Not IsCollections Then
                ' Reloaded and filtered to the selected bank account, or to BankAccountID 0 when
                ' none is chosen.
                Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_FUND_BALANCE)
                If _BankAccount IsNot Nothing Then
                    Accounts.ActivateFilter("BankAccountID = " & _BankAccount.BankAccountID.ToString)
                Else
                    Accounts.ActivateFilter("BankAccountID = 0")
                End If
                _BindStartDate = StartDate
                With StartDate
                    Dim st As New DateTime(.Year, .Month, .Day, 23, 59, 59, 999)
                    Dim fbal As Boolean
                    Dim acct As Account
                    For Each ent As FinancialEntity In Funds
                        fbal = False
                        For Each acct In Accounts
                            ' OrElse stops calling ParseFundAccount after the first account that
                            ' matches the fund, so each fund is added at most once. A fund with no
                            ' matching account gets a zero balance below and starts excluded.
                            fbal = fbal OrElse ParseFundAccount(acct, ent, False)
                        Next
                        If (Not fbal) Then
                            _dctBalances.Add(ent.EntityID, CDbl(MoneyFormatShort(0)))
                            _dctBoundBalances.Add(ent.EntityID, CDbl(MoneyFormatShort(0)))
                            _dctInclude.Add(ent.EntityID, "False")
                        End If
                    Next
                End With
            Else
                Dim s As String = ""
                If _BankAccount IsNot Nothing Then
                    s = $"bankaccountid = {_BankAccount.BankAccountID}"
                Else
                    s = $"bankaccountid = 0"
                End If
                _Transactions.ActivateFilter(s)
                For Each _Transaction In _Transactions
                    ' Transactions for entities outside the grid are ignored. The first
                    ' transaction for a fund creates its entries, and later ones add to them; for
                    ' example, payments of 20 and 5 give 25.
                    If Funds.Find(_Transaction.SecEntityID) IsNot Nothing Then
                        If _dctBalances.Contains(_Transaction.SecEntityID) Then
                            _dctBalances(_Transaction.SecEntityID) += CDbl(MoneyFormatShort(_Transaction.WriteAmount))
                            _dctBoundBalances(_Transaction.SecEntityID) += CDbl(MoneyFormatShort(_Transaction.WriteAmount))
                            _dctTransactions(_Transaction.SecEntityID).AddRow(_Transaction.DataRow)
                        Else
                            Dim cash As Double = CDbl(MoneyFormatShort(_Transaction.WriteAmount))
                            _dctBalances.Add(_Transaction.SecEntityID, CDbl(MoneyFormatShort(_Transaction.WriteAmount)))
                            _dctBoundBalances.Add(_Transaction.SecEntityID, cash)
                            _dctInclude.Add(_Transaction.SecEntityID, "False")
                            _dctTransactions.Add(_Transaction.SecEntityID, New TransactionList)
                            _dctTransactions(_Transaction.SecEntityID).AddRow(_Transaction.DataRow)
                        End If
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns False unless the account belongs to the fund and the fund is not in
    ''' _CashDrawerFundIDs. Otherwise it chooses a balance rule by whether EndDate falls before
    ''' today, which may overwrite StartDate and EndDate. It then records the fund's transaction IDs
    ''' and, outside a save, adds the balance with include set to "False".
    ''' </summary>
    Private Function ParseFundAccount(Account As Account, Fund As FinancialEntity, IsDuringSave As Boolean) As Boolean
        Dim Handled As Boolean = False
        With EndDate
            Dim st As New DateTime(.Year, .Month, .Day, 23, 59, 59, 999)
            Dim loBal As Integer
            Dim loList As New TransactionList
            Dim loTrans As New Transaction

            If Account.EntityID = Fund.EntityID And Not _CashDrawerFundIDs.Contains(CInt(Fund.EntityID)) Then
                Dim inclEndDate As Boolean
                If st < Date.Today Then
                    If Globals.GlobalSettings.UserOptions.EnableFundSweepByDate Then
                        ' By-date sweep: the balance is the account's change from StartDate to the
                        ' end of EndDate plus the ClrAmount of each sweep bill for the fund in
                        ' that range. The ID list includes the end date.
                        _AccountChanges = New clDatabase.AccountChanges
                        _AccountChanges.SinceDate = StartDate
                        StartDate = _AccountChanges.SinceDate
                        _AccountChanges.UseEndDate = True
                        _AccountChanges.EndDate = MaxDayDate(EndDate)
                        EndDate = _AccountChanges.EndDate
                        loList.DBFind(True, TransactionList.DBFindEnum.SweepBillsByEntity, Fund.EntityID, 0, _AccountChanges.SinceDate, _AccountChanges.EndDate)
                        inclEndDate = True
                        _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, Account.AccountID, Account.Type)
                        loBal = _AccountChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)
                        For Each loTrans In loList
                            loBal += loTrans.ClrAmount
                        Next
                    Else
                        ' The balance is backed out to _BindStartDate: the current balance minus
                        ' the changes since then. For example, 500 now with 200 of changes since
                        ' gives 300.
                        _AccountChanges.SinceDate = _BindStartDate
                        StartDate = EndDate
                        inclEndDate = False
                        _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, CInt(Account.AccountID), Account.Type)
                        loBal = Account.Balance - _AccountChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)
                    End If
                Else
                    ' EndDate today or later: the full current balance is swept, counting from the
                    ' fund's last sweep end date, and both dates are reset to now.
                    _AccountChanges = New clDatabase.AccountChanges
                    _AccountChanges.SinceDate = Fund.GetLastFundSweepEndDate(IsDuringSave)
                    _AccountChanges.UseEndDate = False
                    inclEndDate = False
                    loBal = Account.Balance
                    StartDate = DateNow()
                    EndDate = DateNow()
                End If
                If IsDuringSave OrElse Fund.DateOpened < _AccountChanges.SinceDate Then
                    AddTransactionsForFund(Fund.EntityID, Account, inclEndDate)
                End If
                If Not IsDuringSave Then
                    ' These Adds rely on BindGridBalances having cleared the tables; a second call
                    ' for the same fund would throw.
                    _dctBalances.Add(Fund.EntityID, CDbl(MoneyFormatShort(loBal)))
                    _dctBoundBalances.Add(Fund.EntityID, CDbl(MoneyFormatShort(loBal)))
                    _dctInclude.Add(Fund.EntityID, "False")
                End If
                Handled = True
            End If
        End With
        Return Handled
    End Function
    ''' <summary>
    ''' Stores the account's changed-transaction IDs per fund. For a fund already present, the
    ''' stored list's closing parenthesis and the new list's opening one are dropped so both join
    ''' into one string.
    ''' </summary>
    Private Sub AddTransactionsForFund(FundEntityID As Int64, Account As Account, DateInclusive As Boolean)
        Dim strIDs As String = _AccountChanges.GetTransactionIDsForAccountChangesByAccountID(Globals.GlobalSettings.Database, DateInclusive, Account.AccountID, Account.Type)
        If _TransactionsForFund.ContainsKey(FundEntityID) Then
            Dim priorString As String = _TransactionsForFund(FundEntityID)
            priorString = priorString.TrimEnd(")")
            strIDs = strIDs.TrimStart("(")
            _TransactionsForFund(FundEntityID) = priorString & strIDs
        Else
            _TransactionsForFund.Add(FundEntityID, strIDs)
        End If
    End Sub
    ''' <summary>
    ''' Only funds bound in the grid with a nonzero balance can be toggled; anything else throws.
    ''' CLng is used because a Hashtable matches keys by boxed type as well as value.
    ''' </summary>
    Public Sub IncludeFund(FundEntityID As Integer, DoInclude As Boolean)
        If _dctInclude.ContainsKey(CLng(FundEntityID)) Then
            If _dctBalances(CLng(FundEntityID)) <> 0 Then
                _dctInclude(CLng(FundEntityID)) = DoInclude
            Else
                Throw New Exception("The requested fund has a balance of 0 and cannot be swept.")
            End If
        Else
            Throw New Exception("The requested fund is not in the grid.")
        End If
    End Sub
    Public Function DisplaySweepAmount() As Int64
        Dim dblSweepAmount As Double
        For Each fel As FinancialEntity In Funds
            If _dctInclude(fel.EntityID) = True Then
                dblSweepAmount += _dctBalances(fel.EntityID)
            End If
        Next
        ' Returns the total in hundredths. For example, included balances of 12.34 and 5.66 give
        ' 1800.
        Return CLng(dblSweepAmount * 100)
    End Function
    Public Sub Save(Comment As String)
        Dim IsSuccessful As Int64
        Dim SweptList As New FinancialEntityList
        ' Checks run in order: a comment if required, no negative total unless the sweep fund
        ' allows it, at least one included fund when the total is zero, then a bank account.
        If Comment.Trim.Length < 1 Then
            If Globals.GlobalSettings.UserOptions.TransSweepCommentRequired Then
                Throw New Exception("Please enter a comment.")
            End If
        End If
        Dim lngAmount As Int64 = DisplaySweepAmount()
        If lngAmount < 0 AndAlso Not _SweepFund.AllowNegativeBalance Then
            Throw New Exception("Sweep amounts must be greater than zero.")
        End If
        If lngAmount = 0 Then
            Dim cnt As Integer = 0
            For Each ent As FinancialEntity In Funds
                If CBool(_dctInclude(ent.EntityID)) Then
                    cnt += 1
                End If
            Next
            If cnt = 0 Then Throw New Exception("Funds must be selected to sweep.")
        End If
        If _BankAccount Is Nothing Then Throw New Exception("Please select a bank account.")
        Dim lngBalance As Integer
        For Each ent As FinancialEntity In Funds
            If CBool(_dctInclude(ent.EntityID)) Then
                SweptList.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, ent.EntityID)
                lngBalance = ent.GetPrimaryAccountBalance(_BankAccount.BankAccountID)
                ' Compared in hundredths. A balance of 150.00 becomes 15000, which fails in
                ' regular mode against an account balance of 12000 unless the fund allows
                ' negatives.
                If CLng(CDbl(_dctBalances(ent.EntityID)) * 100) > lngBalance _
                AndAlso Not IsCollections _
                AndAlso Not ent.AllowNegativeBalance Then Throw New Exception(ent.DisplayName & " does not have enough funds to complete this transaction.")
                ' In collections mode an amount above the account balance is capped instead. For
                ' example, 15000 against 12000 sets the amount to 120.
                If CLng((CDbl(_dctBalances(ent.EntityID)) * 100)) > lngBalance _
                       AndAlso IsCollections Then _dctBalances(ent.EntityID) = ent.GetPrimaryAccountBalance(_BankAccount.BankAccountID) / 100
                If (_dctBalances(ent.EntityID) = 0) Then
                    SweptList.Remove(ent)
                Else
                    Dim actfgl As New FundGroupsList
                    actfgl.DBFind(FundGroupsList.DBFindEnum.ActiveSweepable_InactiveNonSweep_OrderedByName, Nothing)
                    ' A fund in a group must still be in the active sweepable or inactive
                    ' non-sweepable list, which catches group changes made since the grid was
                    ' loaded.
                    If ent.FundGroupID > 0 Then
                        Dim inActive As Boolean = False
                        For Each fg As FundGroup In actfgl
                            If fg.FundGroupID = ent.FundGroupID Then inActive = True
                        Next
                        If Not inActive Then Throw New Exception(ent.DisplayName & " is not in a sweepable group. Please re-load the screen to update it.")
                    End If
                End If
            Else
                ' Excluded funds drop their collected transactions before the tables reach
                ' SweepToFund.
                _dctTransactions.Remove(ent.EntityID)
            End If
        Next

        If SweptList.Count > 0 Then
            If (Not SelectedFundGroup Is Nothing) Then
                ' The group name prefixes the comment. The group ID (0 without a group) and the
                ' possibly adjusted dates go to SweepToFund with both balance tables.
                Comment = $"{SelectedFundGroup.Name}: {Comment}"
            End If
            Dim fgid As Integer = 0
            If Not SelectedFundGroup Is Nothing Then
                fgid = SelectedFundGroup.FundGroupID
            End If
            IsSuccessful = SweptList.SweepToFund(_SweepFund, _BankAccount.BankAccountID, Comment, _dctBalances, _dctBoundBalances, IsCollections, fgid, StartDate, EndDate)
        Else
            MsgBox("Please select one or more funds before saving.", MsgBoxStyle.Exclamation, "Nothing selected")
        End If

    End Sub
End Class
