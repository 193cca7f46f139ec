''' <summary>
''' Notice dialog whose Title and Message properties read and write the label texts directly, so a
''' caller can set them before showing it. CmdClose just closes the form, and lblForgery pops up a
''' warning to reject cards whose details don't match.
''' </summary>
Public Class frmCCVerifyAccount

#Region " Properties "

    Public Property Message() As String
        Get
            Return lblMessage.Text
        End Get
        Set(ByVal Value As String)
            lblMessage.Text = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal Value As String)
            lblTitle.Text = Value
        End Set
    End Property

#End Region

#Region " Form Actions "

    ''' <summary>
    ''' No DialogResult is set here, so the caller cannot tell this close apart from any other way
    ''' of dismissing the form.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub lblForgery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblForgery.Click
        MsgBox("Do not accept the credit card if the name or account number does not match the screen.  The card could be stolen or being used by an unauthorized person.", CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Reject Card")
    End Sub

#End Region

End Class
