''' <summary>
''' The start-up window of the desktop program. modStartup.Main shows it while the database is
''' prepared (UpgradeMessage carries the upgrade progress), places the login dialog over its
''' lower half, and hands it to Form1, which closes it once the main window is up.
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LockIcon
        lblVersion.Text = "Resident Banking  " & Application.ProductVersion
    End Sub

    ''' <summary>
    ''' The message shown under the title, e.g. the database upgrade step in progress.
    ''' </summary>
    Public Property UpgradeMessage() As String
        Get
            Return lblUpgradeMessage.Text
        End Get
        Set(ByVal Value As String)
            lblUpgradeMessage.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Warns that the site licence runs out in the given number of days.
    ''' </summary>
    Public Sub ShowLicenseDays(ByVal Days As Integer)
        lblLicenseDays.Text = "License expires in " & Days & " day" & If(Days = 1, "", "s") & "."
        lblLicenseDays.Visible = True
        Me.Refresh()
    End Sub

End Class
