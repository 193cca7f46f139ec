Imports libLockdown

''' <summary>
''' The Property tab's lists: the view menu (fixed views and one per property group), the
''' property grid and the location lists.
''' </summary>
Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>Builds the view menu of lblView; the current view is checked.</summary>
    Private Sub DisplayPropertyGroups()
        Dim ViewMenu As New ContextMenu
        Dim Views As New List(Of String) From {ViewActivePropertyMenu, ViewReceivedPropertyMenu, ViewReleasedPropertyMenu, ViewReturnedPropertyMenu, ViewRetiredPropertyMenu}
        If _PropertyGroupList IsNot Nothing Then
            For Each Group As PropertyGroup In _PropertyGroupList
                Views.Add("View: " & Group.GroupName)
            Next
        End If
        For Each View As String In Views
            Dim Item As New MenuItem(View, AddressOf PropertyViewMenu_Click)
            Item.RadioCheck = True
            Item.Checked = (View = lblView.Text)
            ViewMenu.MenuItems.Add(Item)
        Next
        lblView.ContextMenu = ViewMenu
    End Sub

    Private Sub PropertyViewMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Clicked As MenuItem = CType(sender, MenuItem)
        For Each Item As MenuItem In lblView.ContextMenu.MenuItems
            Item.Checked = (Item Is Clicked)
        Next
        lblView.Text = Clicked.Text
        LoadProperty("")
    End Sub

    ''' <summary>Shows the loaded property; the items of the given batch are selected.</summary>
    Private Sub DisplayProperty(ByVal SelectedGUIDReference As String)
        gridProperty.DataSource = _ResidentPropertyList
        gridProperty.Selected.Rows.Clear()
        If SelectedGUIDReference Is Nothing OrElse SelectedGUIDReference.Length = 0 Then Exit Sub
        For Each Row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridProperty.Rows
            If CStr(Row.Cells("GUIDReference").Value) = SelectedGUIDReference Then Row.Selected = True
        Next
    End Sub

    ''' <summary>The first two location lists offer the property locations; cmbLoc2 fills cmbLoc3.</summary>
    Private Sub LoadPropertyLocations()
        Dim LocationList As New libLockdown.LocationList
        LocationList.DBFind(True, libLockdown.LocationList.DBFindEnum.DBFindByHierarchy, 0)
        LocationList.ActivateFilter("Type = " & libLockdown.Location.LocationTypes.letProperty)
        cmbLoc1.Items.Clear()
        cmbLoc2.Items.Clear()
        For Each Loc As libLockdown.Location In LocationList
            cmbLoc1.Items.Add(Loc.Name)
            cmbLoc2.Items.Add(Loc.Name)
        Next
    End Sub

End Class
