' Lets a user pick phone cards from unassigned inventory, collect them in a grid, and assign them
' to a resident once their total equals a billed amount. On load the warehouse combo is filled
' first; then the unassigned cards of the configured phone card group at that warehouse fill the
' picker. Add looks up a card and appends it to _TempPropertyList, which the grid shows. OK checks
' the total against _Value, assigns every card with one shared date and batch GUID, and appends a
' masked card list to _Comment.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmPhoneCardSelection

#Region "Declarations"

    ''' <summary>
    ''' Its EntityID becomes the owner of each card on OK, so it must be set before OK is pressed.
    ''' </summary>
    Public _Resident As FinancialEntity

    ''' <summary>
    ''' Holds the cards chosen so far and is the grid's data source. Add appends to it, Remove
    ''' replaces it, and OK assigns its contents.
    ''' </summary>
    Public _TempPropertyList As New ResidentPropertyList

    ''' <summary>
    ''' Shared loop variable: OK and Remove both iterate with it, so it keeps the last card visited.
    ''' </summary>
    Private _ResidentProperty As ResidentProperty

    ''' <summary>
    ''' Billed total. OK closes the form only when the selected cards' amounts sum to exactly this
    ''' value.
    ''' </summary>
    Public _Value As Long = 0
    ''' <summary>
    ''' OK appends the card list to whatever text is already here.
    ''' </summary>
    Public _Comment As String
#End Region

#Region "New"

    Public Sub New()

        InitializeComponent()
        Me.Icon = My.Resources.LockIcon
    End Sub

#End Region

#Region "Class Events"

    Public Sub frmPhoneCardSelection_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim PhoneCardList As New ResidentPropertyList
        Dim ProperPhoneCard As ResidentProperty
        Dim PG As New PropertyGroupList

        ' This must run before InventoryEntityID, which reads the selected warehouse. With no
        ' active warehouse nothing is selected and that lookup gives 0 (no location filter).
        LoadInventoryLocationCombo(cmbInventoryLocation, Nothing)

        PG.DBFind(PropertyGroupList.DBFindEnum.ByID, GlobalSettings.UserOptions.PhoneCardGroup)
        ' Lists unassigned cards in the group from the first match of the lookup above. They are
        ' filtered by the selected warehouse, or not filtered when InventoryEntityID returns 0.
        PhoneCardList.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupIDUnassigned, PG.Item(0).PropertyGroupID, 0, InventoryEntityID())

        If GlobalSettings.UserOptions.SortPhoneCardsByBatch Then
            PhoneCardList.ActivateFilter("", "BatchNumber ASC", DataViewRowState.CurrentRows)
        End If

        For Each ProperPhoneCard In PhoneCardList
            If GlobalSettings.UserOptions.SortPhoneCardsByBatch Then
                ' Each item's DataValue is the card's ResidentPropertyID, which Add later looks up
                ' with ByPropertyID.
                cmbPhoneCards.Items.Add(ProperPhoneCard.ResidentPropertyID, ProperPhoneCard.BatchNumber & " " & ProperPhoneCard.ItemNumber & " / " & MoneyFormat(ProperPhoneCard.Amount))
            Else
                cmbPhoneCards.Items.Add(ProperPhoneCard.ResidentPropertyID, ProperPhoneCard.ItemNumber & " / " & MoneyFormat(ProperPhoneCard.Amount))
            End If
        Next
    End Sub

    Public Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim PhoneCardTotal As Long = 0
        Dim CardsPurchased As String = vbCrLf & "Phone Cards: "
        ' Date and GUID are created once so every card in this confirmation shares them.
        Dim DateReceived As Date = DateNow()
        Dim GUIDReceiveBatch As Guid = Guid.NewGuid
        Dim intIndex As Integer = 0

        For Each _ResidentProperty In _TempPropertyList
            PhoneCardTotal += _ResidentProperty.Amount
        Next

        ' For example, cards of 500 and 1000 against a _Value of 2000 give 1500, so the message
        ' appears and nothing is assigned.
        If PhoneCardTotal <> _Value Then
            MsgBox("The value of the phone cards differs from the value they've been billed for.  They have been billed for " & MoneyFormat(_Value) & " and the phone cards selected come to " & MoneyFormat(PhoneCardTotal) & ".", MsgBoxStyle.OkOnly, "Values Do Not Match")
        Else
            For Each _ResidentProperty In _TempPropertyList
                AssignPhoneCard(_ResidentProperty, DateReceived, GUIDReceiveBatch)
                If intIndex > 0 Then
                    CardsPurchased = CardsPurchased & ", "
                End If

                ' Masks all but the last four characters: "1234567890" gives intCounter 6, mask
                ' "xxxxxx", shown as "xxxxxx7890". Characters in the prefix that IsNumeric rejects
                ' get no x, so the masked part can be shorter.
                Dim intCounter As Integer = _ResidentProperty.ItemNumber.Length - 4
                Dim MaskedString As String = ""
                For intPosition As Integer = 0 To intCounter - 1
                    If IsNumeric(_ResidentProperty.ItemNumber(intPosition)) = True Then
                        MaskedString &= "x"
                    End If
                Next

                ' Numbers of four characters or fewer are shown in full. For these, intCounter is
                ' zero or negative, so the loop above never runs.
                If _ResidentProperty.ItemNumber.Length > 4 Then
                    CardsPurchased = CardsPurchased & _ResidentProperty.ItemNumber.Replace(_ResidentProperty.ItemNumber.Substring(0, _ResidentProperty.ItemNumber.Length - 4), MaskedString)
                Else
                    CardsPurchased = CardsPurchased & _ResidentProperty.ItemNumber
                End If
                intIndex = intIndex + 1
            Next

            _Comment &= CardsPurchased
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Public Sub lblRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRemove.Click
        Dim TempProperty As ResidentProperty
        Dim AddBack As New ResidentPropertyList

        ' Builds a new list of the rows whose ID Find does not return. That list then replaces
        ' _TempPropertyList, and the grid is rebound.
        For Each _ResidentProperty In _TempPropertyList
            TempProperty = _TempPropertyList.Find(_ResidentProperty.ResidentPropertyID)
            If TempProperty Is Nothing Then
                AddBack.AddRow(_ResidentProperty.DataRow)
            End If
        Next

        _TempPropertyList = AddBack
        BindGrid()
    End Sub

#End Region

#Region "Subs/Functions"

    ''' <summary>
    ''' Only three columns stay visible. Widths are fractions of the grid width: at 600 pixels,
    ''' Batch gets 60, Item # 210, and Value 90, which MaxWidth caps at 75.
    ''' </summary>
    Public Sub BindGrid()
        gridProperty.BeginUpdate()

        gridProperty.DataSource = _TempPropertyList
        gridProperty.DataBind()

        Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn
        For Each Column In gridProperty.DisplayLayout.Bands(0).Columns
            Column.Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            Select Case Column.Key.Trim.ToUpper
                Case "BATCHNUMBER"
                    Column.Width = gridProperty.Width * 0.1
                    Column.Header.VisiblePosition = 0
                    Column.Header.Caption = "Batch"
                    Column.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
                    Column.MaxWidth = 75
                Case "ITEMNUMBER"
                    Column.Width = gridProperty.Width * 0.35
                    Column.Header.VisiblePosition = 1
                    Column.Header.Caption = "Item #"
                    Column.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
                Case "DISPLAYAMOUNT"
                    Column.Width = gridProperty.Width * 0.15
                    Column.Header.VisiblePosition = 3
                    Column.Header.Caption = "Value"
                    Column.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
                    Column.MaxWidth = 75
                Case Else
                    Column.Hidden = True
            End Select
        Next
        gridProperty.EndUpdate()
    End Sub

    Public Sub cmdAdd_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' The count taken before the lookup reveals whether DBFind added a row. It is unchanged
        ' when the card is not found or when neither input is filled.
        Dim intCount As Integer = _TempPropertyList.Count

        ' A picker selection takes precedence over a typed item number.
        If cmbPhoneCards.SelectedItem IsNot Nothing Then
            _TempPropertyList.DBFind(False, ResidentPropertyList.DBFindEnum.ByPropertyID, cmbPhoneCards.SelectedItem.DataValue, 0, 0)
        ElseIf nmPhoneCard.Text <> "" Then
            _TempPropertyList.DBFind(False, ResidentPropertyList.DBFindEnum.ByItemNumber, nmPhoneCard.Text.Trim, 0, 0)
        End If

        If _TempPropertyList.Count = intCount Then
            MessageBox.Show("Phone card was not found.  Please make sure you have a card selected or that you've typed the number in correctly.", "Property Not Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Clearing the selection lets the next Add use a typed number.
        cmbPhoneCards.SelectedItem = Nothing
        BindGrid()
    End Sub

    Private Sub AssignPhoneCard(ByRef PhoneCard As ResidentProperty, DateReceived As Date, GUIDReceiveBatch As Guid)
        ' The empty string is passed as is. The same date and batch GUID go to every card in one
        ' OK.
        PhoneCard.Assign(_Resident.EntityID, DateReceived, "", GUIDReceiveBatch)
    End Sub

    Public Sub LoadInventoryLocationCombo(Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ComboLabel As Infragistics.Win.Misc.UltraLabel)
        Dim ValueItem As Infragistics.Win.ValueListItem
        Dim fe As FinancialEntity
        Dim fel As New FinancialEntityList

        ' With exactly one active location, it is selected and the combo and label are hidden.
        ' With several, they are shown and the first is selected if none is. With none, nothing is
        ' selected.
        fel.DBFind(True, FinancialEntityList.DBFindEnum.AllActive, FinancialEntity.EntityGroupEnum.Inventory, True)
        For Each fe In fel
            If fe.IsActive = True Then
                ValueItem = New Infragistics.Win.ValueListItem
                ValueItem.DataValue = fe
                ValueItem.DisplayText = fe.DisplayName
                Combo.Items.Add(ValueItem)
            End If
        Next

        If Combo.Items.Count = 1 Then
            Combo.SelectedIndex = 0
            Combo.Visible = False

            If ComboLabel IsNot Nothing Then
                ComboLabel.Visible = False
            End If
        ElseIf Combo.Items.Count > 1 Then
            Combo.Visible = True

            If ComboLabel IsNot Nothing Then
                ComboLabel.Visible = True
            End If

            If Combo.SelectedIndex < 0 Then
                Combo.SelectedIndex = 0
            End If
        End If
    End Sub

    Public Function InventoryEntityID() As Integer
        If cmbInventoryLocation.SelectedItem Is Nothing Then Return 0
        ' DataValue holds the FinancialEntity stored by LoadInventoryLocationCombo.
        Return CType(cmbInventoryLocation.SelectedItem.DataValue, FinancialEntity).EntityID
    End Function

#End Region

End Class
