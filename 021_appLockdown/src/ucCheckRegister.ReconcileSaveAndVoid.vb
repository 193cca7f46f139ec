' Saves reconciliation changes, views or prints documents for the selected register row, and voids
' or reissues checks. SaveReconcileUpdates runs inside a database transaction. It walks the
' checks, deposits and ACH lists with their filters lifted, records each changed cleared state
' into _Reconcile, and then reloads the register. The View and Print buttons share ShowReports,
' which branches on _DisplayType and the selected grid row to choose a report or print routine.
' The void and reissue handlers refuse to run in reconcile mode and act only on the checks grid.
' After confirmation they print a receipt and refresh the void buttons and today's balance.
Imports libLockdown
Imports libLockdown.Globals
Imports appLockdown.modPrinting
Imports appLockdown.modReports

Partial Public Class ucCheckRegister
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The per-list work runs only in reconcile mode with a saved reconcile (ReconcileID above
    ''' zero). Otherwise the transaction is still joined and committed, "Save complete." is still
    ''' shown, and the register still reloads. On any exception the transaction is rolled back and
    ''' the innermost exception is rethrown, so callers see the root cause rather than a wrapper.
    ''' </summary>
    Private Sub SaveReconcileUpdates()
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim tran As Transaction
        Dim strFilter As String = Nothing
        Dim strSort As String = Nothing

        Try
            db.JoinTransaction()
            If _ReconcileMode AndAlso _Reconcile.ReconcileID > 0 Then
                ' The current filter and sort are captured before deactivating so that the loop
                ' below visits every row, including rows the filter hides. The saved settings are
                ' then reapplied with CurrentRows after the loop.
                Checks.GetFilterSettings(strFilter, strSort)
                Checks.DeactivateFilter()
                For Each tran In Checks
                    ' A row is recorded only if it is dirty and its current cleared hash differs
                    ' from the hash stored under its TransactionID. For example, a check that is
                    ' ticked and then unticked is dirty but its hash matches, so nothing is
                    ' written. CInt throws for IDs above Integer.MaxValue, which sends the whole
                    ' save to the rollback.
                    If tran.IsDirty AndAlso String.Compare(_CheckHashes(CInt(tran.TransactionID)), tran.GetReconcileClearedTransHash) <> 0 Then
                        _Reconcile.AddClearedItem(tran, tran.IsCleared)
                        ' The change is accepted right after it is recorded, so the row carries no
                        ' pending edit once this save commits.
                        tran.AcceptChanges()
                    End If
                Next
                ' The user's view is restored exactly as it was before the save, with the same
                ' filter and sort over current rows.
                Checks.ActivateFilter(strFilter, strSort, DataViewRowState.CurrentRows)

                ' Deposits follow the same lift-filter, compare-hash, record and restore pattern,
                ' using _DepositHashes.
                Deposits.GetFilterSettings(strFilter, strSort)
                Deposits.DeactivateFilter()
                For Each tran In Deposits
                    If tran.IsDirty AndAlso String.Compare(_DepositHashes(CInt(tran.TransactionID)), tran.GetReconcileClearedTransHash) <> 0 Then
                        _Reconcile.AddClearedItem(tran, tran.IsCleared)
                        tran.AcceptChanges()
                    End If
                Next
                Deposits.ActivateFilter(strFilter, strSort, DataViewRowState.CurrentRows)

                ' ACHs are kept in the _ACHs field rather than a property, and their stored hashes
                ' come from _AchHashes.
                _ACHs.GetFilterSettings(strFilter, strSort)
                _ACHs.DeactivateFilter()
                For Each tran In _ACHs
                    If tran.IsDirty AndAlso String.Compare(_AchHashes(CInt(tran.TransactionID)), tran.GetReconcileClearedTransHash) <> 0 Then
                        _Reconcile.AddClearedItem(tran, tran.IsCleared)
                        tran.AcceptChanges()
                    End If
                Next
                _ACHs.ActivateFilter(strFilter, strSort, DataViewRowState.CurrentRows)
            End If
            ' Commit happens before the message and the reload, so LoadTransactions(True) reads
            ' the saved reconcile data.
            db.CommitTransaction()
            MsgBox("Save complete.")
            LoadTransactions(True)
        Catch ex As Exception
            db.RollbackTransaction()
            Throw ex.GetBaseException()
        End Try
    End Sub

#Region "View/Void"
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveReconcileUpdates()
    End Sub


    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        ShowReports(ViewPrintEnum.View)
    End Sub

    ''' <summary>
    ''' Destination is either View or Print. Every branch except unprinted checks acts only on the
    ''' first selected row. Viewing skips all reprint confirmations.
    ''' </summary>
    Private Sub ShowReports(ByVal Destination As ViewPrintEnum)
        Dim rv As MsgBoxResult
        If _DisplayType = DisplayRegTypeEnum.Checks Then
            If Me.gridChecks2.Selected.Rows.Count < 1 Then
                MsgBox("Please select a check first.")
            Else
                Dim viewCheck As New TransactionList
                ' The check is re-read from the database by the grid row's TransactionID so that
                ' its stored Type decides between receipt printing and check printing.
                viewCheck.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Me.gridChecks2.Selected.Rows(0).Cells("TransactionID").Value)
                If viewCheck(0).Type = Transaction.TransactionType.ttRetailCheck Then
                    PrintReceipt(Destination, viewCheck(0).TransactionID, False, True)
                ElseIf viewCheck(0).Type = Transaction.TransactionType.Check Then
                    ' Confirmation is asked only when printing. A voided check gets an extra
                    ' warning, followed by a blank line, ahead of the reprint question.
                    If Destination = ViewPrintEnum.Print Then
                        Dim strPrompt As String = String.Empty
                        If Me.gridChecks2.Selected.Rows(0).Cells("IsVoided").Value = True Then
                            strPrompt += "You are attempting to Reprint a voided Check. This will cause issues when the check is reconciled. Please consider reissuing the check instead." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                        End If
                        strPrompt += "Reprint Check #" & Me.gridChecks2.Selected.Rows(0).Cells("CheckNumber").Value & "?"
                        rv = MsgBox(strPrompt, MsgBoxStyle.YesNo)
                    Else
                        rv = MsgBoxResult.Yes
                    End If
                    If rv = MsgBoxResult.Yes Then
                        PrintCheck(Destination, CLng(Me.gridChecks2.Selected.Rows(0).Cells("TransactionID").Value), False, True, True)
                    End If
                Else
                    MessageBox.Show("Unsupported Transaction Type")
                End If
            End If
        ElseIf _DisplayType = DisplayRegTypeEnum.ACHs Then
            If Me.gridACHs.Selected.Rows.Count > 0 Then
                ' The ACH report is chosen from the row's AddType cell.
                Select Case Me.gridACHs.Selected.Rows(0).Cells("AddType").Value
                    Case Transaction.ACHTypes.SettlementACH
                        RunSettlementAchReport(ViewPrintEnum.View, CInt(Me.gridACHs.Selected.Rows(0).Cells("TransactionID").Value))
                    Case Transaction.ACHTypes.EmailACH
                        RunEmailAchReport(ViewPrintEnum.View, CInt(Me.gridACHs.Selected.Rows(0).Cells("TransactionID").Value))
                    Case Transaction.ACHTypes.PhoneACH
                        RunPhoneACHReport(Destination, CInt(Me.gridACHs.Selected.Rows(0).Cells("TransactionID").Value))
                    Case Transaction.ACHTypes.Partner
                        RunPartnerACHReport(Destination, CInt(Me.gridACHs.Selected.Rows(0).Cells("TransactionID").Value))
                    Case Else
                        ' For any other ACH type, the debit card report runs only for top-level
                        ' rows (ParentTransactionID = 0). Child rows produce nothing.
                        If Me.gridACHs.Selected.Rows(0).Cells("ParentTransactionID").Value = 0 Then
                            Call ACHDebitCardReport(Destination, CLng(Me.gridACHs.Selected.Rows(0).Cells("TransactionID").Value), True)
                        Else
                        End If
                End Select
            Else
                MsgBox("Please select an ACH first.")
            End If
        ElseIf _DisplayType = DisplayRegTypeEnum.Deposits Then
            If Me.gridDeposits.Selected.Rows.Count < 1 Then
                MsgBox("Please select a deposit first.")
            Else

                ' A plain deposit leads to up to three reports in order: deposit ticket, money
                ' counts, then cash drawer transactions. When printing, each report is confirmed
                ' separately; when viewing, all three run.
                Select Case CType(CInt(Me.gridDeposits.Selected.Rows(0).Cells("Type").Value), Transaction.TransactionType)
                    Case Transaction.TransactionType.Deposit
                        If Destination = ViewPrintEnum.Print Then
                            rv = MsgBox("Reprint Deposit Ticket?", MsgBoxStyle.YesNo)
                        Else
                            rv = MsgBoxResult.Yes
                        End If
                        If rv = MsgBoxResult.Yes Then Call RunDepositReport(Destination, CLng(Me.gridDeposits.Selected.Rows(0).Cells("TransactionID").Value))
                        If Destination = ViewPrintEnum.Print Then
                            rv = MsgBox("Reprint Money Count Report?", MsgBoxStyle.YesNo)
                        Else
                            rv = MsgBoxResult.Yes
                        End If
                        If rv = MsgBoxResult.Yes Then
                            'run money counts
                            Dim tran As Transaction = Deposits.Find(CLng(Me.gridDeposits.Selected.Rows(0).Cells("TransactionID").Value))
                            ' The money count report needs the loaded Transaction object, so it is
                            ' skipped when the ID is not in the current Deposits list.
                            If tran IsNot Nothing Then Call modReports.RunMoneyCountsForDepositReport(Destination, tran)
                        End If
                        If Destination = ViewPrintEnum.Print Then
                            rv = MsgBox("Cash Drawer Transactions Report?", MsgBoxStyle.YesNo)
                        Else
                            rv = MsgBoxResult.Yes
                        End If
                        If rv = MsgBoxResult.Yes Then
                            'run cash drawer transactions
                            Dim tran As Transaction = Deposits.Find(CLng(Me.gridDeposits.Selected.Rows(0).Cells("TransactionID").Value))
                            ' The same Find guard is applied, although this report itself takes
                            ' only the ID.
                            If tran IsNot Nothing Then Call modReports.RunCashDrawerTransForDepositReport(Destination, CLng(Me.gridDeposits.Selected.Rows(0).Cells("TransactionID").Value))
                        End If
                    Case Transaction.TransactionType.ACHDeposit
                        ' For ACH deposits the receipt subtype picks the report. Gift card
                        ' deposits also print a receipt, and subtypes not listed here do nothing.
                        Select Case CType(CInt(Me.gridDeposits.Selected.Rows(0).Cells("AddType").Value), Transaction.ACHReceiptTypes)
                            Case Transaction.ACHReceiptTypes.achrGiftCard
                                Call RunGiftCardACHReport(Destination, CInt(Me.gridDeposits.Selected.Rows(0).Cells("TransactionID").Value))
                                PrintReceipt(Destination, CLng(Me.gridDeposits.Selected.Rows(0).Cells("TransactionID").Value), False, True)
                            Case Transaction.ACHReceiptTypes.Settlement
                                Call RunSettlementAchReport(Destination, CInt(Me.gridDeposits.Selected.Rows(0).Cells("TransactionID").Value))
                            Case Transaction.ACHReceiptTypes.achrDirectDeposit
                                Call RunDirectDepositACHReport(Destination, CInt(Me.gridDeposits.Selected.Rows(0).Cells("TransactionID").Value))
                        End Select
                End Select
            End If
        ElseIf _DisplayType = DisplayRegTypeEnum.Reconciles Then
            If Me.gridReconciles.Selected.Rows.Count < 1 Then
                MsgBox("Please select a reconcile first.")
            ElseIf _ReconcileMode AndAlso (_Reconcile.IsDirty Or Checks.IsDirty Or Deposits.IsDirty) Then
                MsgBox("The current reconciliation must be saved first.", MsgBoxStyle.Exclamation)
            Else
                Call RunCheckReconcileReport(Destination, CLng(Me.gridReconciles.Selected.Rows(0).Cells("ReconcileID").Value))
            End If
        ElseIf _DisplayType = DisplayRegTypeEnum.Unprinted_Checks Then
            ' Unlike the other branches, this one uses every selected row and pairs each check
            ' number with its transaction ID.
            Dim numChecks As Integer = gridUnPrintedChecks.Selected.Rows.Count
            Dim toPrint As List(Of CheckTransactionPairs) = New List(Of CheckTransactionPairs)
            If numChecks < 1 Then
                MsgBox("Please select a check first.")
                Return
            End If

            'View Choices
            For i As Integer = 0 To numChecks - 1
                toPrint.Add(New CheckTransactionPairs(gridUnPrintedChecks.Selected.Rows(i).Cells("CheckNumber").Value, gridUnPrintedChecks.Selected.Rows(i).Cells("TransactionID").Value)) 'Create a list to pass to makeChecklist
            Next

            'Sort List by Check Number.
            toPrint.Sort(Function(x, y) x.Check.CompareTo(y.Check))

            ' The pairs are sorted by check number before this call, so MakeCheckList can collapse
            ' runs, e.g. "You are about to print checks 101-103, 107. Proceed?".
            Dim prompt As String = "You are about to print checks " & MakeCheckList(toPrint) & ". Proceed?"
            Dim rslt As MsgBoxResult = MsgBox(prompt, MsgBoxStyle.YesNo, "Printing Unprinted Checks")

            If rslt = MsgBoxResult.Yes Then
                For Each checktransaction As CheckTransactionPairs In toPrint
                    Dim tmpTrans As New TransactionList
                    tmpTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, checktransaction.Transaction)
                    ' Checks print one by one in ascending check-number order.
                    PrintCheck(Destination, CLng(checktransaction.Transaction), False, True, True)
                Next
            End If

            ' The unprinted list is refreshed whether or not the user proceeded.
            LoadUnclearedChecks(False)
            UpdateDisplay()
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Only the checks view can void; the deposits view and other views return silently. A selected
    ''' check proceeds only if it is neither voided nor cleared. Otherwise a message explains why
    ''' and lngTransactionID stays 0.
    ''' </summary>
    Private Sub cmdVoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoid.Click
        Dim rslt As MsgBoxResult
        Dim NoErrors As Boolean = True
        Dim tmpGrid As Infragistics.Win.UltraWinGrid.UltraGrid
        Dim lngTransactionID As Long = 0

        If _ReconcileMode Then
            MsgBox("Items cannot be voided during a reconcile.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If _DisplayType = DisplayRegTypeEnum.Checks Then
            tmpGrid = Me.gridChecks2
        ElseIf _DisplayType = DisplayRegTypeEnum.Deposits Then
            Exit Sub
        Else
            Exit Sub
        End If

        If tmpGrid.Selected.Rows.Count > 0 Then
            If tmpGrid.Selected.Rows(0).Cells("IsVoided").Value = False Then
                If tmpGrid.Selected.Rows(0).Cells("IsCleared").Value = False Then
                    lngTransactionID = CLng(tmpGrid.Selected.Rows(0).Cells("TransactionID").Value)
                Else
                    'need to check if transaction was reconciled on a closed statement that cannot be unreconciled
                    Dim tmpReconcileList As New ReconcileList
                    ' A cleared check's ReconcileID is looked up so the message can name the
                    ' statement date. If the lookup finds nothing, a generic message is shown
                    ' instead.
                    tmpReconcileList.DBFind(ReconcileList.DBFindEnum.ByID, Me.gridChecks2.Selected.Rows(0).Cells("ReconcileID").Value, 0)
                    If tmpReconcileList.Count > 0 Then
                        MsgBox("This item has been reconciled on the " & tmpReconcileList(0).StatementDate.ToShortDateString & _
                               " statement and must be unreconciled on that statement first.", MsgBoxStyle.Exclamation, "Wrong Statement")
                    Else
                        MsgBox("This item has been reconciled on a different statement and must be unreconciled on that statement first.", MsgBoxStyle.Exclamation, "Wrong Statement")
                    End If
                End If
            Else
                MsgBox("This transaction has already been voided.", MsgBoxStyle.Exclamation) : Exit Sub
            End If
        Else
            MsgBox("Please select a transaction first.", MsgBoxStyle.Exclamation) : Exit Sub
        End If

        ' This catches the cleared case above, where a message was shown but no ID was taken.
        If lngTransactionID < 1 Then Exit Sub

        'once an item is voided, depositID is useless. 
        If MsgBox("Are you sure you want to void this transaction?", MsgBoxStyle.YesNo, "Confirm Void") = MsgBoxResult.Yes Then

            Dim tmpTransList As New TransactionList
            tmpTransList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, lngTransactionID)
            Dim tmpTrans As Transaction = tmpTransList(0)

            ' Void returns a transaction ID, which replaces lngTransactionID and is the ID the
            ' receipt below is printed for.
            lngTransactionID = tmpTrans.Void(Nothing, "VOIDING CHECK", False, Now, Now, "", False, Nothing)
            'already done in the void statement
            tmpGrid.Selected.Rows(0).Cells("IsVoided").Value = True
            ' The receipt is always sent to the printer, not to the viewer.
            PrintReceipt(ViewPrintEnum.Print, lngTransactionID, False, False)

        Else
            Exit Sub
        End If

        ' When the positive pay format is BBandT2, the uncleared checks for the cash drawer's bank
        ' account are re-exported after each void. No export is made when there are none.
        If GlobalSettings.UserOptions.PositivePayFormat("") = TFFileIOBase.PositivePayFormats.BBandT2 Then
            Dim pp As New PositivePayBBandT2
            Dim tl As New TransactionList
            Call tl.DBFind(True, TransactionList.DBFindEnum.dbfUnclearedLongIDAndTransactionType, GlobalSettings.CashDrawer.BankAccountID)
            If tl.Count > 0 Then
                pp.Checks = tl
                Call pp.Export()
            End If
        End If

        ' The button state and balance are refreshed only after a confirmed void.
        Call DisplayVoidUnvoid()
        LoadTodayBalance()
    End Sub
    ''' <summary>
    ''' Builds prompt text from check numbers that must already be sorted, collapsing consecutive
    ''' runs into ranges. Example: 101, 102, 103, 107, 110, 111 gives "101-103, 107, 110-111". A
    ''' single check 105 gives "105", and an empty list gives "".
    ''' </summary>
    Private Function MakeCheckList(ByVal CheckTrans As List(Of CheckTransactionPairs)) As String
        Dim strCheckList As String = String.Empty
        Dim lngLastCheck As Integer
        Dim lngConsecCheckCnt As Integer

        ' The guard tests the register's Checks list, not the argument, so an empty Checks list
        ' returns "" even when CheckTrans has entries.
        If Checks.Count > 0 Then
            ' Starting at -10 keeps the first check number from being taken as the continuation of
            ' a run.
            lngLastCheck = -10
            lngConsecCheckCnt = 0
            For Each CheckTran As CheckTransactionPairs In CheckTrans
                If lngLastCheck + 1 = CheckTran.Check Then
                    lngConsecCheckCnt += 1
                Else
                    If strCheckList = String.Empty Then
                        strCheckList = CheckTran.Check.ToString
                        lngConsecCheckCnt = 1
                    Else
                        ' A gap closes the previous run. The run's end is written only if it
                        ' spanned more than one number, and then the new number starts fresh.
                        If lngConsecCheckCnt > 1 Then
                            strCheckList += "-" & lngLastCheck.ToString & ", " & CheckTran.Check.ToString
                        Else
                            strCheckList += ", " & CheckTran.Check.ToString
                        End If
                        lngConsecCheckCnt = 1
                    End If
                End If
                lngLastCheck = CheckTran.Check
            Next
            ' After the loop, a still-open run gets its closing number. Nothing is added for a
            ' single check or when the last number was already appended, so duplicates such as 5,
            ' 5 come out as "5, 5".
            If lngLastCheck > 0 Then
                If CheckTrans.Count > 1 Then
                    If lngConsecCheckCnt > 1 Then
                        strCheckList += "-" & lngLastCheck.ToString
                    Else
                        If Not strCheckList.EndsWith(lngLastCheck.ToString) Then strCheckList += ", " & lngLastCheck.ToString
                    End If
                End If
            End If
        End If

        Return strCheckList
    End Function

    ''' <summary>
    ''' Reissue mirrors void. The selected check must be voided, must not be a remittance check, and
    ''' must not be cleared. Each failure shows its own message and leaves lngTransactionID at 0.
    ''' </summary>
    Private Sub cmdUnvoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnvoid.Click
        Dim rslt As MsgBoxResult
        Dim NoErrors As Boolean = True
        Dim tmpGrid As Infragistics.Win.UltraWinGrid.UltraGrid
        Dim lngTransactionID As Long = 0

        If _ReconcileMode Then
            MsgBox("Items cannot be reissued during a reconcile.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If _DisplayType = DisplayRegTypeEnum.Checks Then
            tmpGrid = Me.gridChecks2
        ElseIf _DisplayType = DisplayRegTypeEnum.Deposits Then

            Exit Sub
        Else
            Exit Sub
        End If

        If tmpGrid.Selected.Rows.Count > 0 Then
            If tmpGrid.Selected.Rows(0).Cells("IsVoided").Value = True Then
                If tmpGrid.Selected.Rows(0).Cells("AddType").Value <> Transaction.CheckTypes.RemittanceCheck Then
                    If tmpGrid.Selected.Rows(0).Cells("IsCleared").Value = False Then
                        lngTransactionID = CLng(tmpGrid.Selected.Rows(0).Cells("TransactionID").Value)
                    Else
                        MsgBox("This transaction has already been cleared and must be uncleared before reissuing.", MsgBoxStyle.Exclamation)
                    End If
                Else
                    MsgBox("You can not reissue a remittance check. You must re-write it from the tag remittance screen.")
                End If
            Else
                MsgBox("This transaction is not voided.", MsgBoxStyle.Exclamation) : Exit Sub
            End If
        Else
            MsgBox("Please select a transaction first.", MsgBoxStyle.Exclamation) : Exit Sub
        End If

        If lngTransactionID < 1 Then Exit Sub

        If MsgBox("Are you sure you want to reissue this transaction?", MsgBoxStyle.YesNo, "Confirm Unvoid") = MsgBoxResult.Yes Then
            Dim tranList As New TransactionList
            Dim tmpTransList As New TransactionList
            Dim tran As Transaction
            tranList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, lngTransactionID)
            tran = tranList(0)
            ' If the newest reissue in this check's chain is not voided, a live replacement
            ' already exists, so a second reissue is refused.
            Dim tmp As Transaction = tran.DBGetLatestReissueTransaction
            If Not tmp.IsVoided Then
                MsgBox("This has already been reissued.")
                Exit Sub
            End If

            ' Checks written under a parent are blocked when that parent is a voided group
            ' release. Other parent types do not block.
            If tran.ParentTransactionID > 0 Then 'has to be group release ticket parent
                Dim grouprelease As New TransactionList
                grouprelease.DBFind(True, TransactionList.DBFindEnum.TransactionByID, tran.ParentTransactionID)
                If grouprelease.Count > 0 Then
                    If grouprelease(0).Type = Transaction.TransactionType.ReleaseGroup AndAlso grouprelease(0).IsVoided = True Then
                        MsgBox("Checks written for a voided group release cannot be reissued.", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                End If
            End If


            ' Reissue is called on the latest reissue transaction, not the original. The receipt
            ' and the reselection below use the original ID.
            tmp.Reissue(Nothing, "Reissuing Check", False, Now, Now, "")
            PrintReceipt(ViewPrintEnum.Print, lngTransactionID, False, False)
            ' After the checks are reloaded and the grids rebound, the row with the original
            ' TransactionID is selected again in the checks grid.
            LoadChecks(False)
            BindGrids()

            For Each tmpRow As Infragistics.Win.UltraWinGrid.UltraGridRow In tmpGrid.Rows
                If tmpRow.Cells("TransactionID").Value = lngTransactionID Then
                    tmpRow.Selected = True
                End If
            Next
        Else
            Exit Sub
        End If

        Call DisplayVoidUnvoid()
        LoadTodayBalance()
    End Sub

#Region "Reports"

    ''' <summary>
    ''' Print shares the same dispatch as View, differing only in the destination, which also turns
    ''' on the reprint confirmations.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ShowReports(ViewPrintEnum.Print)
    End Sub
    
#End Region

End Class
