Imports libLockdown
Imports System.IO

''' <summary>
''' Browses the pictures taken with ATM transactions on a day. They are kept in the transaction
''' picture folder, one folder per day (MM_dd_yyyy), named by the transaction's GUID.
''' </summary>
Public Class frmTransactionPhotoBrowser

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon

    End Sub

    Private Sub frmTransactionPhotoBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        dtDate.Value = Date.Today
        LoadPhotos()
    End Sub

    Private Sub LoadPhotos()
        lstPhotos.Items.Clear()
        picPhoto.Image = Nothing
        Try
            Dim Folder As String = Path.Combine(GlobalSettings.UserOptions.TransactionPicturePath, dtDate.Value.ToString("MM_dd_yyyy"))
            If GlobalSettings.UserOptions.TransactionPicturePath = "" OrElse Not Directory.Exists(Folder) Then Exit Sub
            For Each f As String In Directory.GetFiles(Folder, "*.jpg")
                ' Thumbnails are left out; the full pictures are listed.
                If Not f.EndsWith("_Preview.jpg", StringComparison.OrdinalIgnoreCase) Then lstPhotos.Items.Add(Path.GetFileName(f))
            Next
        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error, ex)
        End Try
    End Sub

    Private Sub dtDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDate.ValueChanged
        LoadPhotos()
    End Sub

    Private Sub lstPhotos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPhotos.SelectedIndexChanged
        If lstPhotos.SelectedItem Is Nothing Then Exit Sub
        Try
            Dim f As String = Path.Combine(Path.Combine(GlobalSettings.UserOptions.TransactionPicturePath, dtDate.Value.ToString("MM_dd_yyyy")), CStr(lstPhotos.SelectedItem))
            picPhoto.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(f)))
        Catch ex As Exception
            picPhoto.Image = Nothing
        End Try
    End Sub

End Class
