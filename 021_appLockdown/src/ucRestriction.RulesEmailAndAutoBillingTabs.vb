' Backs the rules, indigent email and auto-billing tabs of the restriction editor. A one-shot
' start timer loads restrictions, products and account lists and then calls UpdateDisplay, and a
' one-shot refresh timer reloads everything tied to the current Restriction: limits, price lists,
' customers, rules, indigent email status, funds and the facility choice. Tab changes and rule
' deletion are blocked until a restriction is saved, and while orders are posting. Most combos are
' rebuilt with a value-0 default item at index 0, so the selected index of a stored ID is found by
' counting added items. Auto-post day boxes can force and lock the matching active-day boxes.
Imports libLockdown
Imports clDatabase
Imports Infragistics.Win.UltraWinTabControl
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown.Globals


Partial Public Class ucRestriction
    Inherits System.Windows.Forms.UserControl

#Region "Class Private Variables"
#End Region

#Region "Form/Sheet Level Event Handlers"


    ''' <summary>
    ''' Deletes the rule in the first selected grid row after a Yes answer, then reloads and redraws
    ''' the rules grid.
    ''' </summary>
    Private Sub cmdDeleteRule_Click(sender As Object, e As EventArgs) Handles cmdDeleteRule.Click
        ' Checked before anything else so no rule changes while orders are posting.
        If GlobalSettings.UserOptions.BlockOrdering("") Then
            MsgBox("Orders are currently posting. Editing of Restrictions has been disabled.")
            Exit Sub
        End If

        Dim bAllowDelete As Boolean = True
        ' Refuses to delete the only remaining rule when IsAutoPostAutoAssignPost holds. Example:
        ' one row, auto-assign and auto-post checked, Monday auto-post checked, so the warning
        ' shows and nothing is deleted. The prompt that asks for a selection is not reached
        ' because a row is selected.
        If gridRules.Selected.Rows.Count > 0 AndAlso gridRules.Rows.Count = 1 AndAlso IsAutoPostAutoAssignPost() Then
            MsgBox("Auto posted (Dates tab) restrictions that are auto assigned (Restriction tab) and run on any given day (Dates tab) require at least one rule to be enabled.", MsgBoxStyle.Exclamation, "Rule Required")
            bAllowDelete = False
        End If

        If gridRules.Selected.Rows.Count > 0 Then
            If bAllowDelete Then
                Dim response As MsgBoxResult = MsgBox("Delete this assignment rule?", MsgBoxStyle.YesNoCancel)
                If response = MsgBoxResult.Yes Then
                    Dim rule As RestrictionRule
                    Dim ruleList As New RestrictionRuleList
                    ' Only the first selected row's RestrictionRuleID is looked up, so with
                    ' several rows selected only one rule is deleted.
                    ruleList.DBFind(1, gridRules.Selected.Rows(0).Cells("RestrictionRuleID").Value)

                    ' If the ID finds no rule, nothing is deleted, but the grid is still reloaded
                    ' below.
                    If ruleList.Count > 0 Then
                        rule = ruleList(0)
                        ' Delete is followed by DBUpdate; keep both calls together so the removal
                        ' reaches the database.
                        rule.Delete()
                        rule.DBUpdate()
                    End If

                    ' Reload before display so the grid shows what is now stored.
                    LoadRestrictionRules()
                    DisplayRules()
                End If
            End If
        Else
            MsgBox("Select an assignment rule by clicking on the row selector first.", MsgBoxStyle.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Only the tab keyed "Restriction" can always be opened; every other tab is cancelled while
    ''' Restriction is Nothing or still new, since the other tabs need a saved RestrictionID.
    ''' </summary>
    Private Sub UltraTabControl1_ActiveTabChanging(sender As Object, e As Infragistics.Win.UltraWinTabControl.ActiveTabChangingEventArgs) Handles war.ActiveTabChanging
        If e.Tab.Key = "Restriction" Then
            ' Allow tab to be selected.
        Else
            ' Do not allow tab change if user does not first enter a new restriction name and save
            If Restriction Is Nothing Then
                MsgBox("Please create and save a restriction first.")
                e.Cancel = True
            Else
                If Restriction.IsNew Then
                    MsgBox("Please save the restriction first.", MsgBoxStyle.Exclamation)
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

#End Region

#Region "Display/Refresh Procedures"

    ''' <summary>
    ''' Shows as many Location columns as ResidentLocationFields returns, up to four. Example: 2
    ''' shows Location1 and Location2 and hides Location3 and Location4; 0 or less hides all four; 5
    ''' or more shows all four.
    ''' </summary>
    Private Sub UpdateLocationDisplay()
        If GlobalSettings.UserOptions.ResidentLocationFields("") > 0 Then
            gridRules.DisplayLayout.Bands(0).Columns("Location1").Hidden = False
        Else
            gridRules.DisplayLayout.Bands(0).Columns("Location1").Hidden = True
        End If

        If GlobalSettings.UserOptions.ResidentLocationFields("") > 1 Then
            gridRules.DisplayLayout.Bands(0).Columns("Location2").Hidden = False
        Else
            gridRules.DisplayLayout.Bands(0).Columns("Location2").Hidden = True
        End If

        If GlobalSettings.UserOptions.ResidentLocationFields("") > 2 Then
            gridRules.DisplayLayout.Bands(0).Columns("Location3").Hidden = False
        Else
            gridRules.DisplayLayout.Bands(0).Columns("Location3").Hidden = True
        End If

        If GlobalSettings.UserOptions.ResidentLocationFields("") > 3 Then
            gridRules.DisplayLayout.Bands(0).Columns("Location4").Hidden = False
        Else
            gridRules.DisplayLayout.Bands(0).Columns("Location4").Hidden = True
        End If
    End Sub

    Private Sub timStart_Tick(sender As Object, e As EventArgs) Handles timStart.Tick
        ' Disabled first so the tick runs once.
        timStart.Enabled = False
        war.SelectedTab = war.Tabs(0)

        ' The restriction list is rebuilt on each start.
        Restrictions = New RestrictionList
        Restrictions.dbfind(2, "0")

        GlobalSettings.LoadSiteProducts()
        ' Products and ProductGroups come from GlobalSettings, so LoadSiteProducts must run before
        ' these lines.
        Products = GlobalSettings.siteproducts
        ProductGroups = GlobalSettings.SiteProductGroups

        _PropertyGroups.DBFind(2, 0)

        ' The scan reject box is shown only when the user option allows it.
        If GlobalSettings.UserOptions.ScanRejectRestrictions("") Then
            chkScanReject.Visible = True
        Else
            chkScanReject.Visible = False
        End If

        LoadTotalTypes()
        ' The account combos get their items here too: only choosing a listed restriction loaded
        ' them, and New, on a site with none yet, resets them to No Override.
        LoadBankAccounts()
        ' Runs last so the display uses the lists loaded above.
        UpdateDisplay()
    End Sub

    Private Sub timRefresh_Tick(sender As Object, e As EventArgs) Handles timRefresh.Tick
        ' One-shot, like timStart.
        timRefresh.Enabled = False
        ' A fresh list each time, so with no Restriction the limits are empty rather than left
        ' from the last restriction.
        RestrictionLimits = New RestrictionLimitList
        If Not Restriction Is Nothing Then RestrictionLimits.DBFind(3, Restriction.RestrictionID)
        DisplayPricelists()
        DisplayCustomerSites()

        ' Must precede LoadIndigentEmailStatusDropDown, which reads RestrictionRules to pick its
        ' selection.
        LoadRestrictionRules()
        LoadIndigentEmailStatusDropDown()

        DisplayRestrictionLimits()
        LoadFundRestrictions()

        Dim item As Infragistics.Win.ValueListItem
        Dim itemEnum As Infragistics.Win.ValueListItemEnumerator = cmbFacility.Items.GetEnumerator

        ' Selects the facility item whose DataValue equals Restriction.FacilityID. With no match
        ' the current selection stays; with several matches the last one wins.
        Do While itemEnum.MoveNext
            item = itemEnum.Current
            If Not Restriction Is Nothing AndAlso item.DataValue = Restriction.FacilityID Then
                cmbFacility.SelectedItem = item
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Adds "&lt;All&gt;" (value 0) and then, only when more than one facility is found, shows the
    ''' combo and appends each facility. Example: one facility leaves the label and combo hidden
    ''' with "&lt;All&gt;" selected.
    ''' </summary>
    Private Sub LoadFacilityList()
        Dim vli As New Infragistics.Win.ValueListItem
        vli.DisplayText = "<All>"
        vli.DataValue = 0
        cmbFacility.Items.Add(vli)

        Dim fl As New FacilityList
        fl.DBFind(3, 0, True)

        If fl.Count > 1 Then
            lblFacility.Visible = True
            cmbFacility.Visible = True

            'add to combo
            vli = New Infragistics.Win.ValueListItem
            For i As Integer = 0 To fl.Count - 1
                vli = New Infragistics.Win.ValueListItem
                With fl(i)
                    vli.DisplayText = .Name
                    vli.DataValue = .FacilityID
                End With
                cmbFacility.Items.Add(vli)
            Next

        Else
            lblFacility.Visible = False
            cmbFacility.Visible = False
            cmbFacility.SelectedIndex = 0
        End If
    End Sub
    Private Sub cmbPeriodType_SelectionChanged(sender As Object, e As EventArgs) Handles cmbPeriodType.SelectionChanged
        ' The period headers depend on the chosen period type, so they are redrawn on each change.
        DisplayPeriodHeaders()
    End Sub


#End Region

#Region "Printing/Viewing Functions"

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        ' Print and View differ only in the destination passed to RunReports.
        RunReports(modPrinting.ViewPrintEnum.Print)
    End Sub

    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click
        RunReports(modPrinting.ViewPrintEnum.View)
    End Sub
    Private Sub RunReports(ByVal Destination As modPrinting.ViewPrintEnum)
        ' Reports on the restriction now loaded in the control.
        modReports.RunRestrictionAssignmentReport(Destination, _Restriction)
    End Sub

#End Region

#Region "gridRestrictionFunds Events"
    ''' <summary>
    ''' Fills the fund row from the stored RestrictionFund only on first initialization, not on
    ''' ReInitialize. Cells in edit mode are skipped so a value being typed is not overwritten. A
    ''' negative stored percent shows as blank: -1 gives "", 25 gives 25.
    ''' </summary>
    Private Sub gridRestrictionFunds_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridRestrictionFunds.InitializeRow
        If e.ReInitialize = False Then
            Dim rf As RestrictionFund
            ' With no _Restriction, rf stays Nothing and the row keeps its own values.
            If Not _Restriction Is Nothing Then rf = _RestrictionFunds.Find(_Restriction.RestrictionID, e.Row.Cells("EntityID").Value)

            If Not rf Is Nothing Then
                e.Row.Cells("NoBilling").Value = rf.NoBilling
                e.Row.Cells("BillWarning").Value = rf.BillWarning
                If Not e.Row.Cells("RestrictionCollectPercentInitial").IsInEditMode Then
                    If rf.CollectPercentInitial < 0 Then
                        e.Row.Cells("RestrictionCollectPercentInitial").Value = ""
                    Else
                        e.Row.Cells("RestrictionCollectPercentInitial").Value = rf.CollectPercentInitial
                    End If
                End If
                If Not e.Row.Cells("RestrictionCollectPercentOverTime").IsInEditMode Then
                    If rf.CollectPercentOverTime < 0 Then
                        e.Row.Cells("RestrictionCollectPercentOverTime").Value = ""
                    Else
                        e.Row.Cells("RestrictionCollectPercentOverTime").Value = rf.CollectPercentOverTime
                    End If
                End If

                If Not e.Row.Cells("RestrictionPayrollChargePercent").IsInEditMode Then
                    If rf.PayrollChargePercent < 0 Then
                        e.Row.Cells("RestrictionPayrollChargePercent").Value = ""
                    Else
                        e.Row.Cells("RestrictionPayrollChargePercent").Value = rf.PayrollChargePercent
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region "Restriction Rules Tab"

    '3.3.09 Populates pricelist dropdown
    Private Sub DisplayPricelists()
        ' Fills the price list combo with "<Default>" (0) at index 0, then active lists by name,
        ' plus the restriction's current list even if it is inactive. iCurrent is the index the
        ' next added item will get. Example: Default, A (active), B (inactive, selected) puts B at
        ' index 2.
        Dim pll As New PriceListList
        Dim pl As PriceList
        pll.DBFind(PriceListList.DBFindEnum.All, 0)
        pll.ActivateFilter("", "Name ASC")

        Dim iCurrent, iSelectedID As Integer
        cmbPricelist.Items.Clear()

        'Must include FIRST one 
        If Restriction Is Nothing Then
            ' -1 matches no price list, so with no restriction only active lists are added and
            ' "<Default>" is chosen.
            iSelectedID = -1
        Else
            iSelectedID = Restriction.PriceListID
        End If

        Dim vli As New Infragistics.Win.ValueListItem
        vli.DisplayText = "<Default>"
        vli.DataValue = 0
        cmbPricelist.Items.Add(vli)

        iCurrent += 1

        For Each pl In pll
            If pl.IsActive Or pl.PriceListID = iSelectedID Then
                vli = New Infragistics.Win.ValueListItem
                vli.DisplayText = pl.Name
                vli.DataValue = pl.PriceListID
                cmbPricelist.Items.Add(vli)
                ' Selects the restriction's list at the index it was just given.
                If pl.PriceListID = iSelectedID Then cmbPricelist.SelectedIndex = iCurrent
                iCurrent += 1
            End If
        Next
        ' With no match the index is below 1, so "<Default>" is selected.
        If cmbPricelist.SelectedIndex < 1 Then cmbPricelist.SelectedIndex = 0
    End Sub

    '3.3.09 Customers
    Private Sub DisplayCustomerSites()
        ' Same pattern as DisplayPricelists for customer entities: "<Default>" (0) first, then
        ' active customers by name plus the restriction's current customer site even if inactive.
        Dim fel As New FinancialEntityList
        fel.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
        fel.ActivateFilter("", "Name ASC")

        Dim iCurrent, iSelectedID As Integer

        cmbSiteCustomer.Items.Clear()

        'Must include FIRST one 
        If Restriction Is Nothing Then
            ' -1 matches no entity, so "<Default>" is chosen when no restriction is loaded.
            iSelectedID = -1
        Else
            iSelectedID = Restriction.CustomerSiteID
        End If

        Dim vli As New Infragistics.Win.ValueListItem
        vli.DisplayText = "<Default>"
        vli.DataValue = 0
        cmbSiteCustomer.Items.Add(vli)

        iCurrent += 1

        For Each fe As FinancialEntity In fel
            If fe.IsActive Or fe.EntityID = iSelectedID Then
                vli = New Infragistics.Win.ValueListItem
                vli.DisplayText = fe.Name
                vli.DataValue = fe.EntityID
                cmbSiteCustomer.Items.Add(vli)
                If fe.EntityID = iSelectedID Then cmbSiteCustomer.SelectedIndex = iCurrent
                iCurrent += 1
            End If
        Next
        ' No matching customer leaves the index below 1, so fall back to "<Default>".
        If cmbSiteCustomer.SelectedIndex < 1 Then
            cmbSiteCustomer.SelectedIndex = 0
        End If
    End Sub

#End Region

#Region "gridRules (Restriction Rules) Events"
    Private Sub gridRules_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridRules.InitializeLayout
        ' The dropdowns are rebuilt each time the grid's layout is initialized.
        CreateGridDropdown()
    End Sub

#End Region

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click

        ' Starting a process with a web address as FileName relies on shell execution to open the
        ' help page in the default browser.
        Dim process As New System.Diagnostics.Process
        process.StartInfo.FileName = "http://www.vendorhelp.example/help/Resident%20Restrictions.html"
        process.Start()


    End Sub

    ''' <summary>
    ''' Both combos get "No Override" (0) at index 0, then each account in the same order, so iCalc
    ''' is each account's index in both. Example: accounts 10 and 20 with primary 20 select index 2;
    ''' a savings ID of 99 matches nothing and stays on "No Override".
    ''' </summary>
    Private Sub LoadBankAccounts()
        _BankAccounts.DBFind(2, 0, True)


        cmbBankAccount.Items.Clear()
        cmbSavingsAccount.Items.Clear()

        cmbBankAccount.Items.Add(0, "No Override")
        cmbSavingsAccount.Items.Add(0, "No Override")

        ' Set before the loop so an unmatched or missing account ID leaves "No Override" chosen.
        cmbBankAccount.SelectedIndex = 0
        cmbSavingsAccount.SelectedIndex = 0

        Dim iCalc As Integer
        For Each ba As BankAccount In _BankAccounts
            iCalc += 1
            cmbBankAccount.Items.Add(ba.BankAccountID, ba.AccountName)
            cmbSavingsAccount.Items.Add(ba.BankAccountID, ba.AccountName)

            ' With no restriction both combos stay on "No Override".
            If Not Restriction Is Nothing Then
                If ba.BankAccountID = _Restriction.PrimaryBankAccountID Then
                    cmbBankAccount.SelectedIndex = iCalc
                End If
                If ba.BankAccountID = _Restriction.PrimarySavingsBankAccountID Then
                    cmbSavingsAccount.SelectedIndex = iCalc
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Lists active non-bond site funds by name after a "No Billing" (0) item, selecting the fund
    ''' whose EntityID equals Restriction.AutoBillingFundID. Restriction is read without a check, so
    ''' it must be set first.
    ''' </summary>
    Private Sub LoadFunds()
        Dim fel As New FinancialEntityList

        fel.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.SiteFund)
        fel.ActivateFilter("IsActive = 1 and IsBondFund = 0", "Name ASC")


        Dim vli As New Infragistics.Win.ValueListItem
        cmbAutoBillingFund.Items.Clear()


        '0 = no billing fund selected
        vli.DisplayText = "No Billing"
        vli.DataValue = 0
        cmbAutoBillingFund.Items.Add(vli)
        ' Selected first so an unmatched fund ID leaves "No Billing".
        cmbAutoBillingFund.SelectedItem = vli

        For Each fe As FinancialEntity In fel
            vli = New Infragistics.Win.ValueListItem
            vli.DisplayText = fe.Name
            vli.DataValue = fe.EntityID
            cmbAutoBillingFund.Items.Add(vli)
            If Restriction.AutoBillingFundID = fe.EntityID Then cmbAutoBillingFund.SelectedItem = vli
        Next

    End Sub

#Region "Tab 3:  Indigent Email Restriction"

    ''' <summary>
    ''' Builds three fixed items at indices 0, 1 and 2, then picks one from the loaded rules.
    ''' </summary>
    Private Sub LoadIndigentEmailStatusDropDown()
        Dim vli As New Infragistics.Win.ValueListItem

        cmbIndigentEmailStatus.Items.Clear()

        vli.DisplayText = "Not Applicable"
        vli.DataValue = RestrictionRule.IndigentEmailStatusOptions.NotApplicable
        cmbIndigentEmailStatus.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Indigent Email Restriction"
        vli.DataValue = RestrictionRule.IndigentEmailStatusOptions.Email
        cmbIndigentEmailStatus.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Indigent Email Item Restriction"
        vli.DataValue = RestrictionRule.IndigentEmailStatusOptions.Item
        cmbIndigentEmailStatus.Items.Add(vli)


        ' Each rule whose IEDays is numeric and at least 0 clears _CheckIndigentEmailStatus and
        ' selects index 2 if IndigentEmail is set, else index 1; later rules overwrite earlier
        ' ones. Example: IEDays 3 with IndigentEmail True selects index 2. With no such rule, no
        ' selection is made here.
        For Each rule As RestrictionRule In RestrictionRules
            If IsNumeric(rule.IEDays) Then
                If rule.IEDays >= 0 Then
                    _CheckIndigentEmailStatus = False
                    If rule.IndigentEmail Then
                        cmbIndigentEmailStatus.SelectedIndex = 2
                    Else
                        cmbIndigentEmailStatus.SelectedIndex = 1
                    End If
                End If
            End If
        Next

    End Sub

#End Region

#Region "Tab 4: Auto Billing"

    ''' <summary>
    ''' Adds the four frequencies in a fixed order, then uses AutoBillingFundFrequency directly as a
    ''' list position, not as a DataValue. The stored value must fall in 0 to 3 in the order Daily,
    ''' Weekly, Bi-Weekly, Monthly.
    ''' </summary>
    Private Sub LoadAutoTransFrequency()
        Dim vli As New Infragistics.Win.ValueListItem

        cmbAutobillingFrequency.Items.Clear()

        vli.DisplayText = "Daily"
        vli.DataValue = AutoTransaction.PeriodTypeEnum.daily
        cmbAutobillingFrequency.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Weekly"
        vli.DataValue = AutoTransaction.PeriodTypeEnum.weekly
        cmbAutobillingFrequency.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Bi-Weekly"
        vli.DataValue = AutoTransaction.PeriodTypeEnum.biWeekly
        cmbAutobillingFrequency.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Monthly"
        vli.DataValue = AutoTransaction.PeriodTypeEnum.monthly
        cmbAutobillingFrequency.Items.Add(vli)


        cmbAutobillingFrequency.SelectedIndex = Restriction.AutoBillingFundFrequency

    End Sub

#End Region


    Private Sub lblImportProductLimits_Click(sender As Object, e As EventArgs) Handles lblImportProductLimits.Click
        ' Only a Yes answer imports; No and Cancel both leave the grid as it is.
        If MessageBox.Show("Importing Limits may overwrite existing values.  Are you sure?", "", MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then
            Dim filename As String = OpenFileDialogPath("Select a file to Import", "")
            ' An empty filename skips the import. OrderCode is passed as the key column for the
            ' products grid.
            If filename <> "" Then GridImporter.Import(filename, Me.gridProducts, "OrderCode")
        End If
    End Sub

    '3.30.09 Auto posted, auto assigned restrictions that run on any day require a rule
    Private Function IsAutoPostAutoAssignPost() As Boolean
        ' True only when auto-assign and auto-post are both checked, rules are loaded, and at
        ' least one auto-post day is checked. Example: both boxes checked with only Sunday
        ' auto-post gives True; no days gives False.
        If chkAutoAssign.Checked AndAlso chkAutoPost.Checked AndAlso Not RestrictionRules Is Nothing Then
            If chkAPMonday.Checked Or chkAPTuesday.Checked Or chkAPWednesday.Checked Or chkAPThursday.Checked Or chkAPFriday.Checked Or chkAPSaturday.Checked Or chkAPSunday.Checked Then
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub chkRemoveOnRelease_CheckedChanged(sender As Object, e As EventArgs) Handles chkRemoveOnRelease.CheckedChanged

    End Sub

    ''' <summary>
    ''' Shared by both vending boxes. While either is checked, the only-post-within and auto-post
    ''' boxes are cleared and disabled; unchecking both re-enables them but leaves them cleared.
    ''' </summary>
    Private Sub chkApplyVendingOnly_CheckedChanged(sender As Object, e As EventArgs) Handles chkApplyVendingOnly.CheckedChanged, chkNoVending.CheckedChanged
        ' Changing Checked here can raise chkOnlyPostItemsWithin_CheckedChanged, which clears the
        ' vending boxes in turn; keep that chain in mind when editing either handler.
        chkOnlyPostItemsWithin.Checked = False
        chkOnlyPostItemsWithin.Enabled = Not (chkApplyVendingOnly.Checked Or chkNoVending.Checked)
        chkAutoPost.Checked = False
        chkAutoPost.Enabled = Not (chkApplyVendingOnly.Checked Or chkNoVending.Checked)
    End Sub

    ''' <summary>
    ''' Mirrors the vending handler. While auto-post or only-post-within is checked, both vending
    ''' boxes are cleared and disabled. This runs only on this box's change, not on chkAutoPost's.
    ''' </summary>
    Private Sub chkOnlyPostItemsWithin_CheckedChanged(sender As Object, e As EventArgs) Handles chkOnlyPostItemsWithin.CheckedChanged
        chkApplyVendingOnly.Checked = False
        chkApplyVendingOnly.Enabled = Not (chkAutoPost.Checked Or chkOnlyPostItemsWithin.Checked)
        chkNoVending.Checked = False
        chkNoVending.Enabled = Not (chkAutoPost.Checked Or chkOnlyPostItemsWithin.Checked)
    End Sub

    Private Sub UltraTabPageControl9_Paint(sender As Object, e As PaintEventArgs) Handles UltraTabPageControl9.Paint

    End Sub

#Region "Auto Post Autoassign 3.3.09"
    ''' <summary>
    ''' When EnforceDayOnAutoPostDay is on, checking an auto-post day checks and locks the matching
    ''' active day. Unchecking it unlocks the day and restores the restriction's saved value, so
    ''' Restriction must be set. With the option off nothing happens.
    ''' </summary>
    Private Sub chkAPMonday_CheckedChanged(sender As Object, e As EventArgs) Handles chkAPMonday.CheckedChanged
        If GlobalSettings.UserOptions.EnforceDayOnAutoPostDay("") Then
            If chkAPMonday.Checked Then
                chkMonday.Checked = True
                chkMonday.Enabled = False
            Else
                chkMonday.Enabled = True
                chkMonday.Checked = Restriction.IsActiveMonday
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Monday, applied to Tuesday.
    ''' </summary>
    Private Sub chkAPTuesday_CheckedChanged(sender As Object, e As EventArgs) Handles chkAPTuesday.CheckedChanged
        If GlobalSettings.UserOptions.EnforceDayOnAutoPostDay("") Then
            If chkAPTuesday.Checked Then
                chkTuesday.Checked = True
                chkTuesday.Enabled = False
            Else
                chkTuesday.Enabled = True
                chkTuesday.Checked = Restriction.IsActiveTuesday
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Monday, applied to Wednesday.
    ''' </summary>
    Private Sub chkAPWednesday_CheckedChanged(sender As Object, e As EventArgs) Handles chkAPWednesday.CheckedChanged
        If GlobalSettings.UserOptions.EnforceDayOnAutoPostDay("") Then
            If chkAPWednesday.Checked Then
                chkWednesday.Checked = True
                chkWednesday.Enabled = False
            Else
                chkWednesday.Enabled = True
                chkWednesday.Checked = Restriction.IsActiveWednesday
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Monday, applied to Thursday.
    ''' </summary>
    Private Sub chkAPThursday_CheckedChanged(sender As Object, e As EventArgs) Handles chkAPThursday.CheckedChanged
        If GlobalSettings.UserOptions.EnforceDayOnAutoPostDay("") Then
            If chkAPThursday.Checked Then
                chkThursday.Checked = True
                chkThursday.Enabled = False
            Else
                chkThursday.Enabled = True
                chkThursday.Checked = Restriction.IsActiveThursday
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Monday, applied to Friday.
    ''' </summary>
    Private Sub chkAPFriday_CheckedChanged(sender As Object, e As EventArgs) Handles chkAPFriday.CheckedChanged
        If GlobalSettings.UserOptions.EnforceDayOnAutoPostDay("") Then
            If chkAPFriday.Checked Then
                chkFriday.Checked = True
                chkFriday.Enabled = False
            Else
                chkFriday.Enabled = True
                chkFriday.Checked = Restriction.IsActiveFriday
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Monday, applied to Saturday.
    ''' </summary>
    Private Sub chkAPSaturday_CheckedChanged(sender As Object, e As EventArgs) Handles chkAPSaturday.CheckedChanged
        If GlobalSettings.UserOptions.EnforceDayOnAutoPostDay("") Then
            If chkAPSaturday.Checked Then
                chkSaturday.Checked = True
                chkSaturday.Enabled = False
            Else
                chkSaturday.Enabled = True
                chkSaturday.Checked = Restriction.IsActiveSaturday
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Monday, applied to Sunday; restores IsActiveSunday when auto-post is unchecked.
    ''' </summary>
    Private Sub chkAPSunday_CheckedChanged(sender As Object, e As EventArgs) Handles chkAPSunday.CheckedChanged
        If GlobalSettings.UserOptions.EnforceDayOnAutoPostDay("") Then
            If chkAPSunday.Checked Then
                chkSunday.Checked = True
                chkSunday.Enabled = False
            Else
                chkSunday.Enabled = True
                chkSunday.Checked = Restriction.IsActiveSunday
            End If
        End If
    End Sub
#End Region

End Class
