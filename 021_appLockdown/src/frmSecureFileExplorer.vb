Imports System.IO

''' <summary>
''' The file dialog used when the secure file dialog option is on: it shows only the folders under
''' StartingPath, so the user cannot browse above it, and only files that match Filter (patterns
''' separated by semicolons, such as "*.pdf;*.txt"). As an open dialog it returns an existing file;
''' as a save dialog (IsSaveDialog) the name typed, with DefaultExt added when AddExtension is set
''' and the name has no extension. SelectedPath holds the full path after OK.
''' </summary>
Public Class frmSecureFileExplorer
    Inherits System.Windows.Forms.Form

    Public Property Description As String = ""
    Public Property StartingPath As String = ""
    Public Property DefaultExt As String = ""
    Public Property Filter As String = ""
    Public Property IsSaveDialog As Boolean = False
    Public Property AddExtension As Boolean = False
    Public Property DocumentName As String = ""
    Public Property SelectedPath As String = ""

    Private WithEvents tvFolders As New TreeView
    Private WithEvents lvFiles As New ListView
    Private txtFileName As New TextBox
    Private WithEvents cmdOK As New Button
    Private WithEvents cmdCancel As New Button

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.Sizable
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.ClientSize = New Size(620, 400)
        tvFolders.SetBounds(10, 10, 200, 340)
        tvFolders.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        tvFolders.HideSelection = False
        lvFiles.SetBounds(220, 10, 390, 340)
        lvFiles.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lvFiles.View = View.List
        lvFiles.MultiSelect = False
        txtFileName.SetBounds(10, 362, 420, 22)
        txtFileName.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        cmdOK.Text = "OK" : cmdOK.SetBounds(440, 360, 80, 26)
        cmdCancel.Text = "Cancel" : cmdCancel.SetBounds(530, 360, 80, 26)
        cmdOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        cmdCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.AddRange(New Control() {tvFolders, lvFiles, txtFileName, cmdOK, cmdCancel})
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
    End Sub

    Private Sub frmSecureFileExplorer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = If(Description.Length > 0, Description, If(IsSaveDialog, "Save File", "Open File"))
        txtFileName.Text = DocumentName
        Dim Root As String = StartingPath
        If Root = "" OrElse Not Directory.Exists(Root) Then Root = Application.StartupPath
        Dim RootNode As New TreeNode(Root) With {.Tag = Root}
        tvFolders.Nodes.Add(RootNode)
        AddSubFolders(RootNode)
        RootNode.Expand()
        tvFolders.SelectedNode = RootNode
    End Sub

    Private Sub AddSubFolders(ByVal Node As TreeNode)
        Node.Nodes.Clear()
        Try
            For Each d As String In Directory.GetDirectories(CStr(Node.Tag))
                Dim Child As New TreeNode(Path.GetFileName(d)) With {.Tag = d}
                ' A placeholder child shows the expand sign until the folder is opened.
                Child.Nodes.Add(New TreeNode())
                Node.Nodes.Add(Child)
            Next
        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

    Private Sub tvFolders_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles tvFolders.BeforeExpand
        If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Tag Is Nothing Then AddSubFolders(e.Node)
    End Sub

    Private Sub tvFolders_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvFolders.AfterSelect
        lvFiles.Items.Clear()
        Dim Patterns() As String = If(Filter, "").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
        If Patterns.Length = 0 Then Patterns = New String() {"*.*"}
        Dim Seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Try
            For Each p As String In Patterns
                For Each f As String In Directory.GetFiles(CStr(e.Node.Tag), p.Trim)
                    If Seen.Add(f) Then lvFiles.Items.Add(New ListViewItem(Path.GetFileName(f)) With {.Tag = f})
                Next
            Next
        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

    Private Sub lvFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvFiles.SelectedIndexChanged
        If lvFiles.SelectedItems.Count > 0 Then txtFileName.Text = lvFiles.SelectedItems(0).Text
    End Sub

    Private Sub lvFiles_DoubleClick(sender As Object, e As EventArgs) Handles lvFiles.DoubleClick
        cmdOK.PerformClick()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        If tvFolders.SelectedNode Is Nothing OrElse txtFileName.Text.Trim = "" Then Exit Sub
        ' Only the name is taken from the box, so a typed path cannot leave the folders shown.
        Dim Name As String = Path.GetFileName(txtFileName.Text.Trim)
        If IsSaveDialog AndAlso AddExtension AndAlso DefaultExt <> "" AndAlso Path.GetExtension(Name) = "" Then Name &= "." & DefaultExt.TrimStart("."c)
        Dim Full As String = Path.Combine(CStr(tvFolders.SelectedNode.Tag), Name)
        If Not IsSaveDialog AndAlso Not File.Exists(Full) Then
            MsgBox("The file " & Name & " was not found.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        SelectedPath = Full
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        SelectedPath = ""
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
