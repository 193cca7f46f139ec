Imports libLockdown

''' <summary>
''' Shows the progress of a program upgrade fetched by clPatch (Form1's "Check For Upgrade").
''' clPatch raises its events on its download thread, so they are passed to the window's thread.
''' When the version is already current, ShowYesNo asks whether to upgrade anyway; Yes raises
''' ForceUpgradeAttempt, which starts the download.
''' </summary>
Public Class frmUpgradeDownload

    Public Event ForceUpgradeAttempt()

    Private _FileSize As Integer

    ''' <summary>
    ''' Size in bytes of the upgrade file; the progress bar runs up to it.
    ''' </summary>
    Public Property FileSize() As Integer
        Get
            Return _FileSize
        End Get
        Set(ByVal Value As Integer)
            _FileSize = Value
            ProgressBar1.Maximum = Math.Max(Value, 1)
        End Set
    End Property

    Private Sub frmUpgradeDownload_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LockIcon
    End Sub

    Public Sub ShowYesNo()
        cmdYes.Visible = True
        cmdNo.Visible = True
    End Sub

    ''' <summary>
    ''' clPatch.FtpEvent: the bytes received so far, or -1 when the download failed.
    ''' </summary>
    Public Sub ProgresBar(ByVal sender As Object, ByVal e As Integer)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New Action(Of Object, Integer)(AddressOf ProgresBar), sender, e)
            Exit Sub
        End If
        If e < 0 Then
            lblMessage.Text = "The upgrade could not be downloaded.  Please try again later."
        Else
            ProgressBar1.Value = Math.Min(e, ProgressBar1.Maximum)
        End If
    End Sub

    ''' <summary>
    ''' clPatch.ZipEvent: the unpacking of the downloaded upgrade.
    ''' </summary>
    Public Sub ZipStatus(ByVal sender As Object, ByVal e As clPatch.zip)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New Action(Of Object, clPatch.zip)(AddressOf ZipStatus), sender, e)
            Exit Sub
        End If
        Select Case e
            Case clPatch.zip.Decompressing
                ProgressBar1.Value = ProgressBar1.Maximum
                lblMessage.Text = "Unpacking the upgrade."
            Case clPatch.zip.Done
                lblMessage.Text = "The upgrade is installed.  Restart Lockdown to use the new version."
            Case clPatch.zip.zipError
                lblMessage.Text = "The upgrade could not be unpacked.  Please try again later."
        End Select
    End Sub

    Private Sub cmdYes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdYes.Click
        cmdYes.Visible = False
        cmdNo.Visible = False
        lblMessage.Text = "Upgrade is now downloading."
        RaiseEvent ForceUpgradeAttempt()
    End Sub

    Private Sub cmdNo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNo.Click, cmdClose.Click
        Me.Close()
    End Sub

End Class
