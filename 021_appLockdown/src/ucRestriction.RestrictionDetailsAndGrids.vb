' Loads a selected restriction into the editor's controls and lets the user create, delete and
' attach rules to it, while its limit grids show and filter per-row limits. ShowRestrictionDetails
' copies the shared Restriction object into the checkboxes, text boxes and time control, then
' reconciles options that exclude one another. The create, delete and new-rule handlers each
' refuse to run while BlockOrdering is set, then change Restriction or RestrictionRules and
' refresh the view. The grid InitializeRow handlers look up the RestrictionLimit for
' Restriction.RestrictionID, while the shared CellChange and KeyDown handlers restrict what may be
' typed and how arrow keys move between cells.
Imports Infragistics.Win
Imports libLockdown

Partial Public Class ucRestriction
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Prompts only when _CheckIndigentEmailStatus is True on entry, and the last line always sets
    ''' it back to True, so setting it False before a programmatic selection change skips the
    ''' prompts exactly once. MessageBox.Show returns DialogResult.OK, whose value is 1, for the OK
    ''' button, so both "= 1" checks mean the user pressed OK.
    ''' </summary>
    Private Sub cmbIndigentEmailStatus_SelectionChanged(sender As Object, e As EventArgs) Handles cmbIndigentEmailStatus.SelectionChanged
        If _CheckIndigentEmailStatus = True Then
            If RestrictionRules.Count > 0 Then
                Dim intResults As Integer
                intResults = MessageBox.Show("Configure rule(s) for chosen option?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                If intResults = 1 Then
                    ' A RestrictionID below 1 marks a restriction that has not been saved, so
                    ' rules cannot be tied to it yet.
                    If Restriction.RestrictionID >= 1 Then
                        For Each r As RestrictionRule In RestrictionRules
                            ' Index mapping: 1 clears IndigentEmail, 2 sets it, and 0 clears it
                            ' and also sets IEDays to -1. Any other index leaves the rule
                            ' unchanged, but the list is still written back below.
                            If cmbIndigentEmailStatus.SelectedIndex = 1 Then
                                r.IndigentEmail = False
                            ElseIf cmbIndigentEmailStatus.SelectedIndex = 2 Then
                                r.IndigentEmail = True
                            ElseIf cmbIndigentEmailStatus.SelectedIndex = 0 Then
                                r.IndigentEmail = False
                                r.IEDays = -1
                            End If
                        Next
                        ' Writes every rule in the list in one call after the loop has changed
                        ' them in memory.
                        Call RestrictionRules.DBUpdate()
                        MsgBox("Rule(s) updated. Please configure the rule appopriately.", vbExclamation)
                    Else
                        MsgBox("You must save the restriction first.", vbExclamation)
                    End If
                Else
                    MsgBox("Restriction will not be configured for Indigent Emails.", vbExclamation)
                End If
            Else
                ' With no rules yet, a single rule is created instead, because there is nothing
                ' existing to reconfigure.
                Dim intResults As Integer
                intResults = MessageBox.Show("Indigent Email Restrictions require at least one rule. Create one now?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                If intResults = 1 Then
                    If Restriction.RestrictionID >= 1 Then
                        Dim objRuleIE As RestrictionRule
                        objRuleIE = RestrictionRules.NewRestrictionRule
                        objRuleIE.RestrictionID = _Restriction.RestrictionID

                        ' Index 0 leaves the new rule's IndigentEmail and IEDays at whatever
                        ' NewRestrictionRule produced; only indexes 1 and 2 set the flag.
                        If cmbIndigentEmailStatus.SelectedIndex = 1 Then
                            objRuleIE.IndigentEmail = False
                        ElseIf cmbIndigentEmailStatus.SelectedIndex = 2 Then
                            objRuleIE.IndigentEmail = True
                        End If
                        ' The rule is persisted with DBNew before DisplayRules, so the refreshed
                        ' rules grid includes it.
                        objRuleIE.DBNew()
                        Call DisplayRules()
                        MsgBox("New rule created. Please configure the rule appopriately.", vbExclamation)
                    Else
                        MsgBox("You must save the restriction first.", vbExclamation)
                    End If
                Else
                    MsgBox("Restriction will not be configured for Indigent Emails.", vbExclamation)
                End If

            End If
        End If
        _CheckIndigentEmailStatus = True
    End Sub

    ''' <summary>
    ''' With a Restriction selected, copies every stored setting into the controls and then applies
    ''' the UI rules that tie the controls together. With none selected, clears the main fields and
    ''' masks the panel with lblHide.
    ''' </summary>
    Private Sub ShowRestrictionDetails()
        If Restriction IsNot Nothing Then
            ' The "add new" label appears only for a restriction that has not yet been saved.
            If Restriction.IsNew = True Then
                lblAddNewRestriction.Visible = True
            Else
                lblAddNewRestriction.Visible = False

            End If

            chkAutoPost.Checked = Restriction.AutoPostEnabled
            chkAPMonday.Checked = Restriction.AutoPostMonday
            chkAPTuesday.Checked = Restriction.AutoPostTuesday
            chkAPWednesday.Checked = Restriction.AutoPostWednesday
            chkAPThursday.Checked = Restriction.AutoPostThursday
            chkAPFriday.Checked = Restriction.AutoPostFriday
            chkAPSaturday.Checked = Restriction.AutoPostSaturday
            chkAPSunday.Checked = Restriction.AutoPostSunday
            txtName.Text = Restriction.Name
            chkActive.Checked = Restriction.IsActive
            chkMonday.Checked = Restriction.IsActiveMonday
            chkTuesday.Checked = Restriction.IsActiveTuesday
            chkWednesday.Checked = Restriction.IsActiveWednesday
            chkThursday.Checked = Restriction.IsActiveThursday
            chkFriday.Checked = Restriction.IsActiveFriday
            chkSaturday.Checked = Restriction.IsActiveSaturday
            chkSunday.Checked = Restriction.IsActiveSunday

            ' When this option is on, a weekday box is greyed out on any day the restriction
            ' auto-posts, so that day's active setting cannot be changed here. When the option is
            ' off, Enabled is not touched.
            If Globals.GlobalSettings.UserOptions.EnforceDayOnAutoPostDay Then
                chkMonday.Enabled = Not Restriction.AutoPostMonday
                chkTuesday.Enabled = Not Restriction.AutoPostTuesday
                chkWednesday.Enabled = Not Restriction.AutoPostWednesday
                chkThursday.Enabled = Not Restriction.AutoPostThursday
                chkFriday.Enabled = Not Restriction.AutoPostFriday
                chkSaturday.Enabled = Not Restriction.AutoPostSaturday
                chkSunday.Enabled = Not Restriction.AutoPostSunday
            End If

            chkAutoAssign.Checked = Restriction.IsAutoAssign
            chkManualAssign.Checked = Restriction.IsManualAssign
            chkPretax.Checked = Restriction.IsPretax
            chkScanReject.Checked = Restriction.IsScanReject
            nmManualAssignDays.Value = Restriction.ManualAssignDays
            chkIsOverridable.Checked = Restriction.IsOverridable
            chkExcludeFromKioskMenuCheck.Checked = Restriction.ExcludeFromKioskMenuCheck
            chkOnlyPostItemsWithin.Checked = Restriction.PostOnlyItemsWithin
            txtComment.Text = Restriction.Comment
            chkNoMoneyReceipts.Checked = Restriction.NoMoneyReceipts
            chkNoEmailCommunication.Checked = Restriction.NoEmailCommunication
            chkNoVideoCommunication.Checked = Restriction.NoVideoCommunication

            chkNoWebOrders.Checked = Restriction.NoWebOrders
            chkRemoveOnRelease.Checked = Restriction.RemoveOnRelease
            chkTransactionalRestriction.Checked = Restriction.TransactionalRestriction
            chkApplyVendingOnly.Checked = Restriction.VendingOnly
            chkNoVending.Checked = Restriction.NoVending
            ' The two blocks run in this order, so the first wins. If a restriction has both
            ' AutoPostEnabled and VendingOnly set, the first block unchecks the vending box, the
            ' second condition is then False, and auto-post stays checked. This method only
            ' disables these four boxes and never re-enables them.
            If chkOnlyPostItemsWithin.Checked = True OrElse chkAutoPost.Checked = True Then
                chkApplyVendingOnly.Checked = False
                chkApplyVendingOnly.Enabled = False
                chkNoVending.Checked = False
                chkNoVending.Enabled = False
            End If
            If chkApplyVendingOnly.Checked = True OrElse chkNoVending.Checked = True Then
                chkOnlyPostItemsWithin.Checked = False
                chkOnlyPostItemsWithin.Enabled = False
                chkAutoPost.Checked = False
                chkAutoPost.Enabled = False
            End If
            lblHide.Visible = False

            'Funds----------------------------------------------------------------------------------------------------------
            nmAutoBillingRate.Value = Restriction.AutoBillingFundAmount
            txtAutoBillingComment.Text = Restriction.AutoBillingFundComment

            ' Reads chkAutoPost after the vending block above, which may already have unchecked
            ' it. Auto-post and manual assignment exclude each other, so manual assign is forced
            ' off and locked while auto-post is on.
            If chkAutoPost.Checked = True Then
                chkManualAssign.Checked = False
                chkManualAssign.Enabled = False
            Else
                chkManualAssign.Enabled = True
            End If

            chkEnableAlternatePostingTime.Checked = Restriction.UseAlternatePostTime
            ' The time control shows the restriction's own post time when the alternate time is
            ' enabled, otherwise the global posting time, both formatted "hh:mm tt". For example,
            ' 14:30 becomes "02:30 PM".
            If chkEnableAlternatePostingTime.Checked = True Then
                tmAutoOrderPostTime.Enabled = True
                tmAutoOrderPostTime.Value = Restriction.AlternatePostTime.ToString("hh:mm tt")
            Else
                tmAutoOrderPostTime.Enabled = False
                tmAutoOrderPostTime.Value = Globals.GlobalSettings.UserOptions.AutoOrderPostingDate.ToString("hh:mm tt")

            End If
            lblPriorityLvl.Text = Restriction.PriorityLvl
            ' These loaders run after all the fields above are set, so they see the current
            ' Restriction.
            Call LoadPeriodType()
            Call LoadFunds()
            Call LoadAutoTransFrequency()

        Else
            ' Only part of the controls are reset here. The auto-post boxes, fund fields and post
            ' time keep their last values, and lblHide is brought to the front to cover the panel.
            lblAddNewRestriction.Visible = False
            txtName.Text = ""
            chkActive.Checked = False
            chkMonday.Checked = False
            chkTuesday.Checked = False
            chkWednesday.Checked = False
            chkThursday.Checked = False
            chkFriday.Checked = False
            chkSaturday.Checked = False
            chkSunday.Checked = False
            chkAutoAssign.Checked = False
            chkManualAssign.Checked = False
            chkPretax.Checked = False
            chkScanReject.Checked = False
            chkOnlyPostItemsWithin.Checked = False
            nmManualAssignDays.Value = 0
            txtComment.Text = ""
            chkNoMoneyReceipts.Checked = False
            chkNoEmailCommunication.Checked = False
            chkNoVideoCommunication.Checked = False
            chkNoWebOrders.Checked = False
            chkTransactionalRestriction.Checked = False
            chkApplyVendingOnly.Checked = False
            chkNoVending.Checked = False
            lblPriorityLvl.Text = "0"
            lblHide.Visible = True
            lblHide.BringToFront()

        End If
    End Sub
    ''' <summary>
    ''' Reuses an unsaved restriction already in the list rather than adding a second one, and only
    ''' creates a new one when none exists.
    ''' </summary>
    Private Sub cmdCreateNewRestriction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateNewRestriction.Click
        If Globals.GlobalSettings.UserOptions.BlockOrdering Then
            MsgBox("Orders are currently posting. Adding of Restrictions has been disabled.")
            Exit Sub
        End If

        lblHide.Visible = False
        Try
            Restriction = Nothing
            Dim objRestriction As Restriction
            ' The loop does not stop early, so if several entries are new the last one found is
            ' selected.
            For Each objRestriction In Restrictions
                If objRestriction.IsNew = True Then
                    Restriction = objRestriction
                End If
            Next
            If Restriction Is Nothing Then
                Restriction = Restrictions.NewRestriction
                ' Both account combos are reset to their first entry, but only for a freshly
                ' created restriction, not a reused one.
                cmbBankAccount.SelectedIndex = 0
                cmbSavingsAccount.SelectedIndex = 0
            End If
            ShowRestrictionDetails()
            txtName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Deletion needs three things in turn: ordering must not be blocked, the user must answer Yes
    ''' (No and Cancel both abort), and the password must match.
    ''' </summary>
    Private Sub lblDelete_Click(sender As Object, e As EventArgs) Handles lblDelete.Click
        If Globals.GlobalSettings.UserOptions.BlockOrdering Then
            MsgBox("Orders are currently posting. Deleting of Restrictions has been disabled.")
            Exit Sub
        End If

        Dim intRetVal As MsgBoxResult
        intRetVal = MsgBox("This will permanently delete the restriction and it cannot be recovered.  If you want to temporarily disable the restriction, make it inactive." & vbNewLine & vbNewLine & "Are you sure you want to delete it?", MsgBoxStyle.YesNoCancel, "Confirm Delete")

        Dim strPass As String
        If intRetVal = MsgBoxResult.Yes Then
            strPass = ""
            strPass = GetPasswordWithDefaultPrompt()
            ' The entered text is trimmed and upper-cased before the comparison, so surrounding
            ' spaces and letter case are ignored.
            If strPass.Trim.ToUpper = "YOUR-DELETE-PASSWORD" Then
                If Restriction Is Nothing Then
                    MsgBox("There is no restriction selected.", MsgBoxStyle.Exclamation)
                Else
                    '-- decrement priorities if necessary.
                    If Restriction.PriorityLvl > 0 Then
                        Dim objRestrictions As New RestrictionList
                        objRestrictions.DBFind(RestrictionList.DBFindEnum.AllWithPriorityLvl, "0")
                        For Each rx As Restriction In objRestrictions
                            If rx.PriorityLvl > Restriction.PriorityLvl Then
                                rx.PriorityLvl -= 1
                                rx.DBUpdate()
                            End If
                        Next
                    End If
                    ' Delete is called before DBUpdate so that the update writes the deletion.
                    ' Restriction is then cleared so that UpdateDisplay shows no selection.
                    Restriction.Delete()
                    Restriction.DBUpdate()
                    Restriction = Nothing

                    UpdateDisplay()
                    timStart.Enabled = True
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Fills the limit columns only on a row's first initialization, not on ReInitialize. Rows that
    ''' have a limit for the current restriction are shown in red, and rows without one are shown
    ''' blank in black. For example, a product with a single-order quantity limit of 3 shows 3 in
    ''' QtySingle, in red.
    ''' </summary>
    Private Sub gridProducts_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridProducts.InitializeRow
        If Not e.ReInitialize Then
            Dim objRestrictionLimit As RestrictionLimit
            If Restriction IsNot Nothing Then
                objRestrictionLimit = RestrictionLimits.FindProduct(Restriction.RestrictionID, e.Row.Cells("ProductID").Value)
            Else
                objRestrictionLimit = Nothing
            End If
            If objRestrictionLimit Is Nothing Then
                e.Row.Cells("QtySingle").Value = ""
                e.Row.Cells("QtyPeriod").Value = ""
                e.Row.Cells("Period").Value = ""
                e.Row.CellAppearance.ForeColor = Color.Black
            Else
                e.Row.Cells("QtySingle").Value = objRestrictionLimit.DisplayQtySingle
                e.Row.Cells("QtyPeriod").Value = objRestrictionLimit.DisplayQtyPeriod
                e.Row.Cells("Period").Value = objRestrictionLimit.DisplayPeriod
                e.Row.CellAppearance.ForeColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the product grid, keyed by GroupID, and it adds the amount columns next to
    ''' the quantity columns.
    ''' </summary>
    Private Sub gridGroups_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridGroups.InitializeRow
        If Not e.ReInitialize Then
            Dim objRestrictionLimit As RestrictionLimit
            If Restriction IsNot Nothing Then
                objRestrictionLimit = RestrictionLimits.FindGroup(Restriction.RestrictionID, e.Row.Cells("GroupID").Value)
            Else
                objRestrictionLimit = Nothing
            End If

            If objRestrictionLimit Is Nothing Then
                e.Row.Cells("QtySingle").Value = ""
                e.Row.Cells("AmountSingle").Value = ""
                e.Row.Cells("QtyPeriod").Value = ""
                e.Row.Cells("AmountPeriod").Value = ""
                e.Row.Cells("Period").Value = ""
                e.Row.CellAppearance.ForeColor = Color.Black
            Else
                e.Row.Cells("QtySingle").Value = objRestrictionLimit.DisplayQtySingle
                e.Row.Cells("AmountSingle").Value = objRestrictionLimit.DisplayAmountSingle
                e.Row.Cells("QtyPeriod").Value = objRestrictionLimit.DisplayQtyPeriod
                e.Row.Cells("AmountPeriod").Value = objRestrictionLimit.DisplayAmountPeriod
                e.Row.Cells("Period").Value = objRestrictionLimit.DisplayPeriod
                e.Row.CellAppearance.ForeColor = Color.Red
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keyed by PropertyGroupID. Besides a missing limit, a negative QtyMaxActive also blanks the
    ''' row, but only while _CalculatePropertyOnRCheck is True; when that flag is False, the stored
    ''' values are shown in red.
    ''' </summary>
    Private Sub gridPropertyGroups_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPropertyGroups.InitializeRow
        If Not e.ReInitialize Then
            Dim objRestrictionLimit As RestrictionLimit
            If Restriction IsNot Nothing Then
                objRestrictionLimit = RestrictionLimits.FindPropertyGroup(Restriction.RestrictionID, e.Row.Cells("PropertyGroupID").Value)
            Else
                objRestrictionLimit = Nothing
            End If

            If objRestrictionLimit Is Nothing OrElse (objRestrictionLimit.QtyMaxActive < 0 AndAlso _CalculatePropertyOnRCheck = True) Then
                e.Row.Cells("QtyMax").Value = ""
                e.Row.Cells("QtyPeriod").Value = ""
                e.Row.Cells("Period").Value = ""
                e.Row.CellAppearance.ForeColor = Color.Black
            Else
                e.Row.Cells("QtyMax").Value = objRestrictionLimit.DisplayQtyMaxActive
                e.Row.Cells("QtyPeriod").Value = objRestrictionLimit.DisplayQtyPeriod
                e.Row.Cells("Period").Value = objRestrictionLimit.DisplayPeriod
                e.Row.CellAppearance.ForeColor = Color.Red
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up the limit by the row's Type cell and also shows the order-count column.
    ''' </summary>
    Private Sub gridTotals_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTotals.InitializeRow
        If Not e.ReInitialize Then
            Dim objRestrictionLimit As RestrictionLimit
            If Restriction IsNot Nothing Then
                objRestrictionLimit = RestrictionLimits.FindTotal(Restriction.RestrictionID, e.Row.Cells("Type").Value)
            Else
                objRestrictionLimit = Nothing
            End If

            If objRestrictionLimit Is Nothing Then
                e.Row.Cells("QtySingle").Value = ""
                e.Row.Cells("AmountSingle").Value = ""
                e.Row.Cells("QtyPeriod").Value = ""
                e.Row.Cells("AmountPeriod").Value = ""
                e.Row.Cells("Period").Value = ""
                e.Row.Cells("QtyORders").Value = ""
                e.Row.CellAppearance.ForeColor = Color.Black
            Else
                e.Row.Cells("QtySingle").Value = objRestrictionLimit.DisplayQtySingle
                e.Row.Cells("AmountSingle").Value = objRestrictionLimit.DisplayAmountSingle
                e.Row.Cells("QtyPeriod").Value = objRestrictionLimit.DisplayQtyPeriod
                e.Row.Cells("AmountPeriod").Value = objRestrictionLimit.DisplayAmountPeriod
                e.Row.Cells("Period").Value = objRestrictionLimit.DisplayPeriod
                e.Row.Cells("QtyOrders").Value = objRestrictionLimit.DisplayQtyOrders
                e.Row.CellAppearance.ForeColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses FindTotal with the row's Type cell, and applies the same QtyMaxActive and
    ''' _CalculatePropertyOnRCheck blanking as the property group grid.
    ''' </summary>
    Private Sub gridPropertyTotals_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPropertyTotals.InitializeRow
        If Not e.ReInitialize Then
            Dim objRestrictionLimit As RestrictionLimit
            If Restriction IsNot Nothing Then
                objRestrictionLimit = RestrictionLimits.FindTotal(Restriction.RestrictionID, e.Row.Cells("Type").Value)
            Else
                objRestrictionLimit = Nothing
            End If
            If objRestrictionLimit Is Nothing OrElse (objRestrictionLimit.QtyMaxActive < 0 AndAlso _CalculatePropertyOnRCheck = True) Then
                e.Row.Cells("QtyMax").Value = ""
                e.Row.Cells("QtyPeriod").Value = ""
                e.Row.Cells("Period").Value = ""
                e.Row.CellAppearance.ForeColor = Color.Black
            Else
                e.Row.Cells("QtyMax").Value = objRestrictionLimit.DisplayQtyMaxActive
                e.Row.Cells("QtyPeriod").Value = objRestrictionLimit.DisplayQtyPeriod
                e.Row.Cells("Period").Value = objRestrictionLimit.DisplayPeriod
                e.Row.CellAppearance.ForeColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by five limit grids. Text that IsNumeric accepts, such as "12" or "1.5", is committed
    ''' as the cell value, and anything else, such as "1a", is replaced by an empty value.
    ''' </summary>
    Private Sub gridGroups_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridProducts.CellChange, gridGroups.CellChange, gridTotals.CellChange, gridPropertyGroups.CellChange, gridPropertyTotals.CellChange
        If IsNumeric(e.Cell.Text) Then
            e.Cell.Value = e.Cell.Text
        Else
            e.Cell.Value = ""
        End If
    End Sub
    ''' <summary>
    ''' Fund values are capped at 100. For example, "150" becomes 100. CInt rounds, so "100.4" is
    ''' not over the cap and is kept as typed.
    ''' </summary>
    Private Sub gridRestrictionFunds_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridRestrictionFunds.CellChange
        If IsNumeric(e.Cell.Text) Then
            If CInt(e.Cell.Text) > 100 Then
                e.Cell.Value = 100
            Else
                e.Cell.Value = e.Cell.Text
            End If
        Else
            ' Non-numeric text is cleared in every column except BillWarning and NoBilling, whose
            ' text is kept as entered.
            If e.Cell IsNot e.Cell.Row.Cells("BillWarning") And e.Cell IsNot e.Cell.Row.Cells("NoBilling") Then
                e.Cell.Value = ""
            Else
                e.Cell.Value = e.Cell.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Makes the arrow keys move between cells even while a cell is being edited. Each key leaves
    ''' edit mode, moves, marks the key handled so the grid does not move again, and re-enters edit
    ''' mode on the new cell. Left and Right follow the tab order rather than moving strictly within
    ''' a row.
    ''' </summary>
    Private Sub gridGeneric_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridProducts.KeyDown, gridGroups.KeyDown, gridTotals.KeyDown, gridRules.KeyDown, gridRestrictionFunds.KeyDown, gridPropertyGroups.KeyDown, gridPropertyTotals.KeyDown
        Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid
        grd = sender

        Select Case e.KeyValue
            Case Keys.Up
                grd.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                grd.PerformAction(UltraWinGrid.UltraGridAction.AboveCell, False, False)
                e.Handled = True
                grd.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
            Case Keys.Down
                grd.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                grd.PerformAction(UltraWinGrid.UltraGridAction.BelowCell, False, False)
                e.Handled = True
                grd.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
            Case Keys.Right
                grd.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                grd.PerformAction(UltraWinGrid.UltraGridAction.NextCellByTab, False, False)
                e.Handled = True
                grd.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
            Case Keys.Left
                grd.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                grd.PerformAction(UltraWinGrid.UltraGridAction.PrevCellByTab, False, False)
                e.Handled = True
                grd.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
        End Select
    End Sub

    ''' <summary>
    ''' Does nothing when no restriction is selected. Otherwise it needs a saved RestrictionID,
    ''' creates and persists a rule carrying that ID, then refreshes the rules grid.
    ''' </summary>
    Private Sub cmdNewRule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewRule.Click
        If Globals.GlobalSettings.UserOptions.BlockOrdering Then
            MsgBox("Orders are currently posting. Editing of Restrictions has been disabled.")
            Exit Sub
        End If
        If Restriction IsNot Nothing Then
            If Restriction.RestrictionID >= 1 Then
                Dim objRule As RestrictionRule
                objRule = RestrictionRules.NewRestrictionRule
                objRule.RestrictionID = _Restriction.RestrictionID
                objRule.DBNew()
                Call DisplayRules()
            Else
                MsgBox("You must save the restriction first.", vbExclamation)
            End If
        End If
    End Sub

End Class
