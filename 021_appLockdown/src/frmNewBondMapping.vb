' Modal dialog for a key and a bond name. Save copies both text boxes into the public properties
' and returns OK. Close returns Cancel and leaves them unset. Both boxes accept only letters,
' digits and control keys.
Imports libLockdown

Public Class frmNewBondMapping
    Public Property Key As String
    Public Property BondName As String
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Key = txtKey.Text
        BondName = txtBondName.Text
        ' Callers using ShowDialog should read Key and BondName only after an OK result.
        DialogResult = DialogResult.OK
        Close()
    End Sub
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub


    Private Sub txtKey_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBondName.KeyPress, txtKey.KeyPress
        ' Control characters such as Backspace still pass, so editing keys keep working.
        If Not Char.IsLetterOrDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
End Class
