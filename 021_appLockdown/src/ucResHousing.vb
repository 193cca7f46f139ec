' Shows residents in a grid so their location fields and privilege level can be edited, then
' writes the changed rows back. Start picks a query from the user options and fills the Residents
' list, then sorts it and binds it to gridHousing. UpdateLocationDisplay then shows or hides the
' location columns and may attach drop-down lists. The save handler matches each edited row
' against freshly loaded records by EntityID and updates those records. Both Close and Save leave
' the screen through the parent Form1's display stack. Start must be called before the grid holds
' any data.
Option Explicit On

Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports libLockdown

Public Class ucResHousing


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Only builds the controls; no residents are loaded until Start runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' The query is chosen from two user options. A primary resident restriction above zero takes
    ''' priority, and otherwise the preorder-only option chooses between the preorder search and the
    ''' active-group search. The restriction and preorder-only together are refused by throwing.
    ''' </summary>
    Public Sub Start()

        Cursor.Current = Cursors.WaitCursor

        'see if a primary resident restriction is specified - if so use it
        If Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction() > 0 Then
            ' The restriction ID stored in the user options is loaded into a RestrictionList, and
            ' that object is passed as a search criterion below.
            Dim Restriction As New RestrictionList()
            'fetch the primary resident restriction object
            Restriction.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction())

            If Globals.GlobalSettings.UserOptions.HousingGridWithPreordersOnly() = True Then
                ' The throw happens before Residents is filled or bound, and the wait cursor is
                ' not reset on this path.
                Throw New NotImplementedException("Housing grid preorder option is not supported with a primary resident restriction specified.")
            Else
                ' The restriction is combined with the active resident group using AND, so only
                ' active residents who match it are listed.
                Me.Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, Restriction, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
            End If


        Else

            'otherwise just do a normal inmate search
            If Globals.GlobalSettings.UserOptions.HousingGridWithPreordersOnly() = True Then
                ' Lists only residents found by the WithOrderPreorders search rather than every
                ' active resident.
                Me.Residents.DBFind(True, FinancialEntityList.DBFindEnum.WithOrderPreorders, FinancialEntity.EntityGroupEnum.Resident)
            Else
                Me.Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            End If
        End If

        ' An empty filter expression is passed with the sort, which orders rows by SSNPrefix and
        ' then SSN before binding.
        Residents.ActivateFilter("", "SSNPrefix ASC, SSN ASC")
        Residents.FilterUpdateEnable()
        ' BeginUpdate and EndUpdate bracket the binding and column changes so the grid repaints
        ' once. The column settings come after DataBind because the columns exist only once the
        ' data source is bound.
        gridHousing.BeginUpdate()
        gridHousing.DataSource = Residents
        gridHousing.DataBind()

        UpdateLocationDisplay()
        gridHousing.EndUpdate()

        Cursor.Current = Cursors.Default

    End Sub


    ''' <summary>
    ''' ResidentLocationFields works as a count, and column LocationN is shown only when the count
    ''' exceeds N-1. For example, a value of 2 shows Location1 and Location2 and hides Location3 and
    ''' Location4. When predefined locations are used, each shown column gets a validated drop-down
    ''' of location names of its own type. PrivilegeLevel is hidden when privileges are not tracked
    ''' and is never unhidden here.
    ''' </summary>
    Private Sub UpdateLocationDisplay()

        'enable location fields based on whether they are active
        If Globals.GlobalSettings.UserOptions.ResidentLocationFields() > 0 Then
            gridHousing.DisplayLayout.Bands(0).Columns("Location1").Hidden = False

            'set the display style based on whether or not allow non-defined locations is active
            If Globals.GlobalSettings.UserOptions.UsePreDefinedLocations Then
                Try
                    Dim vlst As New Infragistics.Win.ValueList()
                    Dim item As Infragistics.Win.ValueListItem
                    Dim Loc As libLockdown.Location
                    ' The filter is applied to the shared Locations collection, so only locations
                    ' of the Location1 type are enumerated, sorted by name. The Finally block
                    ' removes the filter even if building the list fails, so other users of the
                    ' collection see it unfiltered.
                    Globals.GlobalSettings.Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location1, "Name ASC")
                    For Each Loc In Globals.GlobalSettings.Locations
                        item = New Infragistics.Win.ValueListItem()
                        item.DisplayText = Loc.Name
                        ' The name serves as both display text and stored value, so the cell holds
                        ' the location name rather than an ID.
                        item.DataValue = Loc.Name
                        vlst.ValueListItems.Add(item)
                    Next Loc
                    ' DropDownValidate restricts entry to the items in the value list just built.
                    gridHousing.DisplayLayout.Bands(0).Columns("Location1").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                    gridHousing.DisplayLayout.Bands(0).Columns("Location1").ValueList = vlst
                Finally
                    Globals.GlobalSettings.Locations.DeactivateFilter()
                End Try
            End If
        Else
            gridHousing.DisplayLayout.Bands(0).Columns("Location1").Hidden = True
        End If


        If Globals.GlobalSettings.UserOptions.ResidentLocationFields() > 1 Then
            gridHousing.DisplayLayout.Bands(0).Columns("Location2").Hidden = False

            'set the display style based on whether or not allow non-defined locations is active
            If Globals.GlobalSettings.UserOptions.UsePreDefinedLocations Then
                Try
                    Dim vlst As New Infragistics.Win.ValueList()
                    Dim item As Infragistics.Win.ValueListItem
                    Dim Loc As libLockdown.Location
                    ' Same pattern as Location1, with only Location2-type locations listed.
                    Globals.GlobalSettings.Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location2, "Name ASC")
                    For Each Loc In Globals.GlobalSettings.Locations
                        item = New Infragistics.Win.ValueListItem()
                        item.DisplayText = Loc.Name
                        item.DataValue = Loc.Name
                        vlst.ValueListItems.Add(item)
                    Next Loc
                    gridHousing.DisplayLayout.Bands(0).Columns("Location2").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                    gridHousing.DisplayLayout.Bands(0).Columns("Location2").ValueList = vlst
                Finally
                    Globals.GlobalSettings.Locations.DeactivateFilter()
                End Try
            End If
        Else
            gridHousing.DisplayLayout.Bands(0).Columns("Location2").Hidden = True
        End If

        If Globals.GlobalSettings.UserOptions.ResidentLocationFields() > 2 Then
            gridHousing.DisplayLayout.Bands(0).Columns("Location3").Hidden = False

            'set the display style based on whether or not allow non-defined locations is active
            If Globals.GlobalSettings.UserOptions.UsePreDefinedLocations Then
                Try
                    Dim vlst As New Infragistics.Win.ValueList()
                    Dim item As Infragistics.Win.ValueListItem
                    Dim Loc As libLockdown.Location
                    ' Same pattern as Location1, with only Location3-type locations listed.
                    Globals.GlobalSettings.Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location3, "Name ASC")
                    For Each Loc In Globals.GlobalSettings.Locations
                        item = New Infragistics.Win.ValueListItem()
                        item.DisplayText = Loc.Name
                        item.DataValue = Loc.Name
                        vlst.ValueListItems.Add(item)
                    Next Loc
                    gridHousing.DisplayLayout.Bands(0).Columns("Location3").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                    gridHousing.DisplayLayout.Bands(0).Columns("Location3").ValueList = vlst
                Finally
                    Globals.GlobalSettings.Locations.DeactivateFilter()
                End Try
            End If
        Else
            gridHousing.DisplayLayout.Bands(0).Columns("Location3").Hidden = True
        End If

        If Globals.GlobalSettings.UserOptions.ResidentPrivilegeTracked() = False Then
            gridHousing.DisplayLayout.Bands(0).Columns("PrivilegeLevel").Hidden = True
        End If

        If Globals.GlobalSettings.UserOptions.ResidentLocationFields() > 3 Then
            gridHousing.DisplayLayout.Bands(0).Columns("Location4").Hidden = False

            'set the display style based on whether or not allow non-defined locations is active
            If Globals.GlobalSettings.UserOptions.UsePreDefinedLocations Then
                Try
                    Dim vlst As New Infragistics.Win.ValueList()
                    Dim item As Infragistics.Win.ValueListItem
                    Dim Loc As libLockdown.Location
                    ' Same pattern as Location1, with only Location4-type locations listed.
                    Globals.GlobalSettings.Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location4, "Name ASC")
                    For Each Loc In Globals.GlobalSettings.Locations
                        item = New Infragistics.Win.ValueListItem()
                        item.DisplayText = Loc.Name
                        item.DataValue = Loc.Name
                        vlst.ValueListItems.Add(item)
                    Next Loc
                    gridHousing.DisplayLayout.Bands(0).Columns("Location4").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                    gridHousing.DisplayLayout.Bands(0).Columns("Location4").ValueList = vlst
                Finally
                    Globals.GlobalSettings.Locations.DeactivateFilter()
                End Try
            End If
        Else
            gridHousing.DisplayLayout.Bands(0).Columns("Location4").Hidden = True
        End If

    End Sub


    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me)
    End Sub

    ''' <summary>
    ''' Edits are not saved from the bound rows directly. Each dirty row's Location1 to Location4
    ''' and PrivilegeLevel are copied onto a freshly loaded record with the same EntityID, and that
    ''' record is updated. No other field of the edited row is written.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Housing As New FinancialEntityList()
        Dim Existing As FinancialEntity
        Dim TempHousing As FinancialEntity
        Dim TempList As New FinancialEntityList()

        'read whole table into housing
        Housing.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        For Each TempHousing In Residents
            'loop through existing edited housing list

            'if its dirty, we have to update it
            If TempHousing.IsDirty = True Then
                Existing = Housing.Find(TempHousing.EntityID)

                ' A resident outside the active group, such as one listed by the preorder search,
                ' is fetched individually by EntityID. If that also finds nothing, the row is
                ' skipped silently.
                If Existing Is Nothing Then
                    TempList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, TempHousing.EntityID)
                    Existing = TempList.Find(TempHousing.EntityID)
                    If Existing Is Nothing Then Continue For
                End If
                Existing.Location1 = TempHousing.Location1
                Existing.Location2 = TempHousing.Location2
                Existing.Location3 = TempHousing.Location3
                Existing.Location4 = TempHousing.Location4
                Existing.PrivilegeLevel = TempHousing.PrivilegeLevel
                Existing.DBUpdate()
            End If
        Next
        ' The screen closes after the loop whether or not any row was dirty.
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me)
    End Sub


    ''' <summary>
    ''' Each key leaves edit mode, moves the active cell, and re-enters edit mode, so typing
    ''' continues in the new cell. Setting Handled stops the grid's own handling of the key. Enter
    ''' and Right both move forward in tab order, and Left moves backward.
    ''' </summary>
    Private Sub gridHousing_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridHousing.KeyDown
        'set some key events onto the grid
        Select Case e.KeyValue
            Case Keys.Up
                gridHousing.PerformAction(UltraGridAction.ExitEditMode)
                gridHousing.PerformAction(UltraGridAction.AboveCell)
                e.Handled = True
                gridHousing.PerformAction(UltraGridAction.EnterEditMode)

            Case Keys.Down
                gridHousing.PerformAction(UltraGridAction.ExitEditMode)
                gridHousing.PerformAction(UltraGridAction.BelowCell)
                e.Handled = True
                gridHousing.PerformAction(UltraGridAction.EnterEditMode)

            Case Keys.Enter, Keys.Right
                gridHousing.PerformAction(UltraGridAction.ExitEditMode)
                gridHousing.PerformAction(UltraGridAction.NextCellByTab)
                e.Handled = True
                gridHousing.PerformAction(UltraGridAction.EnterEditMode)

            Case Keys.Left
                gridHousing.PerformAction(UltraGridAction.ExitEditMode)
                gridHousing.PerformAction(UltraGridAction.PrevCellByTab)
                e.Handled = True
                gridHousing.PerformAction(UltraGridAction.EnterEditMode)

        End Select
    End Sub

    ''' <summary>
    ''' On entry with nothing selected, the first row becomes active and then its cell at index 2,
    ''' the third cell. If the grid has no rows, ActiveRow stays Nothing and the method exits before
    ''' touching any cell.
    ''' </summary>
    Private Sub gridHousing_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridHousing.Enter
        'sets first cell active when arriving at the grid
        If gridHousing.ActiveRow Is Nothing Then gridHousing.ActiveRow = gridHousing.GetRow(ChildRow.First)
        If gridHousing.ActiveCell Is Nothing Then
            If gridHousing.ActiveRow Is Nothing Then Exit Sub
            gridHousing.ActiveCell = gridHousing.ActiveRow.Cells.Item(2)
        End If
    End Sub

    ''' <summary>
    ''' Show opens the help window without blocking this screen.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim Help As New frmHelpDisplay
        Help.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentHousing)
        Help.Show()
    End Sub
End Class
