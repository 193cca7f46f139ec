' Lets the user add and remove the items of one property kit, writing changes to the database only
' when Save is clicked. Load fills the working item list and the lookup lists, builds the three
' combos with a blank first entry, and binds the grid. Every add or delete edits
' _DisplayPropertyKitItems and then calls BindGrid, which copies the current rows into a fresh
' grid source and clears the entry fields. Removed items are remembered by ID and, on Save, after
' new items are inserted, each is looked up again and marked inactive. Kit must be set before the
' form loads, since Load reads its ID.
Imports Infragistics.Win
Imports libLockdown

Public Class frmPropertyKitItemsEdit

#Region " Declarations "

    ''' <summary>
    ''' The kit whose items are edited; Load and cmdAdd read its PropertyKitID.
    ''' </summary>
    Private _PropertyKit As PropertyKit
    ''' <summary>
    ''' Working list of the kit's items; adds and removes act on it, and Save walks it to insert new
    ''' rows.
    ''' </summary>
    Private _DisplayPropertyKitItems As New PropertyKitItemList
    Private _DeactivatedKitItems As New PropertyKitItemList
    ''' <summary>
    ''' Group, inventory and vendor lists are loaded once and used both to fill the combos and to
    ''' turn the IDs in grid rows into names in InitializeRow.
    ''' </summary>
    Private _Groups As New PropertyGroupList
    Private _InventoryEntities As New FinancialEntityList
    Private _Vendors As New FinancialEntityList
    ''' <summary>
    ''' IDs of items removed from the grid, kept without duplicates; Save reloads each one and marks
    ''' it inactive rather than deleting it.
    ''' </summary>
    Private _DeletedItems As New ArrayList
#End Region

#Region " Properties "

    Public Property Kit() As PropertyKit
        Get
            Return _PropertyKit
        End Get
        Set(ByVal value As PropertyKit)
            _PropertyKit = value
        End Set
    End Property

#End Region

#Region " Main Methods "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        '******* Set the form icon
        Me.Icon = My.Resources.LockIcon

    End Sub

    Private Sub frmPropertyKitItemsEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These lists are loaded before the combos and the grid because InitializeRow resolves
        ' names from them as the grid binds.
        _DisplayPropertyKitItems.DBFind(True, PropertyKitItemList.DBFindEnum.ByPropertyKitID, _PropertyKit.PropertyKitID)
        _Groups.DBFind(PropertyGroupList.DBFindEnum.All, 0)
        _InventoryEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)
        _Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)

        ' Amount and quantity stay disabled until a group is committed in
        ' cmbPropertyGroup_SelectionChangeCommitted.
        Me.nmAmount.Enabled = False
        Me.nmQuantity.Enabled = False

        LoadPropertyGroupCombo()
        LoadInventoryEntityCombo()
        LoadVendorCombo()
        BindGrid()
    End Sub

    Private Sub BindGrid()

        Me.gridPropertyKitItems.BeginUpdate()

        ' The grid gets a fresh list on each bind, so it shows a copy of the working rows, and
        ' handlers map grid rows back to items through PropertyKitItemID.
        PropertyKitItems = New PropertyKitItemList

        ' Copying only current rows means rows removed with RemoveRow never reach the grid.
        _DisplayPropertyKitItems.ActivateFilter("", "ItemDescription ASC", DataViewRowState.CurrentRows)
        _DisplayPropertyKitItems.CopyInto(PropertyKitItems.BaseDataset, "", DataViewRowState.CurrentRows)

        Me.gridPropertyKitItems.DataSource = Me.PropertyKitItems
        Me.gridPropertyKitItems.DataBind()

        Me.gridPropertyKitItems.EndUpdate()
        Me.gridPropertyKitItems.Refresh()

        ' Because every add and delete rebinds, this also clears the entry controls afterwards.
        UpdateDisplay()

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        Dim Errors As New System.Text.StringBuilder

        If ValidateForAdd(Errors) = True Then

            '******** Create a new kit item
            Dim PropertyKitItem As PropertyKitItem
            ' The new item exists only in the working list until Save calls DBNew on it.
            PropertyKitItem = _DisplayPropertyKitItems.NewPropertyKitItem

            '******** Set values for new item
            PropertyKitItem.PropertyKitID = _PropertyKit.PropertyKitID
            PropertyKitItem.IsActive = True
            PropertyKitItem.ItemDescription = Me.txtItemDescription.Text.Trim
            PropertyKitItem.GroupID = CInt(Me.cmbPropertyGroup.SelectedItem.DataValue)
            ' CInt rounds the control values to whole numbers; a disabled amount keeps the 0 set
            ' when the group was chosen.
            PropertyKitItem.Amount = CInt(Me.nmAmount.Value)
            PropertyKitItem.ItemNumber = Me.txtItemNumber.Text.Trim
            PropertyKitItem.InventoryEntityID = CInt(Me.cmbInventoryEntity.SelectedItem.DataValue)
            ' Vendor is not validated, so the blank entry stores 0, which InitializeRow shows as
            ' an empty vendor name.
            PropertyKitItem.VendorEntityID = CInt(Me.cmbVendors.SelectedItem.DataValue)
            PropertyKitItem.Qty = CInt(Me.nmQuantity.Value)

            BindGrid()
        Else

            MsgBox(Errors.ToString, MsgBoxStyle.Critical)

        End If

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        If Me.gridPropertyKitItems.Selected.Rows.Count > 0 Then

            Dim PropertyKitItem As PropertyKitItem

            For Each row As UltraWinGrid.UltraGridRow In Me.gridPropertyKitItems.Selected.Rows

                ' Each selected grid row is matched back to the working list by its ID column.
                PropertyKitItem = _DisplayPropertyKitItems.Find(PropertyKitItemList.FindEnum.PropertyKitItemID, row.Cells("PropertyKitItemID").Value)
                If _DeletedItems.Contains(PropertyKitItem.PropertyKitItemID) = False Then _DeletedItems.Add(PropertyKitItem.PropertyKitItemID)
                _DisplayPropertyKitItems.RemoveRow(PropertyKitItem.DataRow)

            Next

            BindGrid()
        Else
            MsgBox("You must select a row to continue.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' A kit cannot be saved empty; for example, deleting both of two items and clicking Save
        ' shows this message and writes nothing.
        If _DisplayPropertyKitItems.Count < 1 Then
            MsgBox("You must enter at least one kit item to continue.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Try

            '******* Save any new items
            For Each PropertyKitItem As PropertyKitItem In _DisplayPropertyKitItems
                ' New items are inserted first; the deactivation loop below touches only the IDs
                ' collected by cmdDelete.
                If PropertyKitItem.IsNew Then PropertyKitItem.DBNew(Nothing)
            Next

            '********  Mark deactivated items as false
            Dim deactivatedItems As New PropertyKitItemList
            For i As Integer = 0 To _DeletedItems.Count - 1
                ' Each removed ID is fetched again from the database and the first returned row is
                ' flagged inactive and updated, so removed items stay stored with IsActive False.
                deactivatedItems.DBFind(True, libLockdown.PropertyKitItemList.DBFindEnum.ByPropertyKitItemID, _DeletedItems(i))
                With deactivatedItems(0)
                    .IsActive = False
                    .DBUpdate(Nothing)
                End With
            Next

            ' The form closes only if every write above succeeded; on an exception the error is
            ' logged and the form stays open.
            Me.Close()
        Catch ex As Exception
            MsgBoxLog("Problem Saving Property Kits", ErrorMsgType.ErrorMsg, "If the problem persists, please contact Technical Support with the contents of this message.", ex.ToString)
        End Try

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        ' Closing here skips the save path, so none of the database writes in cmdSave_Click
        ' happen.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Checks every rule and appends one line per failure, so the user sees all problems in one
    ''' message; returns False if any rule failed.
    ''' </summary>
    Private Function ValidateForAdd(ByVal Errors As System.Text.StringBuilder) As Boolean

        Dim ValidationSatus As Boolean = True

        '********  Do not allow a empty description
        If Me.txtItemDescription.Text.Trim.Length < 1 Then
            ValidationSatus = False
            Errors.Append("Missing Item Description" & vbCrLf)
        End If

        '********  Do not allow a empty group
        If Me.cmbPropertyGroup.SelectedIndex = 0 Then
            ValidationSatus = False
            Errors.Append("Missing Property Group" & vbCrLf)
        End If

        '********  Do not allow a empty inventory location
        If Me.cmbInventoryEntity.SelectedIndex = 0 Then
            ValidationSatus = False
            Errors.Append("Missing Inventory Location" & vbCrLf)
        End If

        '********  Do not allow a zero quantity
        If Me.nmQuantity.Value < 1 Then
            ValidationSatus = False
            Errors.Append("Missing Quantity" & vbCrLf)
        End If


        Return ValidationSatus

    End Function

    ''' <summary>
    ''' Resets the entry controls to their placeholders but leaves the Enabled state of amount and
    ''' quantity as the last group selection set it.
    ''' </summary>
    Private Sub UpdateDisplay()

        '******** Reset controls
        Me.txtItemDescription.Text = ""
        Me.cmbPropertyGroup.SelectedIndex = 0
        Me.cmbInventoryEntity.SelectedIndex = 0
        Me.nmAmount.Value = 0
        Me.txtItemNumber.Text = ""
        Me.cmbVendors.SelectedIndex = 0
        Me.nmQuantity.Value = 0

        Me.txtItemDescription.Focus()

    End Sub

    Private Sub LoadPropertyGroupCombo()

        Dim valItem As Infragistics.Win.ValueListItem

        Me.cmbPropertyGroup.Items.Clear()

        '********  Create a blank row
        valItem = New Infragistics.Win.ValueListItem
        valItem.DataValue = 0
        valItem.DisplayText = " "
        Me.cmbPropertyGroup.Items.Add(valItem)

        '********  Populate the rest of the combo
        For Each group As PropertyGroup In _Groups
            ' Only active, non-deleted groups are offered, while _Groups still holds all groups,
            ' so existing rows can show names of groups no longer offered.
            If group.IsActive AndAlso group.IsDeleted = False Then
                valItem = New Infragistics.Win.ValueListItem
                valItem.DataValue = group.PropertyGroupID
                valItem.DisplayText = group.GroupName
                Me.cmbPropertyGroup.Items.Add(valItem)
            End If
        Next

        Me.cmbPropertyGroup.SelectedIndex = 0

    End Sub

    Private Sub LoadInventoryEntityCombo()

        Dim valItem As Infragistics.Win.ValueListItem

        Me.cmbInventoryEntity.Items.Clear()

        '********  Create a blank row
        valItem = New Infragistics.Win.ValueListItem
        valItem.DataValue = 0
        valItem.DisplayText = " "
        Me.cmbInventoryEntity.Items.Add(valItem)

        '********  Populate the rest of the combo
        For Each InventoryEntity As FinancialEntity In _InventoryEntities
            ' Only active inventory locations are offered for new items.
            If InventoryEntity.IsActive Then
                valItem = New Infragistics.Win.ValueListItem
                valItem.DataValue = InventoryEntity.EntityID
                valItem.DisplayText = InventoryEntity.DisplayName
                Me.cmbInventoryEntity.Items.Add(valItem)
            End If
        Next

        Me.cmbInventoryEntity.SelectedIndex = 0

    End Sub

    Private Sub gridPropertyKitItems_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPropertyKitItems.InitializeRow

        '******* Hide inactive items
        If Boolean.Parse(CStr(e.Row.Cells("IsActive").Value)) = True Then
            e.Row.Hidden = False
        Else
            e.Row.Hidden = True
        End If

        '******* Set group name
        If CInt(e.Row.Cells("GroupID").Value) > 0 Then
            e.Row.Cells("GroupName").Value = CType(_Groups.Find(e.Row.Cells("GroupID").Value), PropertyGroup).GroupName
        Else
            e.Row.Cells("GroupName").Value = ""
        End If

        '******* Set Inventory Entity Name
        If CInt(e.Row.Cells("InventoryEntityID").Value) > 0 Then
            e.Row.Cells("InventoryName").Value = _InventoryEntities.Find(CLng(e.Row.Cells("InventoryEntityID").Value)).DisplayName
        Else
            e.Row.Cells("InventoryName").Value = ""
        End If

        '******* Set Vendor
        If CInt(e.Row.Cells("VendorEntityID").Value) > 0 Then
            e.Row.Cells("VendorName").Value = _Vendors.Find(CLng(e.Row.Cells("VendorEntityID").Value)).DisplayName
        Else
            e.Row.Cells("VendorName").Value = ""
        End If

        '******* Set Formated Amount
        e.Row.Cells("FormatedAmount").Value = MoneyFormat(CInt(e.Row.Cells("Amount").Value))

    End Sub

    Private Sub LoadVendorCombo()

        Dim valItem As Infragistics.Win.ValueListItem
        valItem = New Infragistics.Win.ValueListItem

        Me.cmbVendors.Items.Clear()
        valItem.DisplayText = " "
        valItem.DataValue = 0
        Me.cmbVendors.Items.Add(valItem)
        ' The placeholder is selected first; vendors then follow in name order from the filter,
        ' with no active check.
        Me.cmbVendors.SelectedIndex = 0

        _Vendors.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each vendorEntity As FinancialEntity In _Vendors
            valItem = New Infragistics.Win.ValueListItem
            valItem.DisplayText = vendorEntity.DisplayName
            valItem.DataValue = vendorEntity.EntityID
            Me.cmbVendors.Items.Add(valItem)
        Next

    End Sub

    Private Sub cmbPropertyGroup_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPropertyGroup.SelectionChangeCommitted

        ' Resets quantity to 1 and amount to 0, then enables each field only as the chosen group
        ' allows.
        If Not IsNothing(Me.cmbPropertyGroup.SelectedItem) Then

            '********  Reset fields
            Me.nmQuantity.Value = 1
            Me.nmAmount.Value = 0

            '********  Diable fields
            Me.nmAmount.Enabled = False
            Me.nmQuantity.Enabled = False

            '********  Get group
            Dim groups As New PropertyGroupList
            ' The group is read fresh from the database rather than from _Groups; if none is
            ' found, both fields stay disabled with quantity 1.
            groups.DBFind(PropertyGroupList.DBFindEnum.ByID, Me.cmbPropertyGroup.SelectedItem.DataValue)
            If groups.Count > 0 Then

                Dim group As PropertyGroup = groups(0)
                Me.nmAmount.Enabled = True
                Me.nmQuantity.Enabled = True

                ' For example, a group that is inventory tracked and allows duplicates leaves
                ' amount disabled at 0 and quantity enabled at 1.
                If group.IsInventoryTracked OrElse group.IsFacilityProvided Then
                    Me.nmAmount.Enabled = False
                End If
                If group.AllowDuplicates = False Then
                    Me.nmQuantity.Enabled = False
                End If

            End If

        End If ' end not nothing

    End Sub

#End Region

End Class
