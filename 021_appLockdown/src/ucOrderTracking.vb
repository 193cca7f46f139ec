' Runs a scan station where a picker scans an ID tag and then scans receipts, each of which is
' assigned to that picker. Pressing Enter in the ID box calls LoadUser, which looks the barcode up
' and, on a match, keeps the first user found and moves focus to the receipt box. In the receipt
' box, text starting with RC or BC is looked up as a transaction ID, and an unverified receipt is
' stamped with the picker and the current time and saved. The picker is then cleared, so the next
' receipt needs a fresh ID scan. Status messages are kept newest-first and shown in a label, and a
' timer drops the oldest one on each tick.
Imports libLockdown
Public Class ucOrderTracking
    Private _CustomerEntities As New CustomerEntityList
    Private _CustomerEntity As CustomerEntity
    Private _Users As New UserList
    Private _User As User
    ''' <summary>
    ''' Newest message sits at index 0 and the oldest at the end, which is the order DisplayMessages
    ''' shows them in.
    ''' </summary>
    Private _MessageList As New ArrayList

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub Start()
        txtBarCode.Focus()
    End Sub

    Public Sub txtReceiptNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustomerEntityID.KeyPress
        If (e.KeyChar = Chr(13)) Then
            Dim ReceiptNumber As String = ""
            ' For example, "RC1234" gives receipt number "1234", while "RC" alone gives an empty
            ' number and the key press is ignored.
            If txtCustomerEntityID.Text.StartsWith("RC") Or txtCustomerEntityID.Text.StartsWith("BC") Then
                ReceiptNumber = txtCustomerEntityID.Text.Substring(2)
                If ReceiptNumber.Length = 0 Then
                    Return
                End If
                _CustomerEntities.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, ReceiptNumber)
                ' Only the first match is used, and a match that is already verified falls through
                ' to the else branch.
                If _CustomerEntities.Count > 0 AndAlso Not _CustomerEntities(0).IsVerified Then
                    _CustomerEntity = _CustomerEntities(0)
                    _CustomerEntity.PickerID = _User.UserID
                    _CustomerEntity.DatePicked = Date.Now
                    _CustomerEntity.DBUpdate(Nothing)
                    AddMessage("Receipt #" & ReceiptNumber & " has been assigned to User: " & _User.FirstName & " " & _User.LastName & ".")
                    txtBarCode.Text = ""
                    txtCustomerEntityID.Text = ""
                    ' Dropping the user here forces a new ID scan before the next receipt.
                    _User = Nothing
                    txtBarCode.Focus()
                Else
                    If _CustomerEntities.Count = 0 Then
                        AddMessage("Receipt " & ReceiptNumber & " was not found in the system.")
                        ' The receipt was not found. The picker is kept and the text is cleared so
                        ' the receipt can be rescanned.
                        txtCustomerEntityID.Text = ""
                        txtCustomerEntityID.Focus()
                    Else
                        AddMessage("Receipt " & ReceiptNumber & " has already been picked and verified.")
                        txtCustomerEntityID.Text = ""
                        txtBarCode.Text = ""
                        txtBarCode.Focus()
                    End If
                End If
            Else
                ' An entry with no prefix that is an integer is treated as an ID tag, so the
                ' picker can be switched from this box.
                If modGeneral.IsInteger(txtCustomerEntityID.Text) Then
                    LoadUser(txtCustomerEntityID.Text)
                Else
                    AddMessage("Invalid Barcode")
                End If
            End If
        End If
    End Sub

    Public Sub txtCustomerEntityID_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustomerEntityID.Enter
        ' Until a user is loaded, focus is sent back to the ID box.
        If _User Is Nothing Then
            AddMessage("Please scan your ID tag first.")
            txtBarCode.Focus()
            Return
        End If
    End Sub

    Public Sub txtBarCode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarCode.KeyPress
        If (e.KeyChar = Chr(13)) Then
            LoadUser(txtBarCode.Text)
        End If
    End Sub

    Private Sub LoadUser(ByVal Barcode As String)
        ' Clearing first means a blank barcode, which skips the search, leaves Count at 0 and
        ' reports not found.
        _Users.Clear()
        ' This shows an ID scanned in the receipt box in the ID box as well.
        txtBarCode.Text = Barcode
        If txtBarCode.Text.Trim.Length > 0 Then
            _Users.DBFind(UserList.DBFindEnum.ByBarcode, Barcode)
        End If
        If _Users.Count > 0 Then
            _User = _Users(0)
            txtCustomerEntityID.Text = String.Empty
            txtCustomerEntityID.Focus()
            AddMessage("User " & Barcode & " found.")
        Else
            ' On failure the current _User is left unchanged.
            AddMessage("User " & Barcode & " was not found in the system.  Please rescan tag.")
        End If
    End Sub


    Public Sub txtBarCode_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBarCode.Enter
        ' Entering the ID box always discards the current picker.
        _User = Nothing
    End Sub

    Public Sub timMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timMessage.Tick
        RemoveMessage()
    End Sub

    ' This function adds a message to the message box...the list is maintained in the message array
    Private Sub AddMessage(ByVal Message As String)
        _MessageList.Insert(0, Message)
        ' The first message after an empty list restarts the timer that DisplayMessages stopped.
        If Not timMessage.Enabled Then timMessage.Enabled = True
        DisplayMessages()
    End Sub

    ' This function removes the oldest message from the array and calls DisplayMessages
    Private Sub RemoveMessage()
        If _MessageList.Count > 0 Then
            ' The last entry is the oldest, because AddMessage inserts at the front.
            _MessageList.RemoveAt(_MessageList.Count - 1)
        End If
        DisplayMessages()
    End Sub

    ' This function is called each time the messages are updated so that the 
    ' messages are displayed correctly.
    Private Sub DisplayMessages()
        lblMessage.Text = ""
        ' The label is rebuilt with messages joined by line breaks, newest on top.
        For Each Message As String In _MessageList
            If lblMessage.Text.Length > 0 Then lblMessage.Text &= vbCrLf
            lblMessage.Text &= Message
            lblMessage.Visible = True
        Next
        ' Once the list is empty, the label is hidden and the timer stops until AddMessage runs
        ' again.
        If _MessageList.Count = 0 Then
            lblMessage.Visible = False
            timMessage.Enabled = False
        End If
        lblMessage.Refresh()
    End Sub
End Class
