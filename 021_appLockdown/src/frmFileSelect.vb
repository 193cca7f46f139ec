''' <summary>
''' Lists the files of one folder that match a pattern, newest first, and returns the chosen one's
''' full path in SelectedFile.
''' </summary>
Public Class frmFileSelect
    Inherits System.Windows.Forms.Form

    Private _Files As New List(Of IO.FileInfo)

    ''' <summary>
    ''' Stays empty unless a file is chosen, including when the dialog is cancelled.
    ''' </summary>
    Public ReadOnly Property SelectedFile As String = String.Empty

    Public Sub New(ByVal Folder As String, ByVal Pattern As String, ByVal Search As IO.SearchOption)
        InitializeComponent()
        Icon = My.Resources.LockIcon
        Dim dir As New IO.DirectoryInfo(Folder)
        ' A missing folder leaves the list empty without an error.
        If dir.Exists Then _Files.AddRange(dir.GetFiles(Pattern, Search))
        ' Comparing b to a sorts newest first; the list box is filled in this same order, so a
        ' list index is also an index into _Files.
        _Files.Sort(Function(a, b) b.LastWriteTime.CompareTo(a.LastWriteTime))
        For Each file As IO.FileInfo In _Files
            lstFiles.Items.Add(file.Name & "  (" & file.LastWriteTime.ToString("g") & ")")
        Next
        ' Preselects the newest file.
        If lstFiles.Items.Count > 0 Then lstFiles.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Double-clicking does the same as Select; with nothing selected it does nothing.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click, lstFiles.DoubleClick
        If lstFiles.SelectedIndex < 0 Then Exit Sub
        _SelectedFile = _Files(lstFiles.SelectedIndex).FullName
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
