' Dialog that shows a CheckGroup's name and the number following its last check; the caller sets
' CheckGroup before showing it and reads the pressed button from DialogResult.
Imports libLockdown

Public Class frmCheckGroupEdit

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.NoteNewIcon
    End Sub

    Private _CheckGroup As CheckGroup

    Public Property CheckGroup As CheckGroup
        Get
            Return _CheckGroup
        End Get
        Set(value As CheckGroup)
            _CheckGroup = value
        End Set
    End Property

    Private Sub frmCheckGroupEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtName.Text = _CheckGroup.GroupName
        ' Load reads _CheckGroup unguarded, so the property must be set first; LastCheck 7
        ' displays 8.
        nmNextCheck.Value = _CheckGroup.LastCheck + 1
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Setting DialogResult closes a modal dialog and returns OK from ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
