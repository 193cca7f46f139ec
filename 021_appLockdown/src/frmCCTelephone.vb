''' <summary>
''' Dialog for entering or editing a contact telephone number. The caller sets TelephoneNumber
''' before showing it, and the load handler copies that value into txtSwipeData. Closing through
''' CmdClose copies the text back and returns DialogResult.OK.
''' </summary>
Public Class frmCCTelephone

#Region " Properties "

    Private _TelephoneNumber As String = ""

    Public Property TelephoneNumber() As String
        Get
            Return _TelephoneNumber
        End Get
        Set(ByVal Value As String)
            _TelephoneNumber = Value
        End Set
    End Property

#End Region

#Region " Form Actions "

    Private Sub frmCCSwipe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSwipeData.Text = _TelephoneNumber
        txtSwipeData.Focus()
    End Sub

    Private Sub frmCCSwipe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtSwipeData.Focus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Only this path writes the edited text back; closing the form any other way leaves
        ' TelephoneNumber at the value the caller set.
        _TelephoneNumber = txtSwipeData.Text
        Me.DialogResult = Global.System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lblNoPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNoPhone.Click
        MsgBox("If the person has no contact phone number, leave this blank.", CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MsgBoxStyle))
    End Sub

#End Region

End Class
