Imports libLockdown
Imports libLockdown.Globals

Partial Public Class frmUserSecurity
    Inherits System.Windows.Forms.Form

    Public Sub New()
        _UserGroups = New UserList()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _UserGroups.DBFind(UserList.DBFindEnum.DBFindByLawEnforcement, 0)
        ' No row filter and only current rows, sorted by Username, so the group checklist lists
        ' the groups alphabetically.
        _UserGroups.ActivateFilter("", "Username ASC", DataViewRowState.CurrentRows)
        ' This has to follow InitializeComponent, because clbGroups only exists after it. All
        ' groups are added unchecked here, and DisplayGroupList depends on that starting state.
        LoadGroupList()

    End Sub
    ''' <summary>
    ''' The form works on the objects passed in here. Nothing is written back to them until Save is
    ''' clicked.
    ''' </summary>
    Function SetUser(ByRef User As User, ByRef GroupAssignments As UserGroupAssignmentList)
        _User = User
        _GroupAssignments = GroupAssignments
        ' The stash checkboxes are only hidden when cash drawer stashing is off. Their Checked
        ' state is still written to the user on save.
        chkStashTransactions.Visible = GlobalSettings.UserOptions.EnableCashDrawerStashing
        chkUnstashTransactions.Visible = GlobalSettings.UserOptions.EnableCashDrawerStashing
        ' This must run after _User and _GroupAssignments are set, because both display methods
        ' read them.
        DisplayUserSecurity()
        DisplayGroupList()
        cmbAccessLevel.SelectedIndex = 0

        ' This only hides the tab. Saving still rebuilds the group assignments from clbGroups,
        ' even for a template.
        If _User.IsGroupTemplate Then UltraTabControl1.Tabs("SecurityGroups").Visible = False 'If the user is a template, disable the security group assignment tab

        ' The return type is undeclared, so this returns an Object that is always Nothing. Callers
        ' get no result.
        Return Nothing
    End Function

    Private Sub LoadGroupList()

        ' Each item is added as the User object itself, so other code can cast items back to User
        ' by index.
        For Each u As User In _UserGroups
            clbGroups.Items.Add(u, False)
        Next

    End Sub

    ''' <summary>
    ''' Items are only ever checked here, never unchecked, so the list must start all unchecked. A
    ''' group is checked when an assignment matches that group's UserID.
    ''' </summary>
    Private Sub DisplayGroupList()

        Dim ga As UserGroupAssignment

        For i As Integer = 0 To clbGroups.Items.Count - 1

            ' The cast works because LoadGroupList adds only User objects.
            ga = _GroupAssignments.Find(UserGroupAssignmentList.FindEnum.FindByUser, CType(clbGroups.Items.Item(i), User).UserID)

            If Not ga Is Nothing Then
                clbGroups.SetItemCheckState(i, CheckState.Checked)
            End If

        Next

    End Sub

    ''' <summary>
    ''' The assignment list is rebuilt from scratch on every save. Clearing first is what removes
    ''' groups that were unchecked.
    ''' </summary>
    Private Sub SetGroupAssignments()

        Dim u As User
        Dim i As Integer = 0
        Dim ga As UserGroupAssignment

        _GroupAssignments.Clear()

        ' The checked state is read by position, so i has to stay in step with the For Each. It
        ' advances for every item, checked or not.
        For Each u In clbGroups.Items

            ' Anything not Unchecked counts as assigned, so an Indeterminate item is saved as a
            ' membership.
            If clbGroups.GetItemCheckState(i) <> CheckState.Unchecked Then

                ga = _GroupAssignments.NewUserGroupAssignment()
                ' The group's UserID is stored as GroupID, the same ID DisplayGroupList matches
                ' on.
                ga.GroupID = CInt(u.UserID)

            End If

            i = i + 1

        Next

    End Sub

    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click

        ' Closing this way skips UpdateUserSecurityToken, so checkbox changes are not applied to
        ' _User or the group list.
        Me.Close()

    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click

        ' Flags and group assignments are applied to the objects before the form closes. Saving
        ' the account record happens outside this form.
        UpdateUserSecurityToken()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Every flag is set from its checkbox, true or false. An unchecked box clears a flag the user
    ''' already had, so a flag left out of this method keeps its stored value.
    ''' </summary>
    Private Sub UpdateUserSecurityToken()

        'Setting User Token Flgs
        _User.SetSecurity(User.UserAccessFlag.ListAdministrator, chkAdmin.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListProgramOptions, chkProgramOptions.Checked)

        _User.SetSecurity(User.UserAccessFlag.ListCashDisburse, chkCashDisburse.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListCashDrawer, chkCashDrawer.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListCheckReconcile, chkCheckReconcile.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListChecks, chkChecks.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListOffsiteCreditEntry, chkOffsiteCreditEntry.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListOffsiteCreditPosting, chkOffsiteCreditPosting.Checked)
        ' ListWebCreditPosting is taken from chkOffsiteWebCreditPosting. Keep this pairing if
        ' either name changes.
        _User.SetSecurity(User.UserAccessFlag.ListWebCreditPosting, chkOffsiteWebCreditPosting.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListOnsiteCreditEntry, chkOnsiteCreditEntry.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListOnsiteCreditPosting, chkOnsiteCreditPosting.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListDeposits, chkDeposits.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListResidentEdit, chkResidentEdit.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListResIDEdit, chkResIDEdit.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListResidentView, chkResidentView.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListFundSweep, chkFundSweep.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListImportExport, chkImportExport.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListRestrictions, chkRestrictions.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListAbandonedAccounts, chkAbandonedAccountForfeitures.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListCollectionAgencyDebtTransfers, chkCollectionAgencyDebtTransfer.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListPreBooking, chkPreBooking.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListPreBookingDisbursement, chkPreBookingDisburse.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListPreBookingVoid, chkPreBookingVoid.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListMassCommissaryCredit, chkMassCommissaryCredit.Checked)
        'Setting UserToken Flgs
        _User.SetSecurity(User.UserAccessFlag.ListMoneyCount, chkMoneyCount.Checked)

        _User.SetSecurity(User.UserAccessFlag.ListOffsiteOrderEntry, chkOffsiteOrderEntry.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListOffsiteOrderPosting, chkOffsiteOrderPosting.Checked)

        _User.SetSecurity(User.UserAccessFlag.ListOnsiteOrderEntry, chkOnsiteOrderEntry.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListOnsiteOrderPosting, chkOnsiteOrderPosting.Checked)

        _User.SetSecurity(User.UserAccessFlag.ListReceiveMoney, chkReceiveMoney.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListRelease, chkRelease.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListReleaseChecks, chkReleaseChecks.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListSiteFunds, chkSiteFunds.Checked)
        'Setting SuperVisor Flgs
        _User.SetSecurity(User.UserAccessFlag.UseUserEdit, chkUserEdit.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseBillings, chkBilling.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListResidentReports, chkResidentReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListTransactionReports, chkTransactionReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListFinancialReports, chkFinancialReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListOrderReports, chkOrderReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseFixMyTransaction, chkFixMyTransactions.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseFixAnyTransaction, chkFixAnyTransaction.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListSiteInventory, chkSiteInventory.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListCreditCards, chkCreditCards.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListSweepFundsBilling, chkFundBilling.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListSweepFundsCashDisburse, chkFundCashDisburse.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListSweepFundsCheck, chkFundChecks.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListSweepFundsReceiveMoney, chkFundReceiveMoney.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListPerDiem, chkPerDiem.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListATM, chkATMManagement.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListATMMoneyCount, chkATMMoneyCount.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListVerifyOrders, chkVerifyOrders.Checked)


        _User.SetSecurity(User.UserAccessFlag.ListAutoTransWaivers, chkAutoTransWaivers.Checked)

        _User.SetSecurity(User.UserAccessFlag.UseInventoryProductEditing, chkInvProductEditingUI.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventoryCreateProducts, chkInvCreateProducts.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventoryCreatePurchaseOrders, chkInvPurchaseOrders.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventoryCreateAdjustments, chkInvInventoryAdjustments.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventoryInventoryReports, chkInvInventoryReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventoryTransactionReports, chkInvTransactionReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventorySalesReports, chkInvSalesReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventoryCustomerEditUI, chkInvCustomerEditUI.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventoryCustomerOrderUI, chkInvCustomerOrderUI.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventoryCustomerPricesUI, chkInvCustomerPricesUI.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventoryCustomerPricesImport, chkINVCustomerPricesImport.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventoryCustomerInvoiceReports, chkInvCustomerInvoiceReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInventoryVendors, chkInvVendors.Checked)

        _User.SetSecurity(User.UserAccessFlag.EnableInventoryReorderPoints, chkInventoryReorderPoints.Checked) 'Security for Enable Editing Reorder Points in Edit Term Shortage Maximum dialog in Inventory

        'Class Settings
        _User.SetSecurity(User.UserAccessFlag.ListChangeOwnPassword, chkChangeOwnPassword.Checked)

        _User.SetSecurity(User.UserAccessFlag.ListDebtWriteOff, chkDebtWriteOff.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListBondAgencyEditing, chkBondAgencyEditing.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListBondEditing, chkBondEditing.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListBondPayments, chkBondPayments.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListBondViewing, chkBondViewing.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListBondRefund, chkBondRefund.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseScheduledPayments, chkScheduledPayments.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListSavingsTransfers, chkSavingsTransfers.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseProperty, chkProperty.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListBondRemoval, chkBondRemoval.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseInmateWorkRelease, chkWorkRelease.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListPayrollEdit, chkPayrollEdit.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListPayrollPay, chkPayrollPay.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseSettlements, chkSettlements.Checked)
        _User.SetSecurity(User.UserAccessFlag.ViewClosedAccounts, chkViewClosedAccounts.Checked)

        _User.SetSecurity(User.UserAccessFlag.UsePickerTracking, chkPickerTracking.Checked)

        ' These are written even when hidden. In that case the value is whatever
        ' DisplayUserSecurity put in the checkbox.
        _User.SetSecurity(User.UserAccessFlag.UseStashTransactions, chkStashTransactions.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseUnstashTransactions, chkUnstashTransactions.Checked)

        _User.SetSecurity(User.UserAccessFlag.UseChangeCheckNumber, chkChangeCheckNumber.Checked)

        _User.SetSecurity(User.UserAccessFlag.ListPayrollJobEdit, chkPayrollJobEdit.Checked)

        _User.SetSecurity(User.UserAccessFlag.UseViewCheckbook, chkViewCheckbook.Checked)

        _User.SetSecurity(User.UserAccessFlag.UseACHMoneyReceipt, chkACHMoneyReceipt.Checked)

        _User.SetSecurity(User.UserAccessFlag.UseInmateTags, chkTagEdit.Checked)
        _User.SetSecurity(User.UserAccessFlag.ListTagTransactions, chkTagTransactions.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseDebitCards, chkDebitCards.Checked)
        _User.SetSecurity(User.UserAccessFlag.UseWRDebitCards, chkWRDebitCards.Checked)

        _User.SetSecurity(User.UserAccessFlag.UseResidentToResidentBilling, chkResidentToResidentBilling.Checked)

        _User.SetSecurity(User.UserAccessFlag.ResetPhonePIN, chkResetPhonePIN.Checked)

        _User.SetSecurity(User.UserAccessFlag.UseBookingIDEditing, chkBookingIDEditing.Checked)

        'Visitation & Visitor
        _User.SetSecurity(User.UserAccessFlag.AllowVisitorView, chkVisitorView.Checked)
        _User.SetSecurity(User.UserAccessFlag.AllowVisitorEditing, chkVisitorEditing.Checked)
        _User.SetSecurity(User.UserAccessFlag.AllowVisitView, chkVisitView.Checked)
        _User.SetSecurity(User.UserAccessFlag.AllowVisitEditing, chkVisitEditing.Checked)
        _User.SetSecurity(User.UserAccessFlag.VisitorReports, chkVisitorReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.VisitingReports, chkVisitingReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.AllowVisitVoid, chkVisitVoid.Checked)
        ' AllowVisitVoidModification is read from chkVoidedVisitReports. Keep this pairing if
        ' either name changes.
        _User.SetSecurity(User.UserAccessFlag.AllowVisitVoidModification, chkVoidedVisitReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.PhonePinReports, chkPhonePinReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.VisitSignInOverride, chkVisitSignInOverride.Checked)
        _User.SetSecurity(User.UserAccessFlag.VisitSignOut, chkVisitSignOut.Checked)
        _User.SetSecurity(User.UserAccessFlag.ModifyInmatesOnVisit, chkModifyInmatesOnVisits.Checked)

        _User.SetSecurity(User.UserAccessFlag.ViewElectronicMonitoringReports, chkViewElectronicMonitoringReports.Checked)
        _User.SetSecurity(User.UserAccessFlag.EditElectronicMonitoring, chkEditElectronicMonitoring.Checked)

        _User.SetSecurity(User.UserAccessFlag.EditAssignedInmateUsers, chkEditAssignedInmateUsers.Checked)
        _User.SetSecurity(User.UserAccessFlag.ManagePropertyKits, chkManagePropertyKits.Checked)
        ' OverrideCheckin is read from chkPropertyOverrides.
        _User.SetSecurity(User.UserAccessFlag.OverrideCheckin, chkPropertyOverrides.Checked)

        _User.SetSecurity(User.UserAccessFlag.EnableHelpMenu, chkEnableHelpMenu.Checked)

        _User.SetSecurity(User.UserAccessFlag.UseGiftCardVoid, chkGiftCardVoid.Checked)

        _User.SetSecurity(User.UserAccessFlag.EditWorkReleaseDeductionRules, chkEditWRDeductionRules.Checked)

        ' EditHolds is read from chkCreateHolds.
        _User.SetSecurity(User.UserAccessFlag.EditHolds, chkCreateHolds.Checked)
        _User.SetSecurity(User.UserAccessFlag.RemoveHolds, chkRemoveHolds.Checked)

        'Security Setting for Vending
        _User.SetSecurity(User.UserAccessFlag.EnableEditVendingLocations, chkEditVendingLocations.Checked)

        _User.SetSecurity(User.UserAccessFlag.EnableEditVendingMachines, chkEditVendingMachines.Checked)

        _User.SetSecurity(User.UserAccessFlag.UseAuthenticationAuditReports, chkAuthenticationAuditReports.Checked)
        ' Group assignments go last and replace the whole list passed to SetUser.
        SetGroupAssignments()

    End Sub

End Class
