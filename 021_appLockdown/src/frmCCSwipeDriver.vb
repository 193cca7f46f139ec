''' <summary>
''' Collects text typed into the swipe box, which keeps focus whenever the form loads or is
''' activated, and on Enter raises ValidSwipe with that text, clears the box and closes.
''' </summary>
Public Class frmCCSwipeDriver
    Private Sub frmCCSwipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        txtSwipeData.Focus()

    End Sub

    Private Sub frmCCSwipe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Refocusing on each activation sends input to the swipe box again after the user returns
        ' from another window.
        txtSwipeData.Focus()

    End Sub

    Private Sub txtSwipeData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSwipeData.KeyPress
        ' ChrW(13) is carriage return, the Enter key; every other key simply accumulates in the
        ' box.
        If e.KeyChar = ChrW(13) Then
            RaiseEvent ValidSwipe(txtSwipeData.Text)
            txtSwipeData.Text = ""
            Me.Close()
        End If
    End Sub

    Public Event ValidSwipe(ByVal DLInfo As String)

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()

    End Sub

    Private Sub CmdClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmdClose.MouseDown
        ' Closing on mouse press shuts the form without waiting for the button's release.
        Me.Close()
    End Sub

    Private Sub lblNoID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNoID.Click

        MsgBox("Reject the card if the person has no picture ID.  The card could be lost or stolen.", vbCritical, "Reject Card")

    End Sub
End Class
