' Edits two stored user options, the name and birthday scrubs for resident XML export, through two
' checkboxes. Loading copies each stored value into its checkbox, and saving writes both back
' before closing.
Imports libLockdown
Public Class frmSensitiveSearchDataScrub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub frmSensitiveSearchDataScrub_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkScrubName.Checked = Globals.GlobalSettings.UserOptions.ResidentXMLExportSensitiveNameScrub("")
        chkScrubBirthday.Checked = Globals.GlobalSettings.UserOptions.ResidentXMLExportSensitiveBirthdayScrub("")
    End Sub

    Public Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Settings change only here, so closing through cmdClose discards any checkbox edits.
        Globals.GlobalSettings.UserOptions.ResidentXMLExportSensitiveNameScrub("") = chkScrubName.Checked
        Globals.GlobalSettings.UserOptions.ResidentXMLExportSensitiveBirthdayScrub("") = chkScrubBirthday.Checked
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything.
    ''' </summary>
    Public Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

End Class
