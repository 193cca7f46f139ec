' Provides a settings panel for picking one bonding interface and editing the options that go with
' it, backed by GlobalSettings.UserOptions. LoadSettings fills the interface checklist and the
' agency and import-method dropdowns, then copies the saved values into the controls; SaveSettings
' writes the control values back. The ItemCheck handler keeps at most one interface checked and
' shows the settings panel that belongs to it. Panels are hidden on every check change and only
' the matching one is shown again.
Imports libLockdown

Public Class ucBondingInterfaces


    ''' <summary>
    ''' ItemCheck fires before the new state is applied, so e.NewValue, not the list's checked
    ''' items, tells whether the clicked interface is becoming checked.
    ''' </summary>
    Private Sub clbBondingInterfaces_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles clbBondingInterfaces.ItemCheck
        Dim intIndex As Integer
        Dim bondingMethod As TFFileIOBase.BondingInterfaces

        ' Unchecking every other item makes the checklist behave as a single-choice list.
        For intIndex = 0 To clbBondingInterfaces.Items.Count - 1
            If (intIndex <> e.Index) Then
                ' If the item is not the one being clicked, set it to unchecked.
                clbBondingInterfaces.SetItemChecked(intIndex, False)
            End If
        Next

        ' Everything is hidden first, so unchecking an item leaves no interface panel showing.
        ucBondMapping.Hide()

        pnlSpillmanWS62plus.Hide()
        pnlFileBasedSettings.Hide()

        ' Each list item's DataValue holds the interface enum set in FillBondInterfaces.
        bondingMethod = CType(DirectCast(clbBondingInterfaces.Items(e.Index), modGeneral.ClbItem).DataValue, TFFileIOBase.BondingInterfaces)

        If (e.NewValue = CheckState.Checked) Then

            ' The re-add option is hidden by default and shown again only for JailTracker below.
            chkReAddCancelledBonds.Visible = False

            Select Case bondingMethod
                Case TFFileIOBase.BondingInterfaces.SpillmanWS62Plus
                    txtSpillmanWS62PlusBondingPassword.Enabled = True
                    txtSpillmanWS62PlusBondingUserName.Enabled = True
                    cmbSpillmanWS62PlusBondingDefaultBondAgency.Enabled = True
                    cmbSpillmanWS62PlusBondingAgencyFrom.Enabled = True
                    chkSpillmaBondUseOptionalAmount.Enabled = True
                    pnlSpillmanWS62plus.Show()
                    pnlSpillmanWS62plus.BringToFront()
                ' Both file-based interfaces share the import-folder panel; TeldafenNE adds the
                ' bond mapping control and JailTracker adds the re-add checkbox.
                Case TFFileIOBase.BondingInterfaces.TeldafenNE, TFFileIOBase.BondingInterfaces.JailTracker
                    pnlFileBasedSettings.Show()
                    pnlFileBasedSettings.BringToFront()
                    If (bondingMethod = TFFileIOBase.BondingInterfaces.TeldafenNE) Then
                        ucBondMapping.Show()
                        ucBondMapping.BringToFront()
                    ElseIf (bondingMethod = TFFileIOBase.BondingInterfaces.JailTracker) Then
                        chkReAddCancelledBonds.Visible = True
                    End If
                ' Zuercher reuses the SpillmanWS62Plus panel but disables its credential, agency
                ' and optional-amount fields, so only the fields left enabled, such as the
                ' endpoint, can be edited.
                Case TFFileIOBase.BondingInterfaces.Zuercher
                    txtSpillmanWS62PlusBondingPassword.Enabled = False
                    txtSpillmanWS62PlusBondingUserName.Enabled = False
                    cmbSpillmanWS62PlusBondingDefaultBondAgency.Enabled = False
                    cmbSpillmanWS62PlusBondingAgencyFrom.Enabled = False
                    chkSpillmaBondUseOptionalAmount.Enabled = False
                    pnlSpillmanWS62plus.Show()
                    pnlSpillmanWS62plus.BringToFront()
                Case TFFileIOBase.BondingInterfaces.GenericBonding1
                    pnlFileBasedSettings.Show()
                    pnlFileBasedSettings.BringToFront()
            End Select
        End If

    End Sub

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' FillDropDowns must run before the agency-from check, because that check relies on
    ''' FillDropDowns having already selected the saved import method.
    ''' </summary>
    Public Sub LoadSettings()
        Dim bondingMethod As Integer
        Dim chkItem As ClbItem
        Dim intIndex As Integer

        Me.lblNoneChosen.BringToFront()

        FillBondInterfaces()

        DisplayBondAgencies()

        FillDropDowns()

        txtSpillmanWS62PlusBondingEndpoint.Text = GlobalSettings.UserOptions.SpillmanWS62PlusBondingEndpoint
        txtSpillmanWS62PlusBondingUserName.Text = GlobalSettings.UserOptions.SpillmanWS62PlusBondingUserName
        txtSpillmanWS62PlusBondingPassword.Text = GlobalSettings.UserOptions.SpillmanWS62PlusBondingPassword
        chkSpillmaBondUseOptionalAmount.Checked = GlobalSettings.UserOptions.SpillmanWS62PlusBondingUseOptionalAmount

        ' If no enum value matched the saved import method, the first method in the list is
        ' selected instead.
        If String.IsNullOrEmpty(cmbSpillmanWS62PlusBondingAgencyFrom.Value) Then
            cmbSpillmanWS62PlusBondingAgencyFrom.SelectedIndex = 0
        End If

        txtBondImportFolder.Text = GlobalSettings.UserOptions.BondInterfaceFileImportFolder

        chkReAddCancelledBonds.Checked = GlobalSettings.UserOptions.ReAddCancelledBonds

    End Sub

    Public Sub SaveSettings()
        Dim intIndex As Integer = 0
        Dim chkItem As ClbItem
        Dim bondingIntChecked As Boolean

        ' Resetting first means that when nothing is checked, the default value of the enum is
        ' saved.
        GlobalSettings.UserOptions.CurrentBondingInterface = Nothing

        ' The handler keeps at most one item checked, so at most one assignment happens here.
        For intIndex = 0 To clbBondingInterfaces.Items.Count - 1
            bondingIntChecked = False
            If (clbBondingInterfaces.CheckedIndices.Contains(intIndex)) Then
                bondingIntChecked = True
                GlobalSettings.UserOptions.CurrentBondingInterface = CType(DirectCast(clbBondingInterfaces.Items(intIndex), modGeneral.ClbItem).DataValue, TFFileIOBase.BondingInterfaces)
            End If
            Dim currentBondingInterface = CType(DirectCast(clbBondingInterfaces.Items(intIndex), modGeneral.ClbItem).DataValue, TFFileIOBase.BondingInterfaces)
        Next

        GlobalSettings.UserOptions.SpillmanWS62PlusBondingEndpoint = txtSpillmanWS62PlusBondingEndpoint.Text
        GlobalSettings.UserOptions.SpillmanWS62PlusBondingUserName = txtSpillmanWS62PlusBondingUserName.Text
        GlobalSettings.UserOptions.SpillmanWS62PlusBondingPassword = txtSpillmanWS62PlusBondingPassword.Text
        ' The saved value is the combo's Value, which FillDropDowns set to the enum's integer as a
        ' string.
        GlobalSettings.UserOptions.SpillmanWS62PlusBondingImportMethod = cmbSpillmanWS62PlusBondingAgencyFrom.Value
        GlobalSettings.UserOptions.BondInterfaceFileImportFolder = txtBondImportFolder.Text

        ' With nothing selected (index -1), the previously saved agency is kept; picking the blank
        ' first entry saves 0.
        If cmbSpillmanWS62PlusBondingDefaultBondAgency.SelectedIndex >= 0 Then
            GlobalSettings.UserOptions.SpillmanWS62PlusBondingDefaultBondAgency = CType((cmbSpillmanWS62PlusBondingDefaultBondAgency.SelectedItem.DataValue), Long)
        End If

        If cmbFileBasedDefaultBondAgency.SelectedIndex >= 0 Then
            GlobalSettings.UserOptions.BondInterfaceFileDefaultBondAgency = CType((cmbFileBasedDefaultBondAgency.SelectedItem.DataValue), Long)
        End If
        GlobalSettings.UserOptions.SpillmanWS62PlusBondingUseOptionalAmount = chkSpillmaBondUseOptionalAmount.Checked
        GlobalSettings.UserOptions.ReAddCancelledBonds = chkReAddCancelledBonds.Checked
    End Sub

    ''' <summary>
    ''' The items are built in a fixed order, then sorted, and the saved interface is added
    ''' pre-checked.
    ''' </summary>
    Private Sub FillBondInterfaces()
        Dim arrParties As New ArrayList
        Dim bondItem As modGeneral.ClbItem

        bondItem = New modGeneral.ClbItem
        bondItem.DisplayText = "SpillmanWS62Plus (Service Only)"
        bondItem.DataValue = TFFileIOBase.BondingInterfaces.SpillmanWS62Plus
        arrParties.Add(bondItem)

        bondItem = New modGeneral.ClbItem
        bondItem.DisplayText = "Jail Tracker"
        bondItem.DataValue = TFFileIOBase.BondingInterfaces.JailTracker
        arrParties.Add(bondItem)

        bondItem = New modGeneral.ClbItem
        bondItem.DisplayText = "Sarpy"
        bondItem.DataValue = TFFileIOBase.BondingInterfaces.TeldafenNE
        arrParties.Add(bondItem)

        bondItem = New modGeneral.ClbItem
        bondItem.DisplayText = "Zuercher"
        bondItem.DataValue = TFFileIOBase.BondingInterfaces.Zuercher
        arrParties.Add(bondItem)

        bondItem = New modGeneral.ClbItem
        bondItem.DisplayText = "Generic Bonding 1"
        bondItem.DataValue = TFFileIOBase.BondingInterfaces.GenericBonding1
        arrParties.Add(bondItem)

        ' ArrayList.Sort uses ClbItem's own comparison, so the display order may differ from the
        ' order the items were added.
        arrParties.Sort()

        For Each bondItem In arrParties

            If (GlobalSettings.UserOptions.CurrentBondingInterface = bondItem.DataValue) Then
                clbBondingInterfaces.Items.Add(bondItem, True)
            Else
                clbBondingInterfaces.Items.Add(bondItem, False)
            End If
        Next bondItem

        ' Selecting the last item first, then setting TopIndex, scrolls the list so the checked
        ' item sits at the top of the view before it is selected.
        If (clbBondingInterfaces.CheckedIndices.Count > 0) Then
            clbBondingInterfaces.SelectedIndex = clbBondingInterfaces.Items.Count - 1
            clbBondingInterfaces.TopIndex = clbBondingInterfaces.CheckedIndices.Item(0)
            clbBondingInterfaces.SelectedIndex = clbBondingInterfaces.CheckedIndices.Item(0)
        End If
    End Sub

    ''' <summary>
    ''' Both agency dropdowns get the same list and preselect their own saved agency.
    ''' </summary>
    Private Sub DisplayBondAgencies()
        Dim lstProviders As New FinancialEntityList
        Dim p As FinancialEntity
        Dim tName As Integer
        Dim additionalParms As Object

        cmbSpillmanWS62PlusBondingDefaultBondAgency.Items.Clear()
        cmbFileBasedDefaultBondAgency.Items.Clear()

        ' A blank entry with value 0 at index 0 lets the user choose no agency.
        cmbSpillmanWS62PlusBondingDefaultBondAgency.Items.Add(0, " ")
        cmbFileBasedDefaultBondAgency.Items.Add(0, " ")

        ' Loads the bond-fund entities that feed both dropdowns.
        lstProviders.DBFind(True, FinancialEntityList.DBFindEnum.BondFunds, 0, True)

        With lstProviders
            ' "Name ASC" is a DataView sort expression, so the agencies are added in ascending
            ' name order.
            .ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

            ' Because the blank entry holds index 0, the running count equals each agency's index;
            ' for example, the third agency is added at index 3.
            tName = 0

            For Each p In lstProviders
                tName += 1
                Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.Items.Add(p.EntityID, p.Name)
                Me.cmbFileBasedDefaultBondAgency.Items.Add(p.EntityID, p.Name)

                If (p.EntityID = GlobalSettings.UserOptions.SpillmanWS62PlusBondingDefaultBondAgency) Then
                    cmbSpillmanWS62PlusBondingDefaultBondAgency.SelectedIndex = tName
                End If
                If (p.EntityID = GlobalSettings.UserOptions.BondInterfaceFileDefaultBondAgency) Then
                    cmbFileBasedDefaultBondAgency.SelectedIndex = tName
                End If
            Next p
        End With
        additionalParms = GlobalSettings.UserOptions.SpillmanWS62PlusBondingDefaultBondAgency(Me.cmbSpillmanWS62PlusBondingDefaultBondAgency.Name)
        additionalParms = GlobalSettings.UserOptions.BondInterfaceFileDefaultBondAgency(Me.cmbFileBasedDefaultBondAgency.Name)
    End Sub

    Private Sub cmdBondInterfaceImportFolder_Click(sender As Object, e As EventArgs) Handles cmdBondInterfaceImportFolder.Click
        Dim ret As String

        Try
            ' The dialog starts at the saved import folder; an empty result leaves the text box
            ' unchanged.
            ret = FolderBrowserDialogPath("Select Bond Import Folder.", libLockdown.Globals.GlobalSettings.UserOptions.BondInterfaceFileImportFolder)

            If (Not (ret = "")) Then
                Me.txtBondImportFolder.Text = ret
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each enum member becomes one dropdown entry, and the member matching the saved import method
    ''' is selected.
    ''' </summary>
    Private Sub FillDropDowns()
        cmbSpillmanWS62PlusBondingAgencyFrom.Items.Clear()

        For Each ImportMethod As SpillmanWS62PlusBondingInterface.BondAgencyImportMethod In [Enum].GetValues(GetType(SpillmanWS62PlusBondingInterface.BondAgencyImportMethod))
            ' The entry's value is the member's integer as text, and its label is the member name
            ' with underscores shown as spaces, so a member named A_B appears as "A B".
            Dim value As New Infragistics.Win.ValueListItem(CType(ImportMethod, Integer).ToString(), ImportMethod.ToString().Replace("_", " "))
            cmbSpillmanWS62PlusBondingAgencyFrom.Items.Add(value)

            If (CType(ImportMethod, Integer) = libLockdown.Globals.GlobalSettings.UserOptions.SpillmanWS62PlusBondingImportMethod) Then
                cmbSpillmanWS62PlusBondingAgencyFrom.SelectedItem = value
            End If
        Next
    End Sub

End Class
