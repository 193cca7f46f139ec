' A user control that lists settlement transactions for one bank account, with buttons to void a
' settlement and to view or print its report. Start sets the void permission, loads the
' transactions, fills the bank account combo and then binds the grid. LoadTransactions replaces
' the shared Transactions list, and BindGrids filters that list by the selected account, sorts it
' newest first and binds it to the grid. InitializeRow then colours or hides each row and fills
' its SourceDestination cell with a lookup for that row. Changing the account, toggling the void
' labels and voiding a settlement all reload or rebind the grid.
Imports libLockdown

Public Class ucSettlementHistory
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Replaced on each load and read by BindGrids, so it always holds the most recently loaded
    ''' transactions.
    ''' </summary>
    Private Transactions As New TransactionList

    Private Sub gridTransactions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        ' A visible lblShowVoids means voided rows are currently hidden. The voided checks come
        ' first, so a voided settlement receipt shows red or hidden, not green.
        If e.Row.Cells("IsVoided").Value = True AndAlso lblShowVoids.Visible = False Then
            e.Row.CellAppearance.ForeColor = Color.Red
            e.Row.Hidden = False
        ElseIf e.Row.Cells("IsVoided").Value = True AndAlso lblShowVoids.Visible = True Then
            e.Row.Hidden = True
        ElseIf e.Row.Cells("DisplayType").Text = "SetRcpt" Then
            e.Row.CellAppearance.ForeColor = Color.Green
            e.Row.Hidden = False
        ElseIf e.Row.Cells("IsCleared").Value = True Then
            e.Row.CellAppearance.ForeColor = Color.Green
            e.Row.Hidden = False
        Else
            e.Row.Hidden = False
        End If

        Dim TheBank As BankAccount
        ' A settlement receipt takes its account from the original transaction, while any other
        ' row takes it from its first detail's target account.
        If e.Row.Cells("DisplayType").Text = "SetRcpt" Then

            'If it's a settlement receipt, its destination is where the receipt came from
            Dim TheList As New TransactionList
            TheList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, e.Row.Cells("OrigTransactionID").Value)
            ' Item(0) assumes the original transaction was found.
            Dim TheRcpt As Transaction = TheList.Item(0)
            TheBank = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, TheRcpt.BankAccountID)
            e.Row.Cells("SourceDestination").Value = "From: " & TheBank.AccountName
        Else

            'Otherwise, it's a normal settlment, and its destination is wherever the money is going from the cash drawer
            Dim TheList As New TransactionDetailList
            TheList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, e.Row.Cells("TransactionID").Value)
            ' With no details the SourceDestination cell is left unchanged.
            If TheList.Count > 0 Then
                TheBank = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, TheList.Item(0).TargetBankAccountID)
                e.Row.Cells("SourceDestination").Value = "To: " & TheBank.AccountName
            End If
        End If
    End Sub
    ''' <summary>
    ''' LoadBankAccounts runs after LoadTransactions, so the final BindGrids filters with the
    ''' combo's selection now set.
    ''' </summary>
    Public Sub Start()
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Settlements) = True Then
            cmdVoid.Enabled = True
        Else
            cmdVoid.Enabled = False
        End If
        LoadTransactions()
        LoadBankAccounts()
        BindGrids()
    End Sub
    Private Sub LoadTransactions()
        Transactions = New TransactionList
        ' Binding before the finds attaches the grid to the new, still empty list. The two finds
        ' then fill it, the first called with True and the second with False.
        BindGrids()
        Transactions.DBFind(True, TransactionList.DBFindEnum.ByCashDrawerID, 0)
        Transactions.DBFind(False, TransactionList.DBFindEnum.ByPaymentType, 0)
    End Sub
    Private Sub BindGrids()
        ' With no account selected, the filter uses -1. For selected DataValue 3, the filter
        ' becomes "BankAccountID = 3".
        If cmbBankAccount.SelectedItem Is Nothing Then
            Transactions.ActivateFilter("BankAccountID = -1", "DatePosted DESC", DataViewRowState.CurrentRows)
        Else
            Transactions.ActivateFilter("BankAccountID = " & cmbBankAccount.SelectedItem.DataValue, "DatePosted DESC", DataViewRowState.CurrentRows)
        End If

        gridTransactions.BeginUpdate()
        gridTransactions.DataSource = Transactions
        gridTransactions.DataBind()
        gridTransactions.EndUpdate()
        ' Scrolling only happens when there are rows. The scrollbar is hidden either way.
        If gridTransactions.Rows.Count > 0 Then
            gridTransactions.ActiveRowScrollRegion.Scroll(Infragistics.Win.UltraWinGrid.RowScrollAction.Top)
        End If
        gridTransactions.ActiveRowScrollRegion.Scrollbar = Infragistics.Win.UltraWinGrid.Scrollbar.Hide
    End Sub
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub
    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub
    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        ' Only the first selected row is reported.
        If gridTransactions.Selected.Rows.Count < 1 Then
            MsgBox("Please select a settlement first.", MsgBoxStyle.Exclamation, "No Settlement")
        Else
            RunSettlementReport(Destination, CInt(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value))
        End If
    End Sub

    ''' <summary>
    ''' The button is enabled only for users with the Settlements permission. ACH settlements are
    ''' rejected before confirmation, and already voided ones after it. Void returns the new
    ''' transaction's ID, which is printed as a receipt. Answering No exits without reloading, while
    ''' every other path reloads the grid, including after an error.
    ''' </summary>
    Private Sub cmdFix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoid.Click

        If gridTransactions.Selected.Rows.Count < 1 Then
            MsgBox("Please select a settlement first.", MsgBoxStyle.Exclamation, "No Settlement")
        Else

            Dim TheList As New TransactionList
            TheList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)

            Dim TheTrans As Transaction = TheList.Item(0)
            Dim NewTrans As Long

            If TheTrans.SettlementType = Transaction.SettlementTypeEnum.ACH Then
                MsgBox("ACH Settlements cannot be voided.")
            Else
                If MsgBox("Are you sure you want to void this transaction?", MsgBoxStyle.YesNo,
                          "Confirm Void") = MsgBoxResult.Yes Then

                    If TheTrans.IsVoided = True Then
                        MsgBox("This item has already been completely voided.", MsgBoxStyle.Exclamation, "Already voided.")
                    Else
                        Try
                            NewTrans = TheTrans.Void(Nothing, "Voiding Settlement", False, Now, Now, "", False, Nothing)
                            PrintReceipt(ViewPrintEnum.Print, NewTrans, False, False)
                            MsgBox("The settlement has been voided.")
                        Catch ex As Exception
                            MsgBox("There has been an error voiding this transaction because:" & vbCrLf & ex.Message)
                        End Try
                    End If
                Else
                    Exit Sub
                End If
            End If
        End If

        LoadTransactions()
        BindGrids()
    End Sub
    Private Sub LoadBankAccounts()
        Dim TheBanks As New BankAccountList
        TheBanks.DBFind(BankAccountList.DBFindEnum.All, "0", False)

        Dim item As Infragistics.Win.ValueListItem
        cmbBankAccount.Items.Clear()
        ' An empty account list leaves the combo cleared and hidden.
        If TheBanks.Count >= 1 Then
            TheBanks.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)

            Dim TheBank As BankAccount
            ' intCounter tracks the position in the sorted order, which matches the combo index,
            ' so the cash drawer's account can be preselected.
            Dim intCounter As Long
            For Each TheBank In TheBanks
                item = New Infragistics.Win.ValueListItem
                item.DisplayText = TheBank.AccountName
                item.DataValue = TheBank.BankAccountID
                cmbBankAccount.Items.Add(item)
                If TheBank.BankAccountID = GlobalSettings.CashDrawer.BankAccountID Then
                    cmbBankAccount.SelectedIndex = intCounter
                End If
                intCounter += 1
            Next

            ' With a single account there is nothing to choose, so it is selected and the combo is
            ' hidden.
            If TheBanks.Count = 1 Then
                cmbBankAccount.Visible = False
                cmbBankAccount.SelectedIndex = 0
            Else
                cmbBankAccount.Visible = True
            End If

        Else
            ' The combo has no selection here, so BindGrids filters with -1.
            cmbBankAccount.Visible = False
        End If
    End Sub
    Public Sub cmbBankAccount_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBankAccount.SelectionChanged
        LoadTransactions()
        BindGrids()
    End Sub

    ''' <summary>
    ''' Both labels share this handler, and only one is visible at a time. Swapping them flips the
    ''' void display, and rebinding makes InitializeRow run again for every row.
    ''' </summary>
    Public Sub ShowHideVoids_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHideVoids.Click, lblShowVoids.Click
        lblHideVoids.Visible = Not lblHideVoids.Visible
        lblShowVoids.Visible = Not lblShowVoids.Visible
        BindGrids()
    End Sub
End Class
