' Edits the deposit-interface and web-upload settings held in GlobalSettings.UserOptions: Load
' copies them into the controls, the checkbox handlers keep dependent controls enabled or cleared,
' and Save validates before writing everything back. Unchecking the deposit box unchecks web
' upload, and if that changes its state its handler then clears and disables the three text
' fields.
Imports libLockdown.Globals

Public Class frmCalrevelWebUploadSetup

    Private Sub chkKeefDepositInterfaceEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkKeefDepositInterfaceEnabled.CheckedChanged
        If chkKeefDepositInterfaceEnabled.Checked Then
            chkWebUploadEnabled.Enabled = True
        Else
            ' Unchecking before disabling means web upload cannot stay on when the deposit
            ' interface is off.
            chkWebUploadEnabled.Checked = False
            chkWebUploadEnabled.Enabled = False
        End If

    End Sub

    Private Sub chkWebUploadEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkWebUploadEnabled.CheckedChanged

        If chkWebUploadEnabled.Checked Then

            txtEndpoint.Enabled = True
            txtPassword.Enabled = True
            txtUser.Enabled = True
        Else
            txtEndpoint.Enabled = False
            ' Clearing the fields means a disabled web upload is saved with empty credentials.
            txtEndpoint.Text = ""
            txtPassword.Enabled = False
            txtPassword.Text = ""
            txtUser.Enabled = False
            txtUser.Text = ""
        End If
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        Dim bHaveValidEntries As Boolean = True
        If chkKeefDepositInterfaceEnabled.Checked Then
            If chkWebUploadEnabled.Checked Then
                ' Only checked when both boxes are on; for example, user "a" and endpoint filled
                ' but password empty shows the message and saves nothing.
                If txtUser.Text.Length < 1 OrElse txtPassword.Text.Length < 1 OrElse txtEndpoint.Text.Length < 1 Then
                    MsgBox("User, Password, and Endpoint must be filled out if 'Web Upload Enabled' is checked.")
                    bHaveValidEntries = False
                Else
                    bHaveValidEntries = True
                End If
            End If
        End If
        ' On failure the form stays open with the entries intact.
        If bHaveValidEntries Then
            GlobalSettings.UserOptions.CalrevelDepositsEnabled("") = chkKeefDepositInterfaceEnabled.Checked
            GlobalSettings.UserOptions.CalrevelWebUploadEnabled("") = chkWebUploadEnabled.Checked
            GlobalSettings.UserOptions.CalrevelWebUploadUser("") = txtUser.Text
            GlobalSettings.UserOptions.CalrevelWebUploadPassword("") = txtPassword.Text
            GlobalSettings.UserOptions.CalrevelWebUploadEndPoint("") = txtEndpoint.Text
            Me.Close()
        End If
    End Sub

    Private Sub frmCalrevelWebUploadSetup_Load(sender As Object, e As EventArgs) Handles Me.Load
        chkKeefDepositInterfaceEnabled.Checked = GlobalSettings.UserOptions.CalrevelDepositsEnabled("")
        chkWebUploadEnabled.Checked = GlobalSettings.UserOptions.CalrevelWebUploadEnabled("")
        ' The text fields are filled after both checkboxes, so a Checked change above cannot clear
        ' the loaded values.
        txtUser.Text = GlobalSettings.UserOptions.CalrevelWebUploadUser("")
        txtPassword.Text = GlobalSettings.UserOptions.CalrevelWebUploadPassword("")
        txtPassword.PasswordChar = "*"
        txtEndpoint.Text = GlobalSettings.UserOptions.CalrevelWebUploadEndPoint("")
    End Sub
End Class
