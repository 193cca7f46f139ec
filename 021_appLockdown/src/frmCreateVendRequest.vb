' Sends the two vending requests through VendingMachine for a chosen resident and shows each
' returned status in a message box. The account finder sets the resident, and both buttons run
' ValidRequest before calling. The resident's GUID is passed in "D" form (hyphenated digits), and
' the machine GUID and product code are trimmed. Any exception from either call is shown as a
' message instead of being thrown.
Imports libLockdown

''' <summary>
''' Testing: sends a vending machine's two requests for a resident, as a machine would: Vend asks
''' to buy the product, Complete reports whether the machine dispensed it.
''' </summary>
Public Class frmCreateVendRequest

    Private _Resident As FinancialEntity

    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        ' An uncommitted selection keeps the previous resident, so browsing the finder does not
        ' change who the requests are sent for.
        If Committed Then _Resident = Entity
    End Sub

    Private Function ValidRequest() As Boolean
        If _Resident Is Nothing Then
            MsgBox("Select a resident first.", MsgBoxStyle.Exclamation)
            Return False
        End If
        ' Only emptiness is checked, and spaces alone count as empty; the GUID's format is not
        ' checked here.
        If txtMachineGUID.Text.Trim.Length = 0 OrElse txtProductCode.Text.Trim.Length = 0 Then
            MsgBox("Enter the machine GUID and the product code.", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    Private Sub cmdVend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVend.Click
        If Not ValidRequest() Then Exit Sub
        Try
            Dim ResponseMessage As String = String.Empty
            ' ResponseMessage is passed by reference and may be filled by the call; the numeric
            ' control's value is converted to an Integer quantity.
            Dim Result As VendingMachine.VendProductResponseEnum = VendingMachine.VendRequest(_Resident.GUIDRef.ToString("D"), txtMachineGUID.Text.Trim, txtProductCode.Text.Trim, CInt(nmQuantity.Value), ResponseMessage)
            ' The extra line is added only when the call returned a non-empty message.
            MsgBox("Vend request: " & Result.ToString & If(ResponseMessage.Length > 0, vbCrLf & ResponseMessage, ""), MsgBoxStyle.Information, "Vend Request")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vend Request")
        End Try
    End Sub

    Private Sub cmdComplete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdComplete.Click
        If Not ValidRequest() Then Exit Sub
        Try
            ' Complete sends no quantity; the checkbox reports whether the machine actually
            ' dispensed.
            Dim Result As VendingMachine.VendCompleteResponseEnum = VendingMachine.CompleteVendRequest(_Resident.GUIDRef.ToString("D"), txtMachineGUID.Text.Trim, txtProductCode.Text.Trim, chkVendSuccess.Checked)
            MsgBox("Vend complete: " & Result.ToString, MsgBoxStyle.Information, "Vend Request")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vend Request")
        End Try
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

End Class
