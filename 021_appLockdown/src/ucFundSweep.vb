' Lets the user move fund balances into a single sweep fund chosen in the user options, then print
' the sweep report and receipt. Start loads the sweep fund, fund groups, sweepable funds,
' liability fund balance accounts, cash drawer fee funds and bank accounts, and only then allows
' BindGrids to run. BindGrids fills hashtables keyed by fund EntityID with each fund's balance and
' include flag. Balances come from account balances and account changes in normal mode, or from
' summed transactions in collections mode. The grid's InitializeRow reads those tables, the user's
' edits write back into them, and DisplaySweepAmount totals the ticked rows. cmdSave_Click
' validates the selection, calls SweepToFund with the same tables and the StartDate/EndDate
' fields, then prints the reports and closes the screen.
Imports libLockdown

Public Class ucFundSweep
    ''' <summary>
    ''' Liability fund balance accounts, reloaded and filtered to the selected bank account in
    ''' normal mode; save also walks them again to collect transaction IDs for funds that have none
    ''' yet.
    ''' </summary>
    Private Accounts As New AccountList
    ''' <summary>
    ''' ParseFundAccount replaces this in two of its branches and reads SinceDate from it
    ''' afterwards; AddTransactionsForFund uses whichever instance ParseFundAccount left here, so it
    ''' must run after that call.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges

    Private _SweepFund As FinancialEntity
    ''' <summary>
    ''' Balance per fund as shown and edited in the grid, in currency units with fractions;
    ''' DisplaySweepAmount and the save checks multiply it by 100.
    ''' </summary>
    Private _dctBalances As New Hashtable
    ''' <summary>
    ''' Balance per fund as calculated during binding; unlike _dctBalances it is not changed by grid
    ''' edits, and both tables go to SweepToFund.
    ''' </summary>
    Private _dctBoundBalances As New Hashtable
    ''' <summary>
    ''' Include flag per fund, stored as the string "False" on bind and later as cell text or a
    ''' Boolean, so every reader converts it with CBool.
    ''' </summary>
    Private _dctInclude As New Hashtable
    ''' <summary>
    ''' Filled only in collections mode: one TransactionList per fund, holding the transactions
    ''' summed into that fund's balance.
    ''' </summary>
    Private _dctTransactions As New Hashtable
    ''' <summary>
    ''' Set while the grid is being rebound so gridFunds_CellChange ignores the cell writes made by
    ''' InitializeRow.
    ''' </summary>
    Private _BindInProgress As Boolean = False
    Private _BankAccount As BankAccount

    Private _Transactions As New TransactionList
    Private _Transaction As Transaction

    Private _SweepableFundIDs As String
    ''' <summary>
    ''' Fund EntityID to a parenthesised list of transaction IDs behind that fund's balance; used by
    ''' the detail report on save.
    ''' </summary>
    Private _TransactionsForFund As New Dictionary(Of Long, String)
    ''' <summary>
    ''' Banking fee fund IDs of all cash drawers; these funds are never parsed for a balance and
    ''' their rows are hidden.
    ''' </summary>
    Private _CashDrawerFundIDs As New ArrayList
    ''' <summary>
    ''' StartDate and EndDate are passed to SweepToFund; they hold whatever the last parsed fund or
    ''' date handler wrote.
    ''' </summary>
    Private StartDate As Date = DefaultDate
    Private EndDate As Date = DefaultDate
    ''' <summary>
    ''' While True, BindGrids returns at once, so control events raised during Start do not bind
    ''' half-loaded data.
    ''' </summary>
    Private _IsLoading As Boolean
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Must run before the screen is used, because _SweepFund and the lookup tables are set only
    ''' here.
    ''' </summary>
    Public Sub Start()
        _IsLoading = True
        Me.dtBalanceDate.Value = Date.Today
        Me.dtBalanceEnd.Value = Date.Today
        Dim SweepEntities As New FinancialEntityList
        SweepEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.SweepEntityID(""))
        ' Without a configured sweep fund the method leaves here with _IsLoading still True, so
        ' any later BindGrids call returns immediately.
        If SweepEntities.Count < 1 Then
            MsgBox("The sweep fund will need to be selected in the options first.  This is only required once.")
            Exit Sub
        End If
        _SweepFund = SweepEntities(0)

        ' Must come before the funds query, which reads _SweepableFundIDs set by LoadFundGroups.
        LoadFundGroups()

        Me.Funds.DBFind(True, FinancialEntityList.DBFindEnum.FundsToSweep, FinancialEntity.EntityGroupEnum.SiteFund, _SweepableFundIDs, True)
        Me.Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_FUND_BALANCE)
        ' Loaded before the first bind because ParseFundAccount and InitializeRow both check this
        ' list.
        LoadCashDrawerFundIDs()

        LoadBankAccounts()
        ' The date pickers start visible only when sweeping by date is enabled; otherwise
        ' chkCollections controls them.
        If Globals.GlobalSettings.UserOptions.EnableFundSweepByDate("") = True Then
            Me.dtBalanceDate.Visible = True
            Me.dtBalanceEnd.Visible = True
            Me.lblFixedMonthHelp.Visible = True
            Me.UltraLabel4.Visible = True
        End If
        ' Clearing the flag before the single bind lets BindGrids do its work once, after all
        ' lookups are loaded.
        _IsLoading = False
        BindGrids()
        DisplaySweepAmount()
        Me.txtComment.Text = Globals.GlobalSettings.UserOptions.TransSweepComment("")
        Me.txtComment.Focus()
    End Sub

    Private Sub LoadCashDrawerFundIDs()
        Dim drawers As New CashDrawerList
        ' Drawers with a banking fee fund ID of zero have no fee fund and are skipped.
        drawers.DBFind(CashDrawerList.DBFindEnum.All, 0)
        For Each drawer As CashDrawer In drawers
            If drawer.BankingFeeFundID <> 0 Then
                Me._CashDrawerFundIDs.Add(drawer.BankingFeeFundID)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds every per-fund table, then rebinds the grid. Normal mode takes balances from the
    ''' filtered accounts; collections mode sums the preloaded _Transactions by fund.
    ''' </summary>
    Private Sub BindGrids()
        If Me._IsLoading = True Then
            Exit Sub
        End If

        Dim trnChanges As New TransactionList
        Dim trnChange As New Transaction

        Me._BindInProgress = True
        ' All tables are cleared first because the Hashtable.Add and Dictionary.Add calls below
        ' throw on a key already present.
        Me._dctInclude.Clear()
        Me._dctBalances.Clear()
        Me._dctBoundBalances.Clear()
        Me._dctTransactions.Clear()
        Me._TransactionsForFund.Clear()

        If Me.chkCollections.Checked = False Then
            ' Accounts are reloaded each time before filtering; with no bank account selected the
            ' filter on ID 0 is used instead.
            Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_FUND_BALANCE)
            If Me.cmbBankAccount.SelectedItem IsNot Nothing Then
                Me.Accounts.ActivateFilter("BankAccountID = " & CType(Me.cmbBankAccount.SelectedItem.DataValue, BankAccount).BankAccountID, "", DataViewRowState.CurrentRows)
            Else
                Me.Accounts.ActivateFilter("BankAccountID = 0", "", DataViewRowState.CurrentRows)
            End If

            Dim dtNow As Date = dtBalanceDate.Value
            Dim MaxDate As New DateTime(dtNow.Year, dtNow.Month, dtNow.Day, 23, 59, 59, 999)
            For Each Fund As FinancialEntity In Funds
                Dim blnParsedFundAcct As Boolean = False
                Dim acctCurrent As Account

                ' OrElse short-circuits, so once one account matches the fund, ParseFundAccount is
                ' not called again. Only the first matching account sets the balance, and no
                ' duplicate keys are added.
                For Each acctCurrent In Accounts
                    blnParsedFundAcct = blnParsedFundAcct OrElse Me.ParseFundAccount(acctCurrent, Fund, False)
                Next

                ' Funds with no matching account still get zero entries, so InitializeRow and
                ' DisplaySweepAmount find a key for every fund.
                If blnParsedFundAcct = False Then
                    Me._dctBalances.Add(Fund.EntityID, CDbl(MoneyFormatShort(0)))
                    Me._dctBoundBalances.Add(Fund.EntityID, CDbl(MoneyFormatShort(0)))
                    Me._dctInclude.Add(Fund.EntityID, "False")
                End If
            Next
        Else
            ' Collections mode: _Transactions is loaded by the date and checkbox handlers and is
            ' only filtered to the selected bank account here.
            Dim strTransFilter As String = ""
            If Me.cmbBankAccount.SelectedItem IsNot Nothing Then
                strTransFilter = "bankaccountid = " & CType(Me.cmbBankAccount.SelectedItem.DataValue, BankAccount).BankAccountID
            Else
                strTransFilter = "bankaccountid = 0"
            End If
            Me._Transactions.ActivateFilter(strTransFilter, "", DataViewRowState.CurrentRows)

            For Each Me._Transaction In Me._Transactions
                ' Transactions whose secondary entity is not in the current fund list are ignored.
                If Me.Funds.Find(Me._Transaction.SecEntityID) IsNot Nothing Then
                    ' A fund already seen adds this transaction's amount to both balances. The
                    ' first transaction for a fund creates its entries with the include flag set
                    ' to "False".
                    If Me._dctBalances.Contains(Me._Transaction.SecEntityID) Then
                        Me._dctBalances(Me._Transaction.SecEntityID) += CDbl(Me._Transaction.DisplayAdjustAmount(Me.Funds.Find(Me._Transaction.SecEntityID)))
                        Me._dctBoundBalances(Me._Transaction.SecEntityID) += CDbl(Me._Transaction.DisplayAdjustAmount(Me.Funds.Find(Me._Transaction.SecEntityID)))
                        Me._dctTransactions(Me._Transaction.SecEntityID).AddRow(Me._Transaction.DataRow)
                    Else
                        Dim dblTransamt As Double = CDbl(Me._Transaction.DisplayAdjustAmount(Me.Funds.Find(Me._Transaction.SecEntityID)))
                        Me._dctBalances.Add(Me._Transaction.SecEntityID, CDbl(Me._Transaction.DisplayAdjustAmount(Me.Funds.Find(Me._Transaction.SecEntityID))))
                        Me._dctBoundBalances.Add(Me._Transaction.SecEntityID, dblTransamt)
                        Me._dctInclude.Add(Me._Transaction.SecEntityID, "False")
                        Me._dctTransactions.Add(Me._Transaction.SecEntityID, New TransactionList)
                        Me._dctTransactions(Me._Transaction.SecEntityID).AddRow(Me._Transaction.DataRow)
                    End If
                End If
            Next
        End If

        ' Assigning an empty list first makes the grid drop its rows, so setting Funds again
        ' rebuilds every row and fires InitializeRow against the freshly filled tables.
        Me.gridFunds.DataSource = New FinancialEntityList
        Me.gridFunds.DataSource = Me.Funds

        ' Cleared only after rebinding, so cell writes made inside InitializeRow are not treated
        ' as user edits.
        Me._BindInProgress = False

        If Me.gridFunds.Rows.Count > 0 Then
            Me.gridFunds.ActiveRowScrollRegion.Scroll(Infragistics.Win.UltraWinGrid.RowScrollAction.First)
            Me.gridFunds.ActiveRowScrollRegion.Scrollbar = Infragistics.Win.UltraWinGrid.Scrollbar.ShowIfNeeded
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the account belongs to the fund and the fund is not a cash drawer fee fund.
    ''' It returns True in that case and computes the balance in one of three ways. With
    ''' IsDuringSave True it only collects transaction IDs and leaves the balance tables alone,
    ''' because they already hold this fund's keys.
    ''' </summary>
    Private Function ParseFundAccount(ByVal Account As Account, ByVal Fund As FinancialEntity, ByVal IsDuringSave As Boolean) As Boolean
        Dim blnParsedFundAcct As Boolean = False
        Dim dtNow As Date = dtBalanceDate.Value
        ' End of the chosen day. For example, choosing yesterday gives yesterday at 23:59:59.999,
        ' which is before Today, so the historical branches run. Choosing today gives a time after
        ' midnight today, so the current-balance branch runs.
        Dim MaxDate As New DateTime(dtNow.Year, dtNow.Month, dtNow.Day, 23, 59, 59, 999)
        Dim trnChanges As New TransactionList
        Dim trnChange As New Transaction
        Dim changedBalance As Integer
        Dim dateInclusive As Boolean

        If Account.EntityID = Fund.EntityID And _CashDrawerFundIDs.Contains(CInt(Fund.EntityID)) = False Then
            dateInclusive = True
            'here we will be making a decision based on the date
            If MaxDate < Today Then
                ' By-date mode: the balance is the account change between the two picked dates
                ' plus the cleared amounts of the fund's transactions in that range.
                If Globals.GlobalSettings.UserOptions.EnableFundSweepByDate("") = True Then
                    _AccountChanges = New clDatabase.AccountChanges
                    Me._AccountChanges.SinceDate = dtBalanceDate.Value
                    StartDate = Me._AccountChanges.SinceDate
                    Me._AccountChanges.UseEndDate = True
                    Me._AccountChanges.EndDate = MaxDayDate(dtBalanceEnd.Value)
                    EndDate = Me._AccountChanges.EndDate

                    trnChanges.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, Fund.EntityID, 0, Me._AccountChanges.SinceDate, Me._AccountChanges.EndDate)

                    Me._AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, Account.AccountID, Account.Type)
                    changedBalance = Me._AccountChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)
                    For Each trnChange In trnChanges
                        changedBalance = changedBalance + trnChange.ClrAmount
                    Next
                Else
                    ' Balance as of the chosen date: the current balance minus the change since
                    ' then. For example, a balance of 50000 with 12000 changed since gives 38000.
                    Me._AccountChanges.SinceDate = dtBalanceDate.Value
                    StartDate = dtBalanceDate.Value
                    dateInclusive = False
                    Me._AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, Account.AccountID, Account.Type)
                    changedBalance = Account.Balance - Me._AccountChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)
                End If
            Else
                ' Current balance: the whole account balance. Transactions are counted from the
                ' fund's last sweep end date with no end date, and both period fields are set to
                ' now.
                _AccountChanges = New clDatabase.AccountChanges
                'this means no end date
                Me._AccountChanges.SinceDate = Fund.GetLastFundSweepEndDate(IsDuringSave)
                Me._AccountChanges.UseEndDate = False
                dateInclusive = False

                changedBalance = Account.Balance
                StartDate = DateNow()
                EndDate = DateNow()
            End If

            ' During save, IDs are always collected; otherwise only for funds opened before the
            ' start of the change window.
            If IsDuringSave = True OrElse Fund.DateOpened < _AccountChanges.SinceDate Then
                AddTransactionsForFund(Fund.EntityID, Account, dateInclusive)
            End If
            ' Outside save these Adds rely on BindGrids having cleared the tables and on the
            ' short-circuit that stops a second call per fund.
            If IsDuringSave = False Then
                Me._dctBalances.Add(Fund.EntityID, CDbl(MoneyFormatShort(changedBalance)))
                Me._dctBoundBalances.Add(Fund.EntityID, CDbl(MoneyFormatShort(changedBalance)))
                Me._dctInclude.Add(Fund.EntityID, "False")
            End If
            blnParsedFundAcct = True
        End If

        Return blnParsedFundAcct
    End Function

    ''' <summary>
    ''' Adds the IDs of the transactions behind this account's changes to the fund's entry. When the
    ''' fund already has IDs, the stored list's closing parenthesis and the new list's opening
    ''' parenthesis are trimmed before joining, so the result stays one bracketed list.
    ''' </summary>
    Private Sub AddTransactionsForFund(ByVal FundEntityID As Long, ByVal Account As Account, ByVal DateInclusive As Boolean)
        Dim GUIDs As String = _AccountChanges.GetTransactionIDsForAccountChangesByAccountID(Globals.GlobalSettings.Database, DateInclusive, Account.AccountID, Account.Type)
        If _TransactionsForFund.ContainsKey(FundEntityID) Then
            Dim OldGUIDs As String = _TransactionsForFund(FundEntityID)
            OldGUIDs = OldGUIDs.TrimEnd(")"c)
            GUIDs = GUIDs.TrimStart("("c)
            _TransactionsForFund(FundEntityID) = OldGUIDs + GUIDs
        Else
            _TransactionsForFund.Add(FundEntityID, GUIDs)
        End If
    End Sub

    Private Sub gridFunds_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridFunds.InitializeRow
        ' Only the first initialisation of a row is handled; reinitialisations keep the values
        ' already set.
        If e.ReInitialize Then Exit Sub
        ' Hides cash drawer fee funds and funds whose primary bank account is set but differs from
        ' the cash drawer's bank account.
        If Me._CashDrawerFundIDs.Contains(CInt(e.Row.Cells("EntityID").Value)) OrElse (Globals.GlobalSettings.CashDrawer.BankAccountID <> Me.Funds.Find(CLng(e.Row.Cells("EntityID").Value)).PrimaryBankAccountID AndAlso Me.Funds.Find(CLng(e.Row.Cells("EntityID").Value)).PrimaryBankAccountID <> 0) Then
            e.Row.Hidden = True
        Else
            e.Row.Hidden = False
            e.Row.Cells("Balance").Value = Me._dctBalances(CLng(e.Row.Cells("EntityID").Value))
            e.Row.Cells("Include").Value = Me._dctInclude(CLng(e.Row.Cells("EntityID").Value))
            ' Include is hidden for zero balances, and for negative ones unless the sweep fund
            ' allows negative balances. In collections mode a fund with no transactions has no
            ' key, so the lookup yields Nothing, which compares equal to 0 here.
            If Me._dctBalances(CLng(e.Row.Cells("EntityID").Value)) = 0 OrElse (Me._SweepFund.AllowNegativeBalance = False AndAlso Me._dctBalances(CLng(e.Row.Cells("EntityID").Value)) < 0) Then
                e.Row.Cells("Include").Hidden = True
                ' Covers that missing-key case so the cell shows 0 rather than nothing.
                If e.Row.Cells("Balance").Value = Nothing Then
                    e.Row.Cells("Balance").Value = 0
                End If
            End If
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Dim X As New TFGlobals
        X.MainForm.DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Sums the balances of every row whose include flag converts to True, shows the total and
    ''' returns it multiplied by 100. For example, 12.34 and 5.00 ticked give 17.34, shown and
    ''' returned as 1734.
    ''' </summary>
    Private Function DisplaySweepAmount() As Long
        Dim drwCurRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim dblAmount As Double
        For Each drwCurRow In Me.gridFunds.Rows
            If Me._dctInclude.Contains(CLng(drwCurRow.Cells("EntityID").Value)) = True Then
                If CBool(Me._dctInclude(CLng(drwCurRow.Cells("EntityID").Value))) = True Then
                    dblAmount += Me._dctBalances(CLng(drwCurRow.Cells("EntityID").Value))
                End If
            End If
        Next

        Me.lblDepositAmount.Text = MoneyFormat(CLng(dblAmount * 100))
        Return CLng(dblAmount * 100)
    End Function

    ''' <summary>
    ''' Validates in order: comment, total sign, something ticked, bank account, then per-fund funds
    ''' and group. It then sweeps, prints the report and receipt, and closes the screen; any failed
    ''' check returns before anything is swept.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim transamount As Long, lngTransID As Long
        Dim fei As New FinancialEntityList
        If Me.txtComment.Text.Trim.Length < 1 Then
            If Globals.GlobalSettings.UserOptions.TransSweepCommentRequired("") Then
                MsgBox("Please enter a comment.")
                Exit Sub
            End If
        End If

        transamount = DisplaySweepAmount()
        ' A negative total is refused unless the sweep fund allows negative balances.
        If transamount < 0 AndAlso _SweepFund.AllowNegativeBalance = False Then
            MsgBox("Sweep amounts must be greater than zero.", MsgBoxStyle.Exclamation, "Zero Sweep")
            Exit Sub
        End If

        ' A zero total is accepted only if at least one fund is ticked; a missing include key
        ' converts to False here.
        If transamount = 0 Then
            Dim intCount As Integer = 0
            Dim drRowEnumerator As Infragistics.Win.UltraWinGrid.RowEnumerator = Me.gridFunds.Rows.GetEnumerator
            While drRowEnumerator.MoveNext
                Dim drRow As Infragistics.Win.UltraWinGrid.UltraGridRow = drRowEnumerator.Current
                If CBool(Me._dctInclude(CLng(drRow.Cells("EntityID").Value))) Then
                    intCount += 1
                End If
            End While

            If intCount = 0 Then
                MsgBox("Funds must be selected to sweep.", MsgBoxStyle.Exclamation, "Zero Sweep")
                Exit Sub
            End If
        End If

        If Me._BankAccount Is Nothing Then
            MessageBox.Show("Please select a bank account.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'checks to see if the account does not have enough funds to complete the transaction
        Dim urw As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim fefund As FinancialEntity
        For Each urw In Me.gridFunds.Rows
            ' fei gathers the ticked funds; SweepToFund and the detail report later work only from
            ' this list.
            If CBool(Me._dctInclude(CLng(urw.Cells("EntityID").Value))) Then
                fei.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, urw.Cells("EntityID").Value)
                fefund = fei.Find(CLng(urw.Cells("EntityID").Value))

                ' In normal mode a fund that disallows negatives cannot sweep more than its
                ' primary account holds for this bank. For example, 125.50 becomes 12550 and is
                ' refused against a balance of 10000.
                If CLng(CDbl(_dctBalances(CLng(urw.Cells("EntityID").Value))) * 100) > fefund.GetPrimaryAccountBalance(Me._BankAccount.BankAccountID) AndAlso chkCollections.Checked = False AndAlso fefund.AllowNegativeBalance = False Then
                    MsgBox(fefund.DisplayName & " does not have enough funds to complete this transaction.", MsgBoxStyle.Exclamation, "Insufficient Funds")
                    Exit Sub
                End If

                'change the sweep amount on a collections sweep if it is greater than the amount in the account.
                If CLng(CDbl(_dctBalances(CLng(urw.Cells("EntityID").Value))) * 100) > fefund.GetPrimaryAccountBalance(Me._BankAccount.BankAccountID) AndAlso chkCollections.Checked = True Then _dctBalances(CLng(urw.Cells("EntityID").Value)) = fefund.GetPrimaryAccountBalance(Me._BankAccount.BankAccountID) / 100

                'Check if the balance is zero, if so disallow
                If _dctBalances(CLng(urw.Cells("EntityID").Value)) = 0 Then
                    MsgBox(fefund.DisplayName & " has a balance of $0 and cannot be swept. Any other funds will continue to be swept.", MsgBoxStyle.Exclamation, "Insufficient Funds")
                    fei.Remove(fefund)
                Else
                    'Check if the FundGroup is in the list of FundGroups
                    Dim FundGroups As New FundGroupsList
                    FundGroups.DBFind(FundGroupsList.DBFindEnum.All_OrderedByName, Nothing)
                    ' A fund with a group must find that group in the freshly loaded group list,
                    ' or the whole save stops.
                    If fefund.FundGroupID > 0 Then
                        Dim found As Boolean = False
                        For Each fg As FundGroup In FundGroups
                            If fg.FundGroupID = fefund.FundGroupID Then
                                found = True
                            End If
                        Next
                        If found = False Then
                            MsgBox(fefund.DisplayName & " is not in a sweepable group. Please re-load the screen to update it.")
                            Exit Sub
                        End If
                    End If
                End If
            Else
                ' Unticked funds are removed so the collections detail report lists only swept
                ' funds.
                _dctTransactions.Remove(CLng(urw.Cells("EntityID").Value))
            End If
        Next

        If fei.Count > 0 Then
            ' The sweep comment is prefixed with the selected group's display text, for example
            ' "All Funds: " followed by the typed comment.
            Dim SweepComment As String = ddlFundGroup.SelectedItem.DisplayText & ": " & txtComment.Text
            ' The returned ID identifies the sweep's transaction group and is used by the reports
            ' and the receipt.
            lngTransID = fei.SweepToFund(_SweepFund, Me._BankAccount.BankAccountID, SweepComment, Me._dctBalances, Me._dctBoundBalances, chkCollections.Checked, ddlFundGroup.SelectedItem.DataValue, StartDate, EndDate)

            If Me.chkDetailReport.Checked Then
                Dim account As String, drepformat As String, datestring As String
                Dim dtStart As Date, dtEnd As Date, trnSweeps As TransactionList

                account = "  Accounts: " & Me._BankAccount.AccountName
                drepformat = "MM/dd/yyyy hh:mm:ss tt"
                ' The date range is reported only when the pickers are shown and the start day is
                ' before today, with the end capped at now. Otherwise the date written of the
                ' first transaction in the sweep group is used.
                If dtBalanceDate.Visible = True AndAlso MaxDayDate(dtBalanceDate.Value) < Today Then
                    dtStart = CDate(dtBalanceDate.Text)
                    dtEnd = MaxDayDate(CDate(dtBalanceEnd.Text))
                    If dtEnd >= DateNow() Then dtEnd = DateNow()
                    datestring = "Period " & dtStart.ToString(drepformat) & " to " & dtEnd.ToString(drepformat)
                Else
                    trnSweeps = New TransactionList
                    trnSweeps.DBFind(True, TransactionList.DBFindEnum.SrchGroupID, lngTransID)
                    datestring = "Fund Balance Swept on " & trnSweeps.Item(0).DateWritten.ToString(drepformat)
                End If

                Dim drepfundgroup As String
                drepfundgroup = ddlFundGroup.SelectedItem.DisplayText
                ' Group value 0 is the "All Funds" entry, which gets no " Group" suffix.
                If ddlFundGroup.SelectedItem.DataValue > 0 Then
                    drepfundgroup = drepfundgroup & " Group"
                End If

                If chkCollections.Checked = True Then
                    'collections
                    Try
                        RunFundSweepDetailReport(ViewPrintEnum.Print, Me._dctTransactions, datestring, account, drepfundgroup, True)
                    Catch ex As Exception
                        MsgBoxLog("Error Running Details Report", ErrorMsgType.ErrorMsg, "Fund sweep completed, but could not run the details report.", "", ex)
                    End Try
                Else
                    'fund sweep
                    Try
                        Dim trnFund As TransactionList
                        Dim dctFunds As New Hashtable
                        For Each fefund In fei

                            'Parse account if any transactions were not found.
                            If _TransactionsForFund.ContainsKey(fefund.EntityID) = False Then
                                For Each acctItem As Account In Accounts
                                    ParseFundAccount(acctItem, fefund, True)
                                Next
                            End If

                            trnFund = New TransactionList
                            trnFund.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, _TransactionsForFund(fefund.EntityID))
                            dctFunds.Add(fefund.EntityID, trnFund)
                        Next

                        RunFundSweepDetailReport(ViewPrintEnum.Print, dctFunds, datestring, account, drepfundgroup, False)

                    Catch ex As Exception
                        MsgBoxLog("Error Running Details Report", ErrorMsgType.ErrorMsg, "Fund sweep completed, but could not run the details report.", "", ex)
                    End Try
                End If
            Else
                RunFundSweepReport(ViewPrintEnum.Print, lngTransID)
            End If

            ' The receipt is printed and the screen closed only after a sweep with at least one
            ' fund left in fei.
            PrintReceipt(ViewPrintEnum.Print, lngTransID, False, False)
            Dim X As New TFGlobals
            X.MainForm.DisplayStack.CloseScreen(Me, False)
        Else
            MsgBox("Please select one or more funds before saving.", MsgBoxStyle.Exclamation, "Nothing selected")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when either picker's date differs from today.
    ''' </summary>
    Private Function DateValuesChanged() As Boolean
        Dim blnCheck As Boolean = False

        If Not CDate(dtBalanceDate.Text).Equals(Today) OrElse Not CDate(dtBalanceEnd.Text).Equals(Today) Then blnCheck = True
        Return blnCheck

    End Function

    Private Sub gridFunds_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridFunds.CellChange
        If Me._BindInProgress Then Exit Sub
        ' Stores the Include cell's text, which later readers convert with CBool; non-numeric
        ' balance text leaves the stored balance as it was.
        Me._dctInclude(CLng(e.Cell.Row.Cells("EntityID").Value)) = e.Cell.Row.Cells("Include").Text

        If IsNumeric(e.Cell.Row.Cells("Balance").Text) Then Me._dctBalances(CLng(e.Cell.Row.Cells("EntityID").Value)) = e.Cell.Row.Cells("Balance").Value
        DisplaySweepAmount()
    End Sub


    ''' <summary>
    ''' Cancels non-numeric edits to the Balance column and beeps, so only numeric balances reach
    ''' CellChange.
    ''' </summary>
    Private Sub gridFunds_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles gridFunds.BeforeCellUpdate
        Select Case e.Cell.Column.Key
            Case "Balance"
                If Not IsNumeric(e.NewValue) Then
                    e.Cell.CancelUpdate()
                    e.Cancel = True
                    Beep()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Applies only to visible rows with a visible Include cell, so funds with zero or disallowed
    ''' negative balances stay unticked. The grid's balance is also copied back into the table.
    ''' </summary>
    Private Sub chkSelectAll_CheckChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Dim drwCurRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        For Each drwCurRow In Me.gridFunds.Rows
            If drwCurRow.Hidden = False AndAlso drwCurRow.Cells("Include").Hidden = False Then
                Me._dctInclude(CLng(drwCurRow.Cells("EntityID").Value)) = chkSelectAll.Checked
                Me._dctBalances(CLng(drwCurRow.Cells("EntityID").Value)) = drwCurRow.Cells("Balance").Value
                drwCurRow.Cells("Include").Value = chkSelectAll.Checked
            End If
        Next

        DisplaySweepAmount()
    End Sub

    Private Sub LoadBankAccounts()
        Dim bankaccounts As New BankAccountList
        ' Accounts are added in name order, and the cash drawer's bank account is preselected by
        ' its position in that order.
        bankaccounts.DBFind(BankAccountList.DBFindEnum.All, "0", False)
        Dim ValueListItem As Infragistics.Win.ValueListItem
        Dim BankAccount As BankAccount
        Dim Index As Long = 0
        Me.cmbBankAccount.Items.Clear()
        Me.cmbBankAccount.Visible = True

        bankaccounts.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)

        For Each BankAccount In bankaccounts
            ValueListItem = New Infragistics.Win.ValueListItem
            ValueListItem.DisplayText = BankAccount.AccountName
            ValueListItem.DataValue = BankAccount
            Me.cmbBankAccount.Items.Add(ValueListItem)

            If BankAccount.BankAccountID = Globals.GlobalSettings.CashDrawer.BankAccountID Then Me.cmbBankAccount.SelectedIndex = Index
            Index += 1
        Next

        'check to see if there is only one  bank account
        If bankaccounts.Count = 1 Then
            Me.cmbBankAccount.SelectedIndex = 0
            Me.cmbBankAccount.Visible = False
        End If
    End Sub

    Private Sub LoadFundGroups()
        Dim FundGroups As New FundGroupsList
        FundGroups.DBFind(FundGroupsList.DBFindEnum.AllActive_Sweepable_OrderedByName, "")
        ' Must be set before any funds query that passes the sweepable group IDs.
        _SweepableFundIDs = FundGroupsList.GetSweepableFundGroupsString

        ddlFundGroup.Items.Clear()
        ' Value 0 stands for all sweepable funds; ddlFundGroup_SelectionChanged and the report
        ' suffix both test for it.
        ddlFundGroup.Items.Add(New Infragistics.Win.ValueListItem(0, "All Funds"))
        For Each FundGroup As FundGroup In FundGroups
            ddlFundGroup.Items.Add(New Infragistics.Win.ValueListItem(FundGroup.FundGroupID, FundGroup.Name))
        Next
        ddlFundGroup.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' When the selection is cleared, the item whose bank account ID matches the last selected
    ''' account is selected again. The grid is then rebound either way.
    ''' </summary>
    Public Sub cmbBankAccount_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBankAccount.SelectionChanged
        Dim Item As Infragistics.Win.ValueListItem
        If Me.cmbBankAccount.SelectedIndex > -1 Then
            Me._BankAccount = CType(cmbBankAccount.SelectedItem.DataValue, BankAccount)
        Else
            If Me._BankAccount IsNot Nothing Then
                For Each Item In Me.cmbBankAccount.Items
                    If Item.DataValue.GetType Is GetType(BankAccount) Then
                        If CType(Item.DataValue, BankAccount).BankAccountID = Me._BankAccount.BankAccountID Then
                            Me.cmbBankAccount.SelectedItem = Item
                        End If
                    End If
                Next
            End If
        End If

        BindGrids()
        DisplaySweepAmount()
    End Sub

    ''' <summary>
    ''' Handles both pickers. Collections mode reloads transactions for every fund over the picked
    ''' range, appending per fund after one Clear. Normal mode rebinds only when sweeping by date is
    ''' enabled.
    ''' </summary>
    Private Sub dtBalanceDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtBalanceDate.ValueChanged, dtBalanceEnd.ValueChanged
        Dim fund As FinancialEntity
        If chkCollections.Checked Then
            _Transactions.Clear()
            For Each fund In Funds
                _Transactions.DBFind(False, TransactionList.DBFindEnum.ByEntityID_ALL, fund.EntityID, 0, CDate(dtBalanceDate.Text), MaxDayDate(CDate(dtBalanceEnd.Text)))
                StartDate = CDate(dtBalanceDate.Text)
                EndDate = MaxDayDate(CDate(dtBalanceEnd.Text))
            Next
            BindGrids()
        Else
            If Globals.GlobalSettings.UserOptions.EnableFundSweepByDate("") = True Then
                BindGrids()
            End If
        End If
    End Sub

    Private Sub chkCollections_CheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCollections.CheckedChanged
        Dim fund As FinancialEntity
        ' Without the by-date option the pickers and their labels show only in collections mode;
        ' with it they stay visible.
        If Globals.GlobalSettings.UserOptions.EnableFundSweepByDate("") = False Then
            dtBalanceDate.Visible = chkCollections.Checked
            dtBalanceEnd.Visible = chkCollections.Checked
            lblFixedMonthHelp.Visible = chkCollections.Checked
            UltraLabel4.Visible = chkCollections.Checked
        End If
        ' Entering collections mode reloads the transactions for the picked range before the
        ' rebind that sums them.
        If chkCollections.Checked Then
            dtBalanceDate.Visible = chkCollections.Checked
            dtBalanceEnd.Visible = chkCollections.Checked
            lblFixedMonthHelp.Visible = chkCollections.Checked
            UltraLabel4.Visible = chkCollections.Checked
            _Transactions.Clear()
            For Each fund In Funds
                _Transactions.DBFind(False, TransactionList.DBFindEnum.ByEntityID_ALL, fund.EntityID, 0, CDate(dtBalanceDate.Text), MaxDayDate(CDate(dtBalanceEnd.Text)))
                StartDate = CDate(dtBalanceDate.Text)
                EndDate = MaxDayDate(CDate(dtBalanceEnd.Text))
            Next
        End If
        BindGrids()
    End Sub

    Private Sub ddlFundGroup_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlFundGroup.SelectionChanged
        ' Value 0 loads all sweepable funds; any other value loads that group's funds.
        If Me.ddlFundGroup.SelectedItem.DataValue = 0 Then
            Funds.DBFind(True, FinancialEntityList.DBFindEnum.FundsToSweep, FinancialEntity.EntityGroupEnum.SiteFund, _SweepableFundIDs, True)
        Else
            Funds.DBFind(True, FinancialEntityList.DBFindEnum.FundsToSweep_InFundGroup, Me.ddlFundGroup.SelectedItem.DataValue, Nothing, True)
        End If

        BindGrids()
        ' If Select All was ticked, unticking it fires its handler, which clears the include flag
        ' on every visible includable row.
        Me.chkSelectAll.Checked = False
    End Sub

End Class
