' A screen for assigning one manual restriction to a whole group of residents at once. The
' resident list can be built one account at a time from the account finder, trimmed from the grid,
' or refilled in bulk by picking a transactional restriction in the upper combo. Start must run
' first: it loads the shared _Restrictions list that both combos are built from, and it shows
' either the date picker or the days box for the removal date. On save, the chosen restriction is
' checked against each listed resident's active assignments and its rule list, an optional reason
' is asked for, and the whole group is assigned in one call.
Imports libLockdown
Imports clDatabase

Public Class ucRestrictGroup
    ''' <summary>
    ''' Filled from the database by LoadRestrictionsCombo and then reused by
    ''' LoadNewRestrictionCombo, so the two loaders must run in that order.
    ''' </summary>
    Private _Restrictions As New RestrictionList

    Private Sub optDisburse_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateDisplay()
    End Sub

    Sub New()
        InitializeComponent()
    End Sub

    Sub Start()
        UcAccountFind1.AutoSelectNextControl = False
        UcAccountFind1.Focus()
        ' Must come before LoadNewRestrictionCombo, which reads _Restrictions without querying it.
        LoadRestrictionsCombo()
        LoadNewRestrictionCombo()

        ' An empty date means that in date mode no removal date is sent unless the user picks one.
        dtRestrictionRemove.Value = Nothing

        If libLockdown.Globals.GlobalSettings.UserOptions.AssignRestrictionRemoveByDate = True Then
            lblRestrictionRemoveOn.Visible = True
            dtRestrictionRemove.Visible = True
            lblRestrictionRemoveAfter.Visible = False
            nmManualAssignDays.Visible = False
        Else
            lblRestrictionRemoveOn.Visible = False
            dtRestrictionRemove.Visible = False
            lblRestrictionRemoveAfter.Visible = True
            nmManualAssignDays.Visible = True
        End If

        UpdateDisplay()
        UcAccountFind1.DisplayInactive = False
    End Sub

    Private Sub UpdateDisplay()
        Try

        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadRestrictionsCombo()
        ' Loads every restriction, whatever its kind, and sorts the list by name; only
        ' transactional ones go into this combo.
        _Restrictions.dbfind(RestrictionList.DBFindEnum.All, 0)
        _Restrictions.ActivateFilter("", "Name ASC")

        For Each restrictionItem As Restriction In _Restrictions
            If restrictionItem.TransactionalRestriction Then
                Dim dataItem As Infragistics.Win.ValueListItem
                dataItem = New Infragistics.Win.ValueListItem
                dataItem.DisplayText = restrictionItem.Name
                dataItem.DataValue = restrictionItem
                Me.cmbRestrictions.Items.Add(dataItem)
            End If
        Next
    End Sub

    ''' <summary>
    ''' BeginUpdate is matched by EndUpdate on both branches. When the list is empty the grid is
    ''' hidden instead of being bound.
    ''' </summary>
    Private Sub BindResidentGrid()
        gridResidents.BeginUpdate()

        If Residents.Count > 0 Then
            ' Old row selections are cleared before rebinding so they do not point at rows from
            ' the previous list.
            If (Me.gridResidents.Selected IsNot Nothing) Then
                If (Me.gridResidents.Selected.Rows.Count > 0) Then
                    Me.gridResidents.Selected.Rows.Clear()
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
    End Sub

    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        ' Only committed selections are handled. Inactive accounts are not added, but the finder
        ' is still cleared and refocused for the next entry.
        If Committed Then
            If Entity.IsActive Then

                Residents.DBAddToList(Entity)

                BindResidentGrid()
            End If

            UcAccountFind1.Clear()
            UcAccountFind1.Focus()
        End If
    End Sub

    Private Sub cmdRelease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        If Me.cmbNewRestrictions.SelectedIndex < 0 Then
            MsgBox("Please select a valid restriction first.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' This early date acts as a marker for "no removal date". It is kept when date mode has no
        ' date picked or when the day count is zero.
        Dim RemoveDate As New DateTime(1900, 1, 1)

        If libLockdown.Globals.GlobalSettings.UserOptions.AssignRestrictionRemoveByDate = True Then
            If Not dtRestrictionRemove.Value Is Nothing Then
                RemoveDate = CDate(dtRestrictionRemove.Value)
            End If
        Else
            If nmManualAssignDays.Value > 0 Then
                ' For example, five days gives today plus five. Any count above zero is always in
                ' the future, so it passes the check below.
                RemoveDate = System.DateTime.Today.AddDays(nmManualAssignDays.Value)
            End If
        End If

        ' The marker date skips this check. Picking today or an earlier date in date mode is
        ' rejected here.
        If RemoveDate > New DateTime(1900, 1, 1) And RemoveDate <= System.DateTime.Today Then
            MessageBox.Show("The remove date must be in the future", "Assignment Error")
            Exit Sub
        End If

        Dim inmateRestriction As Restriction
        inmateRestriction = cmbNewRestrictions.SelectedItem.DataValue
        Dim restrictionErrorFlag As Boolean = False
        Dim resAssignments As New RestrictionAssignmentList
        Dim res As New RestrictionList
        Dim Exclusions As New RestrictionRuleList
        Dim LimitResidentesToCheck As Boolean = True

        If restrictionErrorFlag = False Then

            If Residents.Count = 0 Then
                MessageBox.Show("Please select residents to restrict.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                UcAccountFind1.Focus()
            Else

                Dim wait As New frmWait
                Try
                    wait.Message = "Checking Resident's Restrictions..."
                    wait.Show()
                    wait.Refresh()

                    If res IsNot Nothing Then
                        If res.Count > 0 Then
                            resAssignments.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, inmateRestriction.RestrictionID)
                            Exclusions.DBFind(True, RestrictionRuleList.DBFindEnum.ByRestrictionID, inmateRestriction.RestrictionID)


                            If Not resAssignments Is Nothing AndAlso Not Exclusions Is Nothing Then
                                For Each inmate As FinancialEntity In Residents
                                    Dim resAssignment As RestrictionAssignment


                                    ' Narrows the active assignments for this restriction to the
                                    ' current resident. Any row left means the resident already
                                    ' holds it.
                                    resAssignments.ActivateFilter("EntityID = " & inmate.EntityID)

                                    For Each resAssignment In resAssignments
                                        LimitResidentesToCheck = False

                                    Next

                                    If LimitResidentesToCheck = True Then
                                        ' If no assignment is found, a matching rule on the
                                        ' restriction counts as already restricted too.
                                        For Each exclusion As RestrictionRule In Exclusions
                                            If exclusion.IsMatch(inmate) = True Then
                                                LimitResidentesToCheck = False
                                            End If
                                        Next
                                    End If


                                    ' The first hit stops the whole run before anything is
                                    ' assigned, so the group is either assigned fully or not at
                                    ' all.
                                    If LimitResidentesToCheck = False Then
                                        wait.Close()
                                        MsgBox(inmate.Name & " already has this restriction applied to their account." & vbCrLf & "None of the inmates have been assigned, remove this inmate or their restriction and run the Group Restrict again.", MsgBoxStyle.Critical, "Inmate Restricted")
                                        Exit Sub
                                    End If
                                Next
                            End If
                        End If
                    End If

                    If LimitResidentesToCheck = True Then

                        ' Sorts the residents by last name before the group call. The catch block
                        ' removes this filter if the assignment fails.
                        Residents.ActivateFilter("", "LastName ASC")

                        Dim Comment As String = ""


                        If (libLockdown.Globals.GlobalSettings.UserOptions.RequireCommentForManualRestriction = True) Then

                            ' Repeats until a non-blank reason is entered. Cancel returns an empty
                            ' string, so it prompts again rather than aborting.
                            While (Comment.Trim.Length < 1)
                                Comment = InputBox("Enter the reason you are assigning this restriction.", "Comment Required")
                            End While

                        End If

                        FinancialEntity.GroupAssignRestrictionInternal(Residents, inmateRestriction, RemoveDate, Comment)
                    End If

                    wait.Close()

                    MessageBox.Show("Residents successfully assigned", "ResidentsAssigned", MessageBoxButtons.OK)

                    ' CType fails if the parent form is not Form1. That exception is caught below
                    ' and shown as an assign failure.
                    CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)

                Catch ex As Exception
                    Residents.DeactivateFilter()
                    wait.Close()
                    MessageBox.Show("Assign Failed" & Environment.NewLine & ex.Message)
                End Try
            End If

        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Only the first selected row is removed. The resident is found again by the grid's
        ' EntityID cell.
        If gridResidents.Selected.Rows.Count > 0 Then
            Dim e1 As FinancialEntity
            e1 = Residents.Find(CLng(gridResidents.Selected.Rows(0).Cells("EntityID").Value))


            If Not e1 Is Nothing Then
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
    ''' Replaces the current resident list with residents found through the chosen restriction. The
    ''' wait form is closed in Finally, even when the search throws.
    ''' </summary>
    Private Sub cmbRestrictions_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbRestrictions.SelectionChangeCommitted
        Dim inmateRestriction As Restriction
        inmateRestriction = cmbRestrictions.SelectedItem.DataValue
        Dim duplicates As New FinancialEntityList

        Dim wait As New frmWait()

        Try
            wait.Message = "Finding Residents"
            wait.Show()
            wait.BringToFront()
            wait.Refresh()

            Residents.Clear()

            Dim PrimaryRestriction As New RestrictionList
            ' Starts the search list with the chosen restriction. When the user option names a
            ' non-zero primary restriction, a second lookup for that ID is made into the same
            ' list.
            PrimaryRestriction.DBFind(RestrictionList.DBFindEnum.ByID, inmateRestriction.RestrictionID)
            If libLockdown.Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction <> 0 Then
                PrimaryRestriction.DBFind(False, RestrictionList.DBFindEnum.ByID, libLockdown.Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction)
            End If

            If inmateRestriction.IsManualAssign = True Then

                ' Manual-assign restrictions search with AND. Auto-assign ones use OR with extra
                ' flags. A restriction marked as both runs both searches into Residents.
                Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, 0, 0, PrimaryRestriction, SearchParameterGroup.LogicalOperationEnum.AndOperation)

            End If

            If inmateRestriction.IsAutoAssign = True Then
                Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, 0, 0, PrimaryRestriction, False, SearchParameterGroup.LogicalOperationEnum.OrOperation, True, True)

            End If

            BindResidentGrid()

            UcAccountFind1.Clear()
            UcAccountFind1.Focus()
        Finally
            wait.Close()
        End Try

    End Sub

    Public Sub picSearch_Click(sender As Object, e As EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

    Private Sub LoadNewRestrictionCombo()
        Dim count As Int64

        ' Cleared first, so calling Start again does not add duplicate items to this combo.
        cmbNewRestrictions.Items.Clear()

        _Restrictions.ActivateFilter("", "Name ASC")
        For Each restrictionItem As Restriction In _Restrictions
            ' Only active restrictions that allow manual assignment can be chosen as the new
            ' restriction.
            If restrictionItem.IsManualAssign = True And restrictionItem.IsActive = True Then
                Dim dataItem As Infragistics.Win.ValueListItem

                dataItem = New Infragistics.Win.ValueListItem
                dataItem.DisplayText = restrictionItem.Name
                dataItem.DataValue = restrictionItem
                cmbNewRestrictions.Items.Add(dataItem)

                count = count + 1
            End If
        Next
        ' The name filter is removed so later readers of _Restrictions see the full list.
        _Restrictions.DeactivateFilter()
        If count > 0 Then
            ' Picks the first item by default. The save check for no selection therefore only
            ' fires when no eligible restriction exists or the user clears the choice.
            cmbNewRestrictions.SelectedIndex = 0
        End If

    End Sub

End Class
