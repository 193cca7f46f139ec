''' <summary>
''' Lists payroll transactions for one bank account, shows each payroll's pay period, and lets the
''' user view or print its report, print its receipts, or void it. Start must be called to set up
''' the screen: it gates the void button on permissions, loads payrolls and their details, fills the
''' bank account combo, then binds the grid. As each grid row initializes, it reads the detail list
''' filled by LoadTransactions to show the period dates. Changing the account only refilters the
''' loaded transactions, while a successful void reruns Start to reload everything.
''' </summary>
Public Class ucPayrollHistory
    ''' <summary>
    ''' Details for every loaded payroll, searched by transaction ID as each grid row initializes
    ''' and refilled whenever LoadTransactions runs.
    ''' </summary>
    Private _TransactionDetails As New libLockdown.TransactionDetailList
    ''' <summary>
    ''' Scratch reference overwritten for every row, so nothing carries over between rows.
    ''' </summary>
    Private _Detail As libLockdown.TransactionDetail

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub gridTransactions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        ' Voided payrolls stay in the list but are drawn in red.
        If e.Row.Cells.Item("IsVoided").Value = True Then
            e.Row.CellAppearance.ForeColor = Color.Red
        End If


        ' A row with no matching detail keeps its period cells unchanged.
        _Detail = _TransactionDetails.Find(libLockdown.TransactionDetailList.FindEnum.ByTransactionID, e.Row.Cells("TransactionID").Value)
        If _Detail IsNot Nothing Then
            e.Row.Cells("PeriodStart").Value = _Detail.PayPeriodStartDate.ToShortDateString
            e.Row.Cells("PeriodEnd").Value = _Detail.PayPeriodEndDate.ToShortDateString
        End If
    End Sub

    Public Sub Start()
        ' The void button is enabled only when the current user holds both the cash drawer edit
        ' and payroll pay permissions.
        If libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.CashDrawerEdit) And _
            libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.PayrollPay) Then
            cmdVoid.Enabled = True
        Else
            cmdVoid.Enabled = False
        End If

        ' Order matters: the combo must be filled before BindGrids reads its selection, and
        ' details must be loaded before binding so InitializeRow can find them.
        LoadTransactions()
        LoadBankAccounts()
        BindGrids()
    End Sub

    Private Sub LoadTransactions()
        Dim _TransactionTemp As String

        'Load all drawer transactions
        Transactions.DBFind(True, libLockdown.TransactionList.DBFindEnum.Payrolls, 0)

        'Load all matching transaction details
        _TransactionTemp = Transactions.BuildTransactionIDList
        ' All loaded payroll IDs are joined into one string, so details for every payroll come
        ' from a single DBFind call.
        _TransactionDetails.DBFind(True, libLockdown.TransactionDetailList.DBFindEnum.ByTransactionIDList, _TransactionTemp)
    End Sub

    Private Sub BindGrids()
        If cmbBankAccount.SelectedItem Is Nothing Then
            ' With no account selected, only rows whose BankAccountID is -1 are shown.
            Transactions.ActivateFilter("BankAccountID = -1", "", System.Data.DataViewRowState.CurrentRows)
        Else
            ' For example, a selected DataValue of 3 gives the filter "BankAccountID = 3".
            Transactions.ActivateFilter("BankAccountID = " & cmbBankAccount.SelectedItem.DataValue, "", System.Data.DataViewRowState.CurrentRows)
        End If

        ' Clearing first stops repeated binds from stacking sort columns.
        gridTransactions.DisplayLayout.Bands(0).SortedColumns.Clear()
        ' The False argument sorts by DatePosted ascending.
        gridTransactions.DisplayLayout.Bands(0).SortedColumns.Add(gridTransactions.DisplayLayout.Bands(0).Columns("DatePosted"), False)

        ' Painting is suspended while the data source is replaced.
        gridTransactions.BeginUpdate()
        gridTransactions.DataSource = Transactions.ToList
        gridTransactions.DataBind()
        gridTransactions.EndUpdate()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Assumes the hosting form is Form1 and closes through its display stack.
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        If gridTransactions.Selected.Rows.Count < 1 Then
            MsgBox("Please select a payroll first.", MsgBoxStyle.Exclamation, "No Payroll")
            Exit Sub
        End If

        ' Only the first selected row is reported, even if several are selected.
        RunPayrollReport(Destination, CLng(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value))
    End Sub

    Private Sub cmdFix_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVoid.Click
        If gridTransactions.Selected.Rows.Count < 1 Then
            MsgBox("Please select a payroll first.", MsgBoxStyle.Exclamation, "No Payroll")
            Exit Sub
        End If

        Dim Ans As MsgBoxResult
        Dim Ans2 As MsgBoxResult
        Dim Transacts As libLockdown.TransactionList
        Dim Trans As libLockdown.Transaction
        Dim Response As Long

        Ans = MsgBox("Are you sure you want to void this entire payroll?", MsgBoxStyle.YesNoCancel, "Confirm Void")

        ' Only Yes continues; No and Cancel both leave without voiding.
        If Ans = MsgBoxResult.Yes Then
            Ans2 = MsgBox("This will reverse payments and cannot be undone without running payroll again.  There will be no further confirmations." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel, "Confirm Void")
            If Ans2 = MsgBoxResult.Yes Then
                Transacts = New libLockdown.TransactionList
                ' The transaction is reloaded by ID, so the voided check uses stored state rather
                ' than the grid's copy.
                Transacts.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransactionByID, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                Trans = Transacts.Item(0)

                If Trans.IsVoided = True Then
                    MsgBox("This item has already been completely voided.", MsgBoxStyle.Exclamation, "Already voided.")
                    Exit Sub
                End If

                Try
                    ' Any exception from Void is shown to the user and the screen is left as it
                    ' was.
                    Response = Trans.Void(Nothing, "Voiding Payroll", False, Now, Now, "", False, Nothing)

                    MsgBox("The payroll has been voided.")

                    ' Reloads everything, so the voided payroll is redrawn in red.
                    Start()

                Catch ex As Exception
                    MsgBox("There has been an error voiding this transaction because:" & vbCrLf & ex.Message)
                    Exit Sub
                End Try
            End If
        Else
            'They said no.
            Exit Sub
        End If
    End Sub

    Private Sub LoadBankAccounts()
        Dim _BankAccounts As New libLockdown.BankAccountList
        Dim _BankAccount As libLockdown.BankAccount
        Dim vli As Infragistics.Win.ValueListItem
        ' Counts the added items, so i matches each account's position in the combo.
        Dim i As Long

        _BankAccounts.DBFind(libLockdown.BankAccountList.DBFindEnum.All, "0")

        cmbBankAccount.Items.Clear()

        If _BankAccounts.Count >= 1 Then
            ' Accounts are added in name order, which is the order i follows.
            _BankAccounts.ActivateFilter("", "BankAccountName ASC", System.Data.DataViewRowState.CurrentRows)
            For Each _BankAccount In _BankAccounts
                vli = New Infragistics.Win.ValueListItem
                vli.DisplayText = _BankAccount.AccountName
                vli.DataValue = _BankAccount.BankAccountID
                cmbBankAccount.Items.Add(vli)

                ' Preselects the cash drawer's own account. If none matches, no selection is set
                ' here.
                If _BankAccount.BankAccountID = libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID Then cmbBankAccount.SelectedIndex = i

                i += 1

            Next

            ' With a single account, the combo is hidden but selected, so BindGrids still filters
            ' on it.
            If _BankAccounts.Count = 1 Then
                cmbBankAccount.Visible = False
                cmbBankAccount.SelectedIndex = 0
            Else
                cmbBankAccount.Visible = True
            End If


        Else
            ' With no accounts, the combo is empty and hidden, so BindGrids falls back to the -1
            ' filter.
            cmbBankAccount.Visible = False
        End If


    End Sub


    Public Sub cmbBankAccount_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbBankAccount.SelectionChangeCommitted
        ' Refilters the transactions already loaded; nothing is reread from the database.
        BindGrids()
    End Sub

    Private Sub lblPrintReceipts_Click(sender As Object, e As EventArgs) Handles lblPrintReceipts.Click
        Dim _TransactionID As Integer
        Dim _tList As libLockdown.TransactionList

        If gridTransactions.Selected.Rows.Count < 1 Then
            MsgBox("Please select a payroll first.", MsgBoxStyle.Exclamation, "No Payroll")
            Exit Sub
        End If

        _TransactionID = gridTransactions.Selected.Rows(0).Cells("TransactionID").Value

        _tList = New libLockdown.TransactionList
        ' Fetches the receipt transactions tied to the selected payroll's ID.
        _tList.DBFind(True, libLockdown.TransactionList.DBFindEnum.DBFind_BulkReceiptPrint_Detail, _TransactionID)

        If _tList.Count > 0 Then
            ' Shows the count before printing, for example "This will print 12 receipts." Only Yes
            ' prints.
            If System.Windows.Forms.MessageBox.Show("This will print " & _tList.Count & " receipts. Are you sure you want to do this?", "Confirm Receipt Print", MessageBoxButtons.YesNoCancel) = DialogResult.Yes Then
                For Each t As libLockdown.Transaction In _tList
                    ' Each receipt is printed separately by its own transaction ID.
                    PrintReceipt(ViewPrintEnum.Print, t.TransactionID, False, True)
                Next
            End If

        Else
            MsgBox("There are no receipts to print.", MsgBoxStyle.Exclamation)
        End If

    End Sub
End Class
