''' <summary>
''' Makes the selected text bold, building the font from the control's base font rather than the
''' selection's.
''' </summary>
Public Class frmLetter

    Private Sub cmdBold_Click(sender As System.Object, e As System.EventArgs) Handles cmdBold.Click
        Dim oFont As New Font(rtLetter.Font, FontStyle.Bold)

        rtLetter.SelectionFont = oFont
    End Sub
End Class
