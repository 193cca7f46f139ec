' A user control that lists settlement receipt transactions for the current cash drawer's bank
' account and lets the user receive or view the selected one. Start caches every bank account,
' then loads and binds the transactions. As each row binds, InitializeRow fills its check number
' and source account name, so the account cache must be loaded before any binding. Receiving opens
' a dialog and then reloads the list.
Imports libLockdown

Public Class ucSettlementReceipt

    Private Transactions As New TransactionList
    Private BankAccounts As New BankAccountList
    Private BankAccount As BankAccount

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs once per bound row and makes one database query per row by TransactionID; when nothing
    ''' matches, ExCheck is left as bound.
    ''' </summary>
    Private Sub gridTransactions_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow

        Dim transList As New TransactionList

        transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, e.Row.Cells("TransactionID").Value)

        If transList.Count > 0 Then
            Dim trans As Transaction
            trans = transList.Item(0)
            e.Row.Cells("ExCheck").Value = trans.CheckNumber
        End If

        ' Looks up the cached list from Start, so rows bound before Start leave From empty; the
        ' BankAccount field is only a per-row scratch value.
        BankAccount = BankAccounts.Find(BankAccountList.FindEnum.ByID, e.Row.Cells("BankAccountID").Value)
        If BankAccount IsNot Nothing Then
            e.Row.Cells("From").Value = BankAccount.AccountName
        End If

    End Sub

    Public Sub Start()

        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0, True)

        LoadTransactions()
        BindGrids()

    End Sub

    Private Sub LoadTransactions()

        Dim CashDrawers As New CashDrawerList

        Transactions = New TransactionList

        ' Binding the new empty list first clears the grid before the query runs.
        BindGrids()

        ' A zero settlement savings drawer ID means unset, so the general savings drawer is used
        ' instead.
        If Globals.GlobalSettings.UserOptions.SettlementSavingsCashDrawerID() <> 0 Then
            CashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.SettlementSavingsCashDrawerID)
        Else
            CashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.SavingsCashDrawerID)
        End If

        If CashDrawers.Count > 0 Then
            Transactions.DBFind(True, TransactionList.DBFindEnum.dbfCashDrawerSettlementReceipt, Globals.GlobalSettings.CashDrawer.BankAccountID, CashDrawers.Item(0).BankAccountID, 0)
        Else
            ' With no drawer found, -1 is passed in place of the drawer's bank account ID.
            Transactions.DBFind(True, TransactionList.DBFindEnum.dbfCashDrawerSettlementReceipt, Globals.GlobalSettings.CashDrawer.BankAccountID, -1, 0)
        End If

        BindGrids()

    End Sub

    Private Sub BindGrids()

        ' BeginUpdate and EndUpdate hold off redrawing while the data source is swapped.
        gridTransactions.BeginUpdate()
        gridTransactions.DataSource = Transactions.ToList
        gridTransactions.DataBind()
        gridTransactions.EndUpdate()

    End Sub

    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click

        DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)

    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click

        If gridTransactions.Selected.Rows.Count > 0 Then
            Dim UnreceivedSettlements As New frmReceiveSettlementCheck
            ' Only the first selected row is received, even if more are selected.
            UnreceivedSettlements._SettlementID = CInt(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
            UnreceivedSettlements.ShowDialog(Me)
            ' Reloading afterwards refreshes the list with any changes saved in the dialog.
            Me.LoadTransactions()
        Else
            MsgBox("Please select a settlement to receive first.")
        End If

    End Sub

    Private Sub cmdView_click(sender As System.Object, e As System.EventArgs) Handles cmdView.Click

        If gridTransactions.Selected.Rows.Count > 0 Then
            modReports.RunSettlementReport(modPrinting.ViewPrintEnum.View, CInt(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value))
        End If

    End Sub

End Class
