' A dialog for smart-card settings: it loads fee amounts, a maximum release balance and two
' switches from the shared user options into its controls, then fills the fund, property-group and
' inventory drop-downs. Each drop-down starts with a blank item whose value is 0 and then selects
' the entry whose ID matches the stored option. Save copies each combo's selected DataValue and
' each control value back into the same options object, then disposes the form. Close disposes the
' form without writing anything.
Imports libLockdown

Public Class frmSmartCardOptions

    Sub New()
        InitializeComponent()

        Me.Icon = My.Resources.LockIcon
    End Sub

    Private Sub frmSmartCardOptions_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Each option is read by passing the control's Name as an argument, while the save handler
        ' writes the same options with empty parentheses.
        nmDamagesFeeAmount.Value = Globals.GlobalSettings.UserOptions.SmartCardDamagedFeeAmount(nmDamagesFeeAmount.Name)
        nmLostCardAmount.Value = Globals.GlobalSettings.UserOptions.SmartCardLostFeeAmount(nmLostCardAmount.Name)
        nmStolenCardAmount.Value = Globals.GlobalSettings.UserOptions.SmartCardStolenFeeAmount(nmStolenCardAmount.Name)
        nmMaxReleaseBalance.Value = Globals.GlobalSettings.UserOptions.SmartCardMaxReleaseBalance(nmMaxReleaseBalance.Name)

        chkUseService.Checked = Globals.GlobalSettings.UserOptions.UseSmartCardService(chkUseService.Name)
        chkSmartCardReaderPresent.Checked = Globals.GlobalSettings.UserOptions.SmartCardReaderPresent(chkSmartCardReaderPresent.Name)

        LoadFundCombos()
        LoadPropertyGroupCombos()
        LoadInventoryCombos()



    End Sub


    ''' <summary>
    ''' SelectedItem is never Nothing after loading, because every loader first selects the blank
    ''' item at index 0. A stored ID that matches no entry is therefore saved back as 0.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Globals.GlobalSettings.UserOptions.SmartCardFundID() = cmbSmartCardFund.SelectedItem.DataValue
        Globals.GlobalSettings.UserOptions.SmartCardPropertyGroupID() = cmbSmartCardPropertyGroup.SelectedItem.DataValue
        Globals.GlobalSettings.UserOptions.SmartCardPropertyInventoryID() = cmbSmartCardInventory.SelectedItem.DataValue


        Globals.GlobalSettings.UserOptions.SmartCardDamageFundID() = cmbDamagesFund.SelectedItem.DataValue
        Globals.GlobalSettings.UserOptions.SmartCardDamagedFeeAmount() = nmDamagesFeeAmount.Value

        Globals.GlobalSettings.UserOptions.SmartCardLostFundID() = cmbLostCardFund.SelectedItem.DataValue
        Globals.GlobalSettings.UserOptions.SmartCardLostFeeAmount() = nmLostCardAmount.Value

        Globals.GlobalSettings.UserOptions.SmartCardStolenFundID() = cmbStolenCardFund.SelectedItem.DataValue
        Globals.GlobalSettings.UserOptions.SmartCardStolenFeeAmount() = nmStolenCardAmount.Value


        Globals.GlobalSettings.UserOptions.SmartCardMaxReleaseBalance() = nmMaxReleaseBalance.Value

        Globals.GlobalSettings.UserOptions.UseSmartCardService() = chkUseService.Checked
        Globals.GlobalSettings.UserOptions.SmartCardReaderPresent() = chkSmartCardReaderPresent.Checked
        ' Disposing closes the dialog straight after the writes. No check is made on the chosen
        ' values.
        Me.Dispose()

    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The site funds are sorted by Name and fed to four combos in one pass, so all four hold the
    ''' same entries in the same order.
    ''' </summary>
    Private Sub LoadFundCombos()
        Dim Fund As FinancialEntity
        Dim FundDropDown As New FinancialEntityList
        Dim i As Integer = 0
        Globals.GlobalSettings.SiteFunds.CopyInto(FundDropDown.BaseDataset, "", DataViewRowState.CurrentRows)
        FundDropDown.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        cmbSmartCardFund.Items.Clear()

        cmbDamagesFund.Items.Clear()
        cmbLostCardFund.Items.Clear()
        cmbStolenCardFund.Items.Clear()

        ' The first combo gets a ValueListItem, while the other three use Items.Add(value, text).
        ' Both forms give a blank entry with DataValue 0.
        Dim li As New Infragistics.Win.ValueListItem
        li.DisplayText = " "
        li.DataValue = 0

        cmbSmartCardFund.Items.Add(li)
        cmbDamagesFund.Items.Add(0, " ")
        cmbLostCardFund.Items.Add(0, " ")
        cmbStolenCardFund.Items.Add(0, " ")


        ' Because i is still 0 here, every combo starts on the blank item, and the loop moves a
        ' selection only when it finds a match.
        cmbSmartCardFund.SelectedIndex = i
        cmbDamagesFund.SelectedIndex = i
        cmbLostCardFund.SelectedIndex = i
        cmbStolenCardFund.SelectedIndex = i

        For Each Fund In FundDropDown
            li = New Infragistics.Win.ValueListItem
            li.DisplayText = Fund.DisplayName
            li.DataValue = Fund.EntityID

            cmbSmartCardFund.Items.Add(li)
            cmbDamagesFund.Items.Add(Fund.EntityID, Fund.DisplayName)
            cmbLostCardFund.Items.Add(Fund.EntityID, Fund.DisplayName)
            cmbStolenCardFund.Items.Add(Fund.EntityID, Fund.DisplayName)

            ' The +1 offset skips the blank item. For example, the third fund (i = 2) sits at
            ' index 3. If several funds matched, the last one would stay selected.
            If Globals.GlobalSettings.UserOptions.SmartCardFundID = Fund.EntityID Then cmbSmartCardFund.SelectedIndex = i + 1
            If Globals.GlobalSettings.UserOptions.SmartCardDamageFundID = Fund.EntityID Then cmbDamagesFund.SelectedIndex = i + 1
            If Globals.GlobalSettings.UserOptions.SmartCardLostFundID = Fund.EntityID Then cmbLostCardFund.SelectedIndex = i + 1
            If Globals.GlobalSettings.UserOptions.SmartCardStolenFundID = Fund.EntityID Then cmbStolenCardFund.SelectedIndex = i + 1

            i += 1
        Next
    End Sub
    Private Sub LoadPropertyGroupCombos()
        Dim i As Integer = 0
        Dim pg As PropertyGroup
        Dim PropertyGroupList As New PropertyGroupList
        PropertyGroupList.DBFind(PropertyGroupList.DBFindEnum.All, 0)

        Dim li As New Infragistics.Win.ValueListItem
        li.DisplayText = " "
        li.DataValue = 0
        cmbSmartCardPropertyGroup.Items.Add(li)
        cmbSmartCardPropertyGroup.SelectedIndex = i

        ' The filter keeps active groups that are facility-provided or inventory-tracked. It also
        ' keeps the stored group by its ID, so a saved choice that is inactive still appears and
        ' stays selected.
        PropertyGroupList.ActivateFilter("(IsActive = 1 AND (IsFacilityProvided = 1 OR IsInventoryTracked = 1)) OR PropertyGroupID = " & Globals.GlobalSettings.UserOptions.SmartCardPropertyGroupID, "GroupName ASC", DataViewRowState.CurrentRows)
        For Each pg In PropertyGroupList
            li = New Infragistics.Win.ValueListItem
            li.DisplayText = pg.GroupName
            li.DataValue = pg.PropertyGroupID
            cmbSmartCardPropertyGroup.Items.Add(li)

            If Globals.GlobalSettings.UserOptions.SmartCardPropertyGroupID = pg.PropertyGroupID Then cmbSmartCardPropertyGroup.SelectedIndex = i + 1

            i += 1
        Next

    End Sub
    Private Sub LoadInventoryCombos()
        Dim i As Integer = 0
        Dim pi As FinancialEntity
        Dim PropertyInventoryList As New FinancialEntityList
        ' Inventory entries come from a database query on the Inventory entity group. No sort is
        ' applied here, so they appear in the order the list returns them.
        PropertyInventoryList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, 0, False)

        Dim li As New Infragistics.Win.ValueListItem
        li.DisplayText = " "
        li.DataValue = 0
        cmbSmartCardInventory.Items.Add(li)
        cmbSmartCardInventory.SelectedIndex = i

        For Each pi In PropertyInventoryList
            li = New Infragistics.Win.ValueListItem
            li.DisplayText = pi.Name
            li.DataValue = pi.EntityID
            cmbSmartCardInventory.Items.Add(li)

            ' The same +1 offset applies here. With no match, the blank item stays selected and
            ' the save writes 0.
            If Globals.GlobalSettings.UserOptions.SmartCardPropertyInventoryID = pi.EntityID Then cmbSmartCardInventory.SelectedIndex = i + 1

            i += 1
        Next

    End Sub
End Class
