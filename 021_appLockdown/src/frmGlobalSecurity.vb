' Edits the global password policy held in Globals.GlobalSettings.UserOptions, with every option
' read and written through an indexed property called with an empty-string argument. On load, each
' option is copied into its matching check box or text field. On save, the minimum-digit entry is
' validated first, every field is written back, and the form closes. The two methods handle the
' same options in the same order, so a field added to one needs a counterpart in the other.
Imports libLockdown

Public Class frmGlobalSecurity

    Private _UserList As New UserList
    Private _CurrentUser As User
    Private _GroupAssignments As New UserGroupAssignmentList

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Icon = My.Resources.LockIcon
    End Sub


    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub UpdateDisplay()

        Try
        Catch ex As Exception

        End Try
    End Sub


    Private Sub cmdSave_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Try

            ' The minimum-digit check runs before anything is assigned, so a rejected entry such
            ' as "abc" or "3" leaves all stored settings unchanged and the form open. An entry of
            ' "4" passes.
            If IsNumeric(nmPasswordMinDigits.Text) Then
                If CDbl(nmPasswordMinDigits.Text) < 4 Then
                    MsgBox("Password Min Digits must be more than four!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                ' CInt rounds whatever passed the CDbl test, so "4.6" is accepted and stored as 5.
                Globals.GlobalSettings.UserOptions.PasswordMinDigits("") = CInt(nmPasswordMinDigits.Text)
            Else
                MsgBox("Password Min Digits must be a Number!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Globals.GlobalSettings.UserOptions.PasswordRequireNumbers("") = chkPasswordNumbers.Checked
            Globals.GlobalSettings.UserOptions.PasswordRequireLetters("") = chkPasswordLetters.Checked
            Globals.GlobalSettings.UserOptions.PasswordRequireSymbols("") = chkPasswordSymbols.Checked
            Globals.GlobalSettings.UserOptions.PasswordRequireReset("") = chkRequirePasswordReset.Checked
            ' The remaining numeric fields are converted without a check. A non-numeric entry
            ' throws here, the catch reports it, and the options assigned on the lines above stay
            ' written.
            Globals.GlobalSettings.UserOptions.PasswordRequireResetDays("") = CInt(nmPasswordResetDays.Text)
            Globals.GlobalSettings.UserOptions.PasswordRequireResetDaysNotice("") = CInt(nmPasswordResetReminderDays.Text)
            Globals.GlobalSettings.UserOptions.PasswordRequireDifferentThanPrevious("") = chkRequirePasswordDifferent.Checked
            Globals.GlobalSettings.UserOptions.PasswordRequireDifferentThanPreviousAmount("") = CInt(nmDifferentPasswordAmount.Text)
            Globals.GlobalSettings.UserOptions.PasswordLockoutAfterFailedAttempts("") = chkLockoutAfterFailedAttempts.Checked
            Globals.GlobalSettings.UserOptions.PasswordLockoutAfterFailedAttemptsAmount("") = CInt(nmFailedAttemptAmount.Text)

        Catch ex As Exception
            GenericTryAgainError("SAVE ERROR", ex)
        End Try

        ' This runs after the Try block whether or not an error was reported, so only the two
        ' validation exits keep the form open.
        Me.Close()

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

        Dim x As New frmHelpDisplay

    End Sub

    Private Sub frmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Integer options are shown as text via CStr, which is the form that the save handler
        ' parses back with IsNumeric and CInt.
        nmPasswordMinDigits.Text = CStr(Globals.GlobalSettings.UserOptions.PasswordMinDigits(""))
        chkPasswordNumbers.Checked = Globals.GlobalSettings.UserOptions.PasswordRequireNumbers("")
        chkPasswordLetters.Checked = Globals.GlobalSettings.UserOptions.PasswordRequireLetters("")
        chkPasswordSymbols.Checked = Globals.GlobalSettings.UserOptions.PasswordRequireSymbols("")
        chkRequirePasswordReset.Checked = Globals.GlobalSettings.UserOptions.PasswordRequireReset("")
        nmPasswordResetDays.Text = CStr(Globals.GlobalSettings.UserOptions.PasswordRequireResetDays(""))
        nmPasswordResetReminderDays.Text = CStr(Globals.GlobalSettings.UserOptions.PasswordRequireResetDaysNotice(""))
        chkRequirePasswordDifferent.Checked = Globals.GlobalSettings.UserOptions.PasswordRequireDifferentThanPrevious("")
        nmDifferentPasswordAmount.Text = CStr(Globals.GlobalSettings.UserOptions.PasswordRequireDifferentThanPreviousAmount(""))
        chkLockoutAfterFailedAttempts.Checked = Globals.GlobalSettings.UserOptions.PasswordLockoutAfterFailedAttempts("")
        nmFailedAttemptAmount.Text = CStr(Globals.GlobalSettings.UserOptions.PasswordLockoutAfterFailedAttemptsAmount(""))

        UpdateDisplay()

    End Sub

End Class
