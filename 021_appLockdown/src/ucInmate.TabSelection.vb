' Keeps the inmate control's side task panel matched to the selected tab and supplies a few small
' helpers for that control. On every tab change the handler hides all task groups and turns off
' card events, then the matching case shows and sets up only the groups and items that tab uses,
' based on user options and the current user's permissions. It then starts that tab's loader, and
' DisableEmptyBarGroups runs last. The helpers fill default report dates, let only one panel group
' stay expanded, move the account finder in the tab order, limit the gender box to F or M, and
' decide whether bonds block an action.
Imports libLockdown
Imports libLockdown.Globals
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Only groups are reset on entry, not items, so any item a case does not set keeps whatever
    ''' visibility the last tab gave it. For example, the Debt case never sets Pay Off, so Pay Off
    ''' stays as the Payments case left it.
    ''' </summary>
    Private Sub UltraTabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl1.SelectedTabChanged
        UltraExplorerBar1.Groups("Transactions").Visible = False
        UltraExplorerBar1.Groups("Common Tasks").Visible = False
        UltraExplorerBar1.Groups("Reports").Visible = False
        UltraExplorerBar1.Groups("Debt Tasks").Visible = False
        UltraExplorerBar1.Groups("Bond Tasks").Visible = False
        UltraExplorerBar1.Groups("Property Tasks").Visible = False
        UltraExplorerBar1.Groups("WR Debit Card").Visible = False
        UltraExplorerBar1.Groups("TRIP Tasks").Visible = False
        ' PickTicket is the only item reset here because only the Orders case turns it on. Without
        ' this, the ticket item would still show after moving from Orders to a tab that also
        ' reveals Common Tasks, such as Holds or Reports.
        UltraExplorerBar1.Groups("Common Tasks").Items("PickTicket").Visible = False
        ' Card events are switched off for every tab and switched back on only in the Account case
        ' below.
        DisableCardEvents()

        ' A tab key not listed here leaves every group hidden. Only DisableEmptyBarGroups then
        ' runs.
        Select Case e.Tab.Key
            Case "Account"
                EnableCardEvents()
                ShowMainBar()
                ' Menu item to launch the card enrollment screen goes here because there is no way for using the Add event if they've created an account
                If GlobalSettings.UserOptions.DebitWorkReleaseEnabled AndAlso GlobalSettings.UserOptions.DebitCardsEnabled AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.WRDebitCards) Then
                    UltraExplorerBar1.Groups("WR Debit Card").Visible = True
                    ' Enroll and Graduate show only when DebitCardLibrary is 0, and Store Card
                    ' only when it is 1. Any other value leaves the group visible with all three
                    ' items hidden.
                    UltraExplorerBar1.Groups("WR Debit Card").Items("Enroll").Visible = GlobalSettings.UserOptions.DebitCardLibrary = 0
                    UltraExplorerBar1.Groups("WR Debit Card").Items("Graduate").Visible = GlobalSettings.UserOptions.DebitCardLibrary = 0
                    UltraExplorerBar1.Groups("WR Debit Card").Items("Store Card").Visible = GlobalSettings.UserOptions.DebitCardLibrary = 1
                End If

                ' The active plan is fetched again on every visit to this tab, so the label
                ' follows changes made elsewhere. When payment plans are disabled, neither the
                ' label nor _CurrentPlan is touched.
                If _PaymentPlansEnabled Then
                    _CurrentPlan = _Inmate.GetActivePaymentPlan
                    If _CurrentPlan IsNot Nothing Then
                        lblActivePlan.Visible = True
                    Else
                        lblActivePlan.Visible = False
                    End If
                End If
            Case "Transactions"
                ' The Transactions and Orders tabs need an entity ID above zero. For zero or less,
                ' the task group stays hidden and the list is made invisible instead of being
                ' started.
                If _Inmate.EntityID > 0 Then
                    UltraExplorerBar1.Groups("Common Tasks").Visible = True
                    UltraExplorerBar1.Groups("Common Tasks").Expanded = True
                    UltraExplorerBar1.Groups("Common Tasks").Items("Payments").Visible = True
                    UltraExplorerBar1.Groups("Common Tasks").Items("Export Deposit").Visible = GlobalSettings.UserOptions.PrevatekDepositInterfaceEnabled Or GlobalSettings.UserOptions.JailTrackerDepositInterfaceEnabled
                    ' Pay Stub is only ever switched on here, never off. If the payroll condition
                    ' fails, the item keeps the state an earlier tab gave it, for example hidden
                    ' after Orders or Holds.
                    If GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.RFDatabase And GlobalSettings.UserOptions.ResidentWorkerFundID <> 0 Then
                        UltraExplorerBar1.Groups("Common Tasks").Items("Pay Stub").Visible = True
                    End If
                    If PreBookingSetup() Then
                        UltraExplorerBar1.Groups("Common Tasks").Items("PreBookingDetails").Visible = True
                    Else
                        UltraExplorerBar1.Groups("Common Tasks").Items("PreBookingDetails").Visible = False
                    End If
                    If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.FixMyTrans) Then UltraExplorerBar1.Groups("Common Tasks").Items("FixTransaction").Visible = False Else UltraExplorerBar1.Groups("Common Tasks").Items("FixTransaction").Visible = True
                    If Not (GlobalSettings.UserOptions.EnableHoldInterface = True AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.RemoveHolds)) Then UltraExplorerBar1.Groups("Common Tasks").Items("Release Hold").Visible = False Else UltraExplorerBar1.Groups("Common Tasks").Items("Release Hold").Visible = True
                    UltraExplorerBar1.Groups("Common Tasks").Items("Release All Holds").Visible = False
                    If GlobalSettings.UserOptions.PrintOptions.PrintWindowReceipt Then UltraExplorerBar1.Groups("Common Tasks").Items("Window Receipt").Visible = True Else UltraExplorerBar1.Groups("Common Tasks").Items("Window Receipt").Visible = False
                    ' The design-time check keeps the designer from binding the entity and
                    ' starting the list's data load.
                    If Not Me.DesignMode Then
                        UcTransactionList1.Visible = True
                        UcTransactionList1.DisplayEntity = _Inmate
                        ' A setting of -1 falls back to the last-30-days period. Any other number
                        ' is assigned straight to DisplayPeriod as a DisplayPeriodEnum value.
                        If GlobalSettings.UserOptions.DefaultTransactionGridSpan = -1 Then
                            UcTransactionList1.DisplayPeriod = ucTransactionList.DisplayPeriodEnum.Last30Days
                        Else
                            UcTransactionList1.DisplayPeriod = GlobalSettings.UserOptions.DefaultTransactionGridSpan
                        End If
                        ' Start is called only after DisplayEntity and DisplayPeriod are set, so
                        ' the list loads with this inmate and the chosen span.
                        UcTransactionList1.Start()
                    End If
                Else
                    UcTransactionList1.Visible = False
                End If
            Case "Debt"
                UltraExplorerBar1.Groups("Debt Tasks").Visible = True
                UltraExplorerBar1.Groups("Debt Tasks").Expanded = True
                ' Pay With Hold needs the hold interface option plus all three permissions: create
                ' holds, remove holds and receive money. Missing any one of them hides it.
                If GlobalSettings.UserOptions.EnableHoldInterface = True AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CreateHolds) AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.RemoveHolds) AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ReceiveMoney) Then UltraExplorerBar1.Groups("Debt Tasks").Items("Pay With Hold").Visible = True Else UltraExplorerBar1.Groups("Debt Tasks").Items("Pay With Hold").Visible = False
                UltraExplorerBar1.Groups("Debt Tasks").Items("Payment").Visible = True
                UltraExplorerBar1.Groups("Debt Tasks").Items("Writeoff").Visible = True
                UltraExplorerBar1.Groups("Debt Tasks").Items("SendToCollection").Visible = True
                UltraExplorerBar1.Groups("Debt Tasks").Items("Debt Letter").Visible = True
                UltraExplorerBar1.Groups("Debt Tasks").Items("View Debt").Visible = True
                UltraExplorerBar1.Groups("Debt Tasks").Items("Print Debt").Visible = True
                If Not GlobalSettings.UserOptions.EnableBookingKiosk Then UltraExplorerBar1.Groups("Debt Tasks").Items("Kiosk Entry1").Visible = False Else UltraExplorerBar1.Groups("Debt Tasks").Items("Kiosk Entry1").Visible = True
                ' This overrides the unconditional True set a few lines above, so SendToCollection
                ' ends up visible only with the collection-transfer permission.
                If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CollectionAgencyDebtTransfer) Then UltraExplorerBar1.Groups("Debt Tasks").Items("SendToCollection").Visible = True Else UltraExplorerBar1.Groups("Debt Tasks").Items("SendToCollection").Visible = False
                ' The TRIP group is only ever shown here. It was already hidden at the top of the
                ' handler, so when the option is off it simply stays hidden.
                If GlobalSettings.UserOptions.TripOrSDCEnabled Then
                    UltraExplorerBar1.Groups("TRIP Tasks").Visible = True
                    UltraExplorerBar1.Groups("TRIP Tasks").Expanded = True
                End If
                ' Waive is hidden on the Debt tab. The Payments case is the only place that shows
                ' it.
                UltraExplorerBar1.Groups("Debt Tasks").Items("Waive").Visible = False
                SecurityDisplay()
                StartDebtTab()
            Case "Bonds"
                UltraExplorerBar1.Groups("Bond Tasks").Visible = True
                UltraExplorerBar1.Groups("Bond Tasks").Expanded = True
                StartBondsTab()
            Case "Orders"
                ' The Orders tab hides every Common Tasks item it knows of except PickTicket.
                ' PickTicket appears only when the receipt format option equals 8.
                If _Inmate.EntityID > 0 Then
                    UltraExplorerBar1.Groups("Common Tasks").Visible = True
                    UltraExplorerBar1.Groups("Common Tasks").Items("Payments").Visible = False
                    UltraExplorerBar1.Groups("Common Tasks").Items("ExportDebt").Visible = False
                    UltraExplorerBar1.Groups("Common Tasks").Expanded = True
                    UltraExplorerBar1.Groups("Common Tasks").Items("FixTransaction").Visible = False
                    UltraExplorerBar1.Groups("Common Tasks").Items("Export Deposit").Visible = False
                    UltraExplorerBar1.Groups("Common Tasks").Items("Release Hold").Visible = False
                    UltraExplorerBar1.Groups("Common Tasks").Items("Release All Holds").Visible = False
                    UltraExplorerBar1.Groups("Common Tasks").Items("Pay Stub").Visible = False
                    UltraExplorerBar1.Groups("Common Tasks").Items("Window Receipt").Visible = False
                    UltraExplorerBar1.Groups("Common Tasks").Items("PreBookingDetails").Visible = False
                    If GlobalSettings.UserOptions.INVResidentReceiptFormat = 8 Then
                        UltraExplorerBar1.Groups("Common Tasks").Items("PickTicket").Visible = True
                    Else
                        UltraExplorerBar1.Groups("Common Tasks").Items("PickTicket").Visible = False
                    End If
                    UcOrderList1.Visible = True
                    UcOrderList1.DisplayEntity = _Inmate
                    ' As with the transaction list, the entity is assigned before Start so the
                    ' order list loads for this inmate.
                    UcOrderList1.Start()
                Else
                    UcOrderList1.Visible = False
                End If
            ' Unlike Transactions and Orders, the Holds tab sets up its items and calls
            ' StartHoldsTab without checking EntityID.
            Case "Holds"
                ' Visibility for menu items in explorer bar
                UltraExplorerBar1.Groups("Common Tasks").Expanded = True
                UltraExplorerBar1.Groups("Common Tasks").Visible = True
                UltraExplorerBar1.Groups("Common Tasks").Items("Payments").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("ExportDebt").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Export Deposit").Visible = False
                ' Both release items follow the remove-holds permission together. Here Release All
                ' Holds can be shown, which the Transactions case always hides.
                If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.RemoveHolds) = False Then
                    UltraExplorerBar1.Groups("Common Tasks").Items("Release Hold").Visible = False
                    UltraExplorerBar1.Groups("Common Tasks").Items("Release All Holds").Visible = False
                Else
                    UltraExplorerBar1.Groups("Common Tasks").Items("Release Hold").Visible = True
                    UltraExplorerBar1.Groups("Common Tasks").Items("Release All Holds").Visible = True
                End If
                UltraExplorerBar1.Groups("Common Tasks").Items("Pay Stub").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Window Receipt").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("PreBookingDetails").Visible = False
                If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.FixMyTrans) Then UltraExplorerBar1.Groups("Common Tasks").Items("FixTransaction").Visible = False Else UltraExplorerBar1.Groups("Common Tasks").Items("FixTransaction").Visible = True
                StartHoldsTab()
            ' The Reports tab shows Common Tasks with every listed item hidden. It then sets the
            ' report date range from the account's transactions.
            Case "Reports"
                UltraExplorerBar1.Groups("Common Tasks").Visible = True
                UltraExplorerBar1.Groups("Common Tasks").Items("Payments").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("ExportDebt").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Expanded = True
                UltraExplorerBar1.Groups("Common Tasks").Items("FixTransaction").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Export Deposit").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Release Hold").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Release All Holds").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Pay Stub").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Window Receipt").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("PreBookingDetails").Visible = False
                LoadDefaultReportDates()
            Case "Restrictions"
                StartRestrictionsTab()
            Case "Jobs"
                StartJobsTab()
            ' The Payments tab reuses Debt Tasks with the opposite item set: Pay Off and Waive are
            ' shown, and the items the Debt tab shows are hidden.
            Case "Payments"
                UltraExplorerBar1.Groups("Common Tasks").Visible = True
                UltraExplorerBar1.Groups("Common Tasks").Items("Payments").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("ExportDebt").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Expanded = True
                UltraExplorerBar1.Groups("Common Tasks").Items("FixTransaction").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Export Deposit").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Release Hold").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Release All Holds").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Pay Stub").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("Window Receipt").Visible = False
                UltraExplorerBar1.Groups("Common Tasks").Items("PreBookingDetails").Visible = False
                UltraExplorerBar1.Groups("Debt Tasks").Visible = True
                UltraExplorerBar1.Groups("Debt Tasks").Items("Pay Off").Visible = True
                UltraExplorerBar1.Groups("Debt Tasks").Items("Payment").Visible = False
                UltraExplorerBar1.Groups("Debt Tasks").Items("Writeoff").Visible = False
                UltraExplorerBar1.Groups("Debt Tasks").Items("SendToCollection").Visible = False
                UltraExplorerBar1.Groups("Debt Tasks").Items("Debt Letter").Visible = False
                UltraExplorerBar1.Groups("Debt Tasks").Items("View Debt").Visible = False
                UltraExplorerBar1.Groups("Debt Tasks").Items("Print Debt").Visible = False
                UltraExplorerBar1.Groups("Debt Tasks").Items("Kiosk Entry1").Visible = False
                UltraExplorerBar1.Groups("Debt Tasks").Items("Waive").Visible = True
                UltraExplorerBar1.Groups("Debt Tasks").Items("Pay With Hold").Visible = False
                ' SecurityDisplay runs after the items are set and before the tab's loader, in the
                ' same order as in the Debt case.
                SecurityDisplay()
                StartPaymentsTab()
            Case "Property"
                UltraExplorerBar1.Groups("Property Tasks").Visible = True
                UltraExplorerBar1.Groups("Property Tasks").Items("ReleaseProperty").Visible = True
                UltraExplorerBar1.Groups("Property Tasks").Items("UnassignProperty").Visible = True
                UltraExplorerBar1.Groups("Property Tasks").Expanded = True
                StartPropertyTab()

        End Select

        ' This runs after whichever case was taken, including an unmatched key, so it sees the
        ' final visibility of every group.
        DisableEmptyBarGroups()
    End Sub

    ''' <summary>
    ''' Called only from the Account case. It shows the Transactions group expanded and the Reports
    ''' group collapsed.
    ''' </summary>
    Private Sub ShowMainBar()

        UltraExplorerBar1.Groups("Transactions").Visible = True
        UltraExplorerBar1.Groups("Transactions").Expanded = True
        UltraExplorerBar1.Groups("Reports").Visible = True
        UltraExplorerBar1.Groups("Reports").Expanded = False


    End Sub

    ''' <summary>
    ''' Sets the report start date to the latest DatePosted among this entity's non-voided Add
    ''' transactions, with a floor of 1/1/1990, and the end date to today. For example, adds posted
    ''' 3/5/2020 and 7/1/2021 plus a voided add on 9/9/2022 give a start of 7/1/2021.
    ''' </summary>
    Private Sub LoadDefaultReportDates()

        Dim tmpTransList As TransactionList
        Dim tmpTrans As Transaction
        Dim tmpStartDate As Date
        ' With an entity ID of zero or less, no query runs and the range is simply 1/1/1990 to
        ' today.
        If _Inmate.EntityID > 0 Then
            tmpTransList = New TransactionList
            tmpStartDate = "1/1/1990"
            tmpTransList.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, _Inmate.EntityID)
            If tmpTransList.Count > 0 Then
                For Each tmpTrans In tmpTransList
                    ' Not binds looser than =, so the test reads as Not (IsVoided = True). Only
                    ' Add transactions that are not voided move the start date.
                    If tmpTrans.Type = Transaction.TransactionType.Add And Not tmpTrans.IsVoided = True Then
                        ' Keeping the later date each time means the loop ends with the most
                        ' recent qualifying post date. Dates before 1/1/1990 never replace the
                        ' floor.
                        If tmpStartDate < tmpTrans.DatePosted Then
                            tmpStartDate = tmpTrans.DatePosted
                        End If
                    End If
                Next
            End If
            dtStartDate.Value = tmpStartDate
            dtEndDate.Value = Date.Today
        Else
            dtStartDate.Value = "1/1/1990"
            dtEndDate.Value = Date.Today
        End If

    End Sub

    ''' <summary>
    ''' When the close button gets focus, the account finder is placed right after it in the tab
    ''' order, so pressing Tab from Close moves into the finder.
    ''' </summary>
    Private Sub CmdClose_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Enter
        UcAccountFind1.TabIndex = CmdClose.TabIndex + 1
    End Sub

    ''' <summary>
    ''' Once the finder has focus, its tab index drops back to 0, which makes it first in the tab
    ''' order again.
    ''' </summary>
    Private Sub UcAccountFind1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcAccountFind1.GotFocus
        UcAccountFind1.TabIndex = 0
    End Sub

    ''' <summary>
    ''' Accepts only F or M in either case and replaces the whole text with the uppercase letter.
    ''' Every other key beeps, including Backspace. Setting Handled discards the typed character in
    ''' all cases, so the box only ever holds F, M or its earlier value.
    ''' </summary>
    Private Sub txtGender_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGender.KeyPress
        If e.KeyChar.ToString.ToUpper = "F" Then
            txtGender.Text = "F"
        ElseIf e.KeyChar.ToString.ToUpper = "M" Then
            txtGender.Text = "M"
        Else
            Beep()
        End If
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Makes the panel act like an accordion: expanding one group collapses every other group,
    ''' compared by key. Any exception raised while collapsing is caught and ignored.
    ''' </summary>
    Private Sub UltraExplorerBar1_GroupExpanded(sender As Object, e As Infragistics.Win.UltraWinExplorerBar.GroupEventArgs) Handles UltraExplorerBar1.GroupExpanded
        Try
            For Each g As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup In UltraExplorerBar1.Groups
                If g.Key <> e.Group.Key Then
                    g.Expanded = False
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the action may go ahead. With no active bonds it returns True without any
    ''' prompt. With active bonds, the result depends on two options: release-with-active-bonds on
    ''' and close-bonds on needs the bond-edit permission and a Yes answer;
    ''' release-with-active-bonds on and close-bonds off allows the action silently;
    ''' release-with-active-bonds off always blocks it with a message.
    ''' </summary>
    Private Function CheckActiveBondsAndSettings(Action As String) As Boolean
        Dim rVal As Boolean = True
        ' Builds the wording for the block message by lowering the case, trimming trailing e's and
        ' adding "ing". For example, "Release" becomes "releas" and then "releasing".
        Dim activeAction As String = Action.ToLower.TrimEnd("e"c) & "ing"
        Dim closeBonds As Boolean = GlobalSettings.UserOptions.CloseBondsOnRelease
        Dim releaseWithActiveBonds As Boolean = GlobalSettings.UserOptions.ResidentReleaseWithActiveBonds
        Dim tmpBonds As New TransactionList
        ' The active-bond lookup uses _Inmate.EntityID as it is, with no check that it is above
        ' zero.
        tmpBonds.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, _Inmate.EntityID)

        If tmpBonds.Count > 0 Then
            If (releaseWithActiveBonds = True) AndAlso (closeBonds = True) Then
                ' The personal form of the permission check is used here, not IsAllowed. Without
                ' the bond-edit permission, the user is told why and the action is refused.
                If GlobalSettings.CurrentUser.IsPersonalAllowed(User.UserAccessFlag.BondEdit) Then
                    Dim UserResponse As MsgBoxResult = MsgBox("There are bonds on this account which will be closed during the " & Action.ToLower & ". Continue?", MsgBoxStyle.YesNo, "Confirm " & Action)
                    If UserResponse = MsgBoxResult.Yes Then
                        rVal = True
                    Else
                        rVal = False
                    End If
                Else
                    MsgBox("There are bonds on this account which will be closed during the " & Action.ToLower & ". You do not have permission to close bonds.", MsgBoxStyle.Exclamation, "Access Denied")
                    rVal = False
                End If
            ElseIf (releaseWithActiveBonds = True) AndAlso (closeBonds = False) Then
                rVal = True
            Else
                MsgBox("There are bonds on this account which must be paid or cancelled before " & activeAction & ".", MsgBoxStyle.Exclamation, Action & " Not Allowed")
                rVal = False
            End If
        End If

        Return rVal
    End Function
End Class
