' Runs a dialog where the current user changes their password. The save handler validates the
' entries and stops at the first failure with a message. The checks are, in order: all three boxes
' filled, the minimum length, the required character classes, that the password differs from
' recent history, and that it matches its confirmation. Only after those pass does it reload the
' user record and verify the current password. On success it saves the new password and closes
' with OK. Repeated wrong current passwords end the application.
Imports libLockdown


Public Class frmPasswordEdit


    ''' <summary>
    ''' Visibility of the requirements label is the only state behind this property, so reading it
    ''' reports whether the label is currently shown.
    ''' </summary>
    Public Property ShowNewPasswordRequired As Boolean
        Get
            Return lblPasswordRequirements.Visible
        End Get
        Set(ByVal value As Boolean)
            lblPasswordRequirements.Visible = value
        End Set
    End Property

    Const PasswordRequirementsMessage As String = "You are required to set a new password"

    ''' <summary>
    ''' Counts wrong current-password entries for this form instance only, so reopening the dialog
    ''' starts again at zero.
    ''' </summary>
    Dim _PassAttempts As Integer = 0

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Icon = My.Resources.KeyIcon
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Text is trimmed first, so a box holding only spaces counts as empty.
        If txtCurrentPassword.Text.Trim.Length < 1 Or txtNewPassword.Text.Trim.Length < 1 Or txtNewPasswordConfirm.Text.Trim.Length < 1 Then
            MsgBox("Each box must be filled out.", MsgBoxStyle.Exclamation, "Missing Information")
            Exit Sub
        End If
        ' Length is measured after trimming: with a minimum of 8, " abc1234 " trims to 7
        ' characters and is rejected.
        If txtNewPassword.Text.Trim.Length < Globals.GlobalSettings.UserOptions.PasswordMinDigits Then
            MsgBox("For security purposes, all passwords must be at least " & Globals.GlobalSettings.UserOptions.PasswordMinDigits & " characters long.", MsgBoxStyle.Exclamation, "Insecure Password")
            Exit Sub
        End If

        If Globals.GlobalSettings.UserOptions.PasswordRequireNumbers Then
            ' IndexOfAny returns -1 only when none of the listed characters appears anywhere in
            ' the new password.
            If txtNewPassword.Text.IndexOfAny(numbers) = -1 Then
                MsgBox("For security purposes, all passwords must have at least one number.", MsgBoxStyle.Exclamation, "Insecure Password")
                Exit Sub
            End If
        End If


        If Globals.GlobalSettings.UserOptions.PasswordRequireLetters Then
            If txtNewPassword.Text.IndexOfAny(letters) = -1 Then
                MsgBox("For security purposes, all passwords must have at least one letter.", MsgBoxStyle.Exclamation, "Insecure Password")
                Exit Sub
            End If
        End If


        If Globals.GlobalSettings.UserOptions.PasswordRequireSymbols Then
            If txtNewPassword.Text.IndexOfAny(symbols) = -1 Then
                MsgBox("For security purposes, all passwords must have at least one keyboard symbol.", MsgBoxStyle.Exclamation, "Insecure Password")
                Exit Sub
            End If
        End If


        ' The history check is skipped for users flagged Web2FA or IsInternal, and whenever the
        ' configured amount is zero or less.
        If Not Globals.GlobalSettings.CurrentUser.Web2FA AndAlso Not Globals.GlobalSettings.CurrentUser.IsInternal AndAlso Globals.GlobalSettings.UserOptions.PasswordRequireDifferentThanPrevious AndAlso Globals.GlobalSettings.UserOptions.PasswordRequireDifferentThanPreviousAmount > 0 Then
            Dim UserPasswordHistories As New PasswordHistoryList
            UserPasswordHistories.DBFind(True, PasswordHistoryList.DBFindEnum.ByUserID, Globals.GlobalSettings.CurrentUser.UserID, Globals.GlobalSettings.UserOptions.PasswordRequireDifferentThanPreviousAmount)

            ' The candidate is trimmed and uppercased before comparison, so history matching
            ' ignores case.
            If UserPasswordHistories.MatchesPrevious(txtNewPassword.Text.Trim.ToUpper) Then
                MsgBox("For security purposes, your new password must be different than your previous passwords.", MsgBoxStyle.Exclamation, "Insecure Password")
                Exit Sub
            End If
        End If


        ' Both sides are trimmed and uppercased, so "Abc1" and "abc1 " count as matching.
        If txtNewPassword.Text.Trim.ToUpper <> txtNewPasswordConfirm.Text.Trim.ToUpper Then
            MsgBox("The new password does not match the confirmation.  Please re-enter the new password and confirmation.", MsgBoxStyle.Exclamation, "Password Mismatch")
            Exit Sub
        End If

        Dim ds As New UserList
        ds.DBFind(UserList.DBFindEnum.ByUserID, Globals.GlobalSettings.CurrentUser.UserID)
        If ds.Count > 0 Then
            With ds(0)
                ' The current password is checked only after every rule on the new one passes, so
                ' rejected new passwords never add to the attempt count.
                If .IsPasswordMatch(txtCurrentPassword.Text.Trim.ToUpper) Then
                    _PassAttempts = 0
                    Try
                        .Password = txtNewPassword.Text
                        ' Runs after the new password is assigned to the loaded record and before
                        ' DBUpdate saves it; any exception in this block shows its message and
                        ' leaves the form open.
                        libLockdown.PasswordHistory.ExpireAndCreate(ds(0), ds(0).UserID)
                        .ForcePasswordReset = False
                        .DBUpdate()
                        Me.DialogResult = DialogResult.OK
                        Me.Close()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                Else
                    _PassAttempts += 1
                    MsgBox("The current password does not match.", MsgBoxStyle.Exclamation, "Bad Password")
                    ' The fifth consecutive wrong entry exceeds 4 and exits the application.
                    If _PassAttempts > 4 Then
                        MsgBox("You have exceeded the number of tries allowed to change this password.  To prevent unauthorized access to this station, the program will now shut down.  You may log in again with the correct password at any time.", MsgBoxStyle.Critical)
                        Application.Exit()
                    End If
                End If
            End With
        Else
            MsgBox("Can't find current user for updating.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Missing User")
        End If
    End Sub
End Class
