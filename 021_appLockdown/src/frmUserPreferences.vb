Imports libLockdown.Globals

''' <summary>
''' The user's preferences (main menu "Preferences"): the options form showing only the options
''' whose setting is kept per user (priority User), with their captions; Save stores them as the
''' options form does.
''' </summary>
Public Class frmUserPreferences
    Inherits frmUserOptions

    Private Sub frmUserPreferences_OptionsLoaded() Handles MyBase.OptionsLoaded
        Text = "Preferences"
        For Each tab As Infragistics.Win.UltraWinTabControl.UltraTab In UltraTabControl1.Tabs
            Dim page As Control = tab.TabPage
            Dim kept As List(Of Control) = page.Controls.Cast(Of Control)().Where(Function(c) IsUserSetting(c)).ToList()
            For Each c As Control In page.Controls
                ' A control stays when it is a per-user option or leads one in its row (its caption).
                c.Visible = kept.Contains(c) OrElse kept.Any(Function(k) k.Top = c.Top AndAlso c.Left < k.Left AndAlso c.Left \ 550 = k.Left \ 550)
            Next
            tab.Visible = kept.Count > 0
        Next
    End Sub

    Private Shared Function IsUserSetting(c As Control) As Boolean
        Dim setting As Object = GlobalSettings.UserOptions.ControlHash(c.Name)
        Return setting IsNot Nothing AndAlso GlobalSettings.Registry.GetSettingPriorityDB(CStr(setting), GlobalSettings.Database) = clDatabase.Registry.Priority.User
    End Function

End Class
