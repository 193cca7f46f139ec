' Issues a chosen property kit to a resident and records where the property is kept. On load it
' fills three location combos from one location query filtered by type, and fills the kit combo
' with kits available to the current user that have at least one item. Location editing stays
' locked until the edit label is clicked, and users without the ResidentProperty flag get no save
' button. Saving validates the comment, confirms for an inactive resident, checks each kit item
' for stock and restrictions, then creates the property through the resident using the list handed
' to ShowDialog.
Imports libLockdown
Public Class frmResidentPropertyKits

    ''' <summary>
    ''' Location fields start as "" rather than Nothing, so the Nothing checks in LoadLocationCombos
    ''' and Load only matter if a caller assigns Nothing; a value equal to a location name
    ''' preselects that combo entry and fills its text box.
    ''' </summary>
    Private _Location1 As String = ""
    Private _Location2 As String = ""
    Private _Location3 As String = ""
    ''' <summary>
    ''' Kits available to the current user; filled by LoadPropertyKitCombo and searched by
    ''' PropertyKitID when the user commits a kit choice.
    ''' </summary>
    Private _PropertyKits As New libLockdown.PropertyKitList
    ''' <summary>
    ''' Stays Nothing until a kit is chosen; while Nothing, cmdSave stops after validation and the
    ''' inactive-resident prompt and leaves the form open.
    ''' </summary>
    Private _SelectedKit As libLockdown.PropertyKit
    ''' <summary>
    ''' Must be set before saving, because cmdSave reads IsActive and calls CreatePropertyFromKit on
    ''' it with no Nothing check.
    ''' </summary>
    Private _Resident As libLockdown.FinancialEntity
    ''' <summary>
    ''' Replaced by the list passed to ShowDialog and handed to CreatePropertyFromKit on save.
    ''' </summary>
    Private _PropertyList As New libLockdown.ResidentPropertyList
    ''' <summary>
    ''' A new Guid is generated for each form instance unless a caller assigns one through
    ''' GUIDReceiveBatch.
    ''' </summary>
    Private _GUIDReceiveBatch As Guid = Guid.NewGuid()

    Property Location1() As String
        Get
            Location1 = _Location1
        End Get
        Set(ByVal Value As String)
            _Location1 = Value
        End Set
    End Property

    Property Location2() As String
        Get
            Location2 = _Location2
        End Get
        Set(ByVal Value As String)
            _Location2 = Value
        End Set
    End Property

    Property Location3() As String
        Get
            Location3 = _Location3
        End Get
        Set(ByVal Value As String)
            _Location3 = Value
        End Set
    End Property

    Property Resident() As libLockdown.FinancialEntity
        Get
            Resident = _Resident
        End Get
        Set(ByVal Value As libLockdown.FinancialEntity)
            _Resident = Value
        End Set
    End Property

    Property GUIDReceiveBatch() As Guid
        Get
            GUIDReceiveBatch = _GUIDReceiveBatch
        End Get
        Set(ByVal value As Guid)
            _GUIDReceiveBatch = value
        End Set
    End Property

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Set after InitializeComponent so the designer's icon setting does not replace it.
        Me.Icon = My.Resources.LockIcon
    End Sub

    Public Overloads Function ShowDialog(ByRef ResidentPropertyList As libLockdown.ResidentPropertyList)
        ' The list is stored before the modal call so cmdSave can pass it on; the result is OK
        ' after a successful save and Cancel from the close button.
        _PropertyList = ResidentPropertyList
        Return MyBase.ShowDialog()
    End Function

    Private Sub LoadLocationCombos()
        Dim objLocations As New libLockdown.LocationList
        Dim objLocation As libLockdown.Location


        ' One DBFind feeds all three combos; each pass applies a Type filter and removes it before
        ' the next, so the filters never stack.
        objLocations.DBFind(True, libLockdown.LocationList.DBFindEnum.All, 0)
        objLocations.ActivateFilter("Type = " & libLockdown.Location.LocationType.PropertyLocation1)

        cmbLoc1.Items.Clear()
        cmbLoc2.Items.Clear()
        cmbLoc3.Items.Clear()

        For Each objLocation In objLocations
            cmbLoc1.Items.Add(objLocation.Name)
            ' On a match the entry is selected and the text box filled; with no match the text box
            ' keeps whatever it already held.
            If Not _Location1 Is Nothing Then
                If _Location1 = objLocation.Name Then
                    cmbLoc1.SelectedItem = objLocation.Name
                    txtLocation1.Text = objLocation.Name
                End If
            End If
        Next

        objLocations.DeactivateFilter()
        objLocations.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location2)
        For Each objLocation In objLocations
            cmbLoc2.Items.Add(objLocation.Name)
            If Not _Location2 Is Nothing Then
                If _Location2 = objLocation.Name Then
                    cmbLoc2.SelectedItem = objLocation.Name
                    txtLocation2.Text = objLocation.Name
                End If
            End If
        Next

        objLocations.DeactivateFilter()
        objLocations.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location3)
        For Each objLocation In objLocations
            cmbLoc3.Items.Add(objLocation.Name)
            If Not _Location3 Is Nothing Then
                If _Location3 = objLocation.Name Then
                    cmbLoc3.SelectedItem = objLocation.Name
                    txtLocation3.Text = objLocation.Name
                End If
            End If
        Next

        ' Removing the last filter leaves the local list unfiltered.
        objLocations.DeactivateFilter()

    End Sub

    Private Sub LoadPropertyKitCombo()
        Try
            'load property kits for user
            _PropertyKits.DBFind(True, libLockdown.PropertyKitList.DBFindEnum.AvailableToUser, libLockdown.Globals.GlobalSettings.CurrentUser.UserID)
            _PropertyKits.LoadPropertyKitItems()

            Dim objPropKitItemsAvail As New libLockdown.PropertyKitItemList

            ' Items are copied into a separate list so it can be filtered kit by kit here.
            _PropertyKits.PropertyKitItems.CopyInto(objPropKitItemsAvail.BaseDataset)

            Dim objKit As libLockdown.PropertyKit
            Dim objItem As libLockdown.PropertyKitItem
            Dim objValueListItem As Infragistics.Win.ValueListItem
            cmbPropertyKits.Items.Clear()
            For Each objKit In _PropertyKits
                ' Kits whose filter leaves zero items are skipped, so an empty kit never appears
                ' in the combo.
                objPropKitItemsAvail.ActivateFilter("PropertyKitID = " & objKit.PropertyKitID)
                If objPropKitItemsAvail.Count > 0 Then

                    'create display item
                    objValueListItem = New Infragistics.Win.ValueListItem
                    ' Global kits get a "(Global) " prefix; DataValue holds the PropertyKitID that
                    ' the selection handler uses to find the kit.
                    If objKit.IsGlobal Then
                        objValueListItem.DisplayText = "(Global) " & objKit.KitName
                    Else
                        objValueListItem.DisplayText = objKit.KitName
                    End If
                    objValueListItem.DataValue = objKit.PropertyKitID
                    cmbPropertyKits.Items.Add(objValueListItem)

                End If
            Next

        Catch ex As Exception
            ' Any failure is reported here, and the combo keeps whatever items were added before
            ' the error.
            GenericTryAgainError("LOAD ERROR", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Shared by the Loc1 and Loc3 combos; both text boxes are refreshed with trimmed text
    ''' whichever one changed.
    ''' </summary>
    Private Sub cmbLocs_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLoc1.SelectedIndexChanged, cmbLoc3.SelectedIndexChanged
        txtLocation1.Text = cmbLoc1.Text.Trim()
        txtLocation3.Text = cmbLoc3.Text.Trim()
    End Sub


    Private Sub cmbLoc2_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLoc2.SelectedIndexChanged
        ' Choosing a Location2 value reloads cmbLoc3 from a fresh query with every Location3-type
        ' location, clearing its items; the chosen Location2 does not narrow the list.
        txtLocation2.Text = cmbLoc2.Text.Trim()

        Dim _Properties As New libLockdown.ResidentPropertyList
        Dim objProp As libLockdown.ResidentProperty

        Dim RoomList As New libLockdown.LocationList
        Dim Room As libLockdown.Location

        RoomList.DBFind(True, libLockdown.LocationList.DBFindEnum.All, 0)
        RoomList.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location3)

        cmbLoc3.Items.Clear()
        For Each Room In RoomList
            cmbLoc3.Items.Add(Room.Name)
        Next

    End Sub

    Private Sub lblEditPropertyLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEditPropertyLocation.Click
        ' Unlocks both text boxes and combos and hides the label, so the unlock happens once per
        ' load.
        txtLocation1.Enabled = True
        txtLocation2.Enabled = True
        txtLocation3.Enabled = True

        cmbLoc1.Enabled = True
        cmbLoc2.Enabled = True
        cmbLoc3.Enabled = True

        lblEditPropertyLocation.Visible = False
    End Sub

    Private Sub frmResidentPropertyKits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Combos are filled before the controls are disabled, so preselected locations still show
        ' while locked.
        LoadLocationCombos()

        LoadPropertyKitCombo()

        cmbLoc1.Enabled = False
        cmbLoc2.Enabled = False
        cmbLoc3.Enabled = False

        txtLocation1.Enabled = False
        txtLocation2.Enabled = False
        txtLocation3.Enabled = False


        lblEditPropertyLocation.Visible = True

        If _Location1 Is Nothing Then txtLocation1.Text = ""
        If _Location2 Is Nothing Then txtLocation2.Text = ""
        If _Location3 Is Nothing Then txtLocation3.Text = ""

        txtBatchNo.Text = ""

        ' Without the ResidentProperty flag the save button is hidden and the comment and batch
        ' inputs are disabled, leaving the form view-only.
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ResidentProperty) Then
            txtLocation1.Enabled = False
            txtLocation2.Enabled = False
            txtLocation3.Enabled = False

            txtComment.Enabled = False

            cmdSave.Visible = False

            txtBatchNo.Enabled = False
        End If

    End Sub

    Private Sub cmbPropertyKits_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbPropertyKits.SelectionChangeCommitted
        If Not IsNothing(cmbPropertyKits.SelectedItem) Then
            ' The kit is found by the DataValue stored in LoadPropertyKitCombo; UpdateDisplay then
            ' replaces txtComment with the kit's own comment, discarding typed text.
            _SelectedKit = _PropertyKits.Find(PropertyKitList.FindEnum.ByPropertyKitID, cmbPropertyKits.SelectedItem.DataValue)
            UpdateDisplay()
        End If

    End Sub
    Private Sub UpdateDisplay()
        If Not IsNothing(_SelectedKit) Then
            txtComment.Text = _SelectedKit.Comment
        End If
    End Sub
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' ValidateInfo appends one line per problem; the text is shown only if validation fails.
        Dim Errors = New Text.StringBuilder
        If ValidateInfo(Errors) Then
            If Not _Resident.IsActive Then
                Dim MsgBoxResult As MsgBoxResult
                MsgBoxResult = MsgBox("This Resident is closed." & _
                                    "  Are you sure you want to give him property?", _
                                    MsgBoxStyle.YesNoCancel)

                ' Only Yes continues; No or Cancel returns and leaves the dialog open.
                If MsgBoxResult <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If

            ' All checks below run before anything is created, so an early Exit Sub leaves no
            ' property issued.
            If Not IsNothing(_SelectedKit) Then

                _SelectedKit.LoadPropertyKitItems()

                'notification entities
                Dim objEntities As New libLockdown.FinancialEntityList
                objEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, libLockdown.FinancialEntity.EntityGroupEnum.Inventory, True)
                ' Starts with the typed comment and gains one line per overridden item, e.g.
                ' "OVERRIDE on Kit Item Towel: <user> : reason".
                Dim KitOverrideMessage As New Text.StringBuilder
                KitOverrideMessage.Append(txtComment.Text.Trim())

                'CHECK FOR ENOUGH INVENTORY OF ITEMS IN KIT
                For Each objItem As libLockdown.PropertyKitItem In _SelectedKit.PropertyKitItems

                    Dim NewPropertyList As New libLockdown.ResidentPropertyList
                    'check for enough inventory to fulfill order

                    If objItem.Group.IsInventoryTracked Then
                        ' Stock is the count of unassigned property records for the item's group
                        ' and inventory entity; with Qty 3 and only 2 records found, the whole kit
                        ' is refused.
                        NewPropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupIDUnassigned, objItem.GroupID, 0, objItem.InventoryEntityID)
                        If NewPropertyList.Count < objItem.Qty Then
                            MsgBox("There is not enough inventory to issue: " & objItem.ItemDescription & ".  This kit will not be given to the resident.", MsgBoxStyle.Critical, "Not Enough Inventory")
                            Exit Sub
                        End If
                    End If

                    ' Untracked items leave this list empty, so the restriction check below runs
                    ' only for tracked items that have stock.
                    If NewPropertyList.Count > 0 Then
                        'CHECK FOR RESTRICTION LIMITATIONS
                        Dim RestrictError = ""
                        ' The first unassigned record stands in for the item; IsAssignable fills
                        ' RestrictError with the reason when the resident cannot take Qty of it.
                        Dim objNewProp As libLockdown.ResidentProperty = NewPropertyList(0)
                        If Not objNewProp.IsAssignable(_Resident, objItem.Qty, RestrictError) Then
                            ' Only users with the PropertyOverrides flag are offered an override;
                            ' the default button is Cancel, and only Yes proceeds.
                            If Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.PropertyOverrides) Then
                                Dim result As DialogResult = MessageBox.Show("CANNOT ISSUE: " & objItem.ItemDescription & vbNewLine & vbNewLine & "Restriction: " & RestrictError & vbNewLine & vbNewLine & "Do you want to override the limit?", "WARNING: PROPERTY LIMIT",
                                 MessageBoxButtons.YesNoCancel,
                                 MessageBoxIcon.Warning,
                                 MessageBoxDefaultButton.Button3)
                                If result = DialogResult.Yes Then
                                    Dim overrideComment As String = ""
                                    ' InputBox returns an empty string on cancel, so the prompt
                                    ' repeats until a non-blank reason is entered.
                                    While overrideComment.Trim.Length < 1 'Loop until a comment is entered
                                        overrideComment = InputBox("Why are you overriding this restriction?", "Enter Comment")
                                    End While
                                    KitOverrideMessage.Append(vbNewLine & "OVERRIDE on Kit Item " & objItem.ItemDescription & ": " & Globals.GlobalSettings.CurrentUser.UserName & " : " & overrideComment)
                                Else
                                    MsgBox("The selected kit WAS NOT given to the resident.", MsgBoxStyle.OkOnly, Nothing)
                                    Exit Sub
                                End If
                            Else
                                MsgBox("CANNOT ISSUE: " & objItem.ItemDescription & vbNewLine & vbNewLine & "Restriction: " & RestrictError, MsgBoxStyle.Critical, Nothing)
                                Exit Sub
                            End If
                        End If
                    End If
                Next

                ' Reached only after every item passes; the issue is stamped with the current time
                ' and uses the three location text boxes, the batch number and the caller's list.
                _Resident.CreatePropertyFromKit(_SelectedKit, Date.Now, KitOverrideMessage.ToString(), txtLocation1.Text, txtLocation2.Text, txtLocation3.Text, _PropertyList, txtBatchNo.Text, False, Guid.NewGuid(), Guid.NewGuid())
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Else
            MsgBox(Errors.ToString(), MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' The only rule is a non-blank trimmed comment; a blank one returns False and adds "Missing
    ''' Comment".
    ''' </summary>
    Private Function ValidateInfo(ByRef Errors As System.Text.StringBuilder) As Boolean
        Dim ReturnVal As Boolean = True
        If txtComment.Text.Trim.Length < 1 Then
            ReturnVal = False
            Errors.Append("Missing Comment" & vbNewLine)
        End If


        Return ReturnVal
    End Function


End Class
