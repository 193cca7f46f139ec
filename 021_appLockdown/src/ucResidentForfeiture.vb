' Moves the remaining balances of abandoned resident accounts into the forfeiture site fund set in
' the program options. Start sets the defaults and the bank account. LoadResidents and the account
' finder fill the shared Residents list. BindResidentGrid and UnbindResidentGrid swap the grid
' between that list and an empty list around every change. cmdSave_Click then works inside one
' database transaction: it can pay each resident's open bills, bills the remaining disbursable
' amount to the fund, and tags the resulting transactions with a new Forfeiture record. The
' selected account in _BankAccount scopes loading, row display, saving and the report, so it has
' to be set before those run.
Imports System.Data
Imports libLockdown
Imports clDatabase
Imports System.Collections.Generic
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

''' <summary>
''' Lives inside Form1's DisplayStack. Both the Close button and a successful save leave the screen
''' through DisplayStack.CloseScreen.
''' </summary>
Public Class ucResidentForfeiture
    Private Log4NetLog As New LogWrapper(Me.GetType)
    ''' <summary>
    ''' Stays empty and is bound to the grid while Residents is being reloaded or edited, so the
    ''' grid does not read the list in the middle of a change.
    ''' </summary>
    Private _BlankResidents As New FinancialEntityList
    Private ResidentsWithDebt As New FinancialEntityList
    ''' <summary>
    ''' Keys of the two ID columns in the grid's first group. BindResidentGrid and InitializeRow
    ''' keep exactly one of them visible.
    ''' </summary>
    Const RESIDENT_ID_STRING As String = "ResidentIDString"
    Const NUMERIC_ID As String = "NumericID"
    ''' <summary>
    ''' Starts True. It is switched off the first time a resident ID fails to parse as an integer,
    ''' and from then on every row uses the string ID column.
    ''' </summary>
    Private ParseNumericID As Boolean = True

    ''' <summary>
    ''' Set by cmbBankAccount_SelectionChanged. Every balance, bill and report call passes its
    ''' BankAccountID.
    ''' </summary>
    Private _BankAccount As BankAccount
    ''' <summary>
    ''' Filled by ID with the selected account just before the forfeiture report query.
    ''' BankAccountSubtitle also reads it.
    ''' </summary>
    Private _BankAccounts As New BankAccountList

    ''' <summary>
    ''' Start assigns this one comparer to the Balance, Debt Owed and Spendable Balance columns.
    ''' InitializeRow fills the cells of those columns with MoneyFormat text.
    ''' </summary>
    Private SortComparer As New CurrencyComparer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Run this before the user works with the screen. It sets the default cutoff and balance cap,
    ''' fills and preselects the bank account combo, writes the help text, and fixes the print
    ''' button and the column sorting.
    ''' </summary>
    Public Sub Start()
        ' Default cutoff is 90 days before today. With this default, a resident released 100 days
        ' ago with a balance is picked up by LoadResidents.
        Me.meReleaseDate.Value = Now.AddDays(-90)
        Me.meReleaseDate.Focus()

        Me.UcAccountFind1.AutoSelectNextControl = False

        ' A very high cap, so that by default the maximum-balance filter in LoadResidents leaves
        ' no resident out.
        Me.nmMaxBalance.Value = 9999999
        ' When Residents is still empty, this only hides the grid.
        BindResidentGrid()

        Me.LoadBankAccounts()

        Dim SiteFund As FinancialEntity = Nothing
        ' Linear search for the fund whose EntityID matches the configured forfeiture ID. If
        ' nothing matches, the help text asks the user to set one up. cmdSave_Click makes the same
        ' check with SiteFunds.Find and stops there.
        For Each Fund As FinancialEntity In GlobalSettings.SiteFunds
            If Fund.EntityID = GlobalSettings.UserOptions.ForfeitureEntityID() Then
                SiteFund = Fund
                Exit For
            End If
        Next
        If SiteFund Is Nothing Then
            Me.lblHelp.Text = "A forfeiture fund must be setup in the Program Options."
        Else
            Me.lblHelp.Text = "This screen allows you to transfer money from abandoned resident accounts into the " & SiteFund.Name & " account as defined in the Program Options." & vbCrLf & vbCrLf
            Me.lblHelp.Text = Me.lblHelp.Text & "To begin, enter the date before which a closed account is considered abandoned.  That is, if the resident account has a balance and the resident was released on or before the target date, the funds will be considered abandoned." & vbCrLf & vbCrLf
            Me.lblHelp.Text = Me.lblHelp.Text & "To add individual residents to the list, use the resident search option below." & vbCrLf & vbCrLf
            Me.lblHelp.Text = Me.lblHelp.Text & "Once the list is complete, select Save to begin the money transfer."
        End If

        ' The Print button is shown only when an unclaimed-funds letter template is configured.
        ' Otherwise Close moves into its place.
        If GlobalSettings.UserOptions.UnclaimedFundsLetterTemplate.Length > 0 Then
            Me.cmdPrint.Visible = True
        Else
            Me.cmdPrint.Visible = False
            Me.CmdClose.Left = Me.cmdPrint.Left
        End If

        Me.gridResidents.DisplayLayout.Bands(0).Columns("Balance").SortComparer = SortComparer
        Me.gridResidents.DisplayLayout.Bands(0).Columns("Debt Owed").SortComparer = SortComparer
        Me.gridResidents.DisplayLayout.Bands(0).Columns("Spendable Balance").SortComparer = SortComparer
    End Sub

    ''' <summary>
    ''' Loads all bank accounts sorted by name. Each combo item keeps the BankAccount object as its
    ''' DataValue, so the selection handler can cast it straight back. The counter i tracks the item
    ''' index so the cash drawer's account can be preselected.
    ''' </summary>
    Private Sub LoadBankAccounts()
        Dim i As Long = 0
        Dim BankAccount As BankAccount
        Dim BankAccountList As New BankAccountList
        Dim Item As Infragistics.Win.ValueListItem

        BankAccountList.DBFind(BankAccountList.DBFindEnum.All, "0")

        Me.cmbBankAccount.Items.Clear()
        Me.cmbBankAccount.Visible = True

        ' An empty filter with a name sort. This sets the order the items are added in.
        BankAccountList.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)
        For Each BankAccount In BankAccountList
            Item = New Infragistics.Win.ValueListItem
            Item.DisplayText = BankAccount.AccountName
            Item.DataValue = BankAccount
            Me.cmbBankAccount.Items.Add(Item)

            ' If no account matches the cash drawer's BankAccountID, nothing is preselected and
            ' _BankAccount waits for the user's choice.
            If GlobalSettings.CashDrawer.BankAccountID = BankAccount.BankAccountID Then Me.cmbBankAccount.SelectedIndex = CInt(i)

            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Casts the chosen item's value back to a BankAccount. If the cast fails, it is logged as a
    ''' warning.
    ''' </summary>
    Private Sub cmbBankAccount_SelectionChanged(sender As Object, e As EventArgs) Handles cmbBankAccount.SelectionChanged
        Try
            _BankAccount = CType(Me.cmbBankAccount.Value, BankAccount)
        Catch ex As Exception
            LogToLog4Net(ex.Message, EventLogType.Warning, Log4NetLog)
            GlobalSettings.Database.RollbackTransaction()
        End Try
    End Sub

    ''' <summary>
    ''' Clears any selection, then binds the empty list so Residents can change safely. Errors while
    ''' clearing the selection are swallowed on purpose, so the rebind still happens.
    ''' </summary>
    Private Sub UnbindResidentGrid()
        Me.gridResidents.BeginUpdate()
        Try
            If Me.gridResidents.Selected IsNot Nothing Then
                If Me.gridResidents.Selected.Rows.Count > 0 Then Me.gridResidents.Selected.Rows.Clear()
            End If
        Catch ex As Exception
        End Try

        Me.gridResidents.DataSource = _BlankResidents
        Me.gridResidents.DataBind()
        Me.gridResidents.EndUpdate()
    End Sub
    ''' <summary>
    ''' Rebinds Residents with a wait form showing, or hides the grid when the list is empty. The
    ''' Finally block closes the wait form even if binding throws.
    ''' </summary>
    Private Sub BindResidentGrid()
        If Me.Residents.Count > 0 Then
            Dim RefreshWait As New frmWait
            RefreshWait.Message = "Refreshing Residents"
            RefreshWait.Show()
            RefreshWait.Refresh()

            Try
                Me.gridResidents.BeginUpdate()
                Try
                    If Me.gridResidents.Selected IsNot Nothing Then
                        If Me.gridResidents.Selected.Rows.Count > 0 Then Me.gridResidents.Selected.Rows.Clear()
                    End If
                Catch ex As Exception
                End Try

                ' Picks the visible ID column from the non-numeric-ID option. InitializeRow may
                ' still switch to the string column if an ID fails to parse.
                If GlobalSettings.UserOptions.ResidentIDAllowNonNumeric Then
                    Me.gridResidents.DisplayLayout.Bands(0).Groups(0).Columns(RESIDENT_ID_STRING).Hidden = False
                    Me.gridResidents.DisplayLayout.Bands(0).Groups(0).Columns(NUMERIC_ID).Hidden = True
                Else
                    Me.gridResidents.DisplayLayout.Bands(0).Groups(0).Columns(RESIDENT_ID_STRING).Hidden = True
                    Me.gridResidents.DisplayLayout.Bands(0).Groups(0).Columns(NUMERIC_ID).Hidden = False
                End If

                Me.gridResidents.Visible = True
                Me.gridResidents.DataSource = Me.Residents
                Me.gridResidents.DataBind()
                Me.gridResidents.EndUpdate()
            Finally
                RefreshWait.Close()
            End Try

        Else
            Me.gridResidents.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces the list with residents released on or before the cutoff date who have a balance
    ''' under the cap. It passes True as the first DBFind argument, where the single-resident add
    ''' passes False.
    ''' </summary>
    Public Sub LoadResidents()
        Dim ReleaseDate As Date


        If IsDate(Me.meReleaseDate.Value) Then
            ReleaseDate = CDate(Me.meReleaseDate.Value).Date

            UnbindResidentGrid()

            ' Query arguments: the balance cap, a fixed lower date bound of 1/1/1900, MaxDayDate
            ' of the cutoff as the upper bound, and the selected bank account.
            Me.Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentsCloseBetweenDatesWithBalanceBelow, Me.nmMaxBalance.Value, CDate("1/1/1900"), MaxDayDate(ReleaseDate), _BankAccount.BankAccountID)

            If Me.Residents.Count > 0 Then Me.gridResidents.Visible = True

            BindResidentGrid()
        Else
            MsgBox("Invalid release date specified.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me)
    End Sub

    ''' <summary>
    ''' Acts only on committed selections. A resident already in the list is ignored. When closed
    ''' residents may not transact, an inactive resident is refused. Otherwise the resident is
    ''' appended with DBFind(False, ...). Either way the finder is cleared and focused again for the
    ''' next entry.
    ''' </summary>
    Private Sub UcAccountFind1_ResidentSelected(ByVal Inmate As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        If Committed Then
            If Residents.Find(Inmate.EntityID) Is Nothing Then
                If GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso Inmate.IsActive = False AndAlso Inmate.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                    MsgBox("The resident " & Inmate.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
                Else
                    UnbindResidentGrid()
                    Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, Inmate.EntityID)
                    BindResidentGrid()
                End If
            End If

            UcAccountFind1.Clear()
            UcAccountFind1.Focus()
        End If
    End Sub

    Private Sub UcAccountFind1_ResidentNotFound(ByVal SearchField As String) Handles UcAccountFind1.ResidentNotFound
        MsgBox("Resident not found.")
    End Sub

    ''' <summary>
    ''' The finder's tab position becomes 4 once Close has focus, and goes back to 0 when the finder
    ''' is entered.
    ''' </summary>
    Private Sub CmdClose_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.GotFocus
        Me.UcAccountFind1.TabIndex = 4
    End Sub

    Private Sub UcAccountFind1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcAccountFind1.Enter
        Me.UcAccountFind1.TabIndex = 0
    End Sub

    ''' <summary>
    ''' Removes only the first selected row. The resident is found again through that row's EntityID
    ''' cell, and the grid is unbound around the removal.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim UserChoice As MsgBoxResult
        If Me.gridResidents.Selected.Rows.Count > 0 And Me.gridResidents.Visible Then
            UserChoice = MsgBox("Delete the entry for " & Me.gridResidents.Selected.Rows(0).Cells("Name").Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete")
            If UserChoice = MsgBoxResult.Yes Then
                Dim SelectedResident As FinancialEntity
                SelectedResident = Residents.Find(CLng(Me.gridResidents.Selected.Rows(0).Cells("EntityID").Text))
                If SelectedResident Is Nothing = False Then
                    UnbindResidentGrid()
                    Residents.Remove(SelectedResident)
                    BindResidentGrid()
                End If
            End If
        Else
            MsgBox("Please select an order to delete first.")
        End If
    End Sub

    ''' <summary>
    ''' Any scroll clears the selection, so Delete then needs a fresh selection.
    ''' </summary>
    Private Sub gridResidents_AfterRowRegionScroll(sender As Object, e As RowScrollRegionEventArgs) Handles gridResidents.AfterRowRegionScroll
        If Me.gridResidents.Selected IsNot Nothing Then
            If Me.gridResidents.Selected.Rows.Count > 0 Then Me.gridResidents.Selected.Rows.Clear()
        End If
    End Sub

    Private Sub cmdSelect_Click(sender As Object, e As EventArgs) Handles cmdSelect.Click
        LoadResidents()
    End Sub

    ''' <summary>
    ''' After confirmation, runs the whole forfeiture inside one transaction. It creates a
    ''' Forfeiture record. For each resident it may pay bills, then bills the disbursable amount to
    ''' the fund and tags the transactions with the forfeiture ID. It commits, reports residents it
    ''' could not sweep, can print a report, and closes the screen.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim UserChoice As MsgBoxResult
        Dim Resident As FinancialEntity
        Dim CentsToTransfer As Integer = 0
        Dim ProblemsMessage As String = "These residents have a balance, but also have unpaid debt." & vbCrLf
        Dim Problems As Boolean = False

        UserChoice = MsgBox("This will transfer the current balance for each inmate into the forfeiture fund." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel, "Confirm")
        If UserChoice = MsgBoxResult.Yes Then
            'Get the forfeiture site fund entity
            Dim Database As Database = GlobalSettings.Database
            Dim ForfeitureSiteFund As FinancialEntity
            Dim EnableDebtPayoffAtForfeiture As Boolean


            ForfeitureSiteFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.ForfeitureEntityID)

            If ForfeitureSiteFund Is Nothing Then
                MsgBox("A resident forfeiture fund needs to be setup in the Program Options section.", MsgBoxStyle.Critical)
            Else
                ' Debts are paid only when the program option is on and the user also answers OK
                ' for this run.
                EnableDebtPayoffAtForfeiture = False
                If GlobalSettings.UserOptions.EnableDebtPayoffAtForfeiture Then
                    If MsgBox("Pay resident debts with their remaining funds?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then EnableDebtPayoffAtForfeiture = True
                End If

                Dim RefreshWait As New frmWait
                RefreshWait.Message = "Performing Transfers"
                RefreshWait.Show()
                RefreshWait.Refresh()

                ' Taken before the transaction starts. It is the start of the report's date range,
                ' with FinishDate after the commit as the end.
                Dim ForfeitureDate As Date = Date.Now
                Try
                    ' Every write from here to the commit shares this transaction. Any exception
                    ' rolls it all back, including the new Forfeiture record.
                    Database.JoinTransaction()

                    Dim NewForfeiture As New Forfeiture
                    NewForfeiture.ForfeitureDate = ForfeitureDate
                    ' Saved before the loop so its ForfeitureID exists to tag each payment and
                    ' fund transaction.
                    NewForfeiture.DBNew()

                    Dim SpendableAccountSearch As String = "AccountNumber = " & AccountList.AccountType.LIAB_RESIDENT_BALANCES
                    Dim DebtTransaction As Transaction
                    For Each Resident In Residents
                        Dim BillID As Long = 0
                        Dim sTransactions As New TransactionList
                        ' Each resident's uncleared bills are loaded here, but they are used only
                        ' in the debt-payoff branch.
                        sTransactions.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, Resident.EntityID)

                        Dim DebtTotal As Long
                        Dim ForfeitureAmount As Long
                        Dim BillPaymentAmount As Long

                        DebtTotal = Resident.GetTotalDebt()
                        If DebtTotal > 0 AndAlso EnableDebtPayoffAtForfeiture Then
                            Resident.GetAccounts.ActivateFilter(SpendableAccountSearch)
                            BillPaymentAmount = 0
                            ' The primary account balance in the selected bank account is the
                            ' money available for bills. The loop calls BillPayment for each
                            ' uncleared bill only while this value is positive.
                            ForfeitureAmount = Resident.GetPrimaryAccountBalance(_BankAccount.BankAccountID)

                            For Each DebtTransaction In sTransactions
                                If ForfeitureAmount > 0 Then
                                    BillID = DebtTransaction.BillPayment(DebtTransaction, Nothing, ForfeitureAmount, Now(), Now(), BillPaymentAmount, _BankAccount.BankAccountID, False)   'Pay toward each debt until the money runs out for the resident

                                    Dim TransDetail As New TransactionDetail
                                    Dim nTransDetails As New TransactionDetailList
                                    ' Links the bill payment transaction to this forfeiture. An
                                    ' existing detail row is updated; otherwise a new one is
                                    ' created. The fund transaction below uses the same pattern.
                                    nTransDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, BillID)
                                    If nTransDetails.Count < 1 Then
                                        TransDetail.TransactionID = BillID
                                        TransDetail.ForfeitureID = NewForfeiture.ForfeitureID
                                        TransDetail.DBNew()
                                    Else
                                        TransDetail = nTransDetails(0)
                                        TransDetail.ForfeitureID = NewForfeiture.ForfeitureID
                                        TransDetail.DBUpdate()
                                    End If
                                End If
                            Next

                            ' Debt is read again after the payments, so the check for residents
                            ' that could not be swept sees only the debt still unpaid.
                            DebtTotal = Resident.GetTotalDebt()
                        End If

                        ' Read after any bill payments, so money already spent on bills is not
                        ' forfeited as well. A value of zero or less skips the transfer.
                        CentsToTransfer = Resident.GetMaxDisbursement(_BankAccount.BankAccountID)

                        If CentsToTransfer > 0 Then
                            ' Bills the resident for the full disbursable amount as a Collection
                            ' to the forfeiture fund, in the selected bank account. The returned
                            ' BillID is used to find the fund-side child transaction.
                            BillID = Resident.BillInternal(Nothing, ForfeitureSiteFund, CentsToTransfer, _
                                    "ABANDONED ACCOUNT FORFEITURE", Transaction.BillTypeEnum.Collection, _
                                    _BankAccount.BankAccountID)

                            Dim nTransactions As New TransactionList
                            ' This tags the site-fund side of the forfeiture bill (its payment to the
                            ' fund, as a release's donation does), so the run can be traced by
                            ' ForfeitureID and the payment disbursed.
                            nTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByParentTransactionID, BillID)
                            If nTransactions.Count > 0 Then
                                Dim nTransaction As Transaction = nTransactions(0)
                                Dim TransDetail As New TransactionDetail
                                Dim nTransDetails As New TransactionDetailList
                                nTransDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, nTransaction.TransactionID)
                                If nTransDetails.Count < 1 Then
                                    TransDetail.TransactionID = nTransaction.TransactionID
                                    TransDetail.ForfeitureID = NewForfeiture.ForfeitureID
                                    TransDetail.DBNew()
                                Else
                                    TransDetail = nTransDetails(0)
                                    TransDetail.ForfeitureID = NewForfeiture.ForfeitureID
                                    TransDetail.DBUpdate()
                                End If
                            End If


                        ElseIf DebtTotal > 0 And EnableDebtPayoffAtForfeiture = False Then
                            Problems = True
                            ProblemsMessage = ProblemsMessage & Resident.DisplayName & vbCrLf
                        End If
                    Next Resident

                    ' The commit happens before the wait form closes and any messages appear. The
                    ' report query below therefore reads the committed transfers.
                    Database.CommitTransaction()
                    RefreshWait.Close()

                    If Problems Then
                        MsgBox(ProblemsMessage, MsgBoxStyle.OkOnly, "Cannot Sweep These Residents")
                    End If

                    Dim FinishDate As Date = Date.Now

                    ' Lists the fund's forfeiture transactions in the selected bank account
                    ' between ForfeitureDate and FinishDate, newest first. A printing error is
                    ' shown but leaves the committed transfers in place.
                    If GlobalSettings.UserOptions.PrintForfeitureReport Then
                        Dim CollectionsList As New TransactionList
                        _BankAccounts.DBFind(BankAccountList.DBFindEnum.ByID, _BankAccount.BankAccountID)
                        CollectionsList.DBFind(True, TransactionList.DBFindEnum.BankAccountForfeitures, ForfeitureSiteFund.EntityID, 0, ForfeitureDate, FinishDate, -1, -1, _BankAccounts)
                        CollectionsList.ActivateFilter("", "DatePosted DESC")
                        Dim CollectionsReport As New rptAccountForfeitures
                        CollectionsReport.Transactions = CollectionsList
                        CollectionsReport.Title = "Resident Forfeitures"
                        CollectionsReport.Entity = ForfeitureSiteFund
                        CollectionsReport.IsResidentOnlyReport = True
                        CollectionsReport.SubTitle = "From " + ForfeitureDate.ToShortDateString + " to " + FinishDate.ToShortDateString & vbCrLf + BankAccountSubtitle()
                        Try
                            ShowReport(ViewPrintEnum.Print, CollectionsReport)
                        Catch ex As Exception
                            MsgBoxLog("Error Printing Report", ErrorMsgType.ErrorMsg, "", ex.Message)
                        End Try
                    End If


                    MsgBox("Operation Complete" & vbCrLf & vbCrLf & "You can view or print the collections report for this action on the Fund Reports screen.")
                    CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me)
                Catch ex As Exception
                    ' Undoes every payment, transfer and detail tag from this run. The screen
                    ' stays open so the user can try again.
                    Database.RollbackTransaction()
                    RefreshWait.Close()
                    MsgBox("Error completing transaction:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                End Try
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string when there is at most one bank account in the global settings. It
    ''' returns "All Bank Accounts" when _BankAccounts holds as many accounts as the global list.
    ''' Otherwise it joins the names and trims the trailing comma, so two accounts A and B out of
    ''' three give " Accounts: A,B".
    ''' </summary>
    Private Function BankAccountSubtitle() As String
        Dim SubTitle As String = ""

        If GlobalSettings.BankAccounts.Count > 1 Then
            If _BankAccounts.Count = GlobalSettings.BankAccounts.Count Then
                SubTitle = "  Accounts: All Bank Accounts"
            Else
                SubTitle = " Accounts: "
                For Each BankAccount As BankAccount In _BankAccounts
                    SubTitle = SubTitle + BankAccount.AccountName + ","
                Next
                SubTitle = SubTitle.Substring(0, SubTitle.Length - 1)
            End If
        End If

        Return SubTitle
    End Function

    ''' <summary>
    ''' For each bound row, finds the resident by the row's EntityID. It then fills the three money
    ''' cells from the selected bank account: Balance is the maximum disbursement, next to the main
    ''' spendable balance and the total debt. A row with no matching resident is left as it is.
    ''' </summary>
    Private Sub gridResidents_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles gridResidents.InitializeRow
        Dim Resident As FinancialEntity

        Resident = Residents.Find(CLng(e.Row.Cells("EntityID").Value))
        If Resident Is Nothing = False Then
            e.Row.Cells("Balance").Value = MoneyFormat(Resident.GetMaxDisbursement(_BankAccount.BankAccountID))

            Dim SpendableBalance As Integer = Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Main, _BankAccount.BankAccountID)
            Dim TotalDebt As Long = Resident.GetTotalDebt()

            e.Row.Cells("Spendable Balance").Value = MoneyFormat(SpendableBalance)
            e.Row.Cells("Debt Owed").Value = MoneyFormat(TotalDebt)

            ResidentsWithDebt.Clear()

            If TotalDebt > 0 Then
                ResidentsWithDebt.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
            End If

            ' The integer parse runs only while numeric IDs are expected and no parse has failed
            ' yet. An ID such as "A12" throws here, which turns ParseNumericID off and shows the
            ' string column for every row from then on.
            If GlobalSettings.UserOptions.ResidentIDAllowNonNumeric = False AndAlso ParseNumericID Then
                Try
                    e.Row.Cells(NUMERIC_ID).Value = Integer.Parse(Resident.ResidentIDString)
                Catch ex As Exception
                    ParseNumericID = False
                    Me.gridResidents.DisplayLayout.Bands(0).Groups(0).Columns(RESIDENT_ID_STRING).Hidden = False
                    Me.gridResidents.DisplayLayout.Bands(0).Groups(0).Columns(NUMERIC_ID).Hidden = True
                End Try
            End If
        End If

    End Sub


    ''' <summary>
    ''' An empty list is refused. Fewer than 10 residents print at once; 10 or more need a Yes
    ''' first, so 9 letters print with no prompt and 10 ask.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If Me.Residents.Count = 0 Then
            MessageBox.Show("Please select at least one resident.", "Lockdown")
        Else
            If Me.Residents.Count < 10 OrElse MessageBox.Show("This will print " & Me.Residents.Count & " letters.  Are you sure?", "Confirm Print", MessageBoxButtons.YesNoCancel) = DialogResult.Yes Then
                RunUnclaimedFundsLetterReport(ViewPrintEnum.Print, Me.Residents)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the finder's search-option menu from the search picture.
    ''' </summary>
    Public Sub picSearch_Click(sender As Object, e As EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub
End Class
