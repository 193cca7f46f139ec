' Edits one user's permission flags and group memberships (group membership only when the user is
' not a group template) through check boxes. The constructor fills the group check list once;
' SetUser must then be called to bind the User and the assignment list that the caller passes in
' and to show their current state. Save copies every check box onto the bound User with
' SetSecurity, rebuilds the assignment list from the checked groups, and closes. No database write
' happens here, and Close leaves both objects untouched.
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class frmUserSecurity
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' The group list is created here but only filled after InitializeComponent, because
        ' LoadGroupList adds items to clbGroups, which exists only once the designer code has run.
        _UserGroups = New UserList()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _UserGroups.DBFind(UserList.DBFindEnum.AllGroups, 0)
        ' An empty filter keeps every group, sorted by Username, and only current rows are kept,
        ' so deleted rows are excluded. LoadGroupList enumerates _UserGroups right after this
        ' call.
        _UserGroups.ActivateFilter("", "Username ASC", DataViewRowState.CurrentRows)
        ' This runs only once, so the index of each clbGroups item stays fixed. DisplayGroupList
        ' and SetGroupAssignments both rely on that index when they read or set check states.
        LoadGroupList()

    End Sub
    ''' <summary>
    ''' Stores the caller's user and assignment list, which later edits work on, then fills the
    ''' controls. It always returns Nothing. Call it before Save is possible, or
    ''' UpdateUserSecurityToken would work with an unset _User.
    ''' </summary>
    Function SetUser(ByRef User As User, ByRef GroupAssignments As UserGroupAssignmentList)
        _User = User
        _GroupAssignments = GroupAssignments
        ' The stash boxes are only hidden when the option is off. UpdateUserSecurityToken still
        ' writes whatever Checked value they hold.
        chkStashTransactions.Visible = GlobalSettings.UserOptions.EnableCashDrawerStashing
        chkUnstashTransactions.Visible = GlobalSettings.UserOptions.EnableCashDrawerStashing
        DisplayUserSecurity()
        DisplayGroupList()
        ' Resets the access level choice to the first entry on every call. Setting index 0 throws
        ' ArgumentOutOfRangeException if the combo box has no items.
        cmbAccessLevel.SelectedIndex = 0

        ' The group list is still filled and checked for a template, and Save still rebuilds the
        ' assignments from the check boxes even though the tab is hidden.
        If _User.IsGroupTemplate Then UltraTabControl1.Tabs("SecurityGroups").Visible = False 'If the user is a template, disable the security group assignment tab

        Return Nothing
    End Function

    Private Sub LoadGroupList()

        ' Each group is added as its User object, unchecked, so later code can cast an item back
        ' to User to read its UserID.
        For Each u As User In _UserGroups
            clbGroups.Items.Add(u, False)
        Next

    End Sub

    ''' <summary>
    ''' Checks each group whose UserID is found in _GroupAssignments. It only ever sets Checked and
    ''' never unchecks, so it depends on LoadGroupList starting every item unchecked. If SetUser
    ''' were called twice, checks from the first user would remain.
    ''' </summary>
    Private Sub DisplayGroupList()

        Dim ga As UserGroupAssignment

        For i As Integer = 0 To clbGroups.Items.Count - 1

            ' The lookup is by UserID using the group's own UserID. A Nothing result leaves the
            ' box as it is.
            ga = _GroupAssignments.Find(UserGroupAssignmentList.FindEnum.ByUserID, CType(clbGroups.Items.Item(i), User).UserID)

            If Not ga Is Nothing Then
                clbGroups.SetItemCheckState(i, CheckState.Checked)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the assignment list from scratch: Clear empties it, then each checked group adds
    ''' one new entry. For example, with groups A, B and C where B and C are checked, the list ends
    ''' with two entries holding the GroupIDs of B and C. Only GroupID is set here.
    ''' </summary>
    Private Sub SetGroupAssignments()

        Dim u As User
        ' The counter runs alongside For Each over Items, so i is always the index of u, which
        ' GetItemCheckState needs.
        Dim i As Integer = 0
        Dim ga As UserGroupAssignment

        _GroupAssignments.Clear()

        For Each u In clbGroups.Items

            ' Any state other than Unchecked counts, so an Indeterminate box also creates an
            ' assignment.
            If clbGroups.GetItemCheckState(i) <> CheckState.Unchecked Then

                ga = _GroupAssignments.NewUserGroupAssignment()
                ga.GroupID = CInt(u.UserID)

            End If

            ' This must advance on every item, checked or not, or the check state would be read
            ' from the wrong row.
            i = i + 1

        Next

    End Sub

    ''' <summary>
    ''' Closes without saving, so flags and assignments keep whatever values they had before the
    ''' form opened.
    ''' </summary>
    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click

        Me.Close()

    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click

        ' The flags are copied while the form is still open, so the check boxes still hold the
        ' edited values when they are read.
        UpdateUserSecurityToken()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Each SetSecurity call writes a flag from one check box, passing both True and False, so
    ''' clearing a box removes a flag that was granted before. A flag with no line here is never
    ''' changed by this form. The order of the flag calls does not matter, but SetGroupAssignments
    ''' comes last.
    ''' </summary>
    Private Sub UpdateUserSecurityToken()

        'Setting User Token Flgs
        _User.SetSecurity(User.UserAccessFlag.IsAdmin, chkAdmin.Checked)
        ' The IsManager flag is taken from chkProgramOptions, not from a box named after managers.
        _User.SetSecurity(User.UserAccessFlag.IsManager, chkProgramOptions.Checked)

        _User.SetSecurity(User.UserAccessFlag.CashDisburse, chkCashDisburse.Checked)
        _User.SetSecurity(User.UserAccessFlag.CashDrawerEdit, chkCashDrawer.Checked)
        _User.SetSecurity(User.UserAccessFlag.CheckReconcile, chkCheckReconcile.Checked)
        _User.SetSecurity(User.UserAccessFlag.Checks, chkChecks.Checked)
        _User.SetSecurity(User.UserAccessFlag.OffsiteCreditEntry, chkOffsiteCreditEntry.Checked)
        _User.SetSecurity(User.UserAccessFlag.OffsiteCreditPost, chkOffsiteCreditPosting.Checked)
        _User.SetSecurity(User.UserAccessFlag.OffsiteWebCreditPosting, chkOffsiteWebCreditPosting.Checked)
        _User.SetSecurity(User.UserAccessFlag.OnsiteCreditEntry, chkOnsiteCreditEntry.Checked)
        _User.SetSecurity(User.UserAccessFlag.OnsiteCreditPost, chkOnsiteCreditPosting.Checked)
        _User.SetSecurity(User.UserAccessFlag.Deposit, chkDeposits.Checked)
        _User.SetSecurity(User.UserAccessFlag.EditResidents, chkResidentEdit.Checked)
        _User.SetSecurity(User.UserAccessFlag.ResidentIDEditing, chkResIDEdit.Checked)
        _User.SetSecurity(User.UserAccessFlag.ViewResidents, chkResidentView.Checked)
        _User.SetSecurity(User.UserAccessFlag.FundSweep, chkFundSweep.Checked)
        _User.SetSecurity(User.UserAccessFlag.ImportExport, chkImportExport.Checked)
        _User.SetSecurity(User.UserAccessFlag.Restrictions, chkRestrictions.Checked)
        _User.SetSecurity(User.UserAccessFlag.AbandonedAccountForfeitures, chkAbandonedAccountForfeitures.Checked)
        _User.SetSecurity(User.UserAccessFlag.CollectionAgencyDebtTransfer, chkCollectionAgencyDebtTransfer.Checked)
        _User.SetSecurity(User.UserAccessFlag.PreBooking, chkPreBooking.Checked)
        _User.SetSecurity(User.UserAccessFlag.PreBookingDisburse, chkPreBookingDisburse.Checked)
        _User.SetSecurity(User.UserAccessFlag.PreBookingVoid, chkPreBookingVoid.Checked)
        ' The mass commissary credit flag is grouped with the pre-booking flags here but has its
        ' own check box.
        _User.SetSecurity(User.UserAccessFlag.MassCommissaryCredit, chkMassCommissaryCredit.Checked)
        'Setting UserToken Flgs
        _User.SetSecurity(User.UserAccessFlag.MoneyCount, chkMoneyCount.Checked)

        _User.SetSecurity(User.UserAccessFlag.OffsiteOrderEntry, chkOffsiteOrderEntry.Checked)
        _User.SetSecurity(User.UserAccessFlag.OffsiteOrderPost, chkOffsiteOrderPosting.Checked)

        _User.SetSecurity(User.UserAccessFlag.OnsiteOrderEntry, chkOnsiteOrderEntry.Checked)
        _User.SetSecurity(User.UserAccessFlag.OnsiteOrderPost, chkOnsiteOrderPosting.Checked)

        _User.SetSecurity(User.UserAccessFlag.ReceiveMoney, chkReceiveMoney.Checked)
        _User.SetSecurity(User.UserAccessFlag.Release, chkRelease.Checked)
        _User.SetSecurity(User.UserAccessFlag.ReleaseChecks, chkReleaseChecks.Checked)
        _User.SetSecurity(User.UserAccessFlag.SiteFundEdit, chkSiteFunds.Checked)
        'Setting SuperVisor Flgs
        _User.SetSecurity(User.UserAccessFlag.UserUpdate, chkUserEdit.Checked)
        ' From here on, several flags share a check box name that differs from the flag name, for
        ' example FixAnyoneTrans comes from chkFixAnyTransaction, so match each pair by this line
        ' and not by spelling.
        _User.SetSecurity(User.UserAccessFlag.Billing, chkBilling.Checked)
        _User.SetSecurity(User.UserAccessFlag.ResidentReports, chkResidentReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.TransactionReports, chkTransactionReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.FinancialReports, chkFinancialReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.OrderReports, chkOrderReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.FixMyTrans, chkFixMyTransactions.Checked)
        _User.SetSecurity(User.UserAccessFlag.FixAnyoneTrans, chkFixAnyTransaction.Checked)
        _User.SetSecurity(User.UserAccessFlag.Inventory, chkSiteInventory.Checked)
        _User.SetSecurity(User.UserAccessFlag.CreditCards, chkCreditCards.Checked)
        _User.SetSecurity(User.UserAccessFlag.FundBilling, chkFundBilling.Checked)
        _User.SetSecurity(User.UserAccessFlag.FundCashDisburse, chkFundCashDisburse.Checked)
        _User.SetSecurity(User.UserAccessFlag.FundChecks, chkFundChecks.Checked)
        _User.SetSecurity(User.UserAccessFlag.FundReceiveMoney, chkFundReceiveMoney.Checked)
        _User.SetSecurity(User.UserAccessFlag.PerDiemManagement, chkPerDiem.Checked)
        _User.SetSecurity(User.UserAccessFlag.ATMManagement, chkATMManagement.Checked)
        _User.SetSecurity(User.UserAccessFlag.ATMMoneyCount, chkATMMoneyCount.Checked)
        _User.SetSecurity(User.UserAccessFlag.VerifyOrders, chkVerifyOrders.Checked)


        ' Automatic transaction waivers stand on their own between the fund flags and the
        ' inventory flags.
        _User.SetSecurity(User.UserAccessFlag.AutoTransactionWaivers, chkAutoTransWaivers.Checked)

        ' Each inventory flag below is read from a chkInv-prefixed box, except
        ' InventoryReorderPoints, whose box has no such prefix.
        _User.SetSecurity(User.UserAccessFlag.ProductEditing, chkInvProductEditingUI.Checked)
        _User.SetSecurity(User.UserAccessFlag.CreateProducts, chkInvCreateProducts.Checked)
        _User.SetSecurity(User.UserAccessFlag.PurchaseOrders, chkInvPurchaseOrders.Checked)
        _User.SetSecurity(User.UserAccessFlag.InventoryAdjustments, chkInvInventoryAdjustments.Checked)
        _User.SetSecurity(User.UserAccessFlag.InventoryReports, chkInvInventoryReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.InvTransactionReports, chkInvTransactionReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.InvSalesReports, chkInvSalesReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.CustomerSiteEditing, chkInvCustomerEditUI.Checked)
        _User.SetSecurity(User.UserAccessFlag.CustomerOrders, chkInvCustomerOrderUI.Checked)
        _User.SetSecurity(User.UserAccessFlag.CustomerPrices, chkInvCustomerPricesUI.Checked)
        _User.SetSecurity(User.UserAccessFlag.PriceListImport, chkINVCustomerPricesImport.Checked)
        _User.SetSecurity(User.UserAccessFlag.CustomerInvoiceReports, chkInvCustomerInvoiceReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.InventoryVendors, chkInvVendors.Checked)

        _User.SetSecurity(User.UserAccessFlag.InventoryReorderPoints, chkInventoryReorderPoints.Checked) 'Security for Enable Editing Reorder Points in Edit Term Shortage Maximum dialog in Inventory

        'Class Settings
        _User.SetSecurity(User.UserAccessFlag.ChangeOwnPassword, chkChangeOwnPassword.Checked)

        _User.SetSecurity(User.UserAccessFlag.DebtWriteOffs, chkDebtWriteOff.Checked)
        _User.SetSecurity(User.UserAccessFlag.BondAgencyEdit, chkBondAgencyEditing.Checked)
        _User.SetSecurity(User.UserAccessFlag.BondEdit, chkBondEditing.Checked)
        _User.SetSecurity(User.UserAccessFlag.BondPayments, chkBondPayments.Checked)
        _User.SetSecurity(User.UserAccessFlag.BondView, chkBondViewing.Checked)
        _User.SetSecurity(User.UserAccessFlag.BondRefunds, chkBondRefund.Checked)
        _User.SetSecurity(User.UserAccessFlag.ScheduledPayments, chkScheduledPayments.Checked)
        _User.SetSecurity(User.UserAccessFlag.SavingsTransfers, chkSavingsTransfers.Checked)
        _User.SetSecurity(User.UserAccessFlag.ResidentProperty, chkProperty.Checked)
        _User.SetSecurity(User.UserAccessFlag.BondoutRemoval, chkBondRemoval.Checked)
        _User.SetSecurity(User.UserAccessFlag.WorkRelease, chkWorkRelease.Checked)
        _User.SetSecurity(User.UserAccessFlag.PayrollEdit, chkPayrollEdit.Checked)
        _User.SetSecurity(User.UserAccessFlag.PayrollPay, chkPayrollPay.Checked)
        _User.SetSecurity(User.UserAccessFlag.Settlements, chkSettlements.Checked)
        _User.SetSecurity(User.UserAccessFlag.ViewClosedAccounts, chkViewClosedAccounts.Checked)

        _User.SetSecurity(User.UserAccessFlag.PickerTracking, chkPickerTracking.Checked)

        ' Both stash flags are written even when GlobalSettings hides these boxes, so their stored
        ' values follow whatever DisplayUserSecurity left in them.
        _User.SetSecurity(User.UserAccessFlag.StashTransactions, chkStashTransactions.Checked)
        _User.SetSecurity(User.UserAccessFlag.UnstashTransactions, chkUnstashTransactions.Checked)

        _User.SetSecurity(User.UserAccessFlag.ChangeCheckNumber, chkChangeCheckNumber.Checked)

        _User.SetSecurity(User.UserAccessFlag.PayrollJobEdit, chkPayrollJobEdit.Checked)

        _User.SetSecurity(User.UserAccessFlag.CheckbookViewing, chkViewCheckbook.Checked)

        _User.SetSecurity(User.UserAccessFlag.ACHMoneyReceipt, chkACHMoneyReceipt.Checked)

        _User.SetSecurity(User.UserAccessFlag.TagEditing, chkTagEdit.Checked)
        _User.SetSecurity(User.UserAccessFlag.TagTransactions, chkTagTransactions.Checked)
        _User.SetSecurity(User.UserAccessFlag.DebitCards, chkDebitCards.Checked)
        _User.SetSecurity(User.UserAccessFlag.WRDebitCards, chkWRDebitCards.Checked)

        ' The InmateToInmateBilling flag is set from chkResidentToResidentBilling.
        _User.SetSecurity(User.UserAccessFlag.InmateToInmateBilling, chkResidentToResidentBilling.Checked)

        _User.SetSecurity(User.UserAccessFlag.ResetPhonePins, chkResetPhonePIN.Checked)

        _User.SetSecurity(User.UserAccessFlag.EditBookingIDs, chkBookingIDEditing.Checked)

        'Visitation & Visitor
        _User.SetSecurity(User.UserAccessFlag.ViewVisitors, chkVisitorView.Checked)
        _User.SetSecurity(User.UserAccessFlag.EditVisitors, chkVisitorEditing.Checked)
        _User.SetSecurity(User.UserAccessFlag.ViewVisits, chkVisitView.Checked)
        ' CreateVisits is driven by chkVisitEditing. There is no separate visit-create box.
        _User.SetSecurity(User.UserAccessFlag.CreateVisits, chkVisitEditing.Checked)
        _User.SetSecurity(User.UserAccessFlag.ViewVisitorReports, chkVisitorReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.ViewVisitReports, chkVisitingReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.VoidVisits, chkVisitVoid.Checked)
        _User.SetSecurity(User.UserAccessFlag.VoidVisitsReports, chkVoidedVisitReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.PhonePinReports, chkPhonePinReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.OverrideVisitSignInTime, chkVisitSignInOverride.Checked)
        _User.SetSecurity(User.UserAccessFlag.EnterVisitSignOutTime, chkVisitSignOut.Checked)
        _User.SetSecurity(User.UserAccessFlag.ModifyInmatesOnVisit, chkModifyInmatesOnVisits.Checked)

        ' Viewing electronic monitoring is taken from the reports box, while editing has its own
        ' box.
        _User.SetSecurity(User.UserAccessFlag.ViewElectronicMonitoring, chkViewElectronicMonitoringReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.EditElectronicMonitoring, chkEditElectronicMonitoring.Checked)

        _User.SetSecurity(User.UserAccessFlag.EditInmateUserAssignments, chkEditAssignedInmateUsers.Checked)
        _User.SetSecurity(User.UserAccessFlag.ManagePropertyKits, chkManagePropertyKits.Checked)
        _User.SetSecurity(User.UserAccessFlag.PropertyOverrides, chkPropertyOverrides.Checked)

        _User.SetSecurity(User.UserAccessFlag.EnableHelpMenu, chkEnableHelpMenu.Checked)

        _User.SetSecurity(User.UserAccessFlag.GiftCardVoid, chkGiftCardVoid.Checked)

        _User.SetSecurity(User.UserAccessFlag.EditWRDeductionRules, chkEditWRDeductionRules.Checked)

        _User.SetSecurity(User.UserAccessFlag.CreateHolds, chkCreateHolds.Checked)
        _User.SetSecurity(User.UserAccessFlag.RemoveHolds, chkRemoveHolds.Checked)

        'Security Setting for Vending
        _User.SetSecurity(User.UserAccessFlag.EditVendingLocations, chkEditVendingLocations.Checked)

        _User.SetSecurity(User.UserAccessFlag.EditVendingMachines, chkEditVendingMachines.Checked)

        ' ViewUserAccessReports is set from chkAuthenticationAuditReports.
        _User.SetSecurity(User.UserAccessFlag.ViewUserAccessReports, chkAuthenticationAuditReports.Checked)
        ' Group assignments are rebuilt last, after every flag. This runs for template users too,
        ' even though their group tab is hidden.
        SetGroupAssignments()

    End Sub

End Class
