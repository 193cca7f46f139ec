' Provides an input control for a "CC add" amount, a comment and an optional window-receipt flag,
' which a host reads back through its properties. The comment field is filled from the
' user-options default on load, on reset and whenever the amount changes. ValidForm checks the
' same rules that the Leave handlers flag inline, stops at the first failure and reports it in a
' message box. Whether a comment is required comes from GlobalSettings.UserOptions, which both
' ValidForm and the comment Leave handler read.
Imports libLockdown
Partial Public Class ucCCAdd
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Property ShowWindowReceiptOption() As Boolean
        Get
            Return Me.chkWindowReceipt.Visible
        End Get
        Set(ByVal value As Boolean)
            ' Showing or hiding the checkbox always re-checks it, so a prior WindowReceipt choice
            ' is overwritten by this setter.
            Me.chkWindowReceipt.Visible = value
            Me.chkWindowReceipt.Checked = True
        End Set
    End Property
    Private _Entity As FinancialEntity
    Public Property Entity() As FinancialEntity
        Get
            Return _Entity
        End Get
        Set(ByVal value As FinancialEntity)
            _Entity = value
        End Set
    End Property
    Private _Adds As TransactionList
    Public ReadOnly Property SimilarAdds() As TransactionList
        Get
            Return _Adds
        End Get

    End Property
    Public Property Amount() As Long
        Get
            Return Me.nmAmount.Value
        End Get
        Set(ByVal value As Long)
            Me.nmAmount.Value = value
        End Set
    End Property
    Public Property Comment() As String
        Get
            Return Me.txtComment.Text
        End Get
        Set(ByVal value As String)
            Me.txtComment.Text = value
        End Set
    End Property
    Public Property WindowReceipt() As Boolean
        Get
            ' A hidden checkbox reports False even though it may still be checked, since the
            ' setter above leaves it checked.
            If Me.chkWindowReceipt.Visible Then
                Return Me.chkWindowReceipt.Checked
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Me.chkWindowReceipt.Checked = value
        End Set
    End Property
    Private Sub UpdateDisplay()
        UpdateDefaultComment()
    End Sub
    Public Function ValidForm() As Boolean
        Dim LshowingMessage As Boolean = False
        Dim lError As Boolean = False
        ' Checks run in order and each runs only if the previous passed, so at most one message is
        ' shown; e.g. amount 0 with an empty comment only reports the amount.
        Try

            ' Verify a amount is entered into the amount field
            If Not lError Then
                If Me.nmAmount.Value <= 0 Then
                    MsgBox("Enter an amount greater than zero.", MsgBoxStyle.Exclamation, "No Amount")
                    lError = True
                End If
            End If
            ' Verify a comment is entered into the comment field
            If Not lError Then
                If Trim(Me.txtComment.Text).Length < 1 Then
                    ' An empty or whitespace-only comment fails only when the user option requires
                    ' one.
                    If GlobalSettings.UserOptions.TransAddCCCommentRequired Then
                        MsgBox("Enter a comment.", MsgBoxStyle.Exclamation, "No Comment")
                        lError = True
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception counts as a validation failure, so the form cannot be saved while
            ' validation itself errors.
            MsgBoxLog("Error Validating", ErrorMsgType.ErrorMsg, "Try saving this transaction again in a few minutes.  If the problem persists, contact technical support.", "There has been an error validating the information." & vbCrLf & ex.Message)
            lError = True
        End Try
        If lError Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Sub ResetForm()
        Try
            Me.nmAmount.Value = 0
            ' The cleared text is immediately replaced by the default comment; setting the amount
            ' to 0 may also have done so through ValueChanged.
            Me.txtComment.Text = ""
            UpdateDefaultComment()
        Catch Ex As Exception
            ' do nothing
        End Try

    End Sub
    Private Sub ucAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ResetForm()
        Catch Ex As Exception
            ' do nothing
        End Try

    End Sub
    Private Sub nmAmount_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles nmAmount.Leave
        Try
            ' An empty string clears the error icon; zero or negative amounts keep it until a
            ' positive value is entered.
            If Me.nmAmount.Value <= 0 Then
                EPError.SetError(Me.nmAmount, "An amount must be entered.")
            Else
                EPError.SetError(Me.nmAmount, "")
            End If
            LabelUnFocus(Me.lblAmount)
        Catch Ex As Exception
            ' do nothing
        End Try

    End Sub
    Private Sub nmAmount_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles nmAmount.Enter
        Try
            Me.nmAmount.SelectAll()
            LabelFocus(Me.lblAmount)
        Catch Ex As Exception
            ' do nothing
        End Try

    End Sub
    Private Sub txtComment_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtComment.Enter
        LabelFocus(Me.lblComment)
    End Sub
    Private Sub txtComment_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtComment.Leave
        Try
            ' Trims before testing, matching ValidForm's Trim check, so spaces alone count as
            ' empty.
            If Me.txtComment.Text.Trim.Length < 1 AndAlso GlobalSettings.UserOptions.TransAddCCCommentRequired Then
                EPError.SetError(Me.txtComment, "A comment must be entered.")
            Else
                EPError.SetError(Me.txtComment, "")
            End If
            LabelUnFocus(Me.lblComment)
        Catch Ex As Exception
            ' do nothing
        End Try

    End Sub
    Private Sub ucAdd_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.GotFocus
        ' Focus given to the control itself is passed on to the amount field.
        Me.nmAmount.Focus()
    End Sub
    Public Event DisplaySimilarAdds()
    Private Sub nmAmount_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nmAmount.ValueChanged
        ' Every amount change resets the comment to the default, discarding any text typed before
        ' the amount was edited.
        UpdateDisplay()
    End Sub
    Private Sub UpdateDefaultComment()
        Me.txtComment.Text = GlobalSettings.UserOptions.TransAddCCComment
    End Sub
End Class
