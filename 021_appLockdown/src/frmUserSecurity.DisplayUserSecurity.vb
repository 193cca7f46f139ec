' Copies one user's personal access flags onto the form's permission checkboxes, one box per flag.
' DisplayUserSecurity reads the _User field. When it holds a user, it calls IsPersonalAllowed with
' a User.UserAccessFlag value and writes the result into the matching box's Checked property.
' Nothing is written back to the user, because the method only fills the display. _User has to be
' assigned before the call, or the boxes keep whatever state they already show.
Option Strict Off
Option Explicit On

Imports libLockdown

Partial Public Class frmUserSecurity
	Inherits System.Windows.Forms.Form
	
''' <summary>
''' Refreshes the checkboxes from the current _User. Every listed box is set either way, ticked or
''' cleared, so calling this again after _User changes overwrites the previous user's ticks for all
''' of these boxes. A box not named here keeps its earlier state.
''' </summary>
Private Sub DisplayUserSecurity()

    ' With no user loaded, the method returns before touching any control, so the form keeps
    ' showing its prior state, whether that is the designer defaults or the last user displayed.
    If _User Is Nothing = True Then
        Exit Sub
    End If

    ' The With block evaluates _User once on entry, so every .IsPersonalAllowed call below goes to
    ' that same object, even if the field were reassigned while the block runs.
    With _User
        ' Each box reflects only its own flag, so a ticked Admin box here does not tick any other
        ' box, since no assignment depends on another. Setting Checked raises CheckedChanged for
        ' each box whose value actually changes. Any handler on these boxes therefore runs during
        ' this fill, in the order of these lines.
        chkAdmin.Checked = .IsPersonalAllowed(User.UserAccessFlag.IsAdmin)
        ' Pairing is by flag, not by name: chkProgramOptions shows the IsManager flag. When adding
        ' or moving a line, match the checkbox to the flag it must show rather than to a
        ' similar-sounding name.
        chkProgramOptions.Checked = .IsPersonalAllowed(User.UserAccessFlag.IsManager)

        chkCashDisburse.Checked = .IsPersonalAllowed(User.UserAccessFlag.CashDisburse)
        ' chkCashDrawer shows CashDrawerEdit, so the Edit suffix appears only on the flag side
        ' here.
        chkCashDrawer.Checked = .IsPersonalAllowed(User.UserAccessFlag.CashDrawerEdit)
        chkCheckReconcile.Checked = .IsPersonalAllowed(User.UserAccessFlag.CheckReconcile)
        chkChecks.Checked = .IsPersonalAllowed(User.UserAccessFlag.Checks)

        chkOffsiteCreditEntry.Checked = .IsPersonalAllowed(User.UserAccessFlag.OffsiteCreditEntry)
        chkOffsiteCreditPosting.Checked = .IsPersonalAllowed(User.UserAccessFlag.OffsiteCreditPost)
        chkOffsiteWebCreditPosting.Checked = .IsPersonalAllowed(User.UserAccessFlag.OffsiteWebCreditPosting)
        chkOnsiteCreditEntry.Checked = .IsPersonalAllowed(User.UserAccessFlag.OnsiteCreditEntry)
        chkOnsiteCreditPosting.Checked = .IsPersonalAllowed(User.UserAccessFlag.OnsiteCreditPost)
        chkDeposits.Checked = .IsPersonalAllowed(User.UserAccessFlag.Deposit)

        chkResidentEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditResidents)
        chkResIDEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.ResidentIDEditing)
        chkResidentView.Checked = .IsPersonalAllowed(User.UserAccessFlag.ViewResidents)

        chkFundSweep.Checked = .IsPersonalAllowed(User.UserAccessFlag.FundSweep)
        chkImportExport.Checked = .IsPersonalAllowed(User.UserAccessFlag.ImportExport)

        chkRestrictions.Checked = .IsPersonalAllowed(User.UserAccessFlag.Restrictions)
        chkAbandonedAccountForfeitures.Checked = .IsPersonalAllowed(User.UserAccessFlag.AbandonedAccountForfeitures)
        chkCollectionAgencyDebtTransfer.Checked = .IsPersonalAllowed(User.UserAccessFlag.CollectionAgencyDebtTransfer)
        chkPreBooking.Checked = .IsPersonalAllowed(User.UserAccessFlag.PreBooking)
        chkPreBookingDisburse.Checked = .IsPersonalAllowed(User.UserAccessFlag.PreBookingDisburse)
        chkPreBookingVoid.Checked = .IsPersonalAllowed(User.UserAccessFlag.PreBookingVoid)
        chkMassCommissaryCredit.Checked = .IsPersonalAllowed(User.UserAccessFlag.MassCommissaryCredit)

        chkMoneyCount.Checked = .IsPersonalAllowed(User.UserAccessFlag.MoneyCount)
        chkOffsiteOrderEntry.Checked = .IsPersonalAllowed(User.UserAccessFlag.OffsiteOrderEntry)
        chkOffsiteOrderPosting.Checked = .IsPersonalAllowed(User.UserAccessFlag.OffsiteOrderPost)
        chkOnsiteOrderEntry.Checked = .IsPersonalAllowed(User.UserAccessFlag.OnsiteOrderEntry)
        chkOnsiteOrderPosting.Checked = .IsPersonalAllowed(User.UserAccessFlag.OnsiteOrderPost)
        chkReceiveMoney.Checked = .IsPersonalAllowed(User.UserAccessFlag.ReceiveMoney)
        chkRelease.Checked = .IsPersonalAllowed(User.UserAccessFlag.Release)
        chkReleaseChecks.Checked = .IsPersonalAllowed(User.UserAccessFlag.ReleaseChecks)
        ' chkSiteFunds shows SiteFundEdit and chkUserEdit shows UserUpdate, so neither checkbox
        ' name matches its flag name word for word.
        chkSiteFunds.Checked = .IsPersonalAllowed(User.UserAccessFlag.SiteFundEdit)
        chkUserEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.UserUpdate)

        chkBilling.Checked = .IsPersonalAllowed(User.UserAccessFlag.Billing)
        chkResidentReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.ResidentReports)
        chkTransactionReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.TransactionReports)
        chkFinancialReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.FinancialReports)
        chkOrderReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.OrderReports)

        chkFixMyTransactions.Checked = .IsPersonalAllowed(User.UserAccessFlag.FixMyTrans)
        ' The two fix-transaction boxes are filled independently. This method does not make
        ' FixAnyoneTrans imply FixMyTrans or the reverse, and it shows whatever each flag returns.
        chkFixAnyTransaction.Checked = .IsPersonalAllowed(User.UserAccessFlag.FixAnyoneTrans)

        ' chkSiteInventory shows the general Inventory flag, while the chkInv boxes below show the
        ' finer inventory flags such as ProductEditing and CreateProducts.
        chkSiteInventory.Checked = .IsPersonalAllowed(User.UserAccessFlag.Inventory)
        chkCreditCards.Checked = .IsPersonalAllowed(User.UserAccessFlag.CreditCards)
        chkFundBilling.Checked = .IsPersonalAllowed(User.UserAccessFlag.FundBilling)
        chkFundCashDisburse.Checked = .IsPersonalAllowed(User.UserAccessFlag.FundCashDisburse)
        chkFundChecks.Checked = .IsPersonalAllowed(User.UserAccessFlag.FundChecks)
        chkFundReceiveMoney.Checked = .IsPersonalAllowed(User.UserAccessFlag.FundReceiveMoney)
        chkPerDiem.Checked = .IsPersonalAllowed(User.UserAccessFlag.PerDiemManagement)
        chkATMManagement.Checked = .IsPersonalAllowed(User.UserAccessFlag.ATMManagement)
        chkATMMoneyCount.Checked = .IsPersonalAllowed(User.UserAccessFlag.ATMMoneyCount)
        chkVerifyOrders.Checked = .IsPersonalAllowed(User.UserAccessFlag.VerifyOrders)
        chkAutoTransWaivers.Checked = .IsPersonalAllowed(User.UserAccessFlag.AutoTransactionWaivers)
        chkInvProductEditingUI.Checked = .IsPersonalAllowed(User.UserAccessFlag.ProductEditing)
        chkInvCreateProducts.Checked = .IsPersonalAllowed(User.UserAccessFlag.CreateProducts)
        chkInvPurchaseOrders.Checked = .IsPersonalAllowed(User.UserAccessFlag.PurchaseOrders)
        chkInvInventoryAdjustments.Checked = .IsPersonalAllowed(User.UserAccessFlag.InventoryAdjustments)
        chkInvTransactionReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvTransactionReports)
        chkInvInventoryReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.InventoryReports)
        chkInvSalesReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.InvSalesReports)
        chkInvCustomerEditUI.Checked = .IsPersonalAllowed(User.UserAccessFlag.CustomerSiteEditing)
        chkInvCustomerOrderUI.Checked = .IsPersonalAllowed(User.UserAccessFlag.CustomerOrders)
        chkInvCustomerPricesUI.Checked = .IsPersonalAllowed(User.UserAccessFlag.CustomerPrices)
        ' Visual Basic identifiers are case-insensitive, so the chkINV prefix here refers to the
        ' same control however its declaration is cased.
        chkINVCustomerPricesImport.Checked = .IsPersonalAllowed(User.UserAccessFlag.PriceListImport)
        chkInvCustomerInvoiceReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.CustomerInvoiceReports)
        chkInvVendors.Checked = .IsPersonalAllowed(User.UserAccessFlag.InventoryVendors)
        chkInventoryReorderPoints.Checked = .IsPersonalAllowed(User.UserAccessFlag.InventoryReorderPoints)
        chkChangeOwnPassword.Checked = .IsPersonalAllowed(User.UserAccessFlag.ChangeOwnPassword)
        chkDebtWriteOff.Checked = .IsPersonalAllowed(User.UserAccessFlag.DebtWriteOffs)
        chkBondEditing.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondEdit)
        chkBondAgencyEditing.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondAgencyEdit)
        chkBondViewing.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondView)
        chkBondPayments.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondPayments)
        chkBondRefund.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondRefunds)
        chkScheduledPayments.Checked = .IsPersonalAllowed(User.UserAccessFlag.ScheduledPayments)
        chkSavingsTransfers.Checked = .IsPersonalAllowed(User.UserAccessFlag.SavingsTransfers)

        chkProperty.Checked = .IsPersonalAllowed(User.UserAccessFlag.ResidentProperty)
        ' chkBondRemoval shows BondoutRemoval and, above, chkProperty shows ResidentProperty, so
        ' the naming differs between box and flag.
        chkBondRemoval.Checked = .IsPersonalAllowed(User.UserAccessFlag.BondoutRemoval)
        chkWorkRelease.Checked = .IsPersonalAllowed(User.UserAccessFlag.WorkRelease)
        chkPayrollPay.Checked = .IsPersonalAllowed(User.UserAccessFlag.PayrollPay)
        chkPayrollEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.PayrollEdit)
        chkSettlements.Checked = .IsPersonalAllowed(User.UserAccessFlag.Settlements)
        chkViewClosedAccounts.Checked = .IsPersonalAllowed(User.UserAccessFlag.ViewClosedAccounts)
        chkPickerTracking.Checked = .IsPersonalAllowed(User.UserAccessFlag.PickerTracking)
        ' Stash and unstash are separate flags, so a user can be shown with one ticked and the
        ' other clear.
        chkStashTransactions.Checked = .IsPersonalAllowed(User.UserAccessFlag.StashTransactions)
        chkUnstashTransactions.Checked = .IsPersonalAllowed(User.UserAccessFlag.UnstashTransactions)
        chkChangeCheckNumber.Checked = .IsPersonalAllowed(User.UserAccessFlag.ChangeCheckNumber)
        chkPayrollJobEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.PayrollJobEdit)
        chkViewCheckbook.Checked = .IsPersonalAllowed(User.UserAccessFlag.CheckbookViewing)
        chkACHMoneyReceipt.Checked = .IsPersonalAllowed(User.UserAccessFlag.ACHMoneyReceipt)
        chkTagEdit.Checked = .IsPersonalAllowed(User.UserAccessFlag.TagEditing)
        chkTagTransactions.Checked = .IsPersonalAllowed(User.UserAccessFlag.TagTransactions)
        chkDebitCards.Checked = .IsPersonalAllowed(User.UserAccessFlag.DebitCards)
        chkWRDebitCards.Checked = .IsPersonalAllowed(User.UserAccessFlag.WRDebitCards)
        ' Flag names sometimes say Inmate where checkbox names say Resident, as with
        ' InmateToInmateBilling here, so search by both words when locating a permission.
        chkResidentToResidentBilling.Checked = .IsPersonalAllowed(User.UserAccessFlag.InmateToInmateBilling)


        chkResetPhonePIN.Checked = .IsPersonalAllowed(User.UserAccessFlag.ResetPhonePins)
        chkBookingIDEditing.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditBookingIDs)
        chkVisitorView.Checked = .IsPersonalAllowed(User.UserAccessFlag.ViewVisitors)
        chkVisitorEditing.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditVisitors)
        chkVisitView.Checked = .IsPersonalAllowed(User.UserAccessFlag.ViewVisits)
        ' chkVisitEditing is driven by CreateVisits rather than an edit flag.
        ' chkVisitSignInOverride and chkVisitSignOut below map to OverrideVisitSignInTime and
        ' EnterVisitSignOutTime.
        chkVisitEditing.Checked = .IsPersonalAllowed(User.UserAccessFlag.CreateVisits)
        chkVisitorReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.ViewVisitorReports)
        chkVisitingReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.ViewVisitReports)
        chkVisitVoid.Checked = .IsPersonalAllowed(User.UserAccessFlag.VoidVisits)
        chkVoidedVisitReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.VoidVisitsReports)
        chkPhonePinReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.PhonePinReports)
        chkVisitSignInOverride.Checked = .IsPersonalAllowed(User.UserAccessFlag.OverrideVisitSignInTime)
        chkVisitSignOut.Checked = .IsPersonalAllowed(User.UserAccessFlag.EnterVisitSignOutTime)
        chkModifyInmatesOnVisits.Checked = .IsPersonalAllowed(User.UserAccessFlag.ModifyInmatesOnVisit)


        chkViewElectronicMonitoringReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.ViewElectronicMonitoring)
        chkEditElectronicMonitoring.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditElectronicMonitoring)
        ' chkEditAssignedInmateUsers shows EditInmateUserAssignments, with the word order changed
        ' between the box and the flag.
        chkEditAssignedInmateUsers.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditInmateUserAssignments)
        chkManagePropertyKits.Checked = .IsPersonalAllowed(User.UserAccessFlag.ManagePropertyKits)
        chkPropertyOverrides.Checked = .IsPersonalAllowed(User.UserAccessFlag.PropertyOverrides)
        chkEnableHelpMenu.Checked = .IsPersonalAllowed(User.UserAccessFlag.EnableHelpMenu)
        chkGiftCardVoid.Checked = .IsPersonalAllowed(User.UserAccessFlag.GiftCardVoid)
        chkEditWRDeductionRules.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditWRDeductionRules)

        ' Creating and removing holds are separate flags filled independently, so one box can be
        ' ticked without the other.
        chkCreateHolds.Checked = .IsPersonalAllowed(User.UserAccessFlag.CreateHolds)
        chkRemoveHolds.Checked = .IsPersonalAllowed(User.UserAccessFlag.RemoveHolds)

        chkEditVendingLocations.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditVendingLocations)
        chkEditVendingMachines.Checked = .IsPersonalAllowed(User.UserAccessFlag.EditVendingMachines)

        ' chkAuthenticationAuditReports shows ViewUserAccessReports. It is the last box set, so
        ' any CheckedChanged handler on it runs after those of all the other boxes.
        chkAuthenticationAuditReports.Checked = .IsPersonalAllowed(User.UserAccessFlag.ViewUserAccessReports)

    End With

End Sub

End Class
