' Part of the main form that opens the void and fix transaction screens and runs the shutdown
' sequence. Each show method gets its screen from DisplayStack, sets it up, calls Start, and then
' restores the cursor. When the form closes, the user is asked to confirm only if no screen is
' active. Once closing goes ahead, PreShutdown records the user's logout and may back up the
' database. A timer raises a popup when a database transaction is still in progress on two ticks
' in a row.
Option Explicit On

Imports libLockdown
Imports clDatabase
Imports libLockdown.User

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub ShowFixScreen(ByVal Type As Transaction.TransactionType, ByVal Type2 As Transaction.TransactionType)
        Try
            ' If ShowScreen returns a different control type, DirectCast throws and the Catch
            ' block logs the error and tells the user.
            _ucVoidTransaction = DirectCast(DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.VoidTransaction, False), ucVoidTransaction)
            Cursor = Cursors.WaitCursor
            ' Every filter is cleared first, so only the types picked by Type or Type2 are shown.
            ' For example, Type=Check with Type2=None shows checks only. Invoice bills and ACHs
            ' are never switched on here.
            _ucVoidTransaction.DisplayCashDisbursements = False
            _ucVoidTransaction.DisplayChecks = False
            _ucVoidTransaction.DisplayInvoiceBills = False
            _ucVoidTransaction.DisplayMoneyReceipts = False
            _ucVoidTransaction.DisplayReleases = False
            _ucVoidTransaction.DisplayBills = False
            _ucVoidTransaction.DisplayACHs = False
            _ucVoidTransaction.DisplayPeriod = ucVoidTransaction.DisplayPeriodEnum.Today
            Select Case Type
                Case libLockdown.Transaction.TransactionType.Add
                    _ucVoidTransaction.DisplayMoneyReceipts = True
                Case libLockdown.Transaction.TransactionType.Bill
                    _ucVoidTransaction.DisplayBills = True
                Case libLockdown.Transaction.TransactionType.Check
                    _ucVoidTransaction.DisplayChecks = True
                Case libLockdown.Transaction.TransactionType.CashDisbursement
                    _ucVoidTransaction.DisplayCashDisbursements = True
                Case libLockdown.Transaction.TransactionType.ResidentRelease
                    _ucVoidTransaction.DisplayReleases = True
            End Select
            ' A Type2 equal to Type just sets the same flag again. Types not listed in the Select
            ' leave every filter off.
            If Type2 <> libLockdown.Transaction.TransactionType.None Then
                Select Case Type2
                    Case libLockdown.Transaction.TransactionType.Add
                        _ucVoidTransaction.DisplayMoneyReceipts = True
                    Case libLockdown.Transaction.TransactionType.Bill
                        _ucVoidTransaction.DisplayBills = True
                    Case libLockdown.Transaction.TransactionType.Check
                        _ucVoidTransaction.DisplayChecks = True
                    Case libLockdown.Transaction.TransactionType.CashDisbursement
                        _ucVoidTransaction.DisplayCashDisbursements = True
                    Case libLockdown.Transaction.TransactionType.ResidentRelease
                        _ucVoidTransaction.DisplayReleases = True
                End Select
            End If
            ' Start is called after the filters and period are set, so the screen loads with them.
            _ucVoidTransaction.Start()
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            EventLogEntry(Me.GetType, "Error showing the void transaction screen.", EventLogType.[Error], ex)
            MsgBox("Unable to show the void transaction screen.")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the started screen, or Nothing if any step throws. The exception is not logged, so
    ''' callers must check for Nothing.
    ''' </summary>
    Public Function ShowFixTransactionScreen(ByVal Transaction As Transaction) As ucFixTransaction

        Try
            _ucFixTransaction = DirectCast(DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.FixTransaction, False), ucFixTransaction)
            Cursor = Cursors.WaitCursor
            _ucFixTransaction.Transaction = Transaction
            _ucFixTransaction.Start()

            Cursor = Cursors.Default

            ShowFixTransactionScreen = _ucFixTransaction
        Catch ex As Exception
            ShowFixTransactionScreen = Nothing

        End Try

    End Function

    ''' <summary>
    ''' Same as ShowFixTransactionScreen, but passes a whole TransactionList instead of a single
    ''' Transaction.
    ''' </summary>
    Public Function ShowFixTransactionsScreen(ByVal Transactions As TransactionList) As ucFixTransaction
        Try
            _ucFixTransaction = DirectCast(DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.FixTransaction, False), ucFixTransaction)
            Cursor = Cursors.WaitCursor
            _ucFixTransaction.TransactionList = Transactions
            _ucFixTransaction.Start()

            Cursor = Cursors.Default

            ShowFixTransactionsScreen = _ucFixTransaction
        Catch ex As Exception
            ShowFixTransactionsScreen = Nothing

        End Try

    End Function

    Public Sub FinishScanning()
        ' Does nothing if the resident orders screen has never been created.
        If _ucResidentOrders Is Nothing Then Exit Sub
        _ucResidentOrders.FinishScanning()
    End Sub


    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Result starts as No. When an active screen is closed instead, the check below cancels
        ' the form close, so each close request removes only the top screen. Answering No or
        ' Cancel also keeps the form open. Setting _bImmediateClose skips all of this.
        Dim Result As MsgBoxResult = MsgBoxResult.No

        If _bImmediateClose = False Then
            If DisplayStack.IsDisplayActive Then
                DisplayStack.CloseScreen()
            Else
                Result = MsgBox("Are you sure you want to exit?", MsgBoxStyle.YesNoCancel)
            End If
            If Result <> MsgBoxResult.Yes Then
                e.Cancel = True
            End If
        End If


        ' PreShutdown runs only when the close actually goes ahead.
        If e.Cancel = False Then
            PreShutdown()
        End If

    End Sub

    Private Sub PreShutdown()

        ' A failure to record the logout is logged and does not stop the backup below.
        Try
            Globals.GlobalSettings.UserAuthEnd()
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Error updating the logout time for the user.", EventLogType.Error, ex)
        End Try

        If Globals.GlobalSettings.UserOptions.DBBackupOnExit() Then
            BackupDatabase()
        End If

    End Sub

    Private Sub BackupDatabase()
        Cursor.Current = Cursors.WaitCursor
        ShowWaitBox("Backup In Progress")
        Try
            Globals.GlobalSettings.Site.Backup()
            ' The backup date is updated only if Backup returns without throwing.
            Globals.GlobalSettings.UserOptions.LastBackupDate = Now
        Catch ex As Exception
            ' The base exception is rethrown to the caller. Finally still closes the wait box
            ' first.
            Throw ex.GetBaseException
        Finally
            CloseWait()
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' F1 opens resident editing only while the Residents group is visible. F5 is caught and
        ' ignored.
        If e.KeyCode = Keys.F1 And UltraExplorerBar1.Groups("Residents").Visible Then
            DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentEdit, True)
        ElseIf e.KeyCode = Keys.F5 Then
        ElseIf e.KeyCode = Keys.F12 Then 'show the user options dialog
            If Globals.GlobalSettings.CurrentUser.IsAllowed(UserAccessFlag.IsAdmin) Then _
                ShowUserOptionsForm(IOptionsForm.UserOptionsTypeEnum.UserOptions)
        ElseIf e.KeyCode = Keys.F4 Then 'run the daily maintenance routine
            Dim DM As New DailyMaintence
            DM.Start(False)

        ElseIf e.KeyCode = Keys.F11 Then 'show the admin options dialog
            If Globals.GlobalSettings.CurrentUser.IsAllowed(UserAccessFlag.IsAdmin) Then _
                ShowUserOptionsForm(IOptionsForm.UserOptionsTypeEnum.AdminOptions)
        End If

    End Sub


    Private Sub timTransactionMonitor_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timTransactionMonitor.Tick
        ' Static keeps the flag across ticks. The alarm fires only when a transaction was in
        ' progress on the previous tick and still is now. For example, true then true shows the
        ' popup, and it repeats on each later tick while the transaction stays open.
        Static AlarmedAlready As Boolean

        Dim Database As Database = Globals.GlobalSettings.Database

        If AlarmedAlready Then
            If Database.TransactionInProgress Then
                MsgBoxLog("Trans Monitor", ErrorMsgType.PopupError, "", "Transaction In Progress over 10 seconds.")
            End If
        End If

        AlarmedAlready = Database.TransactionInProgress

    End Sub

    Public Sub LoadBackground()
        ' Passes the call on to the main status control.
        UcMainStatus1.LoadBackground()
    End Sub
End Class 'end Form1
