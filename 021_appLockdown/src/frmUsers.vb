' Maintains user accounts and group templates in a Windows Forms editor built on Infragistics
' controls. On load it fills the facility combo, then fills the user combo from a UserList, then
' blanks the editor. Picking a user in cmbUsers makes it _CurrentUser, loads its group assignments
' and cash drawers, and copies its fields into the controls. cmdSave_Click1 checks the controls in
' a fixed order: unique username, password policy, security presence, a remaining administrator,
' required names and facility access. It then writes the values back to _CurrentUser, persists it,
' clears the selection and reloads the combo. The security, handheld and cash drawer controls all
' act on the shared _CurrentUser and _GroupAssignments fields.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports System.Windows.Forms
Imports libLockdown
Imports Infragistics.Win.UltraWinGrid

Public Class frmUsers

    ''' <summary>
    ''' Backing list for cmbUsers; the selection handler searches it by UserID, so it must hold the
    ''' same users the combo was built from.
    ''' </summary>
    Private _UserList As New UserList
    ''' <summary>
    ''' The user being edited; Nothing means no selection, and UpdateDisplay then blanks the fields
    ''' and shows lblHide over them.
    ''' </summary>
    Private _CurrentUser As User
    ''' <summary>
    ''' Group memberships of _CurrentUser, reloaded on selection and cleared whenever _CurrentUser
    ''' is replaced or reset, so they never belong to a different user.
    ''' </summary>
    Private _GroupAssignments As New UserGroupAssignmentList
    Private _Facilities As New FacilityList
    ''' <summary>
    ''' Set only by picSearch_Click and never reset here, so once search mode is on, every later
    ''' reload also lists all users.
    ''' </summary>
    Private _ShowAllUsers As Boolean = False


    ' LOADERS
    Private Function LoadUserCombo()
        Dim lstUser As ValueListItem
        Dim TempUser As User
        Dim dbstring As UserList.DBFindEnum

        Try

            ' Search mode requests AllPlusInternal; the normal view requests InternalUsers.
            If _ShowAllUsers Then
                If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) Then
                    dbstring = UserList.DBFindEnum.AllPlusInternal
                Else
                    dbstring = UserList.DBFindEnum.AllPlusInternal
                End If
            Else
                dbstring = UserList.DBFindEnum.InternalUsers
            End If

            _UserList.DBFind(dbstring, 0)
            ' Ascending on the Boolean IsGroupTemplate puts ordinary users (False) before
            ' templates (True), and each block is then sorted by UserName.
            _UserList.ActivateFilter(, "IsGroupTemplate ASC, UserName ASC")

            cmbUsers.Items.Clear()

            For Each TempUser In _UserList
                lstUser = New ValueListItem
                If TempUser.IsGroupTemplate Then
                    ' The suffix is the only visible mark of a template in the combo; for example,
                    ' a template named Cashiers is listed as "Cashiers -Group".
                    lstUser.DisplayText = TempUser.UserName & " -Group"
                Else
                    lstUser.DisplayText = TempUser.UserName
                End If
                ' The UserID stored here is what cmbUsers_SelectionChanged matches against
                ' _UserList entries.
                lstUser.DataValue = TempUser.UserID
                cmbUsers.Items.Add(lstUser)
            Next

            ' Removing the filter returns _UserList to its plain state before the selection
            ' handler enumerates it.
            _UserList.DeactivateFilter()

        Catch ex As Exception
            GenericTryAgainError("LOAD ERROR", ex)
        End Try

    End Function

    'FORM CONTROLS

    Private Sub frmUsers_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdCreateNewUser_Click(sender As Object, e As EventArgs) Handles cmdCreateNewUser.Click
        Try
            ' Assignments are cleared so the new user does not inherit the previous user's groups,
            ' which the save-time security check counts.
            _CurrentUser = _UserList.NewUser
            _GroupAssignments.Clear()
            UpdateDisplay()
            txtFirstName.Focus()
        Catch ex As Exception
        End Try
    End Sub


    ' DISPLAY and WORKFLOW

    Private Sub UpdateDisplay()

        ' Parameterless form used after create, save and search, where the combo text should be
        ' blanked because no listed user is selected.
        UpdateDisplay(True)


    End Sub

    ''' <summary>
    ''' Copies _CurrentUser into the controls and sets which controls are enabled and visible;
    ''' BlankUserCombo is False only when called from the combo's own selection handler, so the
    ''' chosen name stays shown.
    ''' </summary>
    Private Sub UpdateDisplay(BlankUserCombo As Boolean)
        Dim ui As ValueListItem
        Dim i As Integer
        Try

            If BlankUserCombo Then
                cmbUsers.Text = ""
            End If

            If _CurrentUser IsNot Nothing Then
                'SHOW USER INFO

                If _CurrentUser.IsNew Then
                    lblNewUser.Visible = True
                Else
                    lblNewUser.Visible = False
                End If


                txtUsername.Text = _CurrentUser.UserName
                txtFirstName.Text = _CurrentUser.FirstName
                txtLastName.Text = _CurrentUser.LastName
                chkActive.Checked = _CurrentUser.IsActive
                ' Setting this checkbox raises chkGroupTemplate_CheckStateChanged, which for a
                ' non-internal template clears the name, password and barcode boxes and disables
                ' them.
                chkGroupTemplate.Checked = _CurrentUser.IsGroupTemplate
                txtUserBarcode.Text = _CurrentUser.UserIDString

                ' handle force password reset
                If _CurrentUser.AccountType = User.AccountTypeEnum.TFAdmin OrElse _CurrentUser.IsInternal OrElse _CurrentUser.Web2FA Then
                    ' TFAdmin, internal and Web2FA accounts cannot be flagged for reset. Because
                    ' save compares this checkbox with ForcePasswordReset, saving such a user
                    ' whose flag is set clears the flag.
                    chkForcePasswordReset.Checked = False
                    chkForcePasswordReset.Enabled = False
                Else
                    chkForcePasswordReset.Enabled = True
                    chkForcePasswordReset.Checked = _CurrentUser.ForcePasswordReset
                End If

                ' Password boxes always start empty; save treats an empty box as keep the existing
                ' password.
                txtPassword.Text = ""
                txtPasswordConfirm.Text = ""

                ' cmbDefaultFacility items hold Facility objects (see LoadFacilities), and i
                ' counts positions; with no matching facility the previous selection is left in
                ' place.
                For Each ui In cmbDefaultFacility.Items
                    If CType(ui.DataValue, Facility).FacilityID = _CurrentUser.DefaultFacilityID Then
                        cmbDefaultFacility.SelectedIndex = i
                    End If
                    i += 1
                Next


                chkWeb2FAEnabled.Checked = _CurrentUser.Web2FA

                lblHide.Visible = False


                'TOGGLE ABILITY TO EDIT INFO IF THIS USER IS INTERNAL

                txtUsername.Enabled = Not _CurrentUser.IsInternal
                ' These run after the chkGroupTemplate change above, so for a non-internal
                ' template the name, password, handheld and barcode controls end up enabled again
                ' here.
                txtFirstName.Enabled = Not _CurrentUser.IsInternal
                txtLastName.Enabled = Not _CurrentUser.IsInternal
                txtPassword.Enabled = Not _CurrentUser.IsInternal
                txtPasswordConfirm.Enabled = Not _CurrentUser.IsInternal
                chkActive.Enabled = Not _CurrentUser.IsInternal
                cmdHandheld.Enabled = Not _CurrentUser.IsInternal
                chkGroupTemplate.Enabled = Not _CurrentUser.IsInternal
                txtUserBarcode.Enabled = Not _CurrentUser.IsInternal

                'SET USER BARCODE VISIBILITY
                If Globals.GlobalSettings.UserOptions.EnableOnsiteInventory AndAlso _CurrentUser.IsAllowed(User.UserAccessFlag.PickerTracking) AndAlso Not chkGroupTemplate.Checked Then
                    lblUserBarcode.Visible = True
                    txtUserBarcode.Visible = True
                Else
                    lblUserBarcode.Visible = False
                    txtUserBarcode.Visible = False
                End If

                If Not chkGroupTemplate.Checked AndAlso Not _CurrentUser.IsInternal Then
                    chkWeb2FAEnabled.Checked = _CurrentUser.Web2FA
                End If

            Else
                'CLEAR FIELDS
                lblNewUser.Visible = False
                txtUsername.Text = ""
                txtFirstName.Text = ""
                txtLastName.Text = ""
                txtPassword.Text = ""
                txtPasswordConfirm.Text = ""
                txtUserBarcode.Text = ""
                chkActive.Checked = False
                ' Index 0 is the first facility loaded by LoadFacilities.
                cmbDefaultFacility.SelectedIndex = 0
                lblUserBarcode.Visible = False
                txtUserBarcode.Visible = False

                chkWeb2FAEnabled.Checked = False

                ' lblHide is brought to the front so it covers the editing controls while no user
                ' is selected.
                lblHide.Visible = True
                lblHide.BringToFront()
            End If

        Catch ex As Exception

        End Try


    End Sub


    ' ACTIONS
    Private Sub cmdSave_Click1(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Validates the form in order, stopping at the first failed rule with a message, then
        ' saves _CurrentUser and resets the editor; any exception is reported as SAVE ERROR.
        Try

            Dim OtherAdminFound As Boolean = False
            Dim CidPass As Boolean = False

            If _CurrentUser Is Nothing Then
                MsgBox("Select or create a user first.", MsgBoxStyle.Exclamation, "No User to Save")
            Else


                    'FIRST : SAVE USERNAME
                    _CurrentUser.UserName = txtUsername.Text

                    'CHECK FOR USER
                    Dim duptrip As New UserList
                    ' Any user returned for this name with a different UserID means the name is
                    ' taken; the user's own record is ignored so an unchanged name passes.
                    duptrip.DBFind(UserList.DBFindEnum.ByUserName, _CurrentUser.UserName)

                    For Each TestUser As User In duptrip
                        If TestUser.UserID <> _CurrentUser.UserID Then
                            MsgBox("This username is already taken.  Please change the username.", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                    Next


                    ' SECOND, CHECK PASSWORD AND CONFIRMATION
                    If Not chkGroupTemplate.Checked Then

                        ' A blank (or all-space) password means keep the current one, which is
                        ' allowed only for users that already have a UserID of 1 or more.
                        If txtPassword.Text.Trim.Length > 0 Then


                            ' Length is measured after trimming; with a minimum of 8, "  abc1234
                            ' " trims to 7 characters and is rejected.
                            If txtPassword.Text.Trim.Length < Globals.GlobalSettings.UserOptions.PasswordMinDigits Then
                                MsgBox("For security purposes, all passwords must be at least " & Globals.GlobalSettings.UserOptions.PasswordMinDigits & " characters long.", MsgBoxStyle.Exclamation, "Insecure Password")
                                Exit Sub
                            End If

                            If Globals.GlobalSettings.UserOptions.PasswordRequireNumbers Then
                                ' IndexOfAny returns -1 when none of the listed characters occurs
                                ' in the password.
                                If txtPassword.Text.IndexOfAny(numbers) = -1 Then
                                    MsgBox("For security purposes, all passwords must have at least one number.", MsgBoxStyle.Exclamation, "Insecure Password")
                                    Exit Sub
                                End If
                            End If

                            If Globals.GlobalSettings.UserOptions.PasswordRequireSymbols Then
                                If txtPassword.Text.IndexOfAny(symbols) = -1 Then
                                    MsgBox("For security purposes, all passwords must have at least one keyboard symbol.", MsgBoxStyle.Exclamation, "Insecure Password")
                                    Exit Sub
                                End If
                            End If

                            If Globals.GlobalSettings.UserOptions.PasswordRequireLetters Then
                                If txtPassword.Text.IndexOfAny(letters) = -1 Then
                                    MsgBox("For security purposes, all passwords must have at least one letter.", MsgBoxStyle.Exclamation, "Insecure Password")
                                    Exit Sub
                                End If
                            End If


                            ' The match ignores case because both sides are upper-cased, so
                            ' "Abc1!" and "ABC1!" are accepted as matching.
                            If txtPassword.Text.Trim.ToUpper <> txtPasswordConfirm.Text.ToUpper Then
                                MsgBox("The passwords did not match.  Please re-enter the password in each field.", MsgBoxStyle.Exclamation)
                                Exit Sub
                            End If
                            _CurrentUser.Password = txtPassword.Text
                            ' CidPass records that a new password was accepted, so a password
                            ' history entry is created only after the user row is saved.
                            CidPass = True

                        Else
                            'NO PASSWORD ENTERED
                            If _CurrentUser.UserID < 1 Then
                                MsgBox("Please enter a password.", MsgBoxStyle.Exclamation)
                                Exit Sub
                            End If
                        End If

                        'GRAB FORCE PASSWORD RESET
                        If _CurrentUser.ForcePasswordReset AndAlso Not chkForcePasswordReset.Checked Then
                            _CurrentUser.ForcePasswordReset = False
                            If _CurrentUser.UserID > 0 Then
                                Dim lastPassword As PasswordHistory = PasswordHistory.LastActivePasswordForUser(_CurrentUser)
                                If lastPassword IsNot Nothing Then
                                    lastPassword.UserReset = 0
                                    lastPassword.DBUpdate()
                                End If
                            End If
                        ElseIf Not _CurrentUser.ForcePasswordReset AndAlso chkForcePasswordReset.Checked Then
                            _CurrentUser.ForcePasswordReset = True
                            If _CurrentUser.UserID > 0 Then
                                Dim lastPassword As PasswordHistory = PasswordHistory.LastActivePasswordForUser(_CurrentUser)
                                If lastPassword IsNot Nothing Then
                                    lastPassword.UserReset = Globals.GlobalSettings.CurrentUser.UserID
                                    lastPassword.DBUpdate()
                                End If
                            End If
                        End If

                    End If

                'TEST SECURITY SETTINGS : IF SECURITY CHECKBOXES ARE NOT SET, MORE UP VALIDATION

                If _CurrentUser.SecurityToken1 = 0 AndAlso _CurrentUser.SecurityToken2 = 0 AndAlso _GroupAssignments.Count = 0 Then
                        ' There are no access or security settings for this user
                        Dim rslt As MsgBoxResult = MsgBox("This user has no security access.  The person will not be able to perform any operations in the system unless you first press the Security option and set the security options." & vbCrLf & vbCrLf & "Is this correct?", MsgBoxStyle.YesNoCancel, "Invalid Security")
                        If rslt <> MsgBoxResult.Yes Then
                        Exit Sub
                    End If
                    End If

                'IF THIS USER ISN"T ADMIN THEN MAKE SURE THERE"S ANOTHER ADMIN IN THE SYSTEM IF WE ARE ADDING A NEW ADMIN USER HERE...

                If Not _CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) Then
                    ' When the user being saved is not an admin, another admin must exist. If the
                    ' only admin has just lost the flag, no other user matches, so the save is
                    ' refused.
                    duptrip.DBFind(UserList.DBFindEnum.AllUsers, User.UserAccessFlag.IsAdmin)

                    For Each TestUser As User In duptrip
                        If TestUser.IsAllowed(User.UserAccessFlag.IsAdmin) And TestUser.UserID <> _CurrentUser.UserID Then
                            OtherAdminFound = True
                        End If
                    Next

                    If OtherAdminFound = False Then
                        MsgBox("There must be at least one administrator user for the system.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                Else
                    ' An admin can be saved only while active; the Admin right has to be removed
                    ' before deactivating.
                    If chkActive.Checked = False Then
                        MsgBox("Administrators cannot be deactivated until their Admin security privilege is taken away.", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                End If


                ' And binds tighter than Or, so this reads (missing first or last name And not a
                ' template) Or missing username; a template needs only a username.
                If (txtFirstName.Text.Trim.Length < 1 Or txtLastName.Text.Trim.Length < 1) And Not chkGroupTemplate.Checked Or txtUsername.Text.Trim.Length < 1 Then
                    MsgBox("The UserName, Firstname, and Lastname fields must be set.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                'SET DEFAULTFACILITY IF RELEVANT
                Dim fac As Facility = CType(cmbDefaultFacility.SelectedItem.DataValue, Facility)

                'TEST ACCESS TO DEF FACILITY IF NOT GROUP AND ALL USERS HAVE DEFAULT FACILITY ALLOWED ACCESS.
                Dim RightToUseFacility As Boolean = False
                If chkGroupTemplate.Checked Then
                    'IS GROUP TEMPLATE : SKIP
                    RightToUseFacility = True
                Else
                    'IS NOT GROUP TEMPLATE : TEST ALLOWED USERS / GROUPS FOR DEFAULT FACILITY
                    If fac.AllowedUserID = 0 Then
                        RightToUseFacility = True
                    Else


                        'LOOP THROUGH GROUPS : CHECK IF THIS USER HAS RIGHT TO USE SELECTED FACILITY

                        If _CurrentUser.UserID <> fac.AllowedUserID Then


                            For Each AskingGroup As UserGroupAssignment In _GroupAssignments
                                If AskingGroup.GroupID = fac.AllowedUserID Then
                                    RightToUseFacility = True
                                    Exit For
                                End If
                            Next

                        Else
                            ' When the facility names this user's own ID, the stored user with
                            ' that ID is loaded and its username compared with the one just
                            ' entered.
                            Dim askgroups As New UserList
                            askgroups.DBFind(UserList.DBFindEnum.ByUserID, fac.AllowedUserID)
                            Dim askgroup As User = askgroups.Find(fac.AllowedUserID)

                            If _CurrentUser.UserName = askgroup.UserName Then RightToUseFacility = True

                        End If


                    End If
                End If

                If RightToUseFacility = False Then
                    MessageBox.Show("This user is not allowed to access the selected default facility.  Please make a different selection.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    Exit Sub
                End If

                'BEGIN TO POPULATE THE USER.

                _CurrentUser.FirstName = txtFirstName.Text
                _CurrentUser.LastName = txtLastName.Text
                _CurrentUser.IsActive = chkActive.Checked
                _CurrentUser.IsGroupTemplate = chkGroupTemplate.Checked
                ' For templates this value is overwritten with 0 further down.
                _CurrentUser.DefaultFacilityID = fac.FacilityID

                If txtUserBarcode.Visible Then _CurrentUser.UserIDString = txtUserBarcode.Text

                'SET USER DEFAULT DRAWER
                If cmbCashDrawers.SelectedItem IsNot Nothing Then
                    ' A drawer ID above 0 becomes the default; otherwise -1 is stored to mean no
                    ' default drawer.
                    If cmbCashDrawers.SelectedItem.DataValue > 0 Then
                        _CurrentUser.CashDrawerID = cmbCashDrawers.SelectedItem.DataValue
                    Else
                        _CurrentUser.CashDrawerID = -1
                    End If
                Else
                    _CurrentUser.CashDrawerID = -1
                End If

                ' Updating the session user's drawer here lets LoadCashDrawer below pick up the
                ' change when users edit their own account.
                If Globals.GlobalSettings.CurrentUser.UserID = _CurrentUser.UserID Then
                    Globals.GlobalSettings.CurrentUser.CashDrawerID = _CurrentUser.CashDrawerID
                End If

                _CurrentUser.Web2FA = chkWeb2FAEnabled.Checked


                ' Templates keep no handheld credentials, default facility or Web2FA; internal
                ' users never keep Web2FA.
                If chkGroupTemplate.Checked Then
                    _CurrentUser.HandheldUserName = ""
                    _CurrentUser.HandheldPassword = ""
                    _CurrentUser.HandheldIsAdmin = False
                    _CurrentUser.DefaultFacilityID = 0
                    _CurrentUser.Web2FA = False
                ElseIf _CurrentUser.IsInternal Then
                    _CurrentUser.Web2FA = False
                End If


                ' IsNew chooses between insert and update; the password history call that follows
                ' runs after this, once the user has been saved.
                If _CurrentUser.IsNew Then
                    _CurrentUser.DBNew()
                Else
                    _CurrentUser.DBUpdate()
                End If

                If CidPass Then
                    PasswordHistory.ExpireAndCreate(_CurrentUser, Globals.GlobalSettings.CurrentUser.UserID)
                End If

                'MUST RUN  IN CASE CURRENT USER IS CV'D IN SYS. ALSO UPDATES FRM MAIN TO DISPLAY NAME FOR CURRENT USER ON SYSTEM
                Globals.GlobalSettings.LoadCashDrawer()

                ' Change the group templates for all users if necessary
                ' Run through all users and look for group templates, then update the database if necessary
                Dim UL As New UserList
                ' For each stored user, looks in _GroupAssignments for an entry with that user's
                ' ID: with no match, RemoveGroupAssignment is called on _CurrentUser with that ID;
                ' with a match, AddGroupAssignment is called with the entry's GroupID.
                UL.DBFind(UserList.DBFindEnum.AllUsers, 0)
                For Each Usr As User In UL
                    Dim Ugas As UserGroupAssignment = _GroupAssignments.Find(UserGroupAssignmentList.FindEnum.ByUserID, Usr.UserID)
                    If Ugas Is Nothing Then
                        _CurrentUser.RemoveGroupAssignment(Usr.UserID)
                    Else
                        _CurrentUser.AddGroupAssignment(Ugas.GroupID)
                    End If
                Next
                ' Clearing the selection before reloading makes UpdateDisplay show the blank
                ' state, so the next edit starts from a fresh pick.
                _CurrentUser = Nothing
                _GroupAssignments.Clear()




                LoadUserCombo()
                UpdateDisplay()
                cmbUsers.Focus()


            End If
        Catch ex As Exception
            GenericTryAgainError("SAVE ERROR", ex)
        End Try
    End Sub


    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        Dim hh As New frmHelpDisplay
        hh.ShowHelpFile(frmHelpDisplay.HelpFileEnum.UserOptions)
        hh.Show()
    End Sub

    ''' <summary>
    ''' The objects passed here are the same _CurrentUser and _GroupAssignments that the save checks
    ''' for security tokens and group count.
    ''' </summary>
    Private Sub cmdSecurity_Click(sender As Object, e As EventArgs) Handles cmdSecurity.Click
        Dim sq As New frmUserSecurity
        sq.SetUser(_CurrentUser, _GroupAssignments)
        sq.ShowDialog()
    End Sub

    ''' <summary>
    ''' Facilities load first because UpdateDisplay selects the user's default facility from that
    ''' combo.
    ''' </summary>
    Private Sub frmUsers_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If Globals.GlobalSettings.UserOptions.HandheldEnable Then
            cmdHandheld.Visible = True
        Else
            cmdHandheld.Visible = False
        End If


        ' The drawer combo starts hidden; chkUserDefaultDrawer_CheckedChanged flips its visibility
        ' from this starting state.
        cmbCashDrawers.Visible = False

        LoadFacilities()
        LoadUserCombo()
        UpdateDisplay()
    End Sub

    Private Sub LoadFacilities()
        Dim lstItem As ValueListItem

        _Facilities.DBFind(FacilityList.DBFindEnum.All, 0)

        For Each f As Facility In _Facilities
            lstItem = New ValueListItem
            lstItem.DisplayText = f.Name
            lstItem.DataValue = f
            cmbDefaultFacility.Items.Add(lstItem)
        Next

        ' With a single facility there is nothing to choose, so it is preselected and the combo
        ' and its label are hidden.
        If cmbDefaultFacility.Items.Count = 1 Then
            cmbDefaultFacility.SelectedIndex = 0
            cmbDefaultFacility.Visible = False
            lblDefaultFacility.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Turns on search mode, reloads the combo with all users, and drops any current selection and
    ''' its assignments.
    ''' </summary>
    Private Sub picSearch_Click(sender As Object, e As EventArgs) Handles picSearch.Click
        _ShowAllUsers = True
        LoadUserCombo()
        _CurrentUser = Nothing
        _GroupAssignments.Clear()
        UpdateDisplay()
        MsgBox("All active and inactive users now shown.", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Hands _CurrentUser to the handheld dialog and shows it modally.
    ''' </summary>
    Private Sub cmdHandheld_Click(sender As Object, e As EventArgs) Handles cmdHandheld.Click
        'GET HANDHELD SCREEN
        Dim uh As New frmUserHandheld

        'THEN, SET IT
        Call uh.SetUser(_CurrentUser)

        'SHOW DIALOG
        uh.ShowDialog()
    End Sub
    ''' <summary>
    ''' Also fires when UpdateDisplay sets the checkbox. For internal users only the facility combo
    ''' is re-enabled; for other users, turning a user into a template disables and clears the
    ''' personal fields.
    ''' </summary>
    Private Sub chkGroupTemplate_CheckStateChanged(sender As Object, e As EventArgs) Handles chkGroupTemplate.CheckStateChanged
        If Not _CurrentUser.IsInternal Then
            If chkGroupTemplate.Checked Then
                txtFirstName.Enabled = False
                txtLastName.Enabled = False
                txtPassword.Enabled = False
                txtPasswordConfirm.Enabled = False
                cmdHandheld.Enabled = False
                cmbDefaultFacility.Enabled = False
                txtUserBarcode.Enabled = False

                txtFirstName.Clear()
                txtLastName.Clear()
                txtPassword.Clear()
                txtPasswordConfirm.Clear()
                txtUserBarcode.Clear()
            Else
                txtFirstName.Enabled = True
                txtLastName.Enabled = True
                txtPassword.Enabled = True
                txtPassword.Enabled = True
                txtPasswordConfirm.Enabled = True
                cmdHandheld.Enabled = True
                cmbDefaultFacility.Enabled = True
                txtUserBarcode.Enabled = True
            End If
        Else
            cmbDefaultFacility.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Refills cmbCashDrawers with active drawers sorted by name. When LoadCheck is True and the
    ''' user has a drawer ID above 0, it ticks the default-drawer box and selects that drawer.
    ''' </summary>
    Private Sub DisplayCashDrawers(LoadCheck As Boolean)
        Dim lstCD As ValueListItem
        Dim cashdrawers As New CashDrawerList
        Dim checkval As Long
        Dim counter As Long


        If _CurrentUser.CashDrawerID > 0 And LoadCheck = True Then
            chkUserDefaultDrawer.Checked = True
            checkval = _CurrentUser.CashDrawerID
        End If

        cmbCashDrawers.Items.Clear()

        cashdrawers.DBFind(CashDrawerList.DBFindEnum.AllActive, "0")
        cashdrawers.ActivateFilter(, "Name ASC")
        For Each d As CashDrawer In cashdrawers

            lstCD = New ValueListItem
            lstCD.DisplayText = d.Name
            lstCD.DataValue = d.CashDrawerID

            cmbCashDrawers.Items.Add(lstCD)

            ' counter tracks the item's position, so SelectedIndex points at the drawer whose ID
            ' matches checkval; checkval stays 0 when no preselection is wanted.
            If d.CashDrawerID = checkval Then
                cmbCashDrawers.SelectedIndex = counter
            End If

            counter += 1
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the list without preselection and flips the combo's visibility on every change,
    ''' which keeps it in step with the checkbox only because the combo starts hidden while the box
    ''' is clear.
    ''' </summary>
    Private Sub chkUserDefaultDrawer_CheckedChanged(sender As Object, e As EventArgs) Handles chkUserDefaultDrawer.CheckedChanged
        DisplayCashDrawers(False)
        cmbCashDrawers.Visible = Not cmbCashDrawers.Visible

    End Sub

    Private Sub txtUsername_ValueChanged(sender As Object, e As EventArgs) Handles txtUsername.ValueChanged

    End Sub

    ''' <summary>
    ''' Finds the user whose UserID equals the selected item's DataValue, then loads its assignments
    ''' and drawers and shows it without blanking the combo text; errors are ignored.
    ''' </summary>
    Private Sub cmbUsers_SelectionChanged(sender As Object, e As EventArgs) Handles cmbUsers.SelectionChanged
        Dim lstUser As ValueListItem
        Dim TempUser As User
        Dim FindStr As String = String.Empty

        Try
            For Each TempUser In _UserList
                lstUser = cmbUsers.SelectedItem
                If lstUser.DataValue = TempUser.UserID Then

                    _CurrentUser = TempUser
                    _GroupAssignments.DBFind(UserGroupAssignmentList.DBFindEnum.ByUserID, _CurrentUser.UserID)
                    ' The default-drawer box is cleared first so that DisplayCashDrawers(True) can
                    ' tick it again only for users who have a drawer.
                    chkUserDefaultDrawer.Checked = False
                    DisplayCashDrawers(True)
                    UpdateDisplay(False)
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub
End Class
