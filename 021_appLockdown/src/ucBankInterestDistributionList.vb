' Lists bank interest distribution transactions for one bank account and lets the user add, fix,
' view or print them. Start fills the account combo first, because loading the transactions reads
' the combo's selected account. Then it loads the shared Transactions list and binds it to the
' grid. Creating a distribution, changing the account, and the fix screen's TransactionFixed event
' all repeat the same load-then-bind pair. Each bind turns on a timer whose tick runs grid actions
' after the grid has finished binding.
Imports libLockdown
Imports libLockdown.Globals

Public Class ucBankInterestDistributionList
    ''' <summary>
    ''' Holds the screen returned by the parent form so that its TransactionFixed event reaches this
    ''' control and reloads the grid.
    ''' </summary>
    Private WithEvents _FixScreen As ucFixTransaction
    Private WithEvents _ReleaseGroupScreen As ucReleaseGroup2
    Private WithEvents _timScroll As New Windows.Forms.Timer

    Public Overloads Sub Start()
        Call LoadBankAccounts()

        Call LoadTransactionGrid()

        Call BindTransactionGrid()
    End Sub

    Private Sub LoadTransactionGrid()
        ' Expects the combo to have a selected item whose DataValue is a BankAccount, and passes
        ' that account's ID as the filter.
        Transactions.DBFind(True, libLockdown.TransactionList.DBFindEnum.BankInterestDistributionForBankAccountID, DirectCast(cmbBankAccount.SelectedItem.DataValue, libLockdown.BankAccount).BankAccountID)
    End Sub

    Private Sub BindTransactionGrid()
        ' Wrapping the rebind in BeginUpdate/EndUpdate holds off painting until the new data
        ' source is fully bound.
        gridTransactions.BeginUpdate()

        gridTransactions.DataSource = Transactions
        gridTransactions.DataBind()

        gridTransactions.EndUpdate()
        gridTransactions.Refresh()

        ' a little hack to make sure the grid is up-and-running before we scroll to the end...
        _timScroll.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs for each row as it is bound, so voided rows show in red every time the grid is rebound.
    ''' </summary>
    Private Sub gridTransactions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        ' highlight voids
        If e.Row.Cells.Item("IsVoided").Value = True Then e.Row.CellAppearance.ForeColor = Color.Red

    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Dim tmpfrmBankInterestDistribution As New frmBankInterestDistribution
        tmpfrmBankInterestDistribution.BankAccount = cmbBankAccount.SelectedItem.DataValue
        ' ShowDialog is modal, so the reload below runs only after the dialog closes and picks up
        ' anything it saved.
        tmpfrmBankInterestDistribution.ShowDialog()

        LoadTransactionGrid()

        BindTransactionGrid()
    End Sub

    Private Sub cmdFix_Click(sender As Object, e As EventArgs) Handles cmdFix.Click
        Dim tmpTransaction As Transaction

        ' Three guards apply in order: a row must be selected, the user's own account list must
        ' contain the row's bank account, and the transaction must not already be voided.
        If gridTransactions.Selected.Rows Is Nothing OrElse gridTransactions.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a transaction first", "Lockdown", MessageBoxButtons.OK)
        ElseIf GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, gridTransactions.Selected.Rows(0).Cells("BankAccountID").Value) Is Nothing Then
            MsgBox("You do not have access to the bank account required to fix this transaction.")
        Else
            tmpTransaction = Transactions.Find(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)

            If Not tmpTransaction.IsVoided Then
                ' A voided transaction counts as already fixed, so only unvoided ones open the fix
                ' screen.
                _FixScreen = DirectCast(Me.ParentForm, Form1).ShowFixTransactionScreen(tmpTransaction)
            Else
                MessageBox.Show("This transaction has already been fixed.", "Lockdown", MessageBoxButtons.OK)
            End If
        End If
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(sender As Object, e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        ' Each item key passes the first selected row's TransactionID to either the distribution
        ' report or the resident receipts, in View or Print mode.
        Select Case e.Item.Key
            Case "ViewRelease"
                If gridTransactions.Selected.Rows.Count > 0 Then
                    Call RunBankinterestDistributionReport(ViewPrintEnum.View, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                Else
                    MessageBox.Show("Select an interest distribution to view.", "Lockdown", MessageBoxButtons.OK)
                End If

            Case "PrintRelease"
                If gridTransactions.Selected.Rows.Count > 0 Then
                    Call RunBankinterestDistributionReport(ViewPrintEnum.Print, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                Else
                    MessageBox.Show("Select an interest distribution to print.", "Lockdown", MessageBoxButtons.OK)
                End If

            Case "PrintReceipts"
                If gridTransactions.Selected.Rows.Count > 0 Then
                    Call PrintBankInterestDistributionReceipts(ViewPrintEnum.Print, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                Else
                    MessageBox.Show("Select an interest distribution to print resident receipts.", "Lockdown", MessageBoxButtons.OK)
                End If

            Case "ViewReceipts"
                If gridTransactions.Selected.Rows.Count > 0 Then
                    Call PrintBankInterestDistributionReceipts(ViewPrintEnum.View, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                Else
                    MessageBox.Show("Select an interest distribution to view resident receipts.", "Lockdown", MessageBoxButtons.OK)
                End If

        End Select


    End Sub

    Private Sub _FixScreen_TransactionFixed(Transaction As Transaction) Handles _FixScreen.TransactionFixed
        LoadTransactionGrid()

        BindTransactionGrid()
    End Sub

    Private Sub _ReleaseGroupScreen_ResidentsReleased() Handles _ReleaseGroupScreen.ResidentsReleased
        LoadTransactionGrid()

        BindTransactionGrid()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Assumes the parent form is a Form1, whose display stack removes this screen.
        DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub _timScroll_Tick(sender As Object, e As EventArgs) Handles _timScroll.Tick
        ' Acts only while no row is selected, so a selection made by the user is never overridden
        ' on later ticks.
        If gridTransactions.Selected.Rows.Count <= 0 Then
            Dim tmpResult As Boolean

            ' Performs three grid actions by numeric code in a fixed order and writes each Boolean
            ' result to debug output.
            tmpResult = gridTransactions.PerformAction(CType(44, Infragistics.Win.UltraWinGrid.UltraGridAction), False, False)
            Debug.Write(tmpResult)

            tmpResult = gridTransactions.PerformAction(CType(31, Infragistics.Win.UltraWinGrid.UltraGridAction), False, False)
            Debug.Write(tmpResult)

            tmpResult = gridTransactions.PerformAction(CType(24, Infragistics.Win.UltraWinGrid.UltraGridAction), False, False)
            Debug.Write(tmpResult)

        End If

    End Sub

    Private Sub LoadBankAccounts()
        Dim tmpBankAccounts As New BankAccountList
        Dim tmpBankAccount As libLockdown.BankAccount
        Dim tmpIndex As Long
        Dim tmpListItem As Infragistics.Win.ValueListItem

        ' load bank accounts
        tmpBankAccounts.DBFind(BankAccountList.DBFindEnum.All, "0", False)

        ' load the bank account combo
        cmbBankAccount.Items.Clear()
        cmbBankAccount.Visible = True

        tmpBankAccounts.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)
        For Each tmpBankAccount In tmpBankAccounts
            tmpListItem = New Infragistics.Win.ValueListItem

            tmpListItem.DisplayText = tmpBankAccount.AccountName
            tmpListItem.DataValue = tmpBankAccount
            cmbBankAccount.Items.Add(tmpListItem)

            ' tmpIndex tracks the position of the item just added, so the cash drawer's account is
            ' preselected. For example, with three accounts where the cash drawer's sorts second,
            ' tmpIndex is 1 when it matches and SelectedIndex becomes 1.
            If tmpBankAccount.BankAccountID = libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID Then cmbBankAccount.SelectedIndex = tmpIndex

            tmpIndex += 1
        Next

        ' if we only have one account, we don't need to display it in the dropdown.
        If tmpBankAccounts.Count = 1 Then
            cmbBankAccount.SelectedIndex = 0
            cmbBankAccount.Visible = False
        End If


    End Sub

    Private Sub cmbBankAccount_SelectionChanged(sender As Object, e As EventArgs) Handles cmbBankAccount.SelectionChanged
        ' reload and rebind the transaction grid
        LoadTransactionGrid()
        ' Reloads and rebinds each time the selection changes, so the grid always shows the chosen
        ' account's distributions.
        BindTransactionGrid()
    End Sub

End Class
