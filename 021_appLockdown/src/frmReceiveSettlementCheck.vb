' Records receipt of a settlement check. The check number entered is validated and passed with
' _SettlementID to FinancialEntity.ReceiveSettlement, and the dialog returns OK only when a
' positive booking ID comes back. Errors or a non-positive result keep the dialog open for another
' attempt.
Imports libLockdown
Imports clDatabase
Public Class frmReceiveSettlementCheck

    Dim _Funds As New libLockdown.FinancialEntityList
    ''' <summary>
    ''' Public so the code opening this form can set which settlement the check is for; it stays 0
    ''' unless assigned.
    ''' </summary>
    Public _SettlementID As Integer = 0

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.CurrencyDollarIcon
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim lResBookingID As Long = 0
        Try

            ' The length test runs first, so IsInteger never sees empty text, and CLng below only
            ' gets text that passed IsInteger.
            If txtCheckNumber.Text.Length = 0 OrElse Not IsInteger(txtCheckNumber.Text) Then
                MsgBox("Please enter a valid check number.")
                Exit Sub
            End If

            _Funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)
            lResBookingID = FinancialEntity.ReceiveSettlement(CLng(txtCheckNumber.Text), "", _SettlementID)
            ' A result of 0 or less counts as no matching settlement.
            If lResBookingID > 0 Then
                MsgBox("Settlement Received.")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MsgBox("Settlement not found.")
            End If

        Catch ex As Exception

            ' GetBaseException returns the innermost exception, so a ZeroBookingIDException
            ' wrapped by other layers still gets this specific message.
            If ex.GetBaseException IsNot Nothing AndAlso TypeOf (ex.GetBaseException) Is ZeroBookingIDException Then
                MsgBoxLog("Error Saving Transaction", ErrorMsgType.ErrorMsg, "The resident mentioned below has an invalid BookingID." & vbCrLf & vbCrLf &
                                          "You, or a Lockdown Administrator, need to correct the BookingID in either your LANDAVEL or on " &
                                          "the resident's account page.", ex.Message)
            Else
                MsgBox(ex.Message)
            End If
        End Try

    End Sub

    Private Sub cmdClose_click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
