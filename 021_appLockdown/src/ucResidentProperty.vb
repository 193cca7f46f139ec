' Lists resident property items in an Infragistics grid for one inventory location. The user can
' switch between assigned and unassigned items, narrow to one property group, and filter by card
' number, resident ID or location. Start must run first: it loads the group list and builds the
' label's context menu, and every later reload reads that menu. LoadProperty is the central
' reload. UpdateViewDisplay turns the checked menu items into _PropertyDisplay and
' _SelectedPropertyGroupID, the matching query runs, and only non-retired rows are copied into
' _ResidentPropertyList. DisplayProperty then filters, binds, lays out the grid and reselects the
' row remembered by SaveSelectedRow.
Option Explicit On
Imports libLockdown.ResidentPropertyList
Imports libLockdown.PropertyGroupList
Imports libLockdown.PropertyGroup
Imports libLockdown.ResidentProperty
Imports libLockdown.FinancialEntity
Imports libLockdown.FinancialBatchList
Imports libLockdown.FinancialBatch
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown

Public Class ucResidentProperty

    ''' <summary>
    ''' Replaced with a new list on every LoadProperty and bound as the grid's data source;
    ''' InitializeRow, retire, fix and the card-group check all look items up here by
    ''' ResidentPropertyID.
    ''' </summary>
    Private _ResidentPropertyList As ResidentPropertyList
    ''' <summary>
    ''' Loaded in Start while _ResidentPropertyList is still Nothing; supplies the group entries of
    ''' the view menu, the GroupName cell of each row and the lists handed to the edit dialog.
    ''' </summary>
    Private _PropertyGroupList As PropertyGroupList
    ''' <summary>
    ''' Filled on first use by InitializeRow in the Assigned view and kept from then on; the shown
    ''' code never reloads it.
    ''' </summary>
    Private _AllResidents As FinancialEntityList
    ''' <summary>
    ''' 0 means all groups; UpdateViewDisplay sets it from the checked group menu item, and it keeps
    ''' its previous value when a group name lookup finds nothing.
    ''' </summary>
    Private _SelectedPropertyGroupID As Integer = 0
    ''' <summary>
    ''' The two views map to the radio menu items at index 0 (Assigned) and 1 (Unassigned).
    ''' </summary>
    Private Enum PropertyDisplayList
        Assigned
        Unassigned
    End Enum
    ''' <summary>
    ''' Values 0, 1 and 2 match the order the items are added to cmbSearchBy, so DisplayProperty
    ''' compares SelectedIndex directly against these values.
    ''' </summary>
    Private Enum SearchByEnum
        SearchByItemNumber
        SearchByResident
        SearchByLocation
    End Enum
    Private _CurrentFilter As String = ""
    ''' <summary>
    ''' GUIDReference of the row that was selected before a dialog or reload; DisplayProperty
    ''' reselects the matching row after rebinding, and an empty value selects nothing.
    ''' </summary>
    Private _SelectedGUIDReference As String = ""
    ''' <summary>
    ''' Starts as Unassigned, which agrees with the Unassigned radio item that DisplayPropertyGroups
    ''' leaves checked.
    ''' </summary>
    Private _PropertyDisplay As PropertyDisplayList = PropertyDisplayList.Unassigned
    Public Sub Start()
        ' Resets to all groups; UpdateViewDisplay sets the real value from the menu during
        ' LoadProperty.
        _SelectedPropertyGroupID = 0
        LoadInventoryLocationCombo(cmbInventoryLocation, lblInventoryLocation)
        ' On the first Start the property list does not exist yet, so this is where the group list
        ' gets loaded.
        If _ResidentPropertyList Is Nothing Then
            _PropertyGroupList = New PropertyGroupList
            _PropertyGroupList.DBFind(PropertyGroupList.DBFindEnum.All, 0)
        End If
        ' Users without ResidentProperty access lose New, Bulk and Retire;
        ' gridProperty_DoubleClick checks the same flag before opening the editor.
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ResidentProperty) = False Then
            cmdNew.Visible = False
            cmdBulk.Visible = False
            cmdRetire.Visible = False
        End If

        ' Insertion order must stay in step with SearchByEnum, because the filter code compares
        ' SelectedIndex with the enum values.
        cmbSearchBy.Items.Add(SearchByEnum.SearchByItemNumber, "Card Number")
        cmbSearchBy.Items.Add(SearchByEnum.SearchByResident, "Resident ID")
        cmbSearchBy.Items.Add(SearchByEnum.SearchByLocation, "Location")

        cmbSearchBy.SelectedIndex = 0

        ' The menu has to exist before LoadProperty, since UpdateViewDisplay reads its checked
        ' items to decide what to query.
        DisplayPropertyGroups()
        LoadProperty()
        DisplayProperty()

    End Sub
    ''' <summary>
    ''' Filters the already loaded list and does not query properties again. Card Number matches
    ''' ItemNumber directly. Location and Resident ID load every resident, filter them in memory
    ''' (Location1 to Location4, or SSNString), then keep only property rows whose EntityID is in
    ''' that resident set. For example, "12" in Location mode keeps items owned by residents with
    ''' "12" in any location field. An empty filter, or an unknown mode, clears the filter and sorts
    ''' by GUIDReference.
    ''' </summary>
    Private Sub DisplayProperty()
        If txtFilter.Text.Trim.Length > 0 Then
            If cmbSearchBy.SelectedIndex = SearchByEnum.SearchByItemNumber Then
                ' Typed text is escaped so wildcard and quote characters match literally; "5%"
                ' searches for the text "5%", not "5 followed by anything".
                _ResidentPropertyList.ActivateFilter("ItemNumber like '%" & EscapeLikeValue(txtFilter.Text.Trim) & "%'", "", DataViewRowState.CurrentRows)
            ElseIf cmbSearchBy.SelectedIndex = SearchByEnum.SearchByLocation Then
                Dim List As New FinancialEntityList
                List.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
                List.ActivateFilter("Location1 like '%" & EscapeLikeValue(txtFilter.Text.Trim) & "%' OR Location2 like '%" & EscapeLikeValue(txtFilter.Text.Trim) & "%' OR Location3 like '%" & EscapeLikeValue(txtFilter.Text.Trim) & "%' OR Location4 like '%" & EscapeLikeValue(txtFilter.Text.Trim) & "%'", "", DataViewRowState.CurrentRows)
                _ResidentPropertyList.ActivateFilter("EntityID IN " & List.BuildEntityIDListString, "", DataViewRowState.CurrentRows)
            ElseIf cmbSearchBy.SelectedIndex = SearchByEnum.SearchByResident Then
                Dim List As New FinancialEntityList
                List.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
                List.ActivateFilter("SSNString like '%" & EscapeLikeValue(txtFilter.Text.Trim) & "%'", "", DataViewRowState.CurrentRows)
                _ResidentPropertyList.ActivateFilter("EntityID IN " & List.BuildEntityIDListString, "", DataViewRowState.CurrentRows)
            Else
                _ResidentPropertyList.DeactivateFilter()
                _ResidentPropertyList.ActivateFilter("", "GUIDReference ASC", DataViewRowState.CurrentRows)
            End If
        Else
            _ResidentPropertyList.DeactivateFilter()
            _ResidentPropertyList.ActivateFilter("", "GUIDReference ASC", DataViewRowState.CurrentRows)
        End If

        ' Suspends grid painting until EndUpdate, so rebinding, column layout and reselection show
        ' as one change; old selections are dropped before the rebind.
        gridProperty.BeginUpdate()
        gridProperty.Selected.Rows.Clear()
        gridProperty.DataSource = _ResidentPropertyList
        gridProperty.DataBind()

        gridProperty.DisplayLayout.Bands(0).Columns("VendorEntityID").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("OriginalValue").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("DateRetired").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("DateFacilityReceived").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("UserIDRetired").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("UserIDFacilityReceived").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("IsRetired").Hidden = True
        ' Amount takes the width DateReceived has at this point, before DateReceived is hidden
        ' further down.
        gridProperty.DisplayLayout.Bands(0).Columns("Amount").Width = gridProperty.DisplayLayout.Bands(0).Columns("DateReceived").Width
        gridProperty.DisplayLayout.Bands(0).Columns("Comment").Hidden = False
        gridProperty.DisplayLayout.Bands(0).Columns("PropertyGroupID").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("GUIDReference").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("IsPropertyDeleted").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("DatePosted").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("InventoryEntityID").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("UserIDReturned").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("IsReturned").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("DateReturned").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("GUIDReceiveBatch").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("GUIDReleaseBatch").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("GUIDReturnBatch").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("GUIDRetireBatch").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("GUIDFacilityReceiveBatch").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("UserIDReleased").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("UserIDUpdate").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("UserIDReceived").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("DateReceived").Hidden = True

        gridProperty.DisplayLayout.Bands(0).Columns("TransactionID").Header.Caption = "Receipt"
        gridProperty.DisplayLayout.Bands(0).Columns("TransactionID").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        gridProperty.DisplayLayout.Bands(0).Columns("Condition").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

        ' Sorts the grid by group name on top of the GUIDReference order set on the view.
        gridProperty.DisplayLayout.Bands(0).Columns("GroupName").SortIndicator = SortIndicator.Ascending

        ' Scans every top-level row and activates and selects the one whose GUIDReference matches
        ' the value saved before the reload; rows without a value are skipped.
        If _SelectedGUIDReference.Trim.Length > 0 Then
            Dim row As UltraGridRow
            Dim enumX As RowEnumerator = gridProperty.Rows.GetEnumerator()
            Do While (enumX.MoveNext())
                row = enumX.Current
                If row.Cells("GUIDReference").Value IsNot Nothing Then
                    If row.Cells("GUIDReference").Value = _SelectedGUIDReference Then
                        gridProperty.ActiveRow = row
                        gridProperty.ActiveRow.Selected = True
                    End If
                End If
            Loop
        End If

        gridProperty.EndUpdate()
    End Sub
    ''' <summary>
    ''' Rebuilds the view menu in a fixed order. Index 0 is Assigned and index 1 is Unassigned
    ''' (radio items, the view), index 2 is the separator, index 3 is All, and group names follow
    ''' from index 4. Non-radio items choose the group, one at a time, with All checked after each
    ''' rebuild. On the first call the Assigned item's check is cleared again further down, so
    ''' Unassigned ends checked. Callers that rebuild later must restore the checks themselves.
    ''' </summary>
    Private Sub DisplayPropertyGroups()
        Dim MenuItem As New MenuItem
        Dim UnassignedMenuItem As New MenuItem
        Dim SeparatorMenuItem As New MenuItem
        If lblView.ContextMenu Is Nothing Then
            lblView.ContextMenu = New ContextMenu
            lblView.Text = "View: Assigned"
            MenuItem.Checked = True
        Else
            lblView.ContextMenu.MenuItems.Clear()
        End If
        MenuItem.Text = "Assigned"
        MenuItem.RadioCheck = True
        MenuItem.Checked = False
        AddHandler MenuItem.Click, AddressOf AssignedClick
        lblView.ContextMenu.MenuItems.Add(MenuItem)

        UnassignedMenuItem.Text = "Unassigned"
        UnassignedMenuItem.RadioCheck = True
        UnassignedMenuItem.Checked = True
        AddHandler UnassignedMenuItem.Click, AddressOf UnassignedClick
        lblView.ContextMenu.MenuItems.Add(UnassignedMenuItem)

        ' WinForms shows a MenuItem whose text is "-" as a separator; it is neither radio nor
        ' checked, so the click handlers and UpdateViewDisplay pass over it.
        SeparatorMenuItem.Text = "-"
        lblView.ContextMenu.MenuItems.Add(SeparatorMenuItem)

        MenuItem = New MenuItem
        MenuItem.Text = "All"
        MenuItem.Checked = True
        AddHandler MenuItem.Click, AddressOf CMenuClick
        lblView.ContextMenu.MenuItems.Add(MenuItem)

        For Each Group As PropertyGroup In _PropertyGroupList
            MenuItem = New MenuItem
            MenuItem.Text = Group.GroupName.Trim
            AddHandler MenuItem.Click, AddressOf CMenuClick
            lblView.ContextMenu.MenuItems.Add(MenuItem)
        Next
    End Sub
    ''' <summary>
    ''' Clears only the radio items, so the chosen group stays checked; LoadProperty then reads the
    ''' new view through UpdateViewDisplay.
    ''' </summary>
    Private Sub AssignedClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MenuItem As MenuItem = sender
        Dim vMenu As MenuItem
        _PropertyDisplay = PropertyDisplayList.Assigned
        For Each vMenu In lblView.ContextMenu.MenuItems ' clear all radio menus
            If vMenu.Checked = True And vMenu.RadioCheck = True Then vMenu.Checked = False
        Next
        MenuItem.Checked = True

        LoadProperty()
    End Sub
    ''' <summary>
    ''' Mirror of AssignedClick for the Unassigned view.
    ''' </summary>
    Private Sub UnassignedClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MenuItem As MenuItem = sender
        Dim vMenu As MenuItem
        _PropertyDisplay = PropertyDisplayList.Unassigned
        For Each vMenu In lblView.ContextMenu.MenuItems ' clear all radio menus
            If vMenu.Checked = True And vMenu.RadioCheck = True Then vMenu.Checked = False
        Next
        MenuItem.Checked = True

        LoadProperty()
    End Sub
    ''' <summary>
    ''' Clears only non-radio items, so the Assigned/Unassigned choice is kept while the clicked
    ''' group (or All) becomes the single checked group.
    ''' </summary>
    Private Sub CMenuClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MenuItem As MenuItem = sender
        Dim vMenu As MenuItem

        For Each vMenu In lblView.ContextMenu.MenuItems
            If vMenu.Checked = True And vMenu.RadioCheck = False Then
                vMenu.Checked = False
            End If
        Next
        MenuItem.Checked = True
        LoadProperty()
    End Sub
    ''' <summary>
    ''' Derives the view from the menu: the first checked non-radio item gives the group, and All
    ''' maps to 0. Any other name is looked up by name and the first match's ID is used. For
    ''' example, Assigned with "Clothing" checked shows "View: Assigned Clothing" and takes
    ''' Clothing's PropertyGroupID from the database.
    ''' </summary>
    Private Sub UpdateViewDisplay()
        Dim vDisplay As String = ""
        Dim Value As String = ""
        Dim View As New PropertyGroupList
        If _PropertyDisplay = PropertyDisplayList.Assigned Then
            vDisplay = "Assigned"
        Else
            vDisplay = "Unassigned"
        End If
        For Each vMenu As MenuItem In lblView.ContextMenu.MenuItems
            If vMenu.Checked = True And vMenu.RadioCheck = False Then
                Value = vMenu.Text
                Exit For
            End If
        Next
        If Value = "All" Then
            _SelectedPropertyGroupID = 0
        Else
            View.DBFind(PropertyGroupList.DBFindEnum.ByGroupName, Value)
            If View.Count > 0 Then
                _SelectedPropertyGroupID = View.Item(0).PropertyGroupID
            End If
        End If
        lblView.Text = "View: " & vDisplay & " " & Value
    End Sub
    ''' <summary>
    ''' Any mouse button on the label opens the view menu at the click point; the menu exists once
    ''' Start has run.
    ''' </summary>
    Private Sub lblView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblView.MouseDown
        lblView.ContextMenu.Show(lblView, New Point(e.X, e.Y))
    End Sub
    Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' The parent form must be a Form1; its DisplayStack closes this screen.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub
    ''' <summary>
    ''' Remembers the selected row, then opens the editor for a new item until it returns OK or
    ''' Cancel. Result starts at None, so the dialog shows at least once. Afterwards it reloads and
    ''' rebuilds the menu from _PropertyGroupList, then restores the previous checks.
    ''' </summary>
    Private Sub btnNewProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim Screen As New frmPropertyEdit
        Dim Result As DialogResult
        Dim List As New ResidentPropertyList
        Dim vMenu As MenuItem
        Dim MenuID As Integer = 0

        SaveSelectedRow()
        Screen.CompleteEdit = True
        Screen.InventoryEntityID = InventoryEntityID()
        ' Any result other than OK or Cancel opens the dialog again.
        Do Until Result = Windows.Forms.DialogResult.OK Or Result = Windows.Forms.DialogResult.Cancel
            Result = Screen.ShowDialog(_PropertyGroupList, _ResidentPropertyList, True, "", "", "")
        Loop
        LoadProperty()
        ' Keeps the index of the last checked item. The group item sits at index 3 or above, after
        ' the radio items, so for example Unassigned (1) plus the group at 5 leaves MenuID = 5.
        For Each vMenu In lblView.ContextMenu.MenuItems
            If vMenu.Checked Then
                MenuID = vMenu.Index
            End If
        Next
        ' The rebuild checks All and Unassigned, so every item is cleared before the current view
        ' and the remembered group index are checked again; the index points at the same group
        ' only if the group order is unchanged.
        DisplayPropertyGroups()
        For Each vMenu In lblView.ContextMenu.MenuItems
            vMenu.Checked = False
        Next
        lblView.ContextMenu.MenuItems(If(_PropertyDisplay = PropertyDisplayList.Assigned, 0, 1)).Checked = True
        lblView.ContextMenu.MenuItems(MenuID).Checked = True


    End Sub
    ''' <summary>
    ''' Reloads the first selected item fresh from the database by ResidentPropertyID instead of
    ''' using the grid's copy. It loads the owning resident only when EntityID is above 0, so
    ''' unassigned items open with no resident. The editor is shown once and the list reloads
    ''' afterwards.
    ''' </summary>
    Private Sub gridProperty_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridProperty.DoubleClick

        Dim ResidentProperty As ResidentProperty
        Dim Resident As FinancialEntity
        Dim ResidentPropertyList As ResidentPropertyList
        Dim Screen As frmPropertyEdit
        Dim List As FinancialEntityList

        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ResidentProperty) = False Then Exit Sub

        If gridProperty.Selected.Rows.Count > 0 Then
            ResidentPropertyList = New ResidentPropertyList
            SaveSelectedRow()
            ResidentPropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.ByPropertyID, gridProperty.Selected.Rows(0).Cells("ResidentPropertyID").Value, 0, 0)
            If ResidentPropertyList.Count > 0 AndAlso ResidentPropertyList(0).EntityID > 0 Then
                List = New FinancialEntityList
                List.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, ResidentPropertyList(0).EntityID)
                Resident = List.Find(ResidentPropertyList(0).EntityID)
            Else
                Resident = Nothing
            End If

            If ResidentPropertyList.Count > 0 Then
                ResidentProperty = ResidentPropertyList(0)
                Screen = New frmPropertyEdit
                Screen.Resident = Resident
                Screen.ResidentProperty = ResidentProperty
                Screen.CompleteEdit = True
                Screen.ShowDialog(_PropertyGroupList, _ResidentPropertyList, True, "", "", "")
                LoadProperty()
            Else
                MessageBox.Show("Could not find the property.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills computed cells as each row is bound: the condition name, the group name from
    ''' _PropertyGroupList, and the resident name in the Inmate column for the Assigned view. Rows
    ''' flagged NotCommitted are hidden but stay in the data. Both lookups expect the row's property
    ''' and group to exist in the loaded lists.
    ''' </summary>
    Public Sub gridProperty_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridProperty.InitializeRow

        Dim ResidentProperty As ResidentProperty
        Dim PropertyGroup As PropertyGroup

        ResidentProperty = _ResidentPropertyList.Find(e.Row.Cells("ResidentPropertyID").Value)
        e.Row.Cells("Condition").Value = ResidentProperty.GetConditionName
        PropertyGroup = _PropertyGroupList.Find(e.Row.Cells("PropertyGroupID").Value)
        e.Row.Cells("GroupName").Value = PropertyGroup.GroupName
        e.Row.Hidden = e.Row.Cells("NotCommitted").Value ' Hide not committed properties

        If _PropertyDisplay = PropertyDisplayList.Assigned Then
            ' The full resident list is fetched once, on the first assigned row, instead of once
            ' per row.
            If _AllResidents Is Nothing Then
                _AllResidents = New FinancialEntityList
                _AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
            End If
            Dim Resident As FinancialEntity = _AllResidents.Find(ResidentProperty.EntityID)
            If Resident Is Nothing = False Then
                e.Row.Cells("Inmate").Value = Resident.Name
            End If
        End If

    End Sub
    ''' <summary>
    ''' Enter (character 13) applies the filter to the list already loaded; other keys only type.
    ''' </summary>
    Private Sub txtFilter_EnterPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFilter.KeyPress
        If Asc(e.KeyChar) = 13 Then ' Enter
            DisplayProperty()
        End If
    End Sub
    ''' <summary>
    ''' Same flow as adding a single item, but the editor is opened in mass entry mode.
    ''' </summary>
    Private Sub cmdBulk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBulk.Click
        Dim Screen As New frmPropertyEdit
        Dim Result As DialogResult
        Dim List As New ResidentPropertyList
        Dim vMenu As MenuItem
        Dim MenuID As Integer = 0

        SaveSelectedRow()
        Screen.CompleteEdit = True
        Screen.MassPropertyEntry = True
        Screen.InventoryEntityID = InventoryEntityID()
        Do Until Result = Windows.Forms.DialogResult.OK Or Result = Windows.Forms.DialogResult.Cancel
            Result = Screen.ShowDialog(_PropertyGroupList, _ResidentPropertyList, True, "", "", "")
        Loop
        LoadProperty()
        For Each vMenu In lblView.ContextMenu.MenuItems
            If vMenu.Checked Then
                MenuID = vMenu.Index
            End If
        Next
        DisplayPropertyGroups()
        For Each vMenu In lblView.ContextMenu.MenuItems
            vMenu.Checked = False
        Next
        lblView.ContextMenu.MenuItems(If(_PropertyDisplay = PropertyDisplayList.Assigned, 0, 1)).Checked = True
        lblView.ContextMenu.MenuItems(MenuID).Checked = True
    End Sub
    ''' <summary>
    ''' Checks run in order: something must be selected, no item may be in a work release card
    ''' group, and every item must pass ValidateForRetire. The first failure shows a message and
    ''' stops before any item changes. Only a Yes answer retires; No and Cancel both abort.
    ''' </summary>
    Private Sub cmdRetire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRetire.Click
        Dim Row As UltraGridRow
        Dim ResidentPropertyList As ResidentPropertyList
        Dim ResidentProperty As ResidentProperty
        Dim PropertyGroupID As Integer = 0
        If gridProperty.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a property to retire.", "Retire Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If AnySelectedPropertyWRDebitCardGroup() Then
            MessageBox.Show("Unable to retire property assigned to a Work Release Card group.", "Retire Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ResidentPropertyList = New ResidentPropertyList
        For Each Row In gridProperty.Selected.Rows
            ResidentProperty = _ResidentPropertyList.Find(Row.Cells("ResidentPropertyID").Value)
            If ResidentProperty Is Nothing = False Then
                Dim RetireMsg As String
                If Not ResidentProperty.ValidateForRetire(RetireMsg) Then
                    MessageBox.Show(RetireMsg, "Retire Property")
                    Exit Sub
                End If
            End If
        Next

        If MsgBox("Are you sure you want to Retire this property?" & vbCrLf & vbCrLf & "Once retired, the item should be trashed or recycled.  Retired property cannot be reactivated.", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
            ' All items retired in one action share one batch GUID.
            Dim BatchGUID As Guid = Guid.NewGuid
            For Each Row In gridProperty.Selected.Rows
                ResidentProperty = _ResidentPropertyList.Find(Row.Cells("ResidentPropertyID").Value)
                If ResidentProperty Is Nothing = False Then
                    ResidentProperty.Retire(BatchGUID)
                    PropertyGroupID = ResidentProperty.PropertyGroupID
                End If
            Next
            ' The reload copies only rows with IsRetired = 0, so the retired items drop out of the
            ' grid.
            LoadProperty()
        End If

    End Sub
    ''' <summary>
    ''' Uses the same selection and card-group checks as retire, but also refuses if any selected
    ''' item is assigned (EntityID above 0), naming the first such item. After a Yes answer, each
    ''' selected item is passed to UpdateProperty with True and the list is reloaded.
    ''' </summary>
    Private Sub cmdFix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFix.Click
        If gridProperty.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a property to fix.", "Fix Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If AnySelectedPropertyWRDebitCardGroup() Then
            MessageBox.Show("Unable to fix property assigned to a Work Release Card group.", "Fix Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim Row As UltraGridRow
        Dim ResidentPropertyList As ResidentPropertyList
        Dim ResidentProperty As ResidentProperty
        Dim PropertyGroupID As Integer = 0

        ResidentPropertyList = New ResidentPropertyList
        For Each Row In gridProperty.Selected.Rows
            ResidentProperty = _ResidentPropertyList.Find(Row.Cells("ResidentPropertyID").Value)
            If ResidentProperty Is Nothing = False Then
                If ResidentProperty.EntityID > 0 Then
                    MsgBox("The following properties are assigned and cannot be fixed:" & vbCrLf & vbCrLf & ResidentProperty.ItemDescription, , "Fix Property")
                    Exit Sub
                End If
            End If
        Next

        If MsgBox("Are you sure you want to Fix this property?" & vbCrLf & vbCrLf & "Once fixed, it will be as though the item never existed in the system.  Fixed property cannot be reactivated.", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
            For Each Row In gridProperty.Selected.Rows
                ResidentProperty = _ResidentPropertyList.Find(Row.Cells("ResidentPropertyID").Value)
                If ResidentProperty Is Nothing = False Then
                    ResidentProperty.UpdateProperty(True)
                    PropertyGroupID = ResidentProperty.PropertyGroupID
                End If
            Next
            LoadProperty()
        End If

    End Sub
    ''' <summary>
    ''' Each combo item carries its FinancialEntity as DataValue, which InventoryEntityID reads
    ''' back. With exactly one active location it is selected and hidden, so every query silently
    ''' uses that location. With several, the first is selected if nothing is. With none, neither
    ''' case matches and the combo's visibility is left unchanged.
    ''' </summary>
    Public Sub LoadInventoryLocationCombo(ByVal Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal ComboLabel As Infragistics.Win.Misc.UltraLabel)
        Dim Item As Infragistics.Win.ValueListItem
        Dim Entity As FinancialEntity
        Dim List As New FinancialEntityList

        ' Only active inventory locations are offered. With none, nothing is selected and
        ' InventoryEntityID gives 0 (no location filter).
        List.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)
        For Each Entity In List
            If Entity.IsActive Then
                Item = New Infragistics.Win.ValueListItem
                Item.DataValue = Entity
                Item.DisplayText = Entity.DisplayName
                Combo.Items.Add(Item)
            End If
        Next

        'Set combobox visible if more than one Inventory.
        'If only one Inventory then just set the SelectedIndex and make it invisible.
        'Only make the lbl visible/invisible if it was passed in.
        Select Case Combo.Items.Count
            Case 1
                Combo.SelectedIndex = 0
                Combo.Visible = False
                If ComboLabel Is Nothing = False Then
                    ComboLabel.Visible = False
                End If
            Case Is > 1
                Combo.Visible = True
                If ComboLabel Is Nothing = False Then
                    ComboLabel.Visible = True
                End If
                If Combo.SelectedIndex < 0 Then Combo.SelectedIndex = 0
        End Select
    End Sub
    ''' <summary>
    ''' The location chosen in the combo, or 0 when nothing is selected; LoadProperty passes it to
    ''' every property query and the New and Bulk actions pass it to the editor.
    ''' </summary>
    Public Function InventoryEntityID() As Integer
        If cmbInventoryLocation.SelectedItem Is Nothing Then Return 0
        InventoryEntityID = DirectCast(cmbInventoryLocation.SelectedItem.DataValue, FinancialEntity).EntityID
    End Function

    ''' <summary>
    ''' A different location needs a new query, not just a new filter.
    ''' </summary>
    Private Sub cmbInventoryLocation_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbInventoryLocation.SelectionChangeCommitted
        LoadProperty()
    End Sub
    ''' <summary>
    ''' Escapes text for a DataView row filter LIKE: *, %, [ and ] are each wrapped in brackets and
    ''' a quote is doubled. For example, O'Brien 10% becomes O''Brien 10[%], so the quote cannot end
    ''' the string literal and % is matched as itself.
    ''' </summary>
    Private Function EscapeLikeValue(ByVal Value As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In Value
            Select Case c
                Case "*"c, "%"c, "["c, "]"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString
    End Function
    ''' <summary>
    ''' Stores the first selected row's GUIDReference, or an empty value when nothing is selected or
    ''' the cell is empty, so DisplayProperty can reselect it after the reload.
    ''' </summary>
    Private Sub SaveSelectedRow()
        _SelectedGUIDReference = ""
        If gridProperty.Selected.Rows.Count > 0 Then
            If gridProperty.Selected.Rows(0).Cells("GUIDReference").Value Is Nothing = False Then
                _SelectedGUIDReference = gridProperty.Selected.Rows(0).Cells("GUIDReference").Value
            End If
        End If

    End Sub
    ''' <summary>
    ''' Chooses one of four queries from the view and the group. Group 0 gives all active assigned
    ''' or unassigned items, and a group ID gives that group's assigned or unassigned items. Each
    ''' query is limited to the current inventory location. For example, Unassigned, All and
    ''' location 7 runs AllActiveUnassigned with 7. Only rows with IsRetired = 0 are copied into a
    ''' new _ResidentPropertyList before the grid is redrawn.
    ''' </summary>
    Private Sub LoadProperty()
        Dim ResidentPropertyList As New ResidentPropertyList
        ' Must run first, because it sets _SelectedPropertyGroupID and the view label from the
        ' menu.
        UpdateViewDisplay()
        If _SelectedPropertyGroupID < 1 Then
            If _PropertyDisplay = PropertyDisplayList.Assigned Then
                ResidentPropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.AllActiveAssigned, 0, 0, InventoryEntityID())
            Else
                ResidentPropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.AllActiveUnassigned, 0, 0, InventoryEntityID())
            End If
        Else ' view by specific group
            If _PropertyDisplay = PropertyDisplayList.Assigned Then
                ResidentPropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupIDAssigned, _SelectedPropertyGroupID, 0, InventoryEntityID())
            Else
                ResidentPropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupIDUnassigned, _SelectedPropertyGroupID, 0, InventoryEntityID())
            End If
        End If
        _ResidentPropertyList = New ResidentPropertyList
        ResidentPropertyList.CopyInto(_ResidentPropertyList.BaseDataset, "IsRetired = 0", DataViewRowState.CurrentRows)
        DisplayProperty()
    End Sub
    ''' <summary>
    ''' Returns True when any selected row belongs to the configured work release debit card group
    ''' or direct deposit card group. It checks only when work release debit, the barcode scanner
    ''' and card library 0 are all set in the user options; otherwise it returns False. A configured
    ''' ID of 0 or less never matches. After the first match the remaining rows are skipped, so with
    ''' card group 12 and selected groups 5 then 12 the result goes False, then True.
    ''' </summary>
    Private Function AnySelectedPropertyWRDebitCardGroup() As Boolean
        AnySelectedPropertyWRDebitCardGroup = False
        If GlobalSettings.UserOptions.DebitWorkReleaseEnabled AndAlso GlobalSettings.UserOptions.DebitCardBarcodeScanner AndAlso GlobalSettings.UserOptions.DebitCardLibrary = 0 Then 'Gemini
            Dim WRCardPropertyGroupID As Integer = GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID
            Dim DirectDepositPropertyGroupID As Integer = GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID
            Dim Row As UltraGridRow
            For Each Row In gridProperty.Selected.Rows
                If AnySelectedPropertyWRDebitCardGroup = False Then
                    Dim PropGroupID As Integer = _ResidentPropertyList.Find(Row.Cells("ResidentPropertyID").Value).PropertyGroupID
                    AnySelectedPropertyWRDebitCardGroup = (WRCardPropertyGroupID > 0 AndAlso PropGroupID = WRCardPropertyGroupID) OrElse
                        (DirectDepositPropertyGroupID > 0 AndAlso PropGroupID = DirectDepositPropertyGroupID)
                End If
            Next
        End If
    End Function

End Class
