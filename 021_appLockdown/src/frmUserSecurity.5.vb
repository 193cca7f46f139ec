Option Strict Off
Option Explicit On

Imports libLockdown

Partial Public Class frmUserSecurity
	Inherits System.Windows.Forms.Form
	
''' <summary>
''' Ticks each right box from the flags the selected staff member holds personally, as
''' IsPersonalAllowed reports them. Each box gets a fresh True or False on every call, so showing
''' another staff member overwrites every tick set here. A box left out of this list would keep
''' whatever the previous staff member showed, so a new right needs its line here.
''' </summary>
Private Sub DisplayUserSecurity()

    ' With no staff member selected, nothing is touched. The boxes keep their last ticks rather
    ' than being cleared, so any caller that needs a blank screen must clear them itself.
    If _User Is Nothing = True Then
        Exit Sub
    End If

    ' The order of these lines has no effect. Each box reads one flag on its own, and no line
    ' depends on another.
    With _User
        chkAdmin.Checked = .IsPersonalAllowed(User.UserAccessFlag.Admin)
        chkProgramOptions.Checked = .IsPersonalAllowed(User.UserAccessFlag.ProgramOptions)

        chkCashDisburse.Checked = .IsPersonalAllowed(User.UserAccessFlag.CashDisbursements)
        chkCashDrawer.Checked = .IsPersonalAllowed(User.UserAccessFlag.CashDrawer)
        chkCheckReconcile.Checked = .IsPersonalAllowed(User.UserAccessFlag.CheckReconcile)
        chkChecks.Checked = .IsPersonalAllowed(User.UserAccessFlag.Checks)

        ' Credit entry and credit posting are separate flags, for offsite, web and onsite alike. A
        ' staff member can hold one without the other.
        chkOffsiteCreditEntry.Checked = .IsPersonalAllowed(User.UserAccessFlag.OffsiteCreditEntry)
        chkOffsiteCreditPosting.Checked = .IsPersonalAllowed(User.UserAccessFlag.OffsiteCreditPosting)
        chkOffsiteWebCreditPosting.Checked = .IsPersonalAllowed(User.UserAccessFlag.OffsiteWebCreditPosting)
        chkOnsiteCreditEntry.Checked = .IsPersonalAllowed(User.UserAccessFlag.OnsiteCreditEntry)
        chkOnsiteCreditPosting.Checked = .IsPersonalAllowed(User.UserAccessFlag.OnsiteCreditPosting)
        chkDeposits.Checked = .IsPersonalAllowed(User.UserAccessFlag.Deposits)

        chkResidentEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.ResidentEdit)
        chkResIDEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.ResidentIDEdit)
        chkResidentView.Checked = .IsPersonalAllowed(User.UserAccessFlag.ResidentView)

        chkFundSweep.Checked = .IsPersonalAllowed(User.UserAccessFlag.FundSweep)
        chkImportExport.Checked = .IsPersonalAllowed(User.UserAccessFlag.ImportExport)

        chkRestrictions.Checked = .IsPersonalAllowed(User.UserAccessFlag.Restrictions)
        chkAbandonedAccountForfeitures.Checked = .IsPersonalAllowed(User.UserAccessFlag.AbandonedAccountForfeiture)
        chkCollectionAgencyDebtTransfer.Checked = .IsPersonalAllowed(User.UserAccessFlag.CollectionAgencyDebtTransfer)
        chkPreBooking.Checked = .IsPersonalAllowed(User.UserAccessFlag.PreBooking)
        chkPreBookingDisburse.Checked = .IsPersonalAllowed(User.UserAccessFlag.PreBookingDisburse)
        chkPreBookingVoid.Checked = .IsPersonalAllowed(User.UserAccessFlag.PreBookingVoid)
        ' The mass commissary credit box reads the shorter MassCredit flag name.
        chkMassCommissaryCredit.Checked = .IsPersonalAllowed(User.UserAccessFlag.MassCredit)

        chkMoneyCount.Checked = .IsPersonalAllowed(User.UserAccessFlag.MoneyCount)
        ' Order entry and order posting are split the same way as credits, with onsite and offsite
        ' kept apart.
        chkOffsiteOrderEntry.Checked = .IsPersonalAllowed(User.UserAccessFlag.OffsiteOrderEntry)
        chkOffsiteOrderPosting.Checked = .IsPersonalAllowed(User.UserAccessFlag.OffsiteOrderPosting)
        chkOnsiteOrderEntry.Checked = .IsPersonalAllowed(User.UserAccessFlag.OnsiteOrderEntry)
        chkOnsiteOrderPosting.Checked = .IsPersonalAllowed(User.UserAccessFlag.OnsiteOrderPosting)
        chkReceiveMoney.Checked = .IsPersonalAllowed(User.UserAccessFlag.ReceiveMoney)
        chkRelease.Checked = .IsPersonalAllowed(User.UserAccessFlag.Release)
        chkReleaseChecks.Checked = .IsPersonalAllowed(User.UserAccessFlag.ReleaseChecks)
        chkSiteFunds.Checked = .IsPersonalAllowed(User.UserAccessFlag.SiteFunds)
        chkUserEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.UserEdit)

        chkBilling.Checked = .IsPersonalAllowed(User.UserAccessFlag.Billing)
        chkResidentReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.ResidentReports)
        chkTransactionReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.TransactionReports)
        chkFinancialReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.FinancialReports)
        chkOrderReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.OrderReports)

        ' FixMyTransactions and FixAnyTransaction are independent flags. Ticking the second here
        ' does not tick the first.
        chkFixMyTransactions.Checked = .IsPersonalAllowed(User.UserAccessFlag.FixMyTransactions)
        chkFixAnyTransaction.Checked = .IsPersonalAllowed(User.UserAccessFlag.FixAnyTransaction)

        chkSiteInventory.Checked = .IsPersonalAllowed(User.UserAccessFlag.SiteInventory)
        chkCreditCards.Checked = .IsPersonalAllowed(User.UserAccessFlag.CreditCards)
        chkFundBilling.Checked = .IsPersonalAllowed(User.UserAccessFlag.FundBilling)
        chkFundCashDisburse.Checked = .IsPersonalAllowed(User.UserAccessFlag.FundCashDisburse)
        chkFundChecks.Checked = .IsPersonalAllowed(User.UserAccessFlag.FundChecks)
        chkFundReceiveMoney.Checked = .IsPersonalAllowed(User.UserAccessFlag.FundReceiveMoney)
        chkPerDiem.Checked = .IsPersonalAllowed(User.UserAccessFlag.PerDiem)
        chkATMManagement.Checked = .IsPersonalAllowed(User.UserAccessFlag.ATMManagement)
        chkATMMoneyCount.Checked = .IsPersonalAllowed(User.UserAccessFlag.ATMMoneyCount)
        chkVerifyOrders.Checked = .IsPersonalAllowed(User.UserAccessFlag.VerifyOrders)
        ' The box name drops the Edit prefix. The flag behind it is EditAutoTransWaivers.
        chkAutoTransWaivers.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditAutoTransWaivers)
        chkInvProductEditingUI.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvProductEditingUI)
        chkInvCreateProducts.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvCreateProducts)
        chkInvPurchaseOrders.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvPurchaseOrders)
        chkInvInventoryAdjustments.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvInventoryAdjustments)
        chkInvTransactionReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvTransactionReports)
        chkInvInventoryReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvInventoryReports)
        chkInvSalesReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvSalesReports)
        chkInvCustomerEditUI.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvCustomerEditUI)
        chkInvCustomerOrderUI.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvCustomerOrderUI)
        chkInvCustomerPricesUI.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvCustomerPricesUI)
        chkINVCustomerPricesImport.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvCustomerPricesImport)
        chkInvCustomerInvoiceReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvCustomerInvoiceReports)
        chkInvVendors.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvVendors)
        chkInventoryReorderPoints.Checked = .IsPersonalAllowed(User.UserAccessFlag.InventoryReorderPoints)
        chkChangeOwnPassword.Checked = .IsPersonalAllowed(User.UserAccessFlag.ChangeOwnPassword)
        chkDebtWriteOff.Checked = .IsPersonalAllowed(User.UserAccessFlag.DebtWriteOff)
        chkBondEditing.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondEditing)
        ' The box named for bond agency editing shows the BondAgencyDisbursements flag. It does
        ' not show BondEditing, which has its own box just above.
        chkBondAgencyEditing.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondAgencyDisbursements)
        chkBondViewing.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondViewing)
        chkBondPayments.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondPayments)
        chkBondRefund.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondRefund)
        chkScheduledPayments.Checked = .IsPersonalAllowed(User.UserAccessFlag.ScheduledPayments)
        chkSavingsTransfers.Checked = .IsPersonalAllowed(User.UserAccessFlag.SavingsTransfers)

        chkProperty.Checked = .IsPersonalAllowed(User.UserAccessFlag.Property)
        chkBondRemoval.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondRemoval)
        ' The work release box shows the Payroll flag, not a flag named for work release.
        ' PayrollPay, PayrollEdit and PayrollJobEdit below have their own boxes.
        chkWorkRelease.Checked = .IsPersonalAllowed(User.UserAccessFlag.Payroll)
        chkPayrollPay.Checked = .IsPersonalAllowed(User.UserAccessFlag.PayrollPay)
        chkPayrollEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.PayrollEdit)
        chkSettlements.Checked = .IsPersonalAllowed(User.UserAccessFlag.Settlements)
        chkViewClosedAccounts.Checked = .IsPersonalAllowed(User.UserAccessFlag.ViewClosedAccounts)
        chkPickerTracking.Checked = .IsPersonalAllowed(User.UserAccessFlag.PickerTracking)
        ' Stash and unstash are separate flags, so the two boxes can differ.
        chkStashTransactions.Checked = .IsPersonalAllowed(User.UserAccessFlag.StashTransactions)
        chkUnstashTransactions.Checked = .IsPersonalAllowed(User.UserAccessFlag.UnstashTransactions)
        chkChangeCheckNumber.Checked = .IsPersonalAllowed(User.UserAccessFlag.ChangeCheckNumber)
        chkPayrollJobEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.PayrollJobEdit)
        chkViewCheckbook.Checked = .IsPersonalAllowed(User.UserAccessFlag.ViewCheckbook)
        chkACHMoneyReceipt.Checked = .IsPersonalAllowed(User.UserAccessFlag.ACHMoneyReceipt)
        chkTagEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.TagEdit)
        chkTagTransactions.Checked = .IsPersonalAllowed(User.UserAccessFlag.TagTransactions)
        chkDebitCards.Checked = .IsPersonalAllowed(User.UserAccessFlag.DebitCards)
        chkWRDebitCards.Checked = .IsPersonalAllowed(User.UserAccessFlag.WRDebitCards)
        chkResidentToResidentBilling.Checked = .IsPersonalAllowed(User.UserAccessFlag.ResidentToResidentBilling)


        chkResetPhonePIN.Checked = .IsPersonalAllowed(User.UserAccessFlag.ResetPhonePIN)
        ' The box named for booking ID editing shows the BookingInfoEdit flag. Resident ID edits
        ' use the ResidentIDEdit flag with a separate box.
        chkBookingIDEditing.Checked = .IsPersonalAllowed(User.UserAccessFlag.BookingInfoEdit)
        chkVisitorView.Checked = .IsPersonalAllowed(User.UserAccessFlag.VisitorView)
        chkVisitorEditing.Checked = .IsPersonalAllowed(User.UserAccessFlag.VisitorEdit)
        chkVisitView.Checked = .IsPersonalAllowed(User.UserAccessFlag.VisitView)
        chkVisitEditing.Checked = .IsPersonalAllowed(User.UserAccessFlag.VisitEdit)
        chkVisitorReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.VisitorReports)
        chkVisitingReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.VisitingReports)
        chkVisitVoid.Checked = .IsPersonalAllowed(User.UserAccessFlag.VisitVoid)
        chkVoidedVisitReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.VoidedVisitReports)
        chkPhonePinReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.PhonePinReports)
        chkVisitSignInOverride.Checked = .IsPersonalAllowed(User.UserAccessFlag.VisitSignInOverride)
        chkVisitSignOut.Checked = .IsPersonalAllowed(User.UserAccessFlag.VisitSignOut)
        chkModifyInmatesOnVisits.Checked = .IsPersonalAllowed(User.UserAccessFlag.ModifyInmatesOnVisits)


        ' The box name says view, but the flag is ElectronicMonitoringReports. Editing is a
        ' separate flag, EditElectronicMonitoring, on the next line.
        chkViewElectronicMonitoringReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.ElectronicMonitoringReports)
        chkEditElectronicMonitoring.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditElectronicMonitoring)
        chkEditAssignedInmateUsers.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditAssignedInmateUsers)
        ' The flag name is spelled as declared in User.UserAccessFlag. Renaming either side alone
        ' breaks this line.
        chkManagePropertyKits.Checked = .IsPersonalAllowed(User.UserAccessFlag.ManagePropetyKits)
        chkPropertyOverrides.Checked = .IsPersonalAllowed(User.UserAccessFlag.PropertyOverride)
        ' The box named for the help menu is tied to the EnableAuditProMenu flag. Look for that
        ' flag name, not the box name, when tracing where this right is checked.
        chkEnableHelpMenu.Checked = .IsPersonalAllowed(User.UserAccessFlag.EnableAuditProMenu)
        chkGiftCardVoid.Checked = .IsPersonalAllowed(User.UserAccessFlag.GiftCardVoid)
        chkEditWRDeductionRules.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditWRDeductionRules)

        chkCreateHolds.Checked = .IsPersonalAllowed(User.UserAccessFlag.CreateHolds)
        chkRemoveHolds.Checked = .IsPersonalAllowed(User.UserAccessFlag.RemoveHolds)

        chkEditVendingLocations.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditVendingLocations)
        chkEditVendingMachines.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditVendingMachines)

        chkAuthenticationAuditReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.AuthenticationAuditReports)

    End With

End Sub

End Class
