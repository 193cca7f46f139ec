' Lets a user choose filters (property group, resident account, inventory location, date range)
' and run every checked property or inventory report, either on screen or to the printer. Start
' fills the location and group combos from the database. View and Print both go through
' RunReports, which reads the current selections once and hands them to each checked report in
' modReports. Reports run one after another in a fixed order. Close returns the control to the
' parent form's display stack.
Imports libLockdown
Imports clDatabase

Public Class ucPropertyReports

    ''' <summary>
    ''' Filled by Start and then walked to build cmbGroups. Each combo item keeps a reference to its
    ''' PropertyGroup as its DataValue.
    ''' </summary>
    Private _PropertyGroups As New PropertyGroupList

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub Start()

        Dim Group As PropertyGroup

        LoadInventoryLocationCombo(cmbInventoryLocation)

        _PropertyGroups.DBFind(PropertyGroupList.DBFindEnum.AllActive, 0)
        ' The "All" entry sits at index 0 and carries Nothing as its value. RunReports relies on
        ' this position, treating index 0 as "no group filter".
        cmbGroups.Items.Add(Nothing, "All")
        For Each Group In _PropertyGroups
            cmbGroups.Items.Add(Group, Group.GroupName)
        Next

    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click

        RunReports(ViewPrintEnum.View)

    End Sub

    Private Sub RunReports(ByVal destination As ViewPrintEnum)

        Dim selected_group As PropertyGroup
        Dim selected_resident As FinancialEntity

        ' SelectedIndex is 0 for "All" and -1 when nothing is chosen. In both cases selected_group
        ' stays Nothing, and Nothing is what every group-aware report receives.
        If cmbGroups.SelectedIndex > 0 Then selected_group = cmbGroups.SelectedItem.DataValue
        ' With no account picked, selected_resident stays Nothing and the reports get no resident
        ' filter.
        If UcAccountFind1.SelectedItem IsNot Nothing Then selected_resident = UcAccountFind1.SelectedItem.DataValue

        ' ACTIVE PROPERTY
        If chkActiveProperty.Checked Then
            Call modReports.RunActivePropertyReport(destination, selected_resident, selected_group, InventoryEntityID)
        End If

        ' ACTIVE PROPERTY LOCATIONS
        If chkActivePropertyLocations.Checked Then
            Call modReports.RunActivePropertyLocationsReport(destination, selected_resident, selected_group, InventoryEntityID)
        End If

        'ALL RECEIVED PROPERTY
        If chkAllProperty.Checked Then
            ' The two Boolean arguments differ from the ones passed to the by-inmate report below.
            ' They are passed through unchanged.
            Call modReports.RunReceivedPropertyReport(destination, selected_resident, selected_group, dtStartDate.Value, dtEndDate.Value, False, True, InventoryEntityID)
        End If

        ' CURRENT PROPERTY LOCATIONS
        If chkPropertyLocations.Checked Then
            Call modReports.RunPropertyLocationReport(destination, selected_resident, selected_group, dtStartDate.Value, dtEndDate.Value, InventoryEntityID)
        End If

        ' PROPERTY WITH ITEM NUMBERS 
        If chkIndividualProperty.Checked Then
            Call modReports.RunIndividualPropertyReport(destination, selected_resident, selected_group, dtStartDate.Value, dtEndDate.Value, InventoryEntityID)
        End If

        'RELEASED PROPERTY
        If chkReleasedProperty.Checked Then
            Call modReports.RunReleasedPropertyReport(destination, selected_resident, selected_group, dtStartDate.Value, dtEndDate.Value, InventoryEntityID)
        End If

        ' RETIRED PROPERTY 
        If chkRetiredProperty.Checked Then
            Call modReports.RunRetiredPropertyReport(destination, selected_resident, selected_group, dtStartDate.Value, dtEndDate.Value, InventoryEntityID)
        End If

        ' RETURNED PROPERTY REPORT
        If chkReturnedProperty.Checked Then
            Call modReports.RunReturnedPropertyReport(destination, selected_resident, selected_group, dtStartDate.Value, dtEndDate.Value, InventoryEntityID)
        End If

        'REPLACEMENT PROPERTY
        If chkReplacementProperty.Checked Then
            Call modReports.RunReplacementPropertyReport(destination, selected_resident, selected_group, dtStartDate.Value, dtEndDate.Value, InventoryEntityID)
        End If

        'RESIDENT PROPERTY BY INMATE 
        If chkPropertyByInmate.Checked Then
            Call modReports.RunPropertyReportByInmate(destination, selected_resident, selected_group, dtStartDate.Value, dtEndDate.Value, False, False, InventoryEntityID)
        End If

        'AVAILABLE INVENTORY
        If chkAvailableInventory.Checked Then
            ' The available and assigned inventory reports take only the location. Resident, group
            ' and date selections have no effect on them.
            Call modReports.RunPropertyAvailableInventoryReport(destination, InventoryEntityID)
        End If

        'ASSIGNED INVENTORY
        If chkAssignedInventory.Checked Then
            Call modReports.RunPropertyAssignedInventoryReport(destination, InventoryEntityID)
        End If

        'REPLACEMENT INVENTORY
        If chkReplacementInventory.Checked Then
            ' Only the end date is passed here, so the start date is ignored for this report.
            Call modReports.RunPropertyReplacementInventoryReport(destination, selected_resident, dtEndDate.Value, InventoryEntityID)
        End If

        'UNASSIGNED PROPERTY 
        If chkUnassignedProperty.Checked Then
            ' This report and the facility received report accept a group but no resident, so a
            ' chosen account does not narrow them.
            Call modReports.RunUnassignedPropertyReport(destination, selected_group, False, InventoryEntityID)
        End If

        'FACILITY RECEIVED PROPERTY
        If chkFacilityReceivedProperty.Checked Then
            Call modReports.RunFacilityReceivedPropertyReport(destination, selected_group, dtStartDate.Value, dtEndDate.Value, False, InventoryEntityID)
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        ' The control must be hosted on a Form1. If it is hosted elsewhere, the CType cast throws
        ' instead of closing the screen.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        RunReports(ViewPrintEnum.Print)

    End Sub

    Private Sub lblAllDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAllDates.Click

        ' Widens the range from a fixed 1990-01-01 start to the current moment. Both values are
        ' assigned through the controls' Text property.
        dtStartDate.Text = CDate("1990-01-01")
        dtStartDate.Refresh()
        dtEndDate.Text = Date.Now
        dtEndDate.Refresh()

    End Sub

    Private Sub picSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSearch.Click

        UcAccountFind1.ActivateSearchOptionMenu()

    End Sub

    ''' <summary>
    ''' Fills the combo with active Inventory-group financial entities and keeps each entity as its
    ''' item's DataValue. The optional label is shown or hidden together with the combo.
    ''' </summary>
    Public Sub LoadInventoryLocationCombo(ByVal Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal ComboLabel As Infragistics.Win.Misc.UltraLabel = Nothing)

        Dim EntityList As New FinancialEntityList
        Dim Entity As FinancialEntity
        Dim Item As Infragistics.Win.ValueListItem

        EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)
        For Each Entity In EntityList
            ' Inactive entities returned by the query are skipped, so they never appear as
            ' choices.
            If Entity.IsActive Then
                Item = New Infragistics.Win.ValueListItem
                Item.DataValue = Entity
                Item.DisplayText = Entity.DisplayName
                Combo.Items.Add(Item)
            End If
        Next

        ' With exactly one location, it is selected and the combo (and label) is hidden, so that
        ' location is always applied. With zero locations, neither branch runs and visibility is
        ' left as it was.
        If Combo.Items.Count = 1 Then
            Combo.SelectedIndex = 0
            Combo.Visible = False
            If ComboLabel IsNot Nothing Then ComboLabel.Visible = False
        ElseIf Combo.Items.Count > 1 Then
            Combo.Visible = True
            If ComboLabel IsNot Nothing Then ComboLabel.Visible = True
            ' An existing selection is kept. The first entry is chosen only when nothing is
            ' selected yet.
            If Combo.SelectedIndex < 0 Then Combo.SelectedIndex = 0
        End If

    End Sub

    Public Function InventoryEntityID() As Integer

        ' LoadInventoryLocationCombo selects the first location whenever it adds any, so Start must
        ' run before View or Print. With no active location nothing is selected, and 0 (no location
        ' filter) is returned.
        If cmbInventoryLocation.SelectedItem Is Nothing Then Return 0
        ' The EntityID of the selected FinancialEntity is converted to Integer and passed to every
        ' report as the location filter.
        Return CInt(CType(cmbInventoryLocation.SelectedItem.DataValue, FinancialEntity).EntityID)

    End Function

End Class
