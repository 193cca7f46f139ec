' Read-only dialog that shows the offsite backup settings. On load it asks FeatureSetting whether
' the OffsiteBackups feature is enabled. If it is, each label is filled from
' GlobalSettings.UserOptions; if not, fixed placeholder text is shown. A failure while loading is
' reported in a message box and logged, and closing the dialog returns Cancel.
Imports System.Windows.Forms
Imports libLockdown
Imports Lockdown
Imports libLockdown.Globals

Public Class frmOffsiteBackupSettings

    Public Sub frmOffsiteBackupSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' This check decides whether UserOptions is read at all, so a disabled feature never
            ' touches those values.
            Dim FeatureEnabled As Boolean = FeatureSetting.GetSettingsForFeature(LockdownTransactionsWeb.Features.OffsiteBackups)
            If FeatureEnabled Then
                lblOffsiteBackupsEnabled.Text = GlobalSettings.UserOptions.EnableOffsiteBackups.ToString()
                lblFullBackupFreq.Text = CStr(GlobalSettings.UserOptions.FullBackupFrequency) + " (Days)"
                lblDiffBackupFreq.Text = CStr(GlobalSettings.UserOptions.DifferentialBackupFrequency) + " (Days)"
                lblLogBackupFreq.Text = CStr(GlobalSettings.UserOptions.LogBackupFrequency) + " (Hours)"
                ' The stored time goes through GetDisplayTime instead of being shown raw.
                lblBackupTime.Text = FeatureSetting.GetDisplayTime(GlobalSettings.UserOptions.OffsiteBackupTime)
                ' Backup day is shown as N/A even when the feature is enabled.
                lblBackupDay.Text = "N/A"
                lblRetentionPeriod.Text = CStr(GlobalSettings.UserOptions.OffsiteBackupRetentionPeriod) + "(Days)"
                lblLastFullBackup.Text = GlobalSettings.UserOptions.LastFullBackup.ToString()
                lblLastDiffBackup.Text = GlobalSettings.UserOptions.LastDifferentialBackup.ToString()
                lblLastLogBackup.Text = GlobalSettings.UserOptions.LastLogBackup.ToString()
                lblFailureThreshold.Text = GlobalSettings.UserOptions.OffsiteBackupFailureThreshold.ToString()
            Else
                '' Feature disabled, set blank
                lblOffsiteBackupsEnabled.Text = "False"
                lblFullBackupFreq.Text = "N/A"
                lblDiffBackupFreq.Text = "N/A"
                lblLogBackupFreq.Text = "N/A"
                lblBackupTime.Text = "N/A"
                lblBackupDay.Text = "N/A"
                lblRetentionPeriod.Text = "N/A"
                ' Placeholder dates are written as literal text, not formatted from a Date value.
                lblLastFullBackup.Text = "01/01/1900"
                lblLastDiffBackup.Text = "01/01/1900"
                lblLastLogBackup.Text = "01/01/1900"
                lblFailureThreshold.Text = "0"
            End If
        Catch ex As Exception
            MessageBox.Show("There was a problem retrieving offsite backup settings. Please check the Event Viewer for error message.")
            ' The message box is modal, so this entry is written only after the user dismisses it.
            EventLogEntry(Me.GetType(), "Failed to get new settings: " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    Public Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Cancel is returned because the dialog never changes any setting.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
