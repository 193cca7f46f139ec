' Places a hold on part of a resident's balance in the cash drawer's bank account. Setting
' Resident caps the amount at that balance; OK validates the input, calls HoldFunds, and closes
' with OK, while Close cancels. Resident must be assigned before OK is clicked.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmHoldFunds

  Public Sub New()
    MyBase.New()

    InitializeComponent()

    Me.Icon = My.Resources.MoneyEnvelopeIcon

  End Sub
  ' *********************************************************************
  '  Class: frmHoldFunds
  '
  '  Description:
  '  Form that will be used to hold a resident's funds
  ' *********************************************************************

  Private _Resident As FinancialEntity
  ''' <summary>
  ''' Sets the resident whose funds are to be held
  ''' </summary>
  Public Property Resident() As FinancialEntity
    Get
      Return _Resident
    End Get
    Set(ByVal value As FinancialEntity)
      _Resident = value
      If Not _Resident Is Nothing Then
        ' The current balance becomes the upper limit, so the hold can never exceed it.
        nmAmount.MaxValue = _Resident.GetPrimaryAccountBalance(GlobalSettings.CashDrawer.BankAccountID)
        lblCurrentBalance.Text = "Current balance is " & MoneyFormat(CLng(nmAmount.MaxValue))
      End If
    End Set
  End Property

  Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
    Try
      ' Zero or negative amounts are rejected before any hold is attempted.
      If nmAmount.Value <= 0 Then
        MessageBox.Show("Amount must be set for more than $0", "Could Not Hold Funds")
        Return
      ElseIf txtComment.Text = "" Then
        MessageBox.Show("Comment cannot be left blank", "Could Not Hold Funds")
        Return
      End If
      ' CInt rounds amount and day count to integers; both date arguments get the current time.
      _Resident.HoldFunds(Nothing, CInt(nmAmount.Value), CInt(nmDays.Value), txtComment.Text, Date.Now, Date.Now, "", GlobalSettings.CashDrawer.BankAccountID)
      DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
    Catch ex As Exception
      ' Any failure leaves the dialog open so the user can retry.
      MessageBox.Show("There was an error holding the funds: " & ex.Message, "Could Not Hold Funds")
    End Try
  End Sub

  Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
    DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub
End Class
