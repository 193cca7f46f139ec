' A user control that shows active property groups in a grid, lets permitted users add groups,
' edit one by double-clicking, and delete the selected group after checking that nothing still
' uses it. _PropertyGroups is the shared state: Start fills it, DisplayPropertyGroups binds it to
' the grid, and each action either refills it or replaces it before re-binding. Start has to run
' before the grid shows anything. Deleting a group marks it inactive and saves it, so the record
' stays in storage.
Option Explicit On

Imports libLockdown
Imports Infragistics.Win.UltraWinGrid

Public Class ucPropertyGroups
    ''' <summary>
    ''' Active groups bound to the grid. The delete handler replaces this instance, and the edit
    ''' handler refills it.
    ''' </summary>
    Private _PropertyGroups As New PropertyGroupList
    Private _EmptyPropertyGroups As New PropertyGroupList

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Loads the active groups before binding, so the first display has data. Users without
    ''' ManagePropertyKits lose both the new and delete controls, leaving edit by double-click as
    ''' their only action.
    ''' </summary>
    Public Sub Start()
        _PropertyGroups.DBFind(PropertyGroupList.DBFindEnum.AllActive, 0)

        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ManagePropertyKits) Then
            cmdNew.Visible = False
            lblDeleteGroup.Visible = False
        End If
        DisplayPropertyGroups(0)

    End Sub


    ''' <summary>
    ''' Re-binds the grid to the current list and optionally reselects a row. Passing 0 or any
    ''' negative ID selects nothing, which is how every caller except the edit handler uses it.
    ''' </summary>
    Public Sub DisplayPropertyGroups(ByVal SelectedPropertyGroupID As Integer)
        gridProperty.BeginUpdate()

        ' Clears the old selection so it cannot survive the re-bind and point at the wrong group.
        gridProperty.Selected.Rows.Clear()

        gridProperty.DataSource = _PropertyGroups
        gridProperty.DataBind()

        'Hide the following columns
        gridProperty.DisplayLayout.Bands(0).Columns("IsZeroValueUponAssign").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("IsGivenResidentOnRelease").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("ReplacementDays").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("IsFacilityProvided").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("IsInventoryTracked").Hidden = True
        gridProperty.DisplayLayout.Bands(0).Columns("ReturnPropertyGroupID").Hidden = True

        ' Each row whose ID matches is made active and selected. A single match therefore becomes
        ' the focused, selected row.
        If SelectedPropertyGroupID > 0 Then
            For Each oRow As UltraGridRow In gridProperty.Rows
                ' Rows with no ID value are skipped rather than compared.
                If oRow.Cells("PropertyGroupID").Value IsNot Nothing Then
                    If oRow.Cells("PropertyGroupID").Value = SelectedPropertyGroupID Then
                        gridProperty.ActiveRow = oRow
                        gridProperty.ActiveRow.Selected = True
                    End If
                End If
            Next

        End If

        gridProperty.EndUpdate()

    End Sub

    Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClose.Click
        ' Needs the parent form to be Form1, or the CType cast throws.
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)

    End Sub

    Private Sub btnNewProperty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNew.Click

        Dim oPropertyScreen As New frmPropertyGroupEdit

        ' The dialog gets the shared list and its result is ignored. The list is not re-queried
        ' here, so the grid shows whatever the dialog left in _PropertyGroups.
        Dim Result As DialogResult = oPropertyScreen.ShowDialog(_PropertyGroups)


        DisplayPropertyGroups(0)

    End Sub
    Private Sub lblDeleteGroup_Click(sender As Object, e As EventArgs) Handles lblDeleteGroup.Click
        If ValidateForDelete() Then
            Dim Result As MsgBoxResult = MessageBox.Show("Deleting this group is irreversible.  Are you sure you want to delete it?",
                                                            "Delete Group", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
            ' Choosing No or Cancel leaves the group untouched. The grid is still re-bound below.
            If Result = MsgBoxResult.Yes Then
                Dim apg As PropertyGroup
                apg = _PropertyGroups.Find(CInt(gridProperty.Selected.Rows(0).Cells("PropertyGroupID").Value))
                ' Soft delete: the group is flagged inactive and saved rather than removed.
                apg.IsActive = False
                apg.DBUpdate(Nothing)
                'Re-instantiate _PropertyGroups so that the deleted item is no longer shown in the grid
                _PropertyGroups = New PropertyGroupList
                _PropertyGroups.DBFind(PropertyGroupList.DBFindEnum.AllActive, 0)
            End If
        End If
        ' Runs whether or not anything was deleted, which also clears the selection.
        DisplayPropertyGroups(0)

    End Sub
    ''' <summary>
    ''' Checks, in order, that a row is selected, that no resident property, inventory product,
    ''' restriction rule or active kit item refers to the group. Only the first selected row is
    ''' checked. The first failing check shows its message and returns False.
    ''' </summary>
    Private Function ValidateForDelete() As Boolean


        If gridProperty.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a property group to delete.", "Select a group")
            Return False
        End If

        Dim pg As PropertyGroup = _PropertyGroups.Find(CInt(gridProperty.Selected.Rows(0).Cells("PropertyGroupID").Value))

        ' If the group is missing from the list, the resident-property check is skipped. The later
        ' checks still use the grid cell's ID directly.
        If pg IsNot Nothing Then
            'Check if anything in the Property In Room table references the group
            Dim apl As New ResidentPropertyList()
            apl.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupID, pg.PropertyGroupID, 0, 0)

            If apl.Count > 0 Then
                MessageBox.Show("Cannot delete the group.  This group has active items.", "Delete Group", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        'Determine if any products are tied to the property group
        Dim iplDeleteCheck As New InventoryProductList
        iplDeleteCheck.DBFind(True, InventoryProductList.DBFindEnum.AllByPropertyGroupID, gridProperty.Selected.Rows(0).Cells("PropertyGroupID").Value)
        If iplDeleteCheck.Count > 0 Then
            Dim plDeleteCheck As New ProductList
            ' Products are fetched by the IDs collected from the inventory products. If none come
            ' back, this check does not block the delete.
            plDeleteCheck.DBFind(True, ProductList.DBFindEnum.ProductIDList, iplDeleteCheck.BuildProductIDList())
            If plDeleteCheck.Count > 0 Then
                Dim sProducts As String = ""
                ' Picks singular or plural wording. For example, one product gives "product:"
                ' followed by one line of order code and description.
                If plDeleteCheck.Count = 1 Then
                    sProducts = "product: " & vbNewLine
                Else
                    sProducts = "products: " & vbNewLine
                End If
                For Each oP As Product In plDeleteCheck
                    sProducts = sProducts & CStr(oP.OrderCode) & " " & oP.ShortDescription & vbNewLine
                Next
                MessageBox.Show("Cannot delete property group.  Is is tied to the following " & sProducts, "Cannot Delete")
                Return False
            End If
        End If

        'Determine if the property groups is tied to restrictions
        Dim rrl As New RestrictionRuleList
        rrl.DBFind(RestrictionRuleList.DBFindEnum.ByPropertyGroupID, gridProperty.Selected.Rows(0).Cells("PropertyGroupID").Value)
        If rrl.Count > 0 Then
            Dim rIDList As New RestrictionList
            For Each rr As RestrictionRule In rrl
                ' Each rule triggers its own query into the same restriction list, so the number
                ' of queries equals the number of rules found.
                rIDList.dbfind(False, RestrictionList.DBFindEnum.ByID, rr.RestrictionID)

            Next
            Dim sRestrictions As String = ""
            ' The wording follows how many restrictions were found, not how many rules. Zero
            ' restrictions gives the plural heading with no names under it.
            If rIDList.Count = 1 Then
                sRestrictions = " restriction: " & vbNewLine
            Else
                sRestrictions = " restrictions: " & vbNewLine
            End If
            For Each r As Restriction In rIDList
                sRestrictions = sRestrictions & r.Name & vbNewLine
            Next

            MessageBox.Show("Cannot delete property group.  It is tied to the following " & sRestrictions, "Cannot Delete")
            Return False
        End If

        'Determine if the property group is tied to any kit items
        Dim kil As New PropertyKitItemList
        kil.DBFind(True, PropertyKitItemList.DBFindEnum.ByPropertyGroupIDActive, gridProperty.Selected.Rows(0).Cells("PropertyGroupID").Value)
        If kil.Count > 0 Then
            Dim kl As New PropertyKitList
            Dim sSource As New System.Text.StringBuilder
            kl.DBFind(True, PropertyKitList.DBFindEnum.ByIDList, kil.BuildIDList(PropertyKitItemList.IDListTypeEnum.PropertyKitID))

            ' At most 20 kit names are listed, separated by a comma and a line break, with global
            ' kits prefixed. With 25 kits only the first 20 appear.
            Dim n As Integer = 0
            For Each kit As PropertyKit In kl
                If n >= 20 Then Exit For
                If n > 0 Then
                    sSource.Append(",")
                    sSource.Append(vbNewLine)
                End If
                If kit.IsGlobal Then
                    sSource.Append("(Global) ")
                End If
                sSource.Append(kit.KitName)
                n += 1
            Next

            MessageBox.Show("Cannot delete property group.  It is tied to the following property kits:" & sSource.ToString, "Cannot delete")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Opens the editor for the first selected row. The ID is saved only so the row can be
    ''' reselected afterwards. The group to edit is found by its GroupName text in a list of all
    ''' groups, inactive ones included.
    ''' </summary>
    Sub GridGroups_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridProperty.DoubleClick
        If gridProperty.Selected.Rows.Count > 0 Then


            Dim oPropertyEditScreen As New frmPropertyGroupEdit()
            Dim oPropertyEdit As PropertyGroup

            Dim pgl As New PropertyGroupList
            Dim intSelectedPropertyGroupID As Integer = 0

            intSelectedPropertyGroupID = 0
            If gridProperty.Selected.Rows(0).Cells("PropertyGroupID").Value IsNot Nothing Then
                intSelectedPropertyGroupID = CInt(gridProperty.Selected.Rows(0).Cells("PropertyGroupID").Value)
            Else
                intSelectedPropertyGroupID = 0
            End If
            pgl.DBFind(PropertyGroupList.DBFindEnum.All)
            oPropertyEdit = pgl.Find(CType(gridProperty.Selected.Rows(0).Cells("GroupName").Text, String))

            ' If no group matches the name, the dialog opens without PropertyEdit being set.
            If Not oPropertyEdit Is Nothing Then
                oPropertyEditScreen.PropertyEdit = oPropertyEdit
            End If
            oPropertyEditScreen.ShowDialog(_PropertyGroups)
            ' Reloads the active groups after the dialog closes, so the edits show when the grid
            ' re-binds and reselects the saved ID.
            _PropertyGroups.DBFind(PropertyGroupList.DBFindEnum.AllActive, 0)

            DisplayPropertyGroups(intSelectedPropertyGroupID)


        End If

    End Sub
End Class
