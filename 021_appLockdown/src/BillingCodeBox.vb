' Edits a list of code-to-privilege-level pairs, stored in user options as one string such as
' "-1,5|ABC,3|XYZ,7", where the string used depends on InterfaceMode. On load, BuildBillCodeHash
' parses that string into _BillCodeHash and LoadCmbBox fills the combo from the same string. Save
' and delete change only the hash, then SaveHashTable writes it back and both loaders run again so
' the screen matches the stored string. InterfaceMode must be set before the form loads, or the
' default XJail list is used.
Imports Infragistics.Win
Imports libLockdown.Globals
Public Class BillingCodeBox
    ''' <summary>
    ''' Defaults to XJail, which keeps the designer labels; only PenningtonZuercher relabels the
    ''' form.
    ''' </summary>
    Private _InterfaceMode As InterfaceModeEnum = InterfaceModeEnum.XJail
    ''' <summary>
    ''' Keys are upper-cased codes and values are privilege levels, read as strings from storage or
    ''' saved as integers from the save button.
    ''' </summary>
    Private _BillCodeHash As New Hashtable


    Public Property InterfaceMode() As InterfaceModeEnum
        Get
            Return _InterfaceMode
        End Get
        Set(ByVal Value As InterfaceModeEnum)
            _InterfaceMode = Value

            Select Case _InterfaceMode
                Case InterfaceModeEnum.PenningtonZuercher
                    lblPrompt.Text = "Housing Location:"
                    Me.Text = "Housing Locations"
            End Select
        End Set
    End Property


    Private Sub BillingCodeBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuildBillCodeHash()
        LoadCmbBox()
    End Sub

    ''' <summary>
    ''' The combo items' DataValue is the item's position among the shown codes, not the privilege
    ''' level, which is looked up by text in _BillCodeHash.
    ''' </summary>
    Private Sub LoadCmbBox()
        Try
            Dim list As String = String.Empty
            Dim codes() As String
            Dim values() As String

            cmbBillingCodes.Items.Clear()

            Select Case _InterfaceMode
                Case InterfaceModeEnum.XJail
                    list = GlobalSettings.UserOptions.XJailBillingCodePrivilegeList()
                Case InterfaceModeEnum.PenningtonZuercher
                    list = GlobalSettings.UserOptions.EvtarixZuercherPrivilegeList()
            End Select

            'add a dummy code to the list
            Dim listitem As New ValueListItem
            ' A blank first item at index 0 means nothing is chosen, and UpdateDisplay shows -1
            ' for it.
            listitem.DisplayText = " "
            listitem.DataValue = 0

            cmbBillingCodes.Items.Add(listitem)
            cmbBillingCodes.SelectedIndex = 0

            Dim ListIndex As Integer = 1

            codes = Split(list, "|")
            For Each itm As String In codes
                values = Split(itm, ",")

                ' The "-1" entry that SaveHashTable always writes first is kept out of the combo,
                ' so "-1,5|ABC,3" shows only " " and "ABC".
                If values(0) <> "-1" Then
                    listitem = New ValueListItem
                    listitem.DisplayText = values(0)
                    listitem.DataValue = ListIndex

                    cmbBillingCodes.Items.Add(listitem)
                    ListIndex += 1
                End If
            Next

            UpdateDisplay()
        Catch ex As Exception
            MsgBox("An error occurred:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cmbBillingCodes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBillingCodes.SelectionChangeCommitted
        UpdateDisplay()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Errors As String = String.Empty
        ' Upper-casing matches the upper-cased hash keys, so typing "abc" updates an existing
        ' "ABC".
        Dim BillCode As String = cmbBillingCodes.Text.Trim().ToUpper()
        Dim PrivLevel As Integer = CInt(nmPrivilegeLevel.Text)
        Dim NewCode As Boolean = Not _BillCodeHash.ContainsKey(BillCode)

        If ValidateBillingCode(BillCode, PrivLevel, Errors, NewCode) = True Then
            If Not _BillCodeHash.ContainsKey(BillCode) Then
                _BillCodeHash.Add(BillCode, PrivLevel)
                MessageBox.Show("Added pair successfully")
            Else
                _BillCodeHash.Item(BillCode) = PrivLevel
                MessageBox.Show("Updated pair successfully")
            End If
        Else
            MessageBox.Show(Errors)
        End If

        'Call Save Hash
        SaveHashTable()
        ' Rebuilding from the saved string refreshes both the hash and the combo from storage.
        BuildBillCodeHash()
        LoadCmbBox()
        cmbBillingCodes.Visible = True
    End Sub
    Private Function ValidateBillingCode(ByVal BillingCode As String, ByVal PrivilegeLevel As Integer, ByRef Errors As String, ByVal NewCode As Boolean) As Boolean
        Dim list As String = String.Empty

        Select Case _InterfaceMode
            Case InterfaceModeEnum.XJail
                list = GlobalSettings.UserOptions.XJailBillingCodePrivilegeList()
            Case InterfaceModeEnum.PenningtonZuercher
                list = GlobalSettings.UserOptions.EvtarixZuercherPrivilegeList()
        End Select

        If BillingCode.Length <= 0 OrElse PrivilegeLevel < 0 Then
            Select Case _InterfaceMode
                Case InterfaceModeEnum.PenningtonZuercher
                    Errors = "Invalid Pair: Either housing location or privilege level was blank"
                Case Else
                    Errors = "Invalid Pair: Either billing code or privilege level was blank"
            End Select
            Return False

        End If

        'Confirm billing code is not already in the list.
        If NewCode = True Then
            ' A code counts as existing if it starts the list or follows a "|". The trailing comma
            ' stops "AB" from matching "ABC,3".
            If list.IndexOf(BillingCode.ToUpper & ",") = 0 OrElse list.ToUpper.IndexOf("|" & BillingCode.ToUpper & ",") > 0 Then
                Select Case _InterfaceMode
                    Case InterfaceModeEnum.PenningtonZuercher
                        Errors = "Invalid Pair: This housing location already exists"
                    Case Else
                        Errors = "Invalid Pair: This billing code already exists"
                End Select
                Return False
            End If
        End If


        'Confirm that the billing code string does not contain invalid characters 
        If Not IsAlphaNumeric(BillingCode) Then
            Errors = "Invalid characters: The billing code contains invalid characters."
            Return False
        End If

        'Confirm that the privilege level is numeric
        If Not IsNumeric(PrivilegeLevel) Then
            Errors = "Invalid characters: The privilege level contains invalid characters."
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Each entry is split on the comma into code and level. An exception, such as from an entry
    ''' with no comma or a code seen twice, is swallowed, and the entries added before it stay in
    ''' the hash.
    ''' </summary>
    Private Sub BuildBillCodeHash()
        Try
            Dim BillCodes As String = String.Empty
            Dim Codes() As String
            Dim BillCodeValues() As String

            _BillCodeHash.Clear()

            Select Case _InterfaceMode
                Case InterfaceModeEnum.XJail
                    BillCodes = GlobalSettings.UserOptions.XJailBillingCodePrivilegeList()
                Case InterfaceModeEnum.PenningtonZuercher
                    BillCodes = GlobalSettings.UserOptions.EvtarixZuercherPrivilegeList()
            End Select

            Codes = Split(BillCodes, "|")
            For Each itm As String In Codes
                BillCodeValues = Split(itm, ",")
                ' Keys are upper-cased, so codes differing only in case count as the same key.
                _BillCodeHash.Add(BillCodeValues(0).ToUpper, BillCodeValues(1))
            Next


        Catch ex As Exception

        End Try
    End Sub

    Private Sub SaveHashTable()
        ' Every saved string starts with the "-1,5" entry. The hash's own "-1" key is skipped
        ' below, so that entry is not written twice.
        Dim strout As String = "-1,5"
        Dim strkey As String

        ' Hashtable enumeration order is not defined, so pairs may be saved in a different order
        ' than they were loaded.
        For Each strkey In _BillCodeHash.Keys
            If strkey = "-1" OrElse strkey.Trim() = "" Then
                'Skip Dummy Codes
            Else
                strout &= (("|" & strkey.Trim() & ",") & _BillCodeHash.Item(strkey))
            End If
        Next

        Select Case _InterfaceMode
            Case InterfaceModeEnum.XJail
                GlobalSettings.UserOptions.XJailBillingCodePrivilegeList = strout
            Case InterfaceModeEnum.PenningtonZuercher
                ' Only this list is upper-cased as a whole. The XJail string relies on its keys
                ' already being upper-case.
                GlobalSettings.UserOptions.EvtarixZuercherPrivilegeList = strout.ToUpper
        End Select
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click

        ' Hashtable.Item returns Nothing for a missing key. The blank dummy item trims to "",
        ' which is not a key, so it is never removed.
        If Not IsNothing(cmbBillingCodes.SelectedItem) AndAlso Not IsNothing(_BillCodeHash.Item(cmbBillingCodes.SelectedItem.DisplayText.Trim())) Then
            _BillCodeHash.Remove(cmbBillingCodes.SelectedItem.DisplayText.Trim())
        End If

        'Call Save Hash
        SaveHashTable()
        BuildBillCodeHash()
        LoadCmbBox()
    End Sub

    Private Sub UpdateDisplay()
        Try
            Dim Item As String = String.Empty

            If Not IsNothing(cmbBillingCodes.SelectedItem) AndAlso cmbBillingCodes.SelectedIndex > 0 Then
                ' The lookup uses the combo text in upper case, matching how BuildBillCodeHash
                ' stores keys. A code missing from the hash shows -1.
                If Not IsNothing(_BillCodeHash.Item(cmbBillingCodes.Text.Trim().ToUpper())) Then
                    nmPrivilegeLevel.Text = _BillCodeHash.Item(cmbBillingCodes.Text.Trim().ToUpper())
                Else
                    nmPrivilegeLevel.Text = -1
                End If

            Else
                nmPrivilegeLevel.Text = -1
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' 0 reads the XJail option list and 1 reads the Zuercher list, in every method that picks a
    ''' list.
    ''' </summary>
    Enum InterfaceModeEnum
        XJail = 0
        PenningtonZuercher = 1
    End Enum

    ''' <summary>
    ''' Names the position of the code (0) and the level (1) in each comma-separated pair.
    ''' </summary>
    Private Enum PairLocationEnum
        BillingCode = 0
        PrivilegeLevel = 1
    End Enum


End Class
