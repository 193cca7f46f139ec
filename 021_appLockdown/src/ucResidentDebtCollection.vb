' Lists unpaid debts older than a cutoff date, lets the user uncheck some, and transfers the
' checked ones in a single call. _Debts is shared by list building, the running total and the
' save, and each list item's Tag holds a TransactionID that is looked up in it again. So LoadDebts
' must run before totals or a transfer, and every reload replaces the list those Tags resolve
' against. On success, TransferComplete is raised and the screen closes.
Imports libLockdown

''' <summary>
''' New collection agency debt transfer: the unpaid debts older than a date are listed, and the
''' checked ones are handed to the collection agency fund (user option DebtCollectionFundID) in
''' one combo transaction.
''' </summary>
Public Class ucResidentDebtCollection

    Public Event TransferComplete()

    Private _Debts As New TransactionList
    Private _Residents As New FinancialEntityList

    Private Sub ucResidentDebtCollection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The DesignMode exit keeps the designer from running database lookups.
        If Me.DesignMode Then Exit Sub
        ' The cutoff defaults to 90 days before today, and the user can change it and Refresh.
        dtOlderThan.Value = Date.Today.AddDays(-90)
        LoadDebts()
    End Sub

    Private Sub LoadDebts()
        lstDebts.Items.Clear()
        Try
            Cursor = Cursors.WaitCursor
            ' A new list is made on every load so stale Tags cannot match old debts.
            _Debts = New TransactionList
            _Debts.DBFind(True, TransactionList.DBFindEnum.UnpaidBillsOlderThanDate, dtOlderThan.Value.Date)
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each Debt As Transaction In _Debts
                Dim Resident As FinancialEntity = _Residents.Find(Debt.PrimaryEntityID)
                ' A debt whose resident is not found shows its raw entity ID instead of a name.
                Dim lvi As New ListViewItem(If(Resident Is Nothing, CStr(Debt.PrimaryEntityID), Resident.DisplayNameID))
                lvi.SubItems.Add(Debt.DateWritten.ToShortDateString)
                lvi.SubItems.Add(MoneyFormat(Debt.UnclearedAmount))
                lvi.SubItems.Add(Debt.CommentOrig)
                ' UpdateTotal and cmdSave_Click read this ID to find the debt again in _Debts.
                lvi.Tag = Debt.TransactionID
                lvi.Checked = True
                lstDebts.Items.Add(lvi)
            Next
        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error, ex)
        Finally
            Cursor = Cursors.Default
        End Try
        ' This sits outside the Try, so the label is refreshed even after a failed load, showing
        ' "0 debt(s) checked" for an empty list.
        UpdateTotal()
    End Sub

    Private Sub UpdateTotal()
        Dim Total As Long = 0
        Dim Count As Integer = 0
        For Each lvi As ListViewItem In lstDebts.CheckedItems
            ' For example, checked debts of 1500 and 2500 give a Total of 4000, which is passed to
            ' MoneyFormat.
            Total += _Debts.Find(CLng(lvi.Tag)).UnclearedAmount
            Count += 1
        Next
        lblTotal.Text = Count & " debt(s) checked, " & MoneyFormat(Total)
    End Sub

    Private Sub lstDebts_ItemChecked(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles lstDebts.ItemChecked
        UpdateTotal()
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        LoadDebts()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If lstDebts.CheckedItems.Count = 0 Then
            MessageBox.Show("Please check the debts to transfer.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim Agencies As New FinancialEntityList
        Agencies.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DebtCollectionFundID)
        ' Only the first match, Agencies(0), is used as the transfer target.
        If Agencies.Count = 0 Then
            MessageBox.Show("The collection agency fund is not set up in the options.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("Transfer " & lstDebts.CheckedItems.Count & " debt(s) to " & Agencies(0).DisplayName & "?", "Lockdown", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        Dim Selected As New TransactionList
        For Each lvi As ListViewItem In lstDebts.CheckedItems
            Selected.Add(_Debts.Find(CLng(lvi.Tag)))
        Next
        Try
            Cursor = Cursors.WaitCursor
            Dim Combo As New Transaction
            Combo.DebtTransferCombo(Selected, Agencies(0))
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBoxLog("Error Transferring Debt", ErrorMsgType.ErrorMsg, "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
            Exit Sub
        End Try
        Cursor = Cursors.Default
        ' The event is raised before CloseScreen, and only after DebtTransferCombo returns without
        ' an exception.
        RaiseEvent TransferComplete()
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

End Class
