Public Class frmDebitAccountInquiry

    Public InquiryMode As ucDebitCardRelease.SwipeModes = ucDebitCardRelease.SwipeModes.Inquiry
    Public Sub New()

        ' This call is required by Windows Form Designer.
        InitializeComponent()

        Me.Icon = My.Resources.CreditCardsIcon
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub frmDebitAccountInquiry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set at Load rather than in New, so a caller can change InquiryMode after New and before
        ' showing the form.
        UcDebitCardRelease1.SwipeMode = Me.InquiryMode

    End Sub
End Class
