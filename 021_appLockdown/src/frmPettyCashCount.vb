' Records a counted amount for the petty cash drawer. The caller assigns PettyCashDrawer first,
' which shows the recorded balance. Saving needs a non-empty comment, asks for confirmation when
' the count differs from that balance, then records the count and closes.
Imports libLockdown

Public Class frmPettyCashCount

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.Icon = My.Resources.MoneyEnvelopeIcon
    End Sub

    Private _PettyCashDrawer As CashDrawer
    ''' <summary>
    ''' Must be set before saving, because the save handler reads it; setting Nothing raises an
    ''' exception when the balance label is filled.
    ''' </summary>
    Public Property PettyCashDrawer() As CashDrawer
        Get
            Return _PettyCashDrawer
        End Get
        Set(ByVal Value As CashDrawer)
            _PettyCashDrawer = Value
            lblBalance.Text = modGeneral.MoneyFormat(_PettyCashDrawer.PrimaryAccount.Balance)
        End Set
    End Property

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim ProceedWithCount As Boolean = True
        If Me.ValidForm() Then
            If nmAmount.Value <> _PettyCashDrawer.PrimaryAccount.Balance Then
                ' Only Yes continues. No, Cancel or dismissing the box leaves the form open, and
                ' Cancel is the default button.
                If MessageBox.Show("The counted amount does not match the on record amount for the petty cash drawer.  A count adjustment will be recorded with your user name attached.  Are you sure you want to continue?", "Confirm Count Mismatch", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3) <> System.Windows.Forms.DialogResult.Yes Then
                    ProceedWithCount = False
                End If
            End If
            If ProceedWithCount Then
                ' The current time is passed for both time arguments.
                _PettyCashDrawer.CountPettyCash(Me.nmAmount.Value, txtComment.Text, DateTime.Now, DateTime.Now)
                Me.Close()
            End If
        End If
    End Sub

    Private Function ValidForm() As Boolean
        ValidForm = True

        ' A comment made only of spaces passes, since only its length is checked.
        If (txtComment.Text.Length = 0) Then
            MessageBox.Show("Please enter a comment.", "Enter a comment")
            ValidForm = False
        End If
    End Function

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
