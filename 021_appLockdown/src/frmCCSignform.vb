''' <summary>
''' Asks the clerk to have the card holder sign the credit card agreement just printed. OK means the
''' agreement is signed and the charge may go ahead; Cancel charges nothing.
''' </summary>
Public Class frmCCSignform
    Inherits System.Windows.Forms.Form

    Private WithEvents cmdOK As New Button
    Private WithEvents cmdCancel As New Button

    Public Sub New()
        Me.Text = "Credit Card Agreement"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(360, 110)
        Dim lbl As New Label With {.Text = "Have the card holder sign the printed credit card agreement, then press Signed to charge the card."}
        lbl.SetBounds(10, 10, 340, 50)
        cmdOK.Text = "Signed" : cmdOK.SetBounds(180, 72, 80, 26)
        cmdCancel.Text = "Cancel" : cmdCancel.SetBounds(270, 72, 80, 26)
        cmdOK.DialogResult = DialogResult.OK
        cmdCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {lbl, cmdOK, cmdCancel})
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
    End Sub
End Class
