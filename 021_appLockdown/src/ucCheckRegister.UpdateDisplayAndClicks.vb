' Drives the check register's display and its clicks. Menu items set the display fields
' `_DisplayClr` and `_DisplayUser`, then call `UpdateDisplay`. `UpdateDisplay` brings the menu
' check marks, button visibility, grid stacking and reconcile panels into line with those fields,
' then refreshes the void buttons and reconcile totals and rebinds the grids. In reconcile mode, a
' double-click, Space or Enter on a grid toggles whether the selected row counts as cleared on
' `_Reconcile`. `DisplayReconcileAmount` then totals the cleared items through temporarily swapped
' collection filters and compares them with the statement. The remaining buttons find,
' range-clear, renumber or split items, or open the reconcile screen, which hands its statement
' back through the `StartReconcile` event.
Imports Infragistics.Win.UltraWinGrid
Imports System.Math
Imports System.Drawing.Color
Imports System.Collections.ObjectModel
Imports Infragistics.Win.UltraWinCalendarInfo
Imports Infragistics.Win
Imports libLockdown

Partial Public Class ucCheckRegister
    Inherits System.Windows.Forms.UserControl

    '############################################################
    '######################### Cleared Trans ####################
    '############################################################
    Private Sub mnuTransClearedTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTransClearedTrans.Click
        ' Only the field changes here; `UpdateDisplay` moves the check mark to this item and
        ' rebinds the grids with the new cleared filter.
        _DisplayClr = DisplayClrEnum.Cleared
        UpdateDisplay()
    End Sub

    Private Sub mnuTransUnreconciled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTransUnreconciled.Click
        ' Same pattern as the cleared item: set the field, then let `UpdateDisplay` redraw the
        ' menu and grids from it.
        _DisplayClr = DisplayClrEnum.Unreconciled
        UpdateDisplay()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Starting a `Process` whose file name is a web address hands it to the shell, which opens
        ' it with the default handler instead of running a program.
        Dim proc As New Process()
        proc.StartInfo.FileName = "http://www.helpcenter.example/help/Banking check.html"
        proc.Start()
    End Sub


    Private Sub cmdReconcile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReconcile.Click
        Dim Global_Renamed As New TFGlobals
        Dim lngBankAccountID As Integer

        ' Starts from the cash drawer's default account, so a combo holding zero or one account
        ' always reconciles that default.
        lngBankAccountID = Globals.GlobalSettings.CashDrawer.BankAccountID
        ' With more than one account listed, the user's selection wins; with nothing selected, it
        ' falls back to the default.
        If cmbBankAccount.Items.Count > 1 Then 'user selects the bank account
            If cmbBankAccount.SelectedIndex >= 0 Then
                lngBankAccountID = CInt(cmbBankAccount.SelectedItem.DataValue)
            Else
                lngBankAccountID = Globals.GlobalSettings.CashDrawer.BankAccountID
            End If
        End If
        ' Assigning `_ReconcileScreen` also attaches this control's `StartReconcile` handler,
        ' because that handler is bound to the field through `Handles`.
        _ReconcileScreen = CType(TFGlobals.MainForm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CheckReconcile, False), ucCheckReconcile)
        ' The account is set before `Start` so the screen starts with the chosen account rather
        ' than whatever it held before.
        _ReconcileScreen.BankAccountID = lngBankAccountID
        _ReconcileScreen.Start()
    End Sub


    Private Sub lblView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblView.MouseDown
        ' The point is taken from the mouse event, so the menu opens where the label was pressed,
        ' in the label's own coordinates.
        lblView.ContextMenu.Show(lblView, New System.Drawing.Point(e.X, e.Y))
    End Sub

    Private Sub picViewTriangle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picViewTriangle.MouseDown
        ' The triangle picture opens the same menu as the label, positioned relative to the
        ' picture that was clicked.
        lblView.ContextMenu.Show(picViewTriangle, New System.Drawing.Point(e.X, e.Y))
    End Sub

    Private Sub mnuMyTransactions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMyTransactions.Click
        ' Restricts the register to the current user's transactions; `UpdateDisplay` applies it
        ' and moves the check mark.
        _DisplayUser = DisplayUserEnum.CurrentUser
        UpdateDisplay()
    End Sub

    Private Sub mnuAnyoneTransactions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAnyoneTransactions.Click
        ' Widens the register to every user's transactions, applied through `UpdateDisplay`.
        _DisplayUser = DisplayUserEnum.AllUsers
        UpdateDisplay()
    End Sub

    '############################################################
    '#####################   Updates Display ####################
    '#############################################################
    Public Sub UpdateDisplay()

        ' Every menu check mark and optional button is cleared first, so the `Select Case` blocks
        ' below leave exactly the items for the current settings turned on.
        mnuTransAll.Checked = False
        mnuTransClearedTrans.Checked = False
        mnuTransUnreconciled.Checked = False
        mnuDatesAll.Checked = False
        mnuToday.Checked = False
        mnuDatesCurrentMonth.Checked = False
        mnuDatesLast3Months.Checked = False
        mnuDatesLast12Months.Checked = False
        mnuAllChecks.Checked = False
        mnuACHs.Checked = False
        mnuAllDeposits.Checked = False
        mnuReconciles.Checked = False
        mnuUnprintedChecks.Checked = False

        mnuMyTransactions.Checked = False
        mnuAnyoneTransactions.Checked = False

        cmdView.Visible = False
        cmdPrint.Visible = False
        cmdRenumber.Visible = False
        cmdReconcileRange.Visible = False
        cmdFindCheck.Visible = False
        cmdSplitDeposit.Visible = False

        ' Each register type checks its own menu item, raises its grid above the others and shows
        ' the buttons that apply to it.
        Select Case _DisplayType
            Case DisplayRegTypeEnum.Checks
                mnuAllChecks.Checked = True
                gridChecks2.BringToFront()
                cmdView.Visible = True
                cmdPrint.Visible = True
                ' Renumber is shown here, but `DisplayVoidUnvoid` below hides it again and
                ' re-decides it from the user's rights and the selected row.
                cmdRenumber.Visible = True
                cmdFindCheck.Visible = True
            Case DisplayRegTypeEnum.Deposits
                mnuAllDeposits.Checked = True
                cmdView.Visible = True
                cmdPrint.Visible = True
                ' Split Deposit appears only for users holding the `Deposit` access flag.
                cmdSplitDeposit.Visible = Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Deposit)
                gridDeposits.BringToFront()
            Case DisplayRegTypeEnum.Reconciles
                mnuReconciles.Checked = True
                cmdView.Visible = True
                cmdPrint.Visible = True
            Case DisplayRegTypeEnum.ACHs
                mnuACHs.Checked = True
                cmdView.Visible = True
                cmdPrint.Visible = True
                gridACHs.BringToFront()
            Case DisplayRegTypeEnum.Unprinted_Checks
                mnuUnprintedChecks.Checked = True
                gridUnPrintedChecks.BringToFront()
                cmdView.Visible = False
                cmdPrint.Visible = True
                cmdRenumber.Visible = False
                cmdFindCheck.Visible = False
        End Select

        ' Periods without a case here, such as the current month, leave every date item unchecked.
        Select Case _DisplayPeriod
            Case DisplayPeriodEnum.Today
                mnuToday.Checked = True
            Case DisplayPeriodEnum.Forever
                mnuDatesAll.Checked = True
            Case DisplayPeriodEnum.Last3Months
                mnuDatesLast3Months.Checked = True
            Case DisplayPeriodEnum.Last12Months
                mnuDatesLast12Months.Checked = True
        End Select

        Select Case _DisplayUser
            Case DisplayUserEnum.AllUsers
                mnuAnyoneTransactions.Checked = True
            Case DisplayUserEnum.CurrentUser
                mnuMyTransactions.Checked = True
        End Select

        Select Case _DisplayClr
            Case DisplayClrEnum.All
                mnuTransAll.Checked = True
            Case DisplayClrEnum.Cleared
                mnuTransClearedTrans.Checked = True
            Case DisplayClrEnum.Unreconciled
                mnuTransUnreconciled.Checked = True
        End Select


        ' Reconcile mode swaps the running-balance labels for the statement summary labels. It
        ' also hides the user, date and cleared filter items, because reconciling works on a fixed
        ' set of rows.
        If _ReconcileMode Then
            lblStartBalance.Visible = True
            lblStartBalanceLabel.Visible = True
            lblInterestLabel.Visible = True
            lblInterest.Visible = True
            lblDepositsLabel.Visible = True
            lblDeposits.Visible = True
            lblDeductsLabel.Visible = True
            lblDeducts.Visible = True
            lblChecksLabel.Visible = True
            lblChecks.Visible = True
            lblEndBalanceLabel.Visible = True
            lblEndBalance.Visible = True
            lblStatementDiffLabel.Visible = True
            lblStatementDiff.Visible = True
            lblTodayBalanceLabel.Visible = False
            lblRegisterBalance.Visible = False
            lblLastReconcileLabel.Visible = False
            lblLastReconcile.Visible = False

            mnuAnyoneTransactions.Visible = False
            mnuDatesAll.Visible = False
            mnuDatesCurrentMonth.Visible = False
            mnuDatesLast12Months.Visible = False
            mnuDatesLast3Months.Visible = False
            mnuToday.Visible = False
            mnuMyTransactions.Visible = False
            mnuTransAll.Visible = False
            mnuTransClearedTrans.Visible = False
            mnuTransUnreconciled.Visible = False
            mnuSeparator1.Visible = False
            mnuSeparator2.Visible = False
            mnuSeparator3.Visible = False

            cmdSave.Visible = True
            lblReconcilingLabel.Visible = True
            picReconciling.Visible = True
            ' Range reconciling is offered only for the checks register; the else branch hides it
            ' whenever reconcile mode is off.
            If _DisplayType = DisplayRegTypeEnum.Checks Then cmdReconcileRange.Visible = True
        Else
            lblStartBalance.Visible = False
            lblStartBalanceLabel.Visible = False
            lblInterestLabel.Visible = False
            lblInterest.Visible = False
            lblDepositsLabel.Visible = False
            lblDeposits.Visible = False
            lblDeductsLabel.Visible = False
            lblDeducts.Visible = False
            lblChecksLabel.Visible = False
            lblChecks.Visible = False
            lblEndBalanceLabel.Visible = False
            lblEndBalance.Visible = False
            lblStatementDiffLabel.Visible = False
            lblStatementDiff.Visible = False

            lblTodayBalanceLabel.Visible = True
            lblRegisterBalance.Visible = True

            mnuAnyoneTransactions.Visible = True
            mnuDatesAll.Visible = True
            mnuDatesCurrentMonth.Visible = True
            mnuDatesLast12Months.Visible = True
            mnuDatesLast3Months.Visible = True
            mnuToday.Visible = True
            mnuMyTransactions.Visible = True
            mnuTransAll.Visible = True
            mnuTransClearedTrans.Visible = True
            mnuTransUnreconciled.Visible = True
            mnuSeparator1.Visible = True
            mnuSeparator2.Visible = True
            mnuSeparator3.Visible = True

            cmdSave.Visible = False
            lblReconcilingLabel.Visible = False
            picReconciling.Visible = False
            cmdReconcileRange.Visible = False
        End If

        ' Button refresh runs after the visibility block because it overrides Renumber, Void and
        ' Unvoid set above.
        DisplayVoidUnvoid()
        ' `False` refreshes the totals without offering to save; outside reconcile mode the call
        ' returns at once.
        DisplayReconcileAmount(False)

        ' The grids are bound last, after the display fields have been read into the menus.
        BindGrids()
    End Sub

    ''' <summary>
    ''' Returns the statement's ending balance minus the balance computed from the start balance,
    ''' additions, deductions and the items cleared on `_Reconcile`. Returns 0 without touching the
    ''' labels when not reconciling.
    ''' </summary>
    Private Function DisplayReconcileAmount(ByVal PromptIfBalanced As Boolean) As Long
        'transfers the values from data collection to the reconcile box
        Dim strFilter As String
        Dim lngTotalClrChecks As Long
        Dim strOldFilter As String = Nothing
        Dim strOldSortOrder As String = Nothing
        Dim lngTotalClrDeposits, lngEndBalance, lngTotalClrAmount As Long

        If _ReconcileMode = False Then Exit Function

        'get checks
        Checks.GetFilterSettings(strOldFilter, strOldSortOrder)
        ' Checks and debit card transactions are summed together as outgoing items cleared on this
        ' statement; voided rows are left out.
        strFilter = "(TransactionType = " & Transaction.TransactionType.Check & " OR TransactionType = " & Transaction.TransactionType.DebitCardTransaction & ")" & _
                    " And IsVoided = 0 And IsCleared = 1 And ReconcileID = " & _Reconcile.ReconcileID
        Checks.ActivateFilter(strFilter, "", DataViewRowState.CurrentRows)
        lngTotalClrChecks = Checks.TotalClrAmount(0)   'get the total amount of checks
        Checks.ActivateFilter(strOldFilter, strOldSortOrder, DataViewRowState.CurrentRows)

        'Get ACHs
        _ACHs.GetFilterSettings(strOldFilter, strOldSortOrder)
        strFilter = "TransactionType = " & Transaction.TransactionType.ACH & " AND " & _
                                "IsVoided = 0 and IsCleared = 1 AND ReconcileID = " & _Reconcile.ReconcileID
        _ACHs.ActivateFilter(strFilter, "", DataViewRowState.CurrentRows)
        ' ACH amounts are added onto the check total, so the Checks label and the ending balance
        ' treat them as one outgoing figure.
        lngTotalClrChecks = lngTotalClrChecks + _ACHs.TotalClrAmount(0)   'get the total amount of checks.  Use the clrchecks variable rather than a new one.  This way it will put it all in one figure
        _ACHs.ActivateFilter(strOldFilter, strOldSortOrder, DataViewRowState.CurrentRows)

        'This gets all the cleared deposits
        Deposits.GetFilterSettings(strOldFilter, strOldSortOrder)
        ' Deposits and EFT transactions form the incoming total.
        strFilter = "(TransactionType = " & Transaction.TransactionType.Deposit & " OR TransactionType = " & Transaction.TransactionType.EFT & ") AND " & _
                    "IsVoided = 0 AND IsCleared = 1 AND ReconcileID = " & _Reconcile.ReconcileID
        Deposits.ActivateFilter(strFilter, "", DataViewRowState.CurrentRows)
        lngTotalClrDeposits = Deposits.TotalClrAmount(0)
        Deposits.ActivateFilter(strOldFilter, strOldSortOrder, DataViewRowState.CurrentRows)

        'This sets what is requested to the label
        lblStartBalance.Text = MoneyFormatShort(_Reconcile.StartBalanceStatement)
        lblInterest.Text = MoneyFormatShort(_Reconcile.AmountAdditions)
        lblDeducts.Text = MoneyFormatShort(-_Reconcile.AmountDeductions)
        ' Long amounts get a smaller font so they fit the label; the threshold is 11 characters
        ' here and 10 for deposits.
        If lblDeducts.Text.Length > 11 Then
            lblDeducts.Font = New System.Drawing.Font("Arial", 8)
        End If
        lblDeposits.Text = MoneyFormatShort(lngTotalClrDeposits)
        If lblDeposits.Text.Length > 10 Then
            lblDeposits.Font = New System.Drawing.Font("Arial", 8)
        End If
        lblChecks.Text = MoneyFormatShort(-lngTotalClrChecks)
        ' Example: a start of 1000, additions of 5, deposits of 300, checks of 200 and deductions
        ' of 10 give an ending balance of 1095.
        lngEndBalance = _Reconcile.StartBalanceStatement + _Reconcile.AmountAdditions + lngTotalClrDeposits - lngTotalClrChecks - _Reconcile.AmountDeductions
        lblEndBalance.Text = MoneyFormatShort(lngEndBalance)


        'this checks to see if they amount reconciled is the same as the end balance
        lngTotalClrAmount = _Reconcile.EndBalanceStatement - lngEndBalance
        lblStatementDiff.Text = MoneyFormat(lngTotalClrAmount)
        If lngTotalClrAmount <> 0 Then
            lblStatementDiff.ForeColor = Red
        Else
            lblStatementDiff.ForeColor = lblStatementDiffLabel.ForeColor
            ' Only callers passing `True`, which are the item toggles and range reconcile, are
            ' offered to save and print once the difference reaches zero.
            If PromptIfBalanced Then
                Select Case MsgBox("The statement is completely balanced." & vbCrLf & vbCrLf & "Would you like to automatically save and print now?", vbYesNo)
                    Case Is = MsgBoxResult.Yes
                        ' Saving happens before the report runs, so the printed report is made
                        ' after the reconcile updates are stored.
                        SaveReconcileUpdates()
                        RunCheckReconcileReport(ViewPrintEnum.Print, _Reconcile.ReconcileID)
                End Select
            End If
        End If
        Return lngTotalClrAmount
    End Function

    Private Sub DisplayVoidUnvoid()
        ' All three buttons start hidden. Users without the `ChangeCheckNumber` right return here
        ' and see none of them.
        cmdVoid.Visible = False
        cmdUnvoid.Visible = False
        cmdRenumber.Visible = False

        If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ChangeCheckNumber) = False Then Return

        ' In the checks view, Renumber is offered only when the first selected row is not voided.
        ' In reconcile mode this is the only button that can appear.
        If _DisplayType = DisplayRegTypeEnum.Checks Then
            If gridChecks2.Selected.Rows.Count > 0 Then
                If gridChecks2.Selected.Rows(0).Cells("IsVoided").Value = False Then
                    cmdRenumber.Visible = True
                End If
            End If
        End If

        'enables the void/unvoid buttons when not in reconcile mode
        If _ReconcileMode Then Return

        Select Case _DisplayType
            Case DisplayRegTypeEnum.Checks
                ' Outside reconcile mode, Void shows for an unvoided selected check. Unvoid shows
                ' otherwise, including when nothing is selected.
                If gridChecks2.Selected.Rows.Count > 0 AndAlso gridChecks2.Selected.Rows(0).Cells("IsVoided").Value = False Then
                    cmdVoid.Visible = True
                    cmdUnvoid.Visible = False
                Else
                    cmdVoid.Visible = False
                    cmdUnvoid.Visible = True
                End If
                ' Outside reconcile mode, the checks view shows Renumber whatever the selection,
                ' overriding the choice made above.
                cmdRenumber.Visible = True
            ' The deposits view shows none of these buttons.
            Case DisplayRegTypeEnum.Deposits
        End Select

    End Sub

    Private Sub ACHClick()
        'Only toggles checks when in reconcile mode
        If _ReconcileMode Then

            ' A zero difference means the statement already balances, so toggling more items needs
            ' confirmation. Any answer but Yes, including Cancel, stops here.
            If DisplayReconcileAmount(False) = 0 Then 'runs amount dif
                If MsgBox("This statement is already balanced.  Reconciling other items could cause it to be unbalanced." & vbCrLf & vbCrLf & "Are you sure you want to do this?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If

            If gridACHs.Selected.Rows.Count > 0 Then
                ' Voided items never toggle; only the first selected row is considered.
                If gridACHs.Selected.Rows(0).Cells("IsVoided").Value = True Then
                    MsgBox("This item is voided and cannot be marked reconciled.", MsgBoxStyle.Exclamation, "Voided Item")
                Else
                    If gridACHs.Selected.Rows(0).Cells("IsCleared").Value = True Then
                        ' An item cleared on this statement is uncleared by resetting `IsCleared`
                        ' alone. The totals filter on `IsCleared = 1`, so it drops out of them.
                        If gridACHs.Selected.Rows(0).Cells("ReconcileID").Value = _Reconcile.ReconcileID Then
                            gridACHs.Selected.Rows(0).Cells("IsCleared").Value = False
                        Else
                            'Check to see on which statement it is cleared
                            Dim tblReconcileList As New ReconcileList
                            ' For an item cleared on another statement, the statement is looked up
                            ' by that row's `ReconcileID` so the message can name its date. An
                            ' empty lookup falls back to a general message.
                            tblReconcileList.DBFind(ReconcileList.DBFindEnum.ByID, gridACHs.Selected.Rows(0).Cells("ReconcileID").Value, 0)
                            If tblReconcileList.Count > 0 Then
                                MsgBox("This item has been reconciled on the " & tblReconcileList.Item(0).StatementDate.ToShortDateString & " statement and must be unreconciled on that statement first.", MsgBoxStyle.Exclamation, "Wrong Statement")
                            Else
                                MsgBox("This item has been reconciled on a different statement and must be unreconciled on that statement first.", MsgBoxStyle.Exclamation, "Wrong Statement")
                            End If
                        End If
                    Else
                        ' Clearing ties the row to this statement: the cleared amount is copied
                        ' from the written amount and the cleared date is the statement date.
                        gridACHs.Selected.Rows(0).Cells("IsCleared").Value = True
                        gridACHs.Selected.Rows(0).Cells("ReconcileID").Value = _Reconcile.ReconcileID.ToString
                        gridACHs.Selected.Rows(0).Cells("ClrAmount").Value = gridACHs.Selected.Rows(0).Cells("WriteAmount").Value
                        gridACHs.Selected.Rows(0).Cells("DateCleared").Value = _Reconcile.StatementDate
                    End If
                End If
            End If
        End If
        ' Totals are recomputed after the toggle with the balanced prompt enabled; outside
        ' reconcile mode the call returns without doing anything.
        DisplayReconcileAmount(True) 'updates amound of dif on screen
    End Sub


    Private Sub CheckClick()
        'Only toggles checks when in reconcile mode
        If _ReconcileMode Then

            ' Same flow as `ACHClick`, applied to the checks grid; the confirmation guards against
            ' unbalancing a balanced statement.
            If DisplayReconcileAmount(False) = 0 Then 'runs amount dif
                If MsgBox("This statement is already balanced.  Reconciling other items could cause it to be unbalanced." & vbCrLf & vbCrLf & "Are you sure you want to do this?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If

            If gridChecks2.Selected.Rows.Count > 0 Then
                If gridChecks2.Selected.Rows(0).Cells("IsVoided").Value = True Then
                    MsgBox("This item is voided and cannot be marked reconciled.", MsgBoxStyle.Exclamation, "Voided Item")
                Else
                    If gridChecks2.Selected.Rows(0).Cells("IsCleared").Value = True Then
                        ' Only a statement's own items can be uncleared from it; items cleared
                        ' elsewhere must be undone on that other statement.
                        If gridChecks2.Selected.Rows(0).Cells("ReconcileID").Value = _Reconcile.ReconcileID Then
                            gridChecks2.Selected.Rows(0).Cells("IsCleared").Value = False
                        Else
                            'Check to see on which statement it is cleared
                            Dim tblReconcileList As New ReconcileList
                            tblReconcileList.DBFind(ReconcileList.DBFindEnum.ByID, gridChecks2.Selected.Rows(0).Cells("ReconcileID").Value, 0)
                            If tblReconcileList.Count > 0 Then
                                MsgBox("This item has been reconciled on the " & tblReconcileList.Item(0).StatementDate.ToShortDateString & " statement and must be unreconciled on that statement first.", MsgBoxStyle.Exclamation, "Wrong Statement")
                            Else
                                MsgBox("This item has been reconciled on a different statement and must be unreconciled on that statement first.", MsgBoxStyle.Exclamation, "Wrong Statement")
                            End If
                        End If
                    Else
                        ' Clearing copies `WriteAmount` into `ClrAmount`, and the totals sum
                        ' `ClrAmount`, so the cleared value is what the register shows as written.
                        gridChecks2.Selected.Rows(0).Cells("IsCleared").Value = True
                        gridChecks2.Selected.Rows(0).Cells("ReconcileID").Value = _Reconcile.ReconcileID.ToString
                        gridChecks2.Selected.Rows(0).Cells("ClrAmount").Value = gridChecks2.Selected.Rows(0).Cells("WriteAmount").Value
                        gridChecks2.Selected.Rows(0).Cells("DateCleared").Value = _Reconcile.StatementDate
                    End If
                End If
            End If

            DisplayReconcileAmount(True) 'updates amound of dif on screen
        End If
        ' Void and Renumber are re-evaluated because the selected row may have changed state.
        DisplayVoidUnvoid()
    End Sub

    '############################################################
    '####################### Grid Clicks ########################
    '############################################################

    Private Sub gridChecks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridChecks2.Click
        ' A click can change the selected row, and the void and renumber buttons depend on that
        ' row.
        DisplayVoidUnvoid()
    End Sub

    Private Sub DepositClick()
        If _ReconcileMode Then
            ' Same toggle flow as checks, applied to the deposits grid.
            If DisplayReconcileAmount(False) = 0 Then
                If MsgBox("This statement is already balanced.  Reconciling other items could cause it to be unbalanced." & vbCrLf & vbCrLf & "Are you sure you want to do this?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If

            If gridDeposits.Selected.Rows.Count > 0 Then
                ' A voided deposit is refused rather than toggled.
                If gridDeposits.Selected.Rows(0).Cells("IsVoided").Value = True Then
                    MsgBox("This item is voided and cannot be marked reconciled.", MsgBoxStyle.Exclamation, "Voided Item")
                Else
                    If gridDeposits.Selected.Rows(0).Cells("IsCleared").Value = True Then
                        ' A deposit cleared on this statement is uncleared; one cleared on another
                        ' statement is reported instead.
                        If gridDeposits.Selected.Rows(0).Cells("ReconcileID").Value = _Reconcile.ReconcileID Then
                            gridDeposits.Selected.Rows(0).Cells("IsCleared").Value = False
                        Else
                            'Check to see on which statement it is cleared
                            Dim tblReconcileList As New ReconcileList
                            tblReconcileList.DBFind(ReconcileList.DBFindEnum.ByID, gridDeposits.Selected.Rows(0).Cells("ReconcileID").Value, 0)
                            If tblReconcileList.Count > 0 Then
                                MsgBox("This item has been reconciled on the " & tblReconcileList.Item(0).StatementDate.ToShortDateString & " statement and must be unreconciled on that statement first.", MsgBoxStyle.Exclamation, "Wrong Statement")
                            Else
                                MsgBox("This item has been reconciled on a different statement and must be unreconciled on that statement first.", MsgBoxStyle.Exclamation, "Wrong Statement")
                            End If
                        End If
                    Else
                        ' Marks the deposit cleared on this statement at its written amount and
                        ' the statement date.
                        gridDeposits.Selected.Rows(0).Cells("IsCleared").Value = True
                        gridDeposits.Selected.Rows(0).Cells("ReconcileID").Value = _Reconcile.ReconcileID.ToString
                        gridDeposits.Selected.Rows(0).Cells("ClrAmount").Value = gridDeposits.Selected.Rows(0).Cells("WriteAmount").Value
                        gridDeposits.Selected.Rows(0).Cells("DateCleared").Value = _Reconcile.StatementDate
                    End If
                End If
            End If
            ' Recomputes the difference and, when it reaches zero, offers to save and print.
            DisplayReconcileAmount(True) 'updates amound of dif on screen
        End If
        DisplayVoidUnvoid()
    End Sub


    Private Sub gridDeposits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridDeposits.Click
        ' Refreshes the buttons after a click on a deposit row.
        DisplayVoidUnvoid()
    End Sub

    Private Sub gridChecks2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridChecks2.DoubleClick
        ' A double click on a header or scroll bar only sorts or scrolls.
        If Not ChecksGridDoubleClickFlag Then CheckClick()
    End Sub

    Private Sub gridChecks2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridChecks2.KeyPress
        ' Space and Enter toggle the selected row like a double-click does. Marking the key
        ' handled stops the grid from also acting on it.
        If e.KeyChar = " "c Or e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            CheckClick()
        End If
    End Sub

    Private Sub gridDeposits_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridDeposits.DoubleClick
        ' The flag screens out double-clicks that should not toggle a deposit.
        If Not DepositsGridDoubleClickFlag Then DepositClick()
    End Sub

    Private Sub gridDeposits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridDeposits.KeyPress
        ' Keyboard equivalent of double-clicking a deposit.
        If e.KeyChar = " "c Or e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            DepositClick()
        End If
    End Sub

    Private Sub gridACHs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridACHs.DoubleClick
        ' ACH double-clicks are screened by the same flag used for the checks grid.
        If Not ChecksGridDoubleClickFlag Then ACHClick()
    End Sub

    Private Sub gridACHs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridACHs.KeyPress
        ' Keyboard equivalent of double-clicking an ACH row.
        If e.KeyChar = " "c Or e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            ACHClick()
        End If
    End Sub

    Private Sub cmbBankAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBankAccount.SelectionChangeCommitted
        ' Picking another account reloads the register's transactions.
        LoadTransactions()
    End Sub

    ''' <summary>
    ''' The reconcile screen hands over the statement it saved; the register then clears items
    ''' against it.
    ''' </summary>
    Private Sub _ReconcileScreen_StartReconcile(ByVal Reconcile As Reconcile) Handles _ReconcileScreen.StartReconcile
        ReconcileMode(Reconcile)
    End Sub

    Private Sub cmdFindCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindCheck.Click
        ' `Trim` on the input means an all-blank entry counts as empty and the search is cancelled
        ' silently.
        Dim strNumber As String = InputBox("Check number to find:", "Find Check").Trim
        If strNumber.Length = 0 Then Exit Sub
        If Not IsNumeric(strNumber) Then
            MsgBox("Please enter a check number.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The search covers only rows in the grid's current view and stops at the first match.
        ' `CLng` rounds a decimal entry, so 12.6 matches check 13.
        For Each row As UltraGridRow In gridChecks2.Rows
            If CLng(row.Cells("CheckNumber").Value) = CLng(strNumber) Then
                ' The existing selection is dropped so the found check becomes the only selected
                ' and active row, and the buttons follow it.
                gridChecks2.Selected.Rows.Clear()
                row.Selected = True
                gridChecks2.ActiveRow = row
                DisplayVoidUnvoid()
                Exit Sub
            End If
        Next
        MsgBox("Check #" & strNumber & " is not in the current view.", MsgBoxStyle.Exclamation, "Check Not Found")
    End Sub

    ''' <summary>
    ''' Marks every uncleared, unvoided check of a number range cleared on the open statement.
    ''' </summary>
    Private Sub cmdReconcileRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReconcileRange.Click
        ' Ranges apply only while a statement is being reconciled, since cleared rows are stamped
        ' with `_Reconcile`.
        If Not _ReconcileMode Then Exit Sub
        Dim strFirst As String = InputBox("First check number of the range:", "Reconcile Range").Trim
        If Not IsNumeric(strFirst) Then Exit Sub
        ' The last-number prompt defaults to the first number, so accepting it clears a single
        ' check.
        Dim strLast As String = InputBox("Last check number of the range:", "Reconcile Range", strFirst).Trim
        If Not IsNumeric(strLast) Then Exit Sub
        If CLng(strLast) < CLng(strFirst) Then
            MsgBox("The last check number must not be lower than the first.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The range is inclusive: 100 to 105 covers six numbers. Voided checks and checks already
        ' cleared, on any statement, are skipped.
        For Each row As UltraGridRow In gridChecks2.Rows
            Dim lngNumber As Long = CLng(row.Cells("CheckNumber").Value)
            If lngNumber >= CLng(strFirst) AndAlso lngNumber <= CLng(strLast) AndAlso row.Cells("IsVoided").Value = False AndAlso row.Cells("IsCleared").Value = False Then
                row.Cells("IsCleared").Value = True
                row.Cells("ReconcileID").Value = _Reconcile.ReconcileID.ToString
                row.Cells("ClrAmount").Value = row.Cells("WriteAmount").Value
                row.Cells("DateCleared").Value = _Reconcile.StatementDate
            End If
        Next
        ' Prompts to save and print if the range leaves the statement balanced.
        DisplayReconcileAmount(True)
    End Sub

    Private Sub cmdRenumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRenumber.Click
        If gridChecks2.Selected.Rows.Count < 1 Then
            MsgBox("Please select a check first.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim row As UltraGridRow = gridChecks2.Selected.Rows(0)
        Dim strNumber As String = InputBox("New number for check #" & row.Cells("CheckNumber").Value & ":", "Renumber Check").Trim
        If strNumber.Length = 0 Then Exit Sub
        ' Non-numeric entries and numbers below 1 are refused.
        If Not IsNumeric(strNumber) OrElse CLng(strNumber) < 1 Then
            MsgBox("Please enter a check number.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The transaction is found in the `Checks` collection by the row's `TransactionID`. If
        ' none is found, nothing changes.
        Dim tran As Transaction = Checks.Find(CLng(row.Cells("TransactionID").Value))
        If tran Is Nothing Then Exit Sub
        ' The transaction wraps the grid's own row, so the grid shows the new number at once.
        tran.CheckNumber = CLng(strNumber)
        ' The new number is written to the database, then the grid is repainted to show it.
        tran.DBUpdate()
        gridChecks2.Refresh()
    End Sub

    Private Sub cmdSplitDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSplitDeposit.Click
        If gridDeposits.Selected.Rows.Count < 1 Then
            MsgBox("Please select a deposit first.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The selected deposit's transaction is looked up by ID; a missing one ends the command
        ' quietly.
        Dim tran As Transaction = Deposits.Find(CLng(gridDeposits.Selected.Rows(0).Cells("TransactionID").Value))
        If tran Is Nothing Then Exit Sub
        Dim frm As New frmBankDepositSplit
        frm.OrigBankDeposit = tran
        ' The split form is modal, so the reload below runs only after it closes.
        frm.ShowDialog()
        ' Transactions are reloaded with the current reconcile flag, so the split rows appear
        ' without leaving reconcile mode.
        LoadTransactions(_ReconcileMode)
    End Sub

End Class
