' Drives a kiosk sign-in where a resident types an ID and then a four-digit password on an
' on-screen keypad, raising EntityFound once the password is accepted or newly saved. A single
' text box, txtID, holds both the ID and the password. The mode flags (_InmateFound,
' _CreatingPassword, _ConfirmingPassword, _ChangingPassword, _EnteringPassword) decide what the
' digits mean and which branch of the Enter handler runs. The matched FinancialEntity and a
' pending new password are kept in fields between presses of Enter. Start sets up the first
' screen, ResetForm returns everything to ID entry, and every key press restarts timReset, whose
' tick abandons a session once an ID has been matched.
Imports libLockdown

Public Class ucKioskPickInmate
    Private _IDSelected As Boolean
    Private _PasswordSelected As Boolean
    Private _InmateFound As Boolean
    ''' <summary>
    ''' Entity matched by the ID lookup; the password branches read and update it until ResetForm
    ''' sets it to Nothing.
    ''' </summary>
    Private _Entity As FinancialEntity
    Private _CreatingPassword As Boolean
    Private _ConfirmingPassword As Boolean
    Private _ChangingPassword As Boolean
    Private _EnteringPassword As Boolean
    ''' <summary>
    ''' First entry of a new password, held until the confirmation entry is compared against it.
    ''' </summary>
    Private _NewPassword As String


    Public Event EntityFound(Entity As FinancialEntity)

    ''' <summary>
    ''' Prepares the control for ID entry and hides the change-password and cancel buttons, which
    ''' are shown only after an ID has been matched.
    ''' </summary>
    Public Sub Start()
        lblID.Visible = True
        lblPassword.Visible = False
        _IDSelected = True
        lblPassword.Select()
        cmdChangePassword.Visible = False
        CmdCancel.Visible = False
        ' The create panel is filled in advance so it is ready if the matched entity has no
        ' password; it is called before the next line because it also sets lblTypeInstruct, which
        ' the next line must override back to the ID prompt.
        SetPasswordCreatePanel()
        lblTypeInstruct.Text = "Type your ID and touch Enter."
    End Sub

    Private Sub SetPasswordCreatePanel()
        lblPanel1.Text = "We are about to create a new password for you."
        lblPanel2.Text = "Your password must be four digits long."
        lblPanel3.Text = "You will need this password every time you order."
        lblPanelTitle.Text = "Password Creation"
        lblTypeInstruct.Text = "Type your Password and touch Enter."
    End Sub
    Private Sub SetPasswordConfirmPanel()
        lblPanelTitle.Text = "Password Confirmation"
        lblPanel1.Text = "We need to confirm the password you just entered."
        lblPanel2.Text = "If the passwords do not match, you will be asked to create one again"
        lblPanel3.Text = ""
        lblTypeInstruct.Text = "Type your Password again and touch Enter."
    End Sub
    Private Sub SetPasswordChangePanel()
        lblPanelTitle.Text = "Change Password"
        lblPanel1.Text = "You will need to enter your old password to change your password"
        lblPanel2.Text = ""
        lblPanel3.Text = ""
        lblTypeInstruct.Text = "Type your current Password and touch Enter."
    End Sub

    ''' <summary>
    ''' Digit keys allow input only while under a length cap. AndAlso binds tighter than OrElse, so
    ''' the test reads: in any password mode, fewer than 4 characters; in no mode, fewer than
    ''' ResidentIDDigits characters. For example, with ResidentIDDigits = 6 and no mode set, a fifth
    ''' digit is appended and a seventh beeps; in password entry the fifth digit beeps.
    ''' </summary>
    Private Sub num0_Click(sender As Object, e As EventArgs) Handles num0.Click
        If (_CreatingPassword OrElse _ChangingPassword OrElse _ConfirmingPassword OrElse _EnteringPassword) AndAlso txtID.Text.Length < 4 OrElse (
    Not _CreatingPassword AndAlso
    Not _ChangingPassword AndAlso
    Not _ConfirmingPassword AndAlso
    Not _EnteringPassword AndAlso
    txtID.Text.Length < GlobalSettings.UserOptions.ResidentIDDigits) Then
            txtID.Text += "0"
        Else
            Beep()
        End If
        ' Disabling and then enabling the timer restarts its countdown, so each key press extends
        ' the session.
        timReset.Enabled = False
        timReset.Enabled = True
        ' Moves focus off the text box after each key.
        lblID.Select()

    End Sub

    ''' <summary>
    ''' Marks ID input as active and clears the password flag.
    ''' </summary>
    Private Sub txtID_Enterk(sender As Object, e As EventArgs)
        _IDSelected = True
        _PasswordSelected = False
    End Sub

    ''' <summary>
    ''' Marks password input as active and clears the ID flag.
    ''' </summary>
    Private Sub txtPassword_Enter(sender As Object, e As EventArgs)
        _PasswordSelected = True
        _IDSelected = False
    End Sub

    ''' <summary>
    ''' Same as num0_Click but appends "1"; the length rules are identical across all ten digit
    ''' handlers.
    ''' </summary>
    Private Sub num1_Click(sender As Object, e As EventArgs) Handles num1.Click
        If (_CreatingPassword OrElse _ChangingPassword OrElse _ConfirmingPassword OrElse _EnteringPassword) AndAlso txtID.Text.Length < 4 OrElse (
    Not _CreatingPassword AndAlso
    Not _ChangingPassword AndAlso
    Not _ConfirmingPassword AndAlso
    Not _EnteringPassword AndAlso
    txtID.Text.Length < GlobalSettings.UserOptions.ResidentIDDigits) Then
            txtID.Text += "1"
        Else
            Beep()
        End If
        timReset.Enabled = False
        timReset.Enabled = True
        lblID.Select()
    End Sub

    Private Sub num2_Click(sender As Object, e As EventArgs) Handles num2.Click
        If (_CreatingPassword OrElse _ChangingPassword OrElse _ConfirmingPassword OrElse _EnteringPassword) AndAlso txtID.Text.Length < 4 OrElse (
    Not _CreatingPassword AndAlso
    Not _ChangingPassword AndAlso
    Not _ConfirmingPassword AndAlso
    Not _EnteringPassword AndAlso
    txtID.Text.Length < GlobalSettings.UserOptions.ResidentIDDigits) Then
            txtID.Text += "2"
        Else
            Beep()
        End If
        timReset.Enabled = False
        timReset.Enabled = True
        lblID.Select()
    End Sub

    Private Sub num3_Click(sender As Object, e As EventArgs) Handles num3.Click
        If (_CreatingPassword OrElse _ChangingPassword OrElse _ConfirmingPassword OrElse _EnteringPassword) AndAlso txtID.Text.Length < 4 OrElse (
    Not _CreatingPassword AndAlso
    Not _ChangingPassword AndAlso
    Not _ConfirmingPassword AndAlso
    Not _EnteringPassword AndAlso
    txtID.Text.Length < GlobalSettings.UserOptions.ResidentIDDigits) Then
            txtID.Text += "3"
        Else
            Beep()
        End If
        timReset.Enabled = False
        timReset.Enabled = True
        lblID.Select()
    End Sub

    Private Sub num4_Click(sender As Object, e As EventArgs) Handles num4.Click
        If (_CreatingPassword OrElse _ChangingPassword OrElse _ConfirmingPassword OrElse _EnteringPassword) AndAlso txtID.Text.Length < 4 OrElse (
    Not _CreatingPassword AndAlso
    Not _ChangingPassword AndAlso
    Not _ConfirmingPassword AndAlso
    Not _EnteringPassword AndAlso
    txtID.Text.Length < GlobalSettings.UserOptions.ResidentIDDigits) Then
            txtID.Text += "4"
        Else
            Beep()
        End If
        timReset.Enabled = False
        timReset.Enabled = True
        lblID.Select()
    End Sub

    Private Sub num5_Click(sender As Object, e As EventArgs) Handles num5.Click
        If (_CreatingPassword OrElse _ChangingPassword OrElse _ConfirmingPassword OrElse _EnteringPassword) AndAlso txtID.Text.Length < 4 OrElse (
    Not _CreatingPassword AndAlso
    Not _ChangingPassword AndAlso
    Not _ConfirmingPassword AndAlso
    Not _EnteringPassword AndAlso
    txtID.Text.Length < GlobalSettings.UserOptions.ResidentIDDigits) Then
            txtID.Text += "5"
        Else
            Beep()
        End If
        timReset.Enabled = False
        timReset.Enabled = True
        lblID.Select()
    End Sub

    Private Sub num6_Click(sender As Object, e As EventArgs) Handles num6.Click
        If (_CreatingPassword OrElse _ChangingPassword OrElse _ConfirmingPassword OrElse _EnteringPassword) AndAlso txtID.Text.Length < 4 OrElse (
    Not _CreatingPassword AndAlso
    Not _ChangingPassword AndAlso
    Not _ConfirmingPassword AndAlso
    Not _EnteringPassword AndAlso
    txtID.Text.Length < GlobalSettings.UserOptions.ResidentIDDigits) Then
            txtID.Text += "6"
        Else
            Beep()
        End If
        timReset.Enabled = False
        timReset.Enabled = True
        lblID.Select()
    End Sub

    Private Sub num7_Click(sender As Object, e As EventArgs) Handles num7.Click
        If (_CreatingPassword OrElse _ChangingPassword OrElse _ConfirmingPassword OrElse _EnteringPassword) AndAlso txtID.Text.Length < 4 OrElse (
    Not _CreatingPassword AndAlso
    Not _ChangingPassword AndAlso
    Not _ConfirmingPassword AndAlso
    Not _EnteringPassword AndAlso
    txtID.Text.Length < GlobalSettings.UserOptions.ResidentIDDigits) Then
            txtID.Text += "7"
        Else
            Beep()
        End If
        timReset.Enabled = False
        timReset.Enabled = True
        lblID.Select()
    End Sub

    Private Sub num8_Click(sender As Object, e As EventArgs) Handles num8.Click
        If (_CreatingPassword OrElse _ChangingPassword OrElse _ConfirmingPassword OrElse _EnteringPassword) AndAlso txtID.Text.Length < 4 OrElse (
    Not _CreatingPassword AndAlso
    Not _ChangingPassword AndAlso
    Not _ConfirmingPassword AndAlso
    Not _EnteringPassword AndAlso
    txtID.Text.Length < GlobalSettings.UserOptions.ResidentIDDigits) Then
            txtID.Text += "8"
        Else
            Beep()
        End If
        timReset.Enabled = False
        timReset.Enabled = True
        lblID.Select()
    End Sub

    Private Sub num9_Click(sender As Object, e As EventArgs) Handles num9.Click
        If (_CreatingPassword OrElse _ChangingPassword OrElse _ConfirmingPassword OrElse _EnteringPassword) AndAlso txtID.Text.Length < 4 OrElse (
    Not _CreatingPassword AndAlso
    Not _ChangingPassword AndAlso
    Not _ConfirmingPassword AndAlso
    Not _EnteringPassword AndAlso
    txtID.Text.Length < GlobalSettings.UserOptions.ResidentIDDigits) Then
            txtID.Text += "9"
        Else
            Beep()
        End If
        timReset.Enabled = False
        timReset.Enabled = True
        lblID.Select()
    End Sub

    ''' <summary>
    ''' Removes the last character and does nothing on an empty box; it also restarts the inactivity
    ''' timer.
    ''' </summary>
    Private Sub keyDelete_Click(sender As Object, e As EventArgs) Handles keyDelete.Click
        If txtID.Text.Length > 0 Then
            txtID.Text = txtID.Text.Substring(0, txtID.Text.Length - 1)
        End If
        timReset.Enabled = False
        timReset.Enabled = True
    End Sub

    ''' <summary>
    ''' The Enter key runs one step of the sign-in. With no entity matched, it looks up the ID.
    ''' Otherwise the first set flag is handled, in this order: creating, changing, confirming, then
    ''' plain entry. Because _EnteringPassword is not cleared when Change Password is pressed, this
    ''' order is what lets the change flow take over from normal entry.
    ''' </summary>
    Private Sub cmdSelect_Click(sender As Object, e As EventArgs) Handles cmdEnter.Click
        timReset.Enabled = False
        timReset.Enabled = True
        Try
            If _InmateFound Then
                'setting password
                If _CreatingPassword Then
                    ' A new password must be exactly four characters after trimming. The keypad
                    ' cap already stops a fifth digit, so in practice this rejects short entries.
                    If txtID.Text.Trim.Length <> 4 Then
                        MessageBox.Show("You password must be four numbers.")
                        Return
                    End If
                    ' Keeps the first entry and moves to confirmation; the box is cleared so the
                    ' same field can take the second entry.
                    _NewPassword = txtID.Text
                    lblNewPassword.Visible = False
                    _CreatingPassword = False
                    _ConfirmingPassword = True
                    SetPasswordConfirmPanel()
                    lblPassword.Visible = True
                    panelInfo.Visible = True
                    txtID.Text = ""
                ElseIf _ChangingPassword Then
                    ' The current password must match before the flow switches to creating a new
                    ' one. On a mismatch the user stays in change mode and can try again.
                    If txtID.Text.Trim = _Entity.PhonePassword Then
                        _CreatingPassword = True
                        _ChangingPassword = False
                        lblNewPassword.Visible = True
                        lblID.Visible = False
                        lblPassword.Visible = False
                        txtID.Text = ""
                        SetPasswordCreatePanel()
                        panelInfo.Visible = True
                        panelInfo.BringToFront()

                    Else
                        MessageBox.Show("The password did not match", "Bad Password")
                        txtID.Text = ""
                    End If
                ElseIf _ConfirmingPassword Then
                    ' Saves only when the confirmation equals the first entry and parses as a
                    ' positive number. For example, "0000" matches and is numeric, but CLng gives
                    ' 0, so it is rejected and creation starts over.
                    If txtID.Text.Trim = _NewPassword Then
                        'set the password here
                        Dim passwordSaved As Boolean = False
                        ' IsNumeric is checked first so that CLng is never reached with text it
                        ' cannot convert.
                        If IsNumeric(txtID.Text) Then
                            If CLng(txtID.Text) > 0 Then
                                _Entity.PhonePassword = txtID.Text.Trim
                                _Entity.DBUpdate()
                                passwordSaved = True

                            Else
                                MessageBox.Show("Invalid password.")
                            End If
                        Else
                            MessageBox.Show("Invalid password.")

                        End If

                        ' On a successful save the entity is handed out through the event and the
                        ' control resets. On any rejection the user goes back to the creation step
                        ' with a fresh panel.
                        If passwordSaved Then
                            RaiseEvent EntityFound(_Entity)
                            ResetForm()
                        Else
                            lblNewPassword.Visible = True
                            lblPassword.Visible = False
                            _ConfirmingPassword = False
                            _CreatingPassword = True
                            SetPasswordCreatePanel()

                            panelInfo.Visible = True
                            txtID.Text = ""
                        End If

                    Else
                        ' A mismatch discards the first entry by returning to creation;
                        ' _NewPassword is replaced on the next create step.
                        MessageBox.Show("The passwords did not match.")
                        lblNewPassword.Visible = True
                        lblPassword.Visible = False
                        _ConfirmingPassword = False
                        _CreatingPassword = True
                        SetPasswordCreatePanel()

                        panelInfo.Visible = True
                        txtID.Text = ""
                    End If
                Else


                    ' Normal password entry. An empty box gets a prompt instead of a comparison,
                    ' and a match raises EntityFound before the form is cleared.
                    If txtID.Text.Trim.Length > 0 Then
                        If txtID.Text.Trim = _Entity.PhonePassword Then

                            RaiseEvent EntityFound(_Entity)
                            ResetForm()
                            _InmateFound = False
                            txtID.Text = ""
                            lblID.Visible = True
                            lblID.Select()
                            lblPassword.Visible = False
                            txtID.PasswordChar = Nothing
                        Else
                            If _ConfirmingPassword Then
                                MessageBox.Show("The passwords did not match.")
                                lblNewPassword.Visible = True
                                lblPassword.Visible = False
                                _ConfirmingPassword = False
                                _CreatingPassword = True
                                SetPasswordCreatePanel()
                                panelInfo.Visible = True
                                txtID.Text = ""
                            Else
                                ' A wrong password clears the box but keeps the matched entity, so
                                ' the user can retry until the timer or Cancel resets the form.
                                MessageBox.Show("Your password is incorrect", "Invalid Password")
                                txtID.Text = ""
                            End If

                        End If
                    Else
                        MessageBox.Show("You must enter a password")
                    End If
                End If
            Else

                ' Looks up the typed ID and takes the first returned entity; an empty result means
                ' the ID is unknown.
                Dim lst As New FinancialEntityList
                lst.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, txtID.Text.Trim)


                If lst.Count > 0 Then
                    _Entity = lst(0)
                    _InmateFound = True
                    txtID.Text = ""
                    lblID.Visible = False
                    ' From here on the same box holds a password, so input is masked until
                    ' ResetForm clears PasswordChar.
                    txtID.PasswordChar = "*"

                    ' A PhonePassword equal to 0 sends the user to create a password; otherwise
                    ' the user enters the existing one and may choose to change it or cancel.
                    If _Entity.PhonePassword = 0 Then
                        'create a new password here
                        lblNewPassword.Visible = True
                        lblID.Visible = False
                        _CreatingPassword = True
                        SetPasswordCreatePanel()
                        panelInfo.Visible = True
                        panelInfo.BringToFront()
                    Else
                        _EnteringPassword = True
                        lblPassword.Visible = True
                        _CreatingPassword = False
                        cmdChangePassword.Visible = True
                        CmdCancel.Visible = True
                    End If
                Else
                    ' The ID is read for the message before the box is cleared, so the text still
                    ' shows what was typed.
                    MessageBox.Show("Could not find the ID " + txtID.Text.Trim + " in the database.", "Resident Not Found")
                    txtID.Text = ""
                    _IDSelected = True
                End If
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "KioskPickInmate Enter: " + ex.Message, EventLogType.Warning)
            MessageBox.Show("There was a problem processing. Please try again.")
            ResetForm()
        End Try
    End Sub

    ''' <summary>
    ''' The timer is restarted by every key but resets only after an ID has been matched; during
    ''' plain ID entry its ticks change nothing.
    ''' </summary>
    Private Sub timReset_Tick(sender As Object, e As EventArgs) Handles timReset.Tick
        If _InmateFound Then
            ResetForm()
        End If
    End Sub

    ''' <summary>
    ''' Closes the instruction panel; the current mode flags are left unchanged.
    ''' </summary>
    Private Sub cmdPromptOK_Click(sender As Object, e As EventArgs) Handles cmdPromptOK.Click
        panelInfo.Visible = False

    End Sub

    ''' <summary>
    ''' Clicking the box moves focus away from it, so the box never keeps focus and input comes
    ''' through the on-screen keys.
    ''' </summary>
    Private Sub txtID_Click(sender As Object, e As EventArgs) Handles txtID.Click
        UltraLabel1.Select()
    End Sub

    ''' <summary>
    ''' Switches from normal entry to the change flow, which first asks for the current password.
    ''' The button is hidden so the flow cannot be restarted while it runs.
    ''' </summary>
    Private Sub cmdChangePassword_Click(sender As Object, e As EventArgs) Handles cmdChangePassword.Click
        SetPasswordChangePanel()
        _ChangingPassword = True
        panelInfo.Visible = True
        panelInfo.BringToFront()
        lblPassword.Visible = True
        lblNewPassword.Visible = False
        txtID.Text = ""
        cmdChangePassword.Visible = False
    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        ResetForm()
    End Sub

    ''' <summary>
    ''' Returns the control to ID entry. It clears the text and its masking, every mode flag, the
    ''' matched entity and the pending new password, so the next Enter starts a fresh ID lookup.
    ''' </summary>
    Private Sub ResetForm()
        txtID.Text = ""
        txtID.PasswordChar = Nothing
        lblPassword.Visible = False
        lblNewPassword.Visible = False
        lblID.Visible = True
        panelInfo.Visible = False
        _InmateFound = False
        _ConfirmingPassword = False
        _CreatingPassword = False
        _ChangingPassword = False
        _ConfirmingPassword = False
        _EnteringPassword = False
        _Entity = Nothing
        cmdChangePassword.Visible = False
        CmdCancel.Visible = False
        _NewPassword = ""
        ' Restores the ID prompt, which the panel setters overwrite during the password steps.
        lblTypeInstruct.Text = "Type your ID and touch Enter."

    End Sub
End Class
