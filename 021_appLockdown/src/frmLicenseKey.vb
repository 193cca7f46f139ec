' Shows the site license code when the form loads, and saves the typed key to the global site
' options only if License.ValidLicense accepts it. The form closes either way.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmLicenseKey

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.KeyIcon
    End Sub

    Private Sub frmLicenseKey_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim objLicense As New License

        Me.lblLicense.Text = objLicense.GetSiteLicenseCode()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim objLicense As New License, nDays As Integer

        ' A rejected key leaves the stored site license as it was, with no message shown.
        If (objLicense.ValidLicense(txtLicenseKey.Text, nDays)) Then
            libLockdown.Globals.GlobalSettings.SiteOptions.SiteLicense = txtLicenseKey.Text
        End If

        Me.Close()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
