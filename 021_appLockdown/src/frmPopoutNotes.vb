''' <summary>
''' A notes popout whose comment editor puts the caret at the end of existing text, with nothing
''' selected, whenever editing begins.
''' </summary>
Public Class frmPopoutNotes

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.PencilIcon

    End Sub

    Private Sub txtComment_AfterEnterEditMode(sender As Object, e As EventArgs) Handles txtComment.AfterEnterEditMode
        txtComment.SelectionStart = txtComment.Text.Length
        txtComment.SelectionLength = 0
    End Sub
End Class
