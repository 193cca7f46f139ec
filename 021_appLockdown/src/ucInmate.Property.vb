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

    ''' <summary>
    ''' True when a selected item belongs to the work release debit card group; the property tasks
    ''' leave those cards alone and tell the user so.
    ''' </summary>
    Private Function AnySelectedPropertyWRDebitCardGroup() As Boolean
        Dim GroupID As Integer = GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID
        If GroupID < 1 Then Return False
        For Each Row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridProperty.Selected.Rows
            If CInt(Row.Cells("PropertyGroupID").Value) = GroupID Then Return True
        Next
        Return False
    End Function

    ''' <summary>The resident signs on the signature pad; the signature is kept under the batch GUID.</summary>
    Private Function CapturePropertySignature(ByVal BatchGUID As Guid, ByVal Prompt As String) As Boolean
        Dim frm As New frmSignature
        frm.SignatureGuid = BatchGUID
        frm.Text = Prompt
        frm.ShowDialog(Me)
        Dim Signed As Boolean = frm.Success
        frm.Dispose()
        Return Signed
    End Function

    ''' <summary>
    ''' Gives the selected items to the resident ("Self"), as the release of an account does, with
    ''' one signature and one receipt for the batch.
    ''' </summary>
    Private Sub ReleaseProperty()
        If gridProperty.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a property to release.", "Release Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If AnySelectedPropertyWRDebitCardGroup() Then
            MessageBox.Show("Unable to release property assigned to a Work Release Card group.", "Release Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If MsgBox("Are you sure you want to release this property to the resident?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then Exit Sub

        Dim ReleaseBatch As Guid = Guid.NewGuid
        If GlobalSettings.UserOptions.RequireSignatureForProperty AndAlso GlobalSettings.UserOptions.SignatureDeviceAttached Then
            If Not CapturePropertySignature(ReleaseBatch, "Sign for property.") Then Exit Sub
        End If

        Dim ReleaseTime As DateTime = libLockdown.modMisc.DateNow
        Try
            GlobalSettings.Database.JoinTransaction()
            For Each Row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridProperty.Selected.Rows
                Dim Prop As ResidentProperty = _ResidentPropertyList.Find(Row.Cells("ResidentPropertyID").Value)
                If Prop IsNot Nothing Then Prop.Release("Self", ReleaseTime, ReleaseBatch)
            Next
            GlobalSettings.Database.CommitTransaction()
        Catch
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try

        If GlobalSettings.UserOptions.PropertyReleasePrintReceipts("") Then
            RunReleasedPropertyReceiptReport(modPrinting.ViewPrintEnum.Print, _Inmate, ReleaseBatch.ToString)
        End If
        LoadProperty()
    End Sub

    ''' <summary>The first two location lists offer the property locations; cmbLoc2 fills cmbLoc3.</summary>
    Private Sub LoadPropertyLocations()
        Dim LocationList As New libLockdown.LocationList
        LocationList.DBFind(True, libLockdown.LocationList.DBFindEnum.All, 0)
        LocationList.ActivateFilter("Type = " & libLockdown.Location.LocationType.PropertyLocation1)
        cmbLoc1.Items.Clear()
        cmbLoc2.Items.Clear()
        For Each Loc As libLockdown.Location In LocationList
            cmbLoc1.Items.Add(Loc.Name)
            cmbLoc2.Items.Add(Loc.Name)
        Next
    End Sub

End Class
