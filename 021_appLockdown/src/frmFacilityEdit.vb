' Edits facilities in a Windows form: picking an active facility from a combo, or creating a new
' one, puts it in the shared _Facility field. UpdateDisplay copies that field into the name, code,
' active and allowed-user controls. Save checks the name and refuses deactivation while users or
' active restrictions depend on the facility. It also checks that users who default to it will
' still qualify under the chosen allowed user. After DBUpdate the field is cleared and the combo
' rebuilt, so the form returns to its empty state covered by lblHide.
Imports libLockdown

Public Class frmFacilityEdit
    ''' <summary>
    ''' Used only to produce new facilities, and cleared before each NewFacility call so it holds
    ''' just the one being created.
    ''' </summary>
    Private _Facilities As New FacilityList
    Private _Facility As Facility
    ''' <summary>
    ''' Shared by LoadUserCombo (all users) and the deactivation check in cmdSave (users defaulting
    ''' to this facility), so its contents are whatever the last DBFind loaded.
    ''' </summary>
    Private _Users As New UserList
    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.LockIcon
    End Sub
    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Dim anotherFundDefault As Boolean = False
        Dim needToFixDefaultUser As Boolean = False
        Try
            If _Facility Is Nothing Then
                MsgBox("Select or create a facility first.", MsgBoxStyle.Exclamation, "No Facility to Save")
                Exit Sub
            End If
            If txtFacilityName.Text.Trim.Length < 1 Then
                MsgBox("Please enter a facility name.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' Deactivation checks run only for a saved facility that is currently active and whose
            ' box was just unchecked. New facilities and reactivations skip them. For example, an
            ' active facility with two default users lists both names and aborts, and nothing is
            ' saved.
            If _Facility.IsNew = False Then
                If _Facility.IsActive = True AndAlso chkActive.Checked = False Then
                    _Users.DBFind(UserList.DBFindEnum.ByDefaultFacilityID, _Facility.FacilityID)
                    If _Users.Count > 0 Then
                        Dim sb As New Text.StringBuilder
                        sb.Append("These users are currently assigned to this inventory:")
                        sb.Append(vbNewLine)
                        For Each u As User In _Users
                            sb.Append(u.UserName)
                            sb.Append(vbNewLine)
                        Next
                        sb.Append("Assign them to new facilities before deactivating this one.")
                        MessageBox.Show(sb.ToString)
                        Exit Sub
                    End If
                    ' Reached only when no users default to the facility, so the user is shown at
                    ' most one kind of blocker per attempt.
                    Dim activeRestrictions As New RestrictionList
                    activeRestrictions.dbfind(True, RestrictionList.DBFindEnum.AllActiveForFacility, _Facility.FacilityID)
                    If activeRestrictions.Count > 0 Then
                        Dim sb As New Text.StringBuilder
                        sb.Append("These active restrictions are currently assigned to this facility:")
                        sb.Append(vbNewLine)
                        For Each r As Restriction In activeRestrictions
                            sb.Append(r.Name)
                            sb.Append(vbNewLine)
                        Next
                        sb.Append("Deactive these restrictions or assign them to a different facility before deactivating this facility.")
                        MessageBox.Show(sb.ToString)
                        Exit Sub
                    End If

                End If
            End If
            ' Runs before any field is assigned, so a rejection leaves _Facility unchanged.
            If ValidateUsers() = False Then
                Exit Sub
            End If
            _Facility.Name = txtFacilityName.Text
            _Facility.IsActive = chkActive.Checked
            _Facility.FacilityCode = txtFacilityCode.Text
            ' With no selection, the previous AllowedUserID is kept. The "All" entry writes 0.
            If cmbUsers.SelectedIndex >= 0 Then
                _Facility.AllowedUserID = CInt(cmbUsers.SelectedItem.DataValue)
            End If
            _Facility.DBUpdate(Nothing)
            ' Dropping the selection means the user must pick the facility again from the reloaded
            ' combo to keep editing it.
            _Facility = Nothing
            LoadFacilitiesCombo()
            UpdateDisplay()
        Catch ex As System.Data.DuplicateNameException
            MsgBox("This fund name already exists.  Please use a different name.", MsgBoxStyle.Exclamation)
        Catch ex As TFValidationException
            MsgBox(ex.Message)
        Catch ex As Exception
            GenericTryAgainError("SAVE ERROR", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False only when a saved facility is limited to a specific user (DataValue not 0) and
    ''' some default users are neither that user nor pass BelongsToGroup with that ID. For example,
    ''' with allowed user 7 and default users 7 and 9 where 9 fails the group check, 9 is listed and
    ''' False is returned. "All" or a new facility returns True.
    ''' </summary>
    Private Function ValidateUsers() As Boolean
        Dim success As Boolean = False
        If Not _Facility.IsNew AndAlso cmbUsers.SelectedItem.DataValue <> 0 Then
            Dim usersThatNeedCheck As New UserList
            Dim usersToChange As String = ""
            Dim selectedUserID As Integer = CInt(cmbUsers.SelectedItem.DataValue)
            usersThatNeedCheck.DBFind(UserList.DBFindEnum.ByDefaultFacilityID, _Facility.FacilityID)
            For Each u As User In usersThatNeedCheck
                ' Uses And rather than AndAlso, so BelongsToGroup is called even for the selected
                ' user itself.
                If u.UserID <> selectedUserID And u.BelongsToGroup(selectedUserID) = False Then
                    usersToChange += vbNewLine
                    usersToChange += u.UserName
                End If
            Next
            If usersToChange.Length > 0 Then
                MessageBox.Show("The following users have this facility set as default and will no longer be able to access it with the selected permissions.  Please change the default facility for the users first." + usersToChange, "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                success = False
            Else
                success = True
            End If
        Else
            success = True
        End If
        Return success
    End Function

    Private Sub cmdCreateNewFacility_Click(sender As System.Object, e As System.EventArgs) Handles cmdCreateNewFacility.Click
        Try
            ' Clearing first keeps the list to the single facility being created.
            _Facilities.Clear()
            _Facility = _Facilities.NewFacility
            UpdateDisplay()
            txtFacilityName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub UpdateDisplay()
        Try
            ' With no facility, the fields reset, the active box defaults to checked, and lblHide
            ' is brought in front of the editing controls.
            If _Facility IsNot Nothing Then
                If _Facility.IsNew Then
                    lblNewFacility.Visible = True
                Else
                    lblNewFacility.Visible = False
                End If
                txtFacilityName.Text = _Facility.Name
                chkActive.Checked = _Facility.IsActive
                txtFacilityCode.Text = _Facility.FacilityCode

                ' LoadUserCombo reads _Facility.AllowedUserID, so it is only called when a
                ' facility is present.
                LoadUserCombo()
                lblHide.Visible = False
            Else
                lblNewFacility.Visible = False
                txtFacilityName.Text = ""
                txtFacilityCode.Text = ""
                chkActive.Checked = True
                lblHide.Visible = True
                lblHide.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub cmdHelp_Click(sender As System.Object, e As System.EventArgs)
        Dim h As New frmHelpDisplay()
        h.ShowHelpFile(frmHelpDisplay.HelpFileEnum.FundEditOptions)
        h.Show()
    End Sub

    Private Sub frmFundEdit_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        LoadFacilitiesCombo()
        UpdateDisplay()
    End Sub
    ''' <summary>
    ''' Rebuilt from scratch on load and after each save. For a manager the query passes an extra
    ''' True argument. Each item stores the Facility object itself as DataValue, which the selection
    ''' handler casts back.
    ''' </summary>
    Private Sub LoadFacilitiesCombo()
        Dim f As New FacilityList
        cmbFacilities.Items.Clear()
        If Globals.GlobalSettings.CurrentUser IsNot Nothing AndAlso Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) = True Then
            f.DBFind(FacilityList.DBFindEnum.AllActive, 0, True)
        Else
            f.DBFind(FacilityList.DBFindEnum.AllActive, 0)
        End If
        ' The filter only sorts by name for the enumeration, and it is removed afterwards.
        f.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each Fund As Facility In f
            Dim iT As New Infragistics.Win.ValueListItem
            iT.DisplayText = Fund.Name
            iT.DataValue = Fund
            cmbFacilities.Items.Add(iT)
        Next
        f.DeactivateFilter()
    End Sub
    ''' <summary>
    ''' "All" (value 0) is added at index 0 and selected by default. index tracks each sorted user's
    ''' position from 1, so a user matching AllowedUserID becomes selected. If AllowedUserID is 0 or
    ''' matches no user, "All" stays selected. Non-managers see the combo disabled.
    ''' </summary>
    Private Sub LoadUserCombo()
        cmbUsers.Items.Clear()
        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        Dim i As New Infragistics.Win.ValueListItem
        i.DisplayText = "All"
        i.DataValue = 0
        cmbUsers.Items.Add(i)
        cmbUsers.SelectedIndex = 0
        _Users.ActivateFilter("", "UserName ASC", DataViewRowState.CurrentRows)
        Dim index As Integer = 1
        For Each User As User In _Users
            i = New Infragistics.Win.ValueListItem
            i.DisplayText = User.UserName
            i.DataValue = User.UserID
            cmbUsers.Items.Add(i)
            If _Facility.AllowedUserID = User.UserID Then
                cmbUsers.SelectedIndex = index
            End If
            index += 1
        Next
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) Then
            cmbUsers.Enabled = False
        End If
        _Users.DeactivateFilter()
    End Sub

    ''' <summary>
    ''' With nothing selected, the current facility and the display are left as they are.
    ''' </summary>
    Private Sub cmbFacilities_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles cmbFacilities.SelectionChanged
        If cmbFacilities.SelectedItem Is Nothing Then
            Exit Sub
        End If
        ' DataValue holds the Facility object placed there by LoadFacilitiesCombo, so no reload is
        ' needed.
        _Facility = DirectCast(cmbFacilities.SelectedItem.DataValue, Facility)
        UpdateDisplay()

    End Sub
End Class
