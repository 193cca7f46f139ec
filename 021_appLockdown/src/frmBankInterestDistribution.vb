Imports libLockdown

''' <summary>
''' Enters the interest a bank paid on an account and shares it out over the residents'
''' accounts (BankAccount.InterestDistribution).
''' </summary>
Public Class frmBankInterestDistribution

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.Icon = My.Resources.MoneyEnvelopeIcon
    End Sub

    Private _BankAccount As BankAccount
    Public Property BankAccount() As BankAccount
        Get
            Return _BankAccount
        End Get
        Set(ByVal Value As BankAccount)
            _BankAccount = Value
            lblBankAccount.Text = _BankAccount.AccountName
        End Set
    End Property

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If nmAmount.Value <= 0 Then
            MessageBox.Show("Please enter the interest amount.", "Enter an amount")
            Exit Sub
        End If
        If MessageBox.Show("Distribute " & MoneyFormat(nmAmount.Value) & " of interest over the accounts of " & _BankAccount.AccountName & "?", "Confirm Distribution", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        ' The amount is in cents, as the edit control holds it.
        _BankAccount.InterestDistribution(CInt(nmAmount.Value), txtComment.Text.Trim, "Interest Distribution", "")
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
