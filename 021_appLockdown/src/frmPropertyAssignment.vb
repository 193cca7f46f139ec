' Lets a user issue inventory property to one resident. A timer fills the inventory-location combo
' and then the property-group grid. The user types a quantity and comment per group, and those
' entries are kept in hashtables keyed by PropertyGroupID, so they are restored whenever the grid
' is rebound, such as after a location change. Save walks the grid rows and, for each positive
' quantity, finds unassigned items of that group at the selected location. It checks stock and the
' resident's restrictions, with an override for permitted users, and then assigns the items under
' one timestamp and one batch GUID. Resident must be set before Save is used, or nothing is
' issued.
Imports libLockdown

Public Class frmPropertyAssignment

    Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon
    End Sub

    ' responsible for populating this property group objects; this will be used when saving the information in the datagird back to this collection

    Private _Resident As FinancialEntity
    ''' <summary>
    ''' True only while BindGrid runs, so InitializeRow seeds Qty and Comment cells from the tables
    ''' and AfterCellUpdate ignores those seeded values instead of writing them back.
    ''' </summary>
    Private _BindInProgress As Boolean = False
    ''' <summary>
    ''' Guards AfterCellUpdate against re-entering itself while it stores a Qty or Comment value.
    ''' </summary>
    Private _AutoMarkInProgress As Boolean = False
    Private _PropertyGroups As New PropertyGroupList
    ''' <summary>
    ''' PropertyGroupID to the last quantity typed for that group; _Comment holds the same for
    ''' comments. Neither is cleared on reload, so typed values survive a rebind.
    ''' </summary>
    Private _Qty As New Hashtable
    Private _Comment As New Hashtable
    ''' <summary>
    ''' A new GUID per form instance unless a caller sets it; every item assigned by one Save is
    ''' stamped with it, tying them into one receive batch.
    ''' </summary>
    Private _GUIDReceiveBatch As Guid = Guid.NewGuid

    Public Property GUIDReceiveBatch() As Guid
        Get
            Return _GUIDReceiveBatch
        End Get
        Set(ByVal Value As Guid)
            _GUIDReceiveBatch = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting the resident also refreshes the name label, so no separate UpdateDisplay call is
    ''' needed.
    ''' </summary>
    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
            UpdateDisplay()
        End Set
    End Property

    ''' <summary>
    ''' Binds _PropertyGroups to the grid with the bind flag raised, so each row's Qty and Comment
    ''' come from the saved tables. Any exception is shown in a message box and the flag is still
    ''' cleared, because the reset sits after the Try block.
    ''' </summary>
    Private Function BindGrid()
        _BindInProgress = True


        Try

            If _PropertyGroups.Count > 0 Then                                           'this verifies if there is a property group defined for this pod, and if so makes grid visible
                ' Painting is suspended until EndUpdate, so the rebinding and column hiding below
                ' show up as one refresh.
                gridPropertyGroups.BeginUpdate()                                                'begin update -- this will allow us to not refresh until grid is completely loaded
                ' Clears any row selection left over from a previous binding before the data
                ' source is replaced.
                If Not gridPropertyGroups.Selected Is Nothing Then                          'we erase the group selected
                    If gridPropertyGroups.Selected.Rows.Count > 0 Then
                        gridPropertyGroups.Selected.Rows.Clear()
                    End If
                End If

                gridPropertyGroups.Visible = True                                           'visible

                gridPropertyGroups.DataSource = _PropertyGroups                             'bind the datasource


                ' Hides the internal and bookkeeping fields of the bound list by column key. A key
                ' that does not exist throws, and the catch below reports it.
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("IsActive").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("AllowDuplicates").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("PreBuiltLocations").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("IsZeroValueUponAssign").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("IsGivenResidentOnRelease").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("ReplacementDays").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("IsFacilityProvided").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("IsInventoryTracked").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("ReturnPropertyGroupID").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("DataRow").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("IsNew").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("IsDirty").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("IsDeleted").Hidden = True
                gridPropertyGroups.DisplayLayout.Bands(0).Columns("DBSaveReload").Hidden = True

                ' Commits any pending cell edit to the data source before painting resumes.
                gridPropertyGroups.UpdateData()                                             'update data
                gridPropertyGroups.EndUpdate()                                              'end update
            Else
                ' An empty group list hides the grid entirely, so Save then has no rows to walk.
                gridPropertyGroups.Visible = False                                           'if there is no property groups in this collection, then we should hide the grid control
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        _BindInProgress = False
    End Function

    ''' <summary>
    ''' Can be called at any time; a null resident blanks the label.
    ''' </summary>
    Public Sub UpdateDisplay()
        ' Shows the ID of the resident
        If Not _Resident Is Nothing Then
            lblResidentID.Text = _Resident.DisplayName
        Else
            lblResidentID.Text = ""
        End If
    End Sub

    ' ********************************************************************************************************************************
    '   MODULE COMMON PLACES:
    ' ********************************************************************************************************************************

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Issues the typed quantities for every grid row, one property group at a time. A shortage or
    ''' a refused restriction skips only that group.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Err stays False unless an exception occurs or no resident is set. Shortages and refusals
        ' do not set it, so the form still closes after them.
        Dim Err As Boolean

        If Not _Resident Is Nothing Then
            Dim WaitForm As New frmWait
            Dim PodPropertyGroupID As Integer = 0
            Try
                WaitForm.Message = "Checking Resident's Restrictions..."
                WaitForm.Show()
                WaitForm.Refresh()

                ' This holds the resident properties that we lookup in the database as they do not
                ' exist in GLOBALS.FACILITY.FACILITYPROPERTIES and they are not ASSIGNED to ANYONE, we want to ASSIGN properties to someone.
                Dim ResidentProperties As New ResidentPropertyList
                ' ResidentProperties is reused for every row's lookup.
                Dim ResidentProperty As ResidentProperty
                Dim Qty As Integer = 0
                Dim GroupName As String = ""
                Dim Comment As String = ""
                ' One timestamp is taken before the loop, so every item issued in this save shares
                ' the same assignment time.
                Dim Dt As DateTime = DateNow()

                For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridPropertyGroups.Rows
                    ' Qty comes from the cell that InitializeRow seeded with 0 or a restored
                    ' value, so rows never touched are skipped by the Qty > 0 test.
                    Qty = row.Cells("Qty").Value
                    PodPropertyGroupID = row.Cells("PropertyGroupID").Value
                    GroupName = Trim(row.Cells("GroupName").Value)
                    Comment = Trim(row.Cells("Comment").Value)

                    If Qty > 0 Then
                        ' Loads the unassigned items of this group at the location picked in the
                        ' combo. InventoryEntityID returns 0 when no location is selected.
                        ResidentProperties.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupIDUnassigned, PodPropertyGroupID, 0, InventoryEntityID)

                        ' first make sure there is enough property to assign to each
                        If ResidentProperties.Count < Qty Then
                            MessageBox.Show("There is not enough inventory to issue: " + GroupName + ".  This will not be given to the resident.", "Not Enough Inventory", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Else
                            ' The restriction check runs once, against the first found item, with
                            ' the full requested quantity rather than per item.
                            ResidentProperty = ResidentProperties.Item(0)


                            Dim IsOK As Boolean = False
                            Dim Restrictions As String = ""
                            If ResidentProperty.IsAssignable(_Resident, Qty, Restrictions) = False Then
                                ' Users with the PropertyOverrides flag get Yes/No/Cancel,
                                ' defaulting to Cancel. Only Yes lets the group through; everyone
                                ' else just sees the restriction.
                                If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PropertyOverrides) Then
                                    Dim v As DialogResult = MessageBox.Show("CANNOT ISSUE: " + GroupName + vbCrLf + vbCrLf + "Restriction: " + Restrictions + vbCrLf + vbCrLf + "Do you want to override the limit?", "WARNING: PROPERTY LIMIT", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
                                    ' if This resident is already over the restriction for this property, then ask to override
                                    If v = Windows.Forms.DialogResult.Yes Then
                                        Dim OverrideComment As String = ""
                                        ' Keeps asking until a non-blank reason is entered.
                                        ' InputBox returns an empty string on Cancel, so
                                        ' cancelling only repeats the prompt.
                                        Do While OverrideComment.Trim.Length < 1
                                            OverrideComment = InputBox("Why are you overriding this restriction?", "Enter Comment")
                                        Loop
                                        ' The override note is appended to the row comment, so it
                                        ' is stored with every item of this group.
                                        Comment &= vbCrLf & "OVERRIDE: " & GlobalSettings.CurrentUser.UserName & " : " & OverrideComment
                                        IsOK = True
                                    End If
                                Else
                                    MsgBox("CANNOT ISSUE: " + GroupName + vbCrLf + vbCrLf + "Restriction: " + Restrictions)
                                End If
                            Else
                                IsOK = True
                            End If


                            If IsOK Then
                                Dim i As Integer
                                ' Assigns the first Qty found items. For Qty 2 that is items 0 and
                                ' 1; the count check above keeps these indexes in range.
                                For i = 1 To Qty
                                    ResidentProperty = ResidentProperties.Item(i - 1)

                                    ResidentProperty.Assign(_Resident.EntityID, Dt, Comment, _GUIDReceiveBatch)
                                Next
                            End If
                        End If
                    End If
                Next

                WaitForm.Close()

            Catch ex As Exception
                ' An exception stops the whole loop, so groups after the failing row are not
                ' issued.
                WaitForm.Close()
                Err = True
                MsgBox(ex.Message)
            End Try
        Else
            MsgBox("Missing Resident information.", MsgBoxStyle.Critical)
            Err = True
        End If

        ' The cursor is reset on every path before the form decides whether to close.
        System.Windows.Forms.Cursor.Current = Cursors.Default

        If Err = False Then
            Me.Close()
        End If

    End Sub


    ' ********************************************************************************************************************************
    '   MODULE SPECIFIC:
    ' ********************************************************************************************************************************

#Region "Property Management"

    ''' <summary>
    ''' Loads every property group, sorts them by name and rebinds the grid. The location is not
    ''' passed here; it only narrows the item lookup during Save.
    ''' </summary>
    Public Function LoadFacilityProperty()
        ' Here we load property groups for the facility too, not just the property.
        _PropertyGroups.DBFind(PropertyGroupList.DBFindEnum.All, 0)
        ' The filter keeps current rows only, sorted by GroupName, so the grid lists groups
        ' alphabetically.
        _PropertyGroups.ActivateFilter("", "GroupName ASC", DataViewRowState.CurrentRows)
        BindGrid()

    End Function

    ''' <summary>
    ''' Runs for each row while binding. It restores the user's earlier entries and hides the two
    ''' special groups configured in user options.
    ''' </summary>
    Private Sub gridPropertyGroups_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPropertyGroups.InitializeRow
        ' Generates the number that they want to assign or it holds the last assigned number
        If _BindInProgress Then
            ' For example, if 4 was typed for group 12 before a location change, _Qty(12) is 4 and
            ' the rebuilt row shows 4 again; groups never edited start at 0.
            If _Qty.ContainsKey(e.Row.Cells("PropertyGroupID").Value) Then
                e.Row.Cells("Qty").Value = _Qty(e.Row.Cells("PropertyGroupID").Value)
            Else
                e.Row.Cells("Qty").Value = 0
            End If
            If _Comment.ContainsKey(e.Row.Cells("PropertyGroupID").Value) Then
                e.Row.Cells("Comment").Value = _Comment(e.Row.Cells("PropertyGroupID").Value)
            Else
                e.Row.Cells("Comment").Value = ""
            End If

            ' do not show smart card and cc property groups
            If e.Row.Cells("PropertyGroupID").Value = GlobalSettings.UserOptions.SmartCardPropertyGroupID Then
                e.Row.Hidden = True
            End If
            If e.Row.Cells("PropertyGroupID").Value = GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID Then
                e.Row.Hidden = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records each user edit of Qty or Comment into the per-group tables, so the value survives
    ''' later rebinds. Edits made while binding are ignored.
    ''' </summary>
    Private Sub gridPropertyGroups_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridPropertyGroups.AfterCellUpdate
        If _BindInProgress = False Then
            ' Rows without a numeric PropertyGroupID are skipped, so the tables only receive real
            ' group keys.
            If IsNumeric(e.Cell.Row.Cells("PropertyGroupID").Value) Then
                Try
                    Select Case e.Cell.Column.Key
                        Case "Qty"
                            ' this just holds the internal value of the number that they want to issue as they open a form and assign it
                            If _AutoMarkInProgress = False Then
                                _AutoMarkInProgress = True
                                ' Overwrites the stored value when the group is already in the
                                ' table, because Hashtable.Add throws on a duplicate key.
                                If _Qty.ContainsKey(e.Cell.Row.Cells("PropertyGroupID").Value) Then
                                    _Qty(e.Cell.Row.Cells("PropertyGroupID").Value) = e.Cell.Value
                                Else
                                    _Qty.Add(e.Cell.Row.Cells("PropertyGroupID").Value, e.Cell.Value)
                                End If
                                _AutoMarkInProgress = False
                            End If
                        Case "Comment"
                            If _AutoMarkInProgress = False Then
                                _AutoMarkInProgress = True
                                If _Comment.ContainsKey(e.Cell.Row.Cells("PropertyGroupID").Value) Then
                                    _Comment(e.Cell.Row.Cells("PropertyGroupID").Value) = e.Cell.Value
                                Else
                                    _Comment.Add(e.Cell.Row.Cells("PropertyGroupID").Value, e.Cell.Value)
                                End If
                                _AutoMarkInProgress = False
                            End If
                    End Select
                Catch ex As Exception
                    ' Any failure while storing a value just beeps; the grid cell keeps its new
                    ' value, but the table may not.
                    Beep()
                End Try

            End If
        End If

    End Sub

    ''' <summary>
    ''' Makes the arrow keys and Enter move between cells while editing: exit edit mode, move, mark
    ''' the key handled, then re-enter edit mode on the new cell. Enter and Down both move to the
    ''' cell below, Up moves above, and Right and Left step by tab order.
    ''' </summary>
    Private Sub gridPropertyGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridPropertyGroups.KeyDown
        ' Navigates the grid keys
        Dim OK As Boolean = True

        Select Case e.KeyValue
            Case Keys.Enter
                If OK Then
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell, False, False)
                    e.Handled = True
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                End If
                Exit Select
            Case Keys.Up
                If OK Then
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell, False, False)
                    e.Handled = True
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                End If
                Exit Select
            Case Keys.Down
                If OK Then
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell, False, False)
                    e.Handled = True
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                End If
                Exit Select
            Case Keys.Right
                If OK Then
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab, False, False)
                    e.Handled = True
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                End If
                Exit Select
            Case Keys.Left
                If OK Then
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCellByTab, False, False)
                    e.Handled = True
                    gridPropertyGroups.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                End If
                Exit Select
        End Select

    End Sub

    ''' <summary>
    ''' The timer turns itself off first so the load runs once. Locations are loaded before the
    ''' groups so a location is already selected when items are looked up.
    ''' </summary>
    Private Sub timLoadGrid_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timLoadGrid.Tick
        timLoadGrid.Enabled = False

        LoadInventoryLocationCombo(cmbInventoryLocation, lblInventoryLocation)
        LoadFacilityProperty()
    End Sub

    'Total Input Validation on Propery Assignment
    Private Sub gridPropertyGroups_BeforeCellUpdate(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles gridPropertyGroups.BeforeCellUpdate
        Select Case e.Cell.Column.Key
            Case "Qty"
                If Not IsNumeric(e.NewValue) OrElse e.NewValue < 0 Then
                    e.Cell.CancelUpdate()
                    e.Cancel = True
                    Beep()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Selects the whole cell text on entering edit mode, so typing a new quantity replaces the old
    ''' one instead of appending to it.
    ''' </summary>
    Private Sub gridPropertyGroups_AfterEnterEditMode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridPropertyGroups.AfterEnterEditMode
        If gridPropertyGroups.ActiveCell Is Nothing Then Exit Sub
        If gridPropertyGroups.ActiveCell.Text.Length > 0 Then
            gridPropertyGroups.ActiveCell.SelStart = 0
            gridPropertyGroups.ActiveCell.SelLength = gridPropertyGroups.ActiveCell.Text.Length
        End If
    End Sub

#End Region

#Region "Combo & Hidden StorageLocation"

    ''' <summary>
    ''' Adds each active inventory-group entity as a combo item, with the entity as its data value.
    ''' With exactly one, it is selected and the combo and label are hidden. With several, both are
    ''' shown and the first is selected if nothing is. With none, nothing is selected.
    ''' </summary>
    Public Sub LoadInventoryLocationCombo(ByVal Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal ComboLabel As Infragistics.Win.Misc.UltraLabel)
        ' gets the pod combo box
        Dim FacilityLocationEntityList As New FinancialEntityList()              'pod list
        FacilityLocationEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)      'find pods
        Dim Pod As FinancialEntity
        ' Items are appended without clearing the combo first, so this is meant to run once per
        ' combo, as the one-shot timer does.
        For Each Pod In FacilityLocationEntityList
            If Pod.IsActive Then
                Dim Item As New Infragistics.Win.ValueListItem()
                Item.DataValue = Pod                                    'assign them dataobjects
                Item.DisplayText = Pod.DisplayName
                Combo.Items.Add(Item)
            End If
        Next

        If Combo.Items.Count = 1 Then
            Combo.SelectedIndex = 0
            Combo.Visible = False
            If (ComboLabel IsNot Nothing) Then
                ComboLabel.Visible = False
            End If
        ElseIf Combo.Items.Count > 1 Then
            Combo.Visible = True
            If (ComboLabel IsNot Nothing) Then
                ComboLabel.Visible = True
            End If
            If Combo.SelectedIndex < 0 Then
                Combo.SelectedIndex = 0
            End If
        End If
    End Sub

    Public Function InventoryEntityID() As Integer
        ' The selected combo item's DataValue is a FinancialEntity, as added in
        ' LoadInventoryLocationCombo. With no active location nothing is selected and 0 (no
        ' location filter) is returned.
        If cmbInventoryLocation.SelectedItem Is Nothing Then Return 0
        Return CType(cmbInventoryLocation.SelectedItem.DataValue, FinancialEntity).EntityID
    End Function

    ' finds all the property of that pod for this update
    Private Sub cmbInventoryLocation_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInventoryLocation.SelectionChangeCommitted
        LoadFacilityProperty()
    End Sub

#End Region


End Class
