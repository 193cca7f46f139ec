' A user control that lists fund sweep transactions for one chosen bank account, shows each
' sweep's date range, and lets the user view, print or void a selected sweep. Start runs the
' setup: it enables voiding by user permission, loads transactions, fills the bank account combo
' and then binds the grid. BindGrids filters the shared Transactions list by the selected account
' and loads sweep details for those transactions into _SweepDetails, which InitializeRow filters
' per row to fill DateRange. Voiding reloads the transaction, voids it, prints a receipt, and
' reloads and rebinds the grid.
Imports libLockdown
Imports Infragistics.Win

Public Class ucSweepHistory

#Region "Variables"
    ''' <summary>
    ''' Filled by BindGrids for the currently bound transactions and read row by row in
    ''' InitializeRow.
    ''' </summary>
    Private _SweepDetails As New FundSweepDetailsList
    Private _SweepDetail As FundSweepDetails
    Private _DateFormat As String = "M/d/yyyy hh:mm:ss tt"
#End Region

#Region "Start-Up Procedures"
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Colors voided rows red and copies the matching sweep detail's DisplayDateRange into the
    ''' DateRange cell. The filter is removed at the end so the list is unfiltered for the next row
    ''' and for BindGrids' reload.
    ''' </summary>
    Private Sub gridTransactions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        Dim value As Integer
        If e.Row.Cells("IsVoided").Value = True Then
            e.Row.CellAppearance.ForeColor = Color.Red
        End If
        value = CInt(e.Row.Cells("TransactionID").Value)
        ' For TransactionID 42 the filter is "TransactionID=42". Only the first match is used, and
        ' with no match DateRange is left as it was.
        Me._SweepDetails.ActivateFilter(String.Format("TransactionID={0}", value), "", DataViewRowState.CurrentRows)
        If Me._SweepDetails.Count > 0 Then
            Me._SweepDetail = Me._SweepDetails.Item(0)
            e.Row.Cells("DateRange").Value = Me._SweepDetail.DisplayDateRange
        End If
        Me._SweepDetails.DeactivateFilter()
    End Sub
#End Region
#Region "Set up Form - Start() and LoadData()"
    Public Sub [Start]()
        If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.FundSweep) Then
            Me.cmdVoid.Enabled = True
        Else
            Me.cmdVoid.Enabled = False
        End If
        ' LoadBankAccounts must run before BindGrids, because BindGrids reads the combo's
        ' selection.
        LoadTransactions()
        LoadBankAccounts()
        BindGrids()
    End Sub

    Private Sub LoadTransactions()
        Me.Transactions.DBFind(True, TransactionList.DBFindEnum.AdvancedFilter, 0)
    End Sub

    Private Sub BindGrids()
        ' With nothing selected, the list is filtered to BankAccountID -1 rather than being left
        ' unfiltered across all accounts.
        If Me.cmbBankAccount.SelectedItem Is Nothing Then
            Me.Transactions.ActivateFilter("BankAccountID = -1", "", DataViewRowState.CurrentRows)
        Else
            Me.Transactions.ActivateFilter("BankAccountID = " & Me.cmbBankAccount.SelectedItem.DataValue, "", DataViewRowState.CurrentRows)
        End If

        ' Runs after the account filter is set, using the ID list that Transactions builds at that
        ' point.
        Me._SweepDetails.DBFind(False, FundSweepDetailsList.DBFindEnum.ByTransactionIDList, Me.Transactions.BuildTransactionIDList())

        Me.gridTransactions.BeginUpdate()
        ' Assigning an empty list first makes the grid drop its old binding, so assigning the same
        ' Transactions object again rebinds it.
        Me.gridTransactions.DataSource = New TransactionList
        Me.gridTransactions.DataSource = Me.Transactions
        Me.gridTransactions.UpdateData()
        Me.gridTransactions.EndUpdate()
    End Sub
#End Region
#Region "Button Handlers"
    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        ' Only the first selected row is reported on.
        If Me.gridTransactions.Selected.Rows.Count < 1 Then
            MsgBox("Please select a sweep first.", MsgBoxStyle.Exclamation, "No Sweep")
            Exit Sub
        Else
            RunFundSweepReport(Destination, CType(Me.gridTransactions.Selected.Rows(0).Cells("TransactionID").Value, Long))
        End If
    End Sub

    Private Sub cmdFix_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdVoid.Click
        Dim Response As MsgBoxResult
        Dim TID As Long
        Dim T As TransactionList
        Dim Trans As Transaction

        If Me.gridTransactions.Selected.Rows.Count < 1 Then
            MsgBox("Please select a sweep first.", MsgBoxStyle.Exclamation, "No Sweep")
            Exit Sub
        Else
            Response = MsgBox("Are you sure you want to void this transaction?", MsgBoxStyle.YesNo, "Confirm Void")
            If Response = MsgBoxResult.Yes Then
                ' reload the transaction
                T = New TransactionList
                ' Reloaded from the database so IsVoided reflects the current state rather than
                ' the grid's copy.
                T.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Me.gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                Trans = T(0)
                If Trans.IsVoided Then
                    MsgBox("This item has already been completely voided.", MsgBoxStyle.Exclamation, "Already voided.")
                    Exit Sub
                Else
                    Try
                        ' The ID returned by Void is the one whose receipt is printed. Any
                        ' exception here shows its message and skips the reload.
                        TID = Trans.Void(Nothing, "Voiding Sweep", False, Now, Now, "", False, Nothing)
                        PrintReceipt(ViewPrintEnum.Print, TID, False, False)
                        MsgBox("The sweep has been voided.")
                        Me.gridTransactions.UpdateData()
                        ' Reloading and rebinding shows the voided sweep in red.
                        LoadTransactions()
                        BindGrids()
                    Catch ex As Exception
                        MsgBox("There has been an error voiding this transaction because:" & vbNewLine & ex.Message)
                    End Try
                End If
            Else
                Exit Sub
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Fills the combo sorted by name. CDID counts each item's position so the cash drawer's
    ''' account is preselected. With one account the combo is hidden and its only item selected.
    ''' With none it is hidden with nothing selected, so BindGrids filters on -1.
    ''' </summary>
    Private Sub LoadBankAccounts()
        Dim Item As ValueListItem
        Dim CDID As Long
        Dim BList As New BankAccountList

        BList.DBFind(BankAccountList.DBFindEnum.All, "0")
        Me.cmbBankAccount.Items.Clear()

        If BList.Count < 1 Then
            Me.cmbBankAccount.Visible = False
            Exit Sub
        Else
            BList.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)
            For Each B As BankAccount In BList
                Item = New ValueListItem
                Item.DisplayText = B.AccountName
                Item.DataValue = B.BankAccountID
                Me.cmbBankAccount.Items.Add(Item)
                ' If the cash drawer's account is third in name order, CDID is 2 when it matches,
                ' so SelectedIndex becomes 2.
                If B.BankAccountID = Globals.GlobalSettings.CashDrawer.BankAccountID Then
                    Me.cmbBankAccount.SelectedIndex = CInt(CDID)
                End If
                CDID += 1
            Next
            If BList.Count = 1 Then
                Me.cmbBankAccount.Visible = False
                Me.cmbBankAccount.SelectedIndex = 0
            Else
                Me.cmbBankAccount.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a committed selection change triggers a rebind for the new account.
    ''' </summary>
    Public Sub cmbBankAccount_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbBankAccount.SelectionChangeCommitted
        Me.BindGrids()
    End Sub

    Private Sub gridTransactions_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridTransactions.InitializeLayout
        Dim Voided As New Infragistics.Win.ValueList
        ' SweepAmountChanged shows "*" for True and a blank for False, and its cells are disabled
        ' so they can't be edited.
        Voided.ValueListItems.Add(True, "*")
        Voided.ValueListItems.Add(False, " ")
        e.Layout.Bands(0).Columns("SweepAmountChanged").ValueList = Voided
        e.Layout.Bands(0).Columns("SweepAmountChanged").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
    End Sub
End Class
