' A user control that bills a group of residents in one transaction. Residents are added to the
' Residents list one at a time through the account finder, or all at once by picking a
' restriction, and BindResidentGrid redraws the grid after every change. Start must run first to
' set up focus, check-printing defaults and the restriction combo. Saving checks the paying fund's
' no-billing restrictions against every listed resident and stops with nobody charged if any
' resident matches. Otherwise it posts one group bill, prints receipts, raises ResidentsBilled and
' closes the screen.
Imports libLockdown
Public Class ucBillGroup
    ''' <summary>
    ''' Active restrictions loaded by LoadRestrictionsCombo; each combo item's DataValue points at
    ''' one of these Restriction objects.
    ''' </summary>
    Private _Restrictions As New RestrictionList
    ''' <summary>
    ''' Raised only after the group bill has posted and its receipts have printed, just before the
    ''' screen closes.
    ''' </summary>
    Public Event ResidentsBilled()

    Private Sub optDisburse_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Prepares the screen when it is shown: focuses the finder, sets the print default, fills the
    ''' restriction combo and restores the allow-closed choice.
    ''' </summary>
    Public Sub Start()
        UcAccountFind1.AutoSelectNextControl = False
        UcAccountFind1.Focus()
        ' The check prints by default if either of the two user options is on.
        UcCheck1.PrintCheck = (Globals.GlobalSettings.UserOptions.CheckPrintDefault("")) Or (Globals.GlobalSettings.UserOptions.PrintCheckByDefault(""))
        LoadRestrictionsCombo()
        UpdateDisplay()
        'work on the checkbox

        chkAllowClosed.Checked = Globals.GlobalSettings.UserOptions.ClosedResidentsGroupBill("")
        ' The finder is set directly because CheckStateChanged fires only when the value changes,
        ' so the handler would not run if the box already held this value.
        UcAccountFind1.DisplayInactive = Globals.GlobalSettings.UserOptions.ClosedResidentsGroupBill("")

    End Sub

    Private Sub UpdateDisplay()
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads all active restrictions sorted by name, then adds only the transactional ones to the
    ''' combo, keeping the Restriction object itself as the item's value.
    ''' </summary>
    Private Sub LoadRestrictionsCombo()
        Dim restric As Restriction
        Dim item As Infragistics.Win.ValueListItem

        _Restrictions.DBFind(RestrictionList.DBFindEnum.AllActive, 0)
        _Restrictions.ActivateFilter("", "Name ASC")

        For Each restric In _Restrictions
            If restric.TransactionalRestriction Then
                item = New Infragistics.Win.ValueListItem
                item.DisplayText = restric.Name
                item.DataValue = restric
                cmbRestrictions.Items.Add(item)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebinds the grid to Residents, hiding it when the list is empty, then selects the last row
    ''' and scrolls to it so a resident just added is visible. Each branch calls EndUpdate to pair
    ''' with BeginUpdate.
    ''' </summary>
    Private Sub BindResidentGrid()
        gridResidents.BeginUpdate()

        If Me.Residents.Count > 0 Then

            ' Clears the old selection before rebinding so a row from the previous binding does
            ' not stay selected.
            If gridResidents.Selected IsNot Nothing Then
                If gridResidents.Selected.Rows.Count > 0 Then
                    gridResidents.Selected.Rows.Clear()
                End If
            End If

            gridResidents.Visible = True
            gridResidents.DataSource = Residents
            gridResidents.DataBind()
            gridResidents.EndUpdate()
            gridResidents.Refresh()
        Else
            gridResidents.Visible = False
            gridResidents.EndUpdate()
        End If

        gridResidents.Selected.Rows.Clear()
        ' Example: with 3 rows, row index 2 is selected, becomes Selected.Rows(0) and is the row
        ' scrolled into view.
        If gridResidents.Rows.Count > 0 Then
            gridResidents.Rows(gridResidents.Rows.Count - 1).Selected = True
            gridResidents.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(gridResidents.Selected.Rows(0))
        End If

    End Sub

    ''' <summary>
    ''' Acts only on committed selections. The finder is cleared and refocused whether or not the
    ''' entity was added, ready for the next name.
    ''' </summary>
    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        If Committed Then
            ' With this option on, an inactive resident is refused with a message even if
            ' allow-closed is checked.
            If Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents("") AndAlso (Entity.IsActive = False) AndAlso Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                MsgBox("The resident " & Entity.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
            Else
                ' An inactive entity is added only when allow-closed is checked; otherwise it is
                ' skipped without a message.
                If Entity.IsActive Or (chkAllowClosed.Checked And Not Entity.IsActive) Then
                    Me.Residents.DBAddToList(Entity)
                    BindResidentGrid()
                End If
            End If
            UcAccountFind1.Clear()
            UcAccountFind1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles the Save button. Every resident is checked before anything is posted, so a single
    ''' restricted resident means nobody is charged.
    ''' </summary>
    Private Sub cmdRelease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Ent As FinancialEntity
        Dim EntityList As New FinancialEntityList, GroupBillTransID As Long
        Dim RestrictionsOK As Boolean = False
        Dim assign As RestrictionAssignment
        Dim AssignList As RestrictionAssignmentList = New RestrictionAssignmentList
        Dim TestRestriction As New RestrictionList
        Dim rules As New RestrictionRuleList
        Dim rule As RestrictionRule
        Dim rfundList As New RestrictionFundList
        Dim fund As RestrictionFund
        Dim fundsOK As Boolean = True
        Dim wait, wait2 As frmWait
        ' Refuses to run with an empty list and returns focus to the finder.
        If RestrictionsOK = False Then
            If Residents.Count = 0 Then
                MessageBox.Show("Please select residents to bill.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                UcAccountFind1.Focus()
                Exit Sub
            End If
            wait = New frmWait
            wait2 = New frmWait
            wait.Message = "Checking Resident's Restrictions..."
            wait.Show()
            wait.Refresh()
            Try
                ' Loads the restriction links for the fund being billed (the bill's pay entity),
                ' keeping only those flagged NoBilling.
                rfundList.DBFind(True, RestrictionFundList.DBFindEnum.ByFundID, UcBill1.PayEntity.EntityID)

                rfundList.ActivateFilter("NoBilling = 1")
                If rfundList IsNot Nothing Then
                    If rfundList.Count > 0 Then
                        For Each fund In rfundList
                            ' Each linked restriction counts only if it is still active.
                            TestRestriction.dbfind(True, RestrictionList.DBFindEnum.ByID, fund.RestrictionID)
                            TestRestriction.ActivateFilter("IsActive = TRUE")
                            If TestRestriction IsNot Nothing AndAlso TestRestriction.Count > 0 Then
                                ' Loads the restriction's active assignments and its rules once,
                                ' then tests each resident against them.
                                AssignList.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, TestRestriction.Item(0).RestrictionID)
                                rules.DBFind(True, RestrictionRuleList.DBFindEnum.ByRestrictionID, TestRestriction.Item(0).RestrictionID)
                                If AssignList IsNot Nothing AndAlso rules IsNot Nothing Then
                                    For Each Ent In Residents
                                        ' Narrows the assignments to the current resident, so any
                                        ' row left means this resident is directly assigned the
                                        ' restriction.
                                        AssignList.ActivateFilter("EntityID = " & Ent.EntityID)

                                        'an assignment to this restriction blocks the resident
                                        For Each assign In AssignList
                                            fundsOK = False
                                        Next
                                        'otherwise check the restriction's rules
                                        If fundsOK = True Then
                                            ' Rules are tested only when no assignment already
                                            ' blocked the resident; any matching rule blocks them.
                                            For Each rule In rules
                                                If rule.IsMatch(Ent) Then fundsOK = False
                                            Next
                                        End If
                                        ' The first blocked resident ends the save before any
                                        ' posting. Because the method exits here, the allow-closed
                                        ' option is not saved.
                                        If fundsOK = False Then
                                            wait.Close()
                                            MsgBox(Ent.Name & " is restricted from being billed to this fund." & vbNewLine & "None of the inmates have been charged, remove this inmate or their restriction and run the Group Bill again.", MsgBoxStyle.Critical, "Inmate Restricted")
                                            Exit Sub
                                        End If
                                    Next
                                End If
                            End If
                        Next
                    End If
                End If
                wait.Close()
                wait2.Message = "Billing Residents..."
                wait2.Show()
                wait2.Refresh()
                If fundsOK Then

                    ' A missing collection fund throws into the Catch below, which shows "Bill
                    ' Failed" without posting anything.
                    EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.ReleaseGroupFundEntityID(""))
                    If EntityList.Count < 1 Then
                        Throw New Exception("Could not locate collection fund.")
                    End If
                    ' Residents are sorted by last name before posting; the Catch removes this
                    ' filter if posting fails.
                    Residents.ActivateFilter("", "LastName ASC")
                    ' One call posts the whole group bill with the current time as both dates. The
                    ' returned transaction ID drives both receipt prints.
                    GroupBillTransID = FinancialEntity.GroupBillInternal(Nothing, UcBill1.PayEntity, UcBill1.Amount, UcBill1.Comment, Globals.GlobalSettings.CashDrawer.BankAccountID, Residents, Date.Now, Date.Now, "", UcBill1.TagID)

                    modPrinting.PrintReceipt(ViewPrintEnum.Print, GroupBillTransID, False, Globals.GlobalSettings.UserOptions.PrintOptions.PrintBillResidentReceipt(""))

                    PrintGroupBillReceipts(ViewPrintEnum.Print, GroupBillTransID)

                End If
                wait2.Close()
                MessageBox.Show("Residents successfully billed", "ResidentsBilled", MessageBoxButtons.OK)
                RaiseEvent ResidentsBilled()
                ' Closes this screen through the parent form's display stack.
                CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)

            Catch exnew As Exception
                'restore residents list filter
                Residents.DeactivateFilter()
                wait.Close()
                wait2.Close()
                MessageBox.Show("Bill Failed" & Environment.NewLine & exnew.Message)
            End Try
            ' Saves the checkbox state as the user default after both a successful and a failed
            ' bill.
            If chkAllowClosed.Checked Then
                Globals.GlobalSettings.UserOptions.ClosedResidentsGroupBill("") = True
            Else
                Globals.GlobalSettings.UserOptions.ClosedResidentsGroupBill("") = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Removes the resident in the first selected row, found by its EntityID cell, then rebinds the
    ''' grid.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim e1 As FinancialEntity

        If gridResidents.Selected.Rows.Count > 0 Then
            e1 = Residents.Find(gridResidents.Selected.Rows(0).Cells("EntityID").Value)
            If e1 IsNot Nothing Then
                Residents.Remove(e1)
                BindResidentGrid()
            Else
                MessageBox.Show("Internal error.  Could not find Resident in the list.")
            End If
        Else
            MessageBox.Show("You must select a resident to remove from the list.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Replaces the whole Residents list with the residents that fall under the chosen restriction.
    ''' </summary>
    Private Sub cmbRestrictions_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRestrictions.SelectionChangeCommitted
        Dim restric As Restriction = CType(cmbRestrictions.SelectedItem.DataValue, Restriction)
        Dim EntList As New FinancialEntityList
        Dim rList As RestrictionList
        Dim Ent As FinancialEntity
        Dim wait As New frmWait
        Try
            wait.Message = "Finding Residents"
            wait.Show()
            wait.BringToFront()
            wait.Refresh()

            Residents.Clear()

            ' rList holds the chosen restriction. When the primary resident restriction option is
            ' nonzero, a second lookup loads that restriction into the same list.
            rList = New RestrictionList
            rList.DBFind(RestrictionList.DBFindEnum.ByID, restric.RestrictionID)
            If Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction("") <> 0 Then
                rList.DBFind(False, RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction(""))
            End If

            ' Manual-assign restrictions search with an And operation; auto-assign restrictions
            ' search with an Or operation and extra flags. If both flags are set, both searches
            ' run. The checkbox picks between the EntityGroup search and the ActiveGroup search.
            If restric.IsManualAssign Then
                If chkAllowClosed.Checked Then
                    Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityGroup, DirectCast(FinancialEntity.EntityGroupEnum.Resident, System.Enum), 0, 0, rList, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                Else
                    Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.ActiveGroup, DirectCast(FinancialEntity.EntityGroupEnum.Resident, System.Enum), 0, 0, rList, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                End If
            End If
            If restric.IsAutoAssign Then
                If chkAllowClosed.Checked Then
                    Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityGroup, DirectCast(FinancialEntity.EntityGroupEnum.Resident, System.Enum), 0, 0, rList, False, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation, True, True)
                Else
                    Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.ActiveGroup, DirectCast(FinancialEntity.EntityGroupEnum.Resident, System.Enum), 0, 0, rList, False, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation, True, True)
                End If
            End If
            BindResidentGrid()

            UcAccountFind1.Clear()
            UcAccountFind1.Focus()

        Finally
            ' The wait form closes even if a search throws, but the exception still leaves the
            ' handler.
            wait.Close()

        End Try

    End Sub

    Public Sub picSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

    ''' <summary>
    ''' Keeps the finder's inactive-account display in step with the checkbox.
    ''' </summary>
    Private Sub chkAllowClosed_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllowClosed.CheckStateChanged
        UcAccountFind1.DisplayInactive = chkAllowClosed.Checked
    End Sub

    ''' <summary>
    ''' Only the Delete column's button acts; it removes that row's resident, found by EntityID, and
    ''' rebinds the grid.
    ''' </summary>
    Private Sub gridResidents_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridResidents.ClickCellButton
        Dim tmpEntity As FinancialEntity

        If e.Cell.Column Is gridResidents.DisplayLayout.Bands(0).Columns("Delete") Then
            tmpEntity = Residents.Find(e.Cell.Row.Cells("EntityID").Value)
            If tmpEntity IsNot Nothing Then
                Residents.Remove(tmpEntity)
                BindResidentGrid()
            Else
                MessageBox.Show("Internal error.  Could not find Resident in the list.")
            End If
        End If
    End Sub

End Class
