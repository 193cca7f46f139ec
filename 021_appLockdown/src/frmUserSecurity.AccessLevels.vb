' Sets the permission check boxes on the user security form from a named access level. When a
' choice in cmbAccessLevel is committed, one Select Case branch assigns Checked to each of 121
' boxes. For any of the six labels, the result depends only on the chosen preset and not on what
' was ticked before. From the top, the six presets leave 121, 119, 78, 54, 8 and 5 boxes ticked.
' The boxes are the only state the handler touches, so they hold the preset values until the user
' edits a box by hand or commits another preset.
Imports libLockdown

Imports clDatabase
Imports libDebitCards

Imports System
Imports System.Deployment.Application
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frmUserSecurity
    Inherits System.Windows.Forms.Form

#Region "AccessLevels"
    '** AccessLevels ****
    Private Sub cmbAccessLevel_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbAccessLevel.SelectionChangeCommitted
        ' Applies the preset chosen in cmbAccessLevel by setting every permission box on the form.
        ' The text is trimmed and upper-cased first, so a combo item reading " Shift Manager "
        ' still matches "SHIFT MANAGER". Text matching none of the labels below runs no branch,
        ' and every box keeps its current state. This handler only sets the on-screen boxes and
        ' writes nothing itself. The presets nest from the top down: RESIDENT VIEW ONLY and ORDER
        ' ENTRY ONLY tick nothing that TRANSACTION ENTRY leaves clear, TRANSACTION ENTRY ticks
        ' nothing that SHIFT MANAGER leaves clear, and SHIFT MANAGER ticks nothing that FULL
        ' ACCESS leaves clear. When a new permission box is added to the form, set it in every
        ' branch. A branch that leaves it out lets it carry over whatever the previously chosen
        ' preset or manual edit left there.
        Select Case cmbAccessLevel.Text.Trim.ToUpper
            ' Ticks every box, including chkAdmin and chkSettlements. This is the only branch that
            ' ticks chkAdmin and the only one that ticks chkSettlements. Each branch
            ' after this sets the same 121 boxes.
            Case "ADMINISTRATOR"
                ' chkAdmin is set True only in this branch. FULL ACCESS and every lower preset
                ' clear it explicitly.
                Me.chkAdmin.Checked = True
                ' chkProgramOptions is ticked only by ADMINISTRATOR and FULL ACCESS. Picking
                ' ADMINISTRATOR and then SHIFT MANAGER turns it from True to False, because every
                ' lower branch clears it.
                Me.chkProgramOptions.Checked = True
                Me.chkCashDisburse.Checked = True
                ' chkCashDrawer and chkCheckReconcile are ticked only in the top two presets.
                ' chkCashDisburse and chkChecks stay ticked down to TRANSACTION ENTRY, so the cash
                ' and check boxes part ways at SHIFT MANAGER.
                Me.chkCashDrawer.Checked = True
                Me.chkCheckReconcile.Checked = True
                Me.chkChecks.Checked = True
                ' The five credit boxes, from chkOffsiteCreditEntry to chkOnsiteCreditPosting, all
                ' stay ticked from here down to TRANSACTION ENTRY. ORDER ENTRY ONLY keeps only the
                ' two entry boxes, and RESIDENT VIEW ONLY clears all five.
                Me.chkOffsiteCreditEntry.Checked = True
                Me.chkOffsiteCreditPosting.Checked = True
                Me.chkOffsiteWebCreditPosting.Checked = True
                Me.chkOnsiteCreditEntry.Checked = True
                Me.chkOnsiteCreditPosting.Checked = True
                ' chkDeposits is ticked down to SHIFT MANAGER and cleared in TRANSACTION ENTRY and
                ' below.
                Me.chkDeposits.Checked = True
                ' chkResidentEdit and chkResIDEdit are ticked down to TRANSACTION ENTRY.
                ' chkResidentView, set two lines on, is ticked in every preset except ORDER ENTRY
                ' ONLY, the same pattern as chkBondViewing.
                Me.chkResidentEdit.Checked = True
                Me.chkResIDEdit.Checked = True
                Me.chkResidentView.Checked = True
                ' chkFundSweep is ticked down to TRANSACTION ENTRY and cleared in the two lowest
                ' presets.
                Me.chkFundSweep.Checked = True
                ' The four boxes from chkImportExport through chkCollectionAgencyDebtTransfer are
                ' ticked only here and in FULL ACCESS. Every lower branch clears them, so they are
                ' among the 41 boxes that FULL ACCESS ticks and SHIFT MANAGER clears.
                Me.chkImportExport.Checked = True
                Me.chkRestrictions.Checked = True
                Me.chkAbandonedAccountForfeitures.Checked = True
                Me.chkCollectionAgencyDebtTransfer.Checked = True
                ' chkPreBooking and chkPreBookingDisburse stay ticked down to TRANSACTION ENTRY.
                ' chkPreBookingVoid stays ticked only down to SHIFT MANAGER, so the void box drops
                ' out one level earlier than the other two.
                Me.chkPreBooking.Checked = True
                Me.chkPreBookingDisburse.Checked = True
                Me.chkPreBookingVoid.Checked = True
                ' chkMassCommissaryCredit is ticked only in the top two presets. SHIFT MANAGER
                ' already clears it, even though that preset keeps chkBilling ticked.
                Me.chkMassCommissaryCredit.Checked = True
                ' chkMoneyCount follows chkDeposits: ticked down to SHIFT MANAGER and cleared from
                ' TRANSACTION ENTRY down.
                Me.chkMoneyCount.Checked = True
                ' All four order boxes stay ticked down to TRANSACTION ENTRY. ORDER ENTRY ONLY
                ' keeps the two entry boxes and clears the two posting boxes, and RESIDENT VIEW
                ' ONLY clears all four.
                Me.chkOffsiteOrderEntry.Checked = True
                Me.chkOffsiteOrderPosting.Checked = True
                Me.chkOnsiteOrderEntry.Checked = True
                Me.chkOnsiteOrderPosting.Checked = True
                ' chkReceiveMoney and chkRelease are ticked down to TRANSACTION ENTRY and cleared
                ' in both lowest presets.
                Me.chkReceiveMoney.Checked = True
                Me.chkRelease.Checked = True
                ' chkSiteFunds and chkUserEdit are ticked only here and in FULL ACCESS. Both are
                ' cleared from SHIFT MANAGER down.
                Me.chkSiteFunds.Checked = True
                Me.chkUserEdit.Checked = True
                ' chkBilling and the four report boxes after it are ticked down to TRANSACTION
                ' ENTRY. Both lowest presets clear all five, and neither of those presets ticks
                ' any box named for a report.
                Me.chkBilling.Checked = True
                Me.chkResidentReports.Checked = True
                Me.chkTransactionReports.Checked = True
                Me.chkFinancialReports.Checked = True
                Me.chkOrderReports.Checked = True
                ' Both fix-transaction boxes are ticked down to SHIFT MANAGER. In every branch the
                ' two get the same value, so no preset ticks one without the other.
                Me.chkFixMyTransactions.Checked = True
                Me.chkFixAnyTransaction.Checked = True
                ' chkSiteInventory is ticked only in the top two presets, like the run of boxes
                ' that starts at chkPerDiem.
                Me.chkSiteInventory.Checked = True
                ' chkCreditCards and chkFundBilling are ticked down to SHIFT MANAGER. The three
                ' fund boxes after them, chkFundCashDisburse, chkFundChecks and
                ' chkFundReceiveMoney, stay ticked down to TRANSACTION ENTRY.
                Me.chkCreditCards.Checked = True
                Me.chkFundBilling.Checked = True
                Me.chkFundCashDisburse.Checked = True
                Me.chkFundChecks.Checked = True
                Me.chkFundReceiveMoney.Checked = True
                ' The run from chkPerDiem to chkInventoryReorderPoints holds 18 boxes. In FULL
                ' ACCESS and every lower branch, chkINVCustomerPricesImport is assigned after
                ' chkInvVendors rather than before chkInvCustomerInvoiceReports as here, so look
                ' boxes up by name when comparing branches.
                Me.chkPerDiem.Checked = True
                Me.chkATMManagement.Checked = True
                Me.chkATMMoneyCount.Checked = True
                Me.chkVerifyOrders.Checked = True
                Me.chkInvProductEditingUI.Checked = True
                Me.chkInvCreateProducts.Checked = True
                Me.chkInvPurchaseOrders.Checked = True
                Me.chkInvInventoryAdjustments.Checked = True
                Me.chkInvTransactionReports.Checked = True
                Me.chkInvInventoryReports.Checked = True
                Me.chkInvSalesReports.Checked = True
                Me.chkInvCustomerEditUI.Checked = True
                Me.chkInvCustomerOrderUI.Checked = True
                Me.chkInvCustomerPricesUI.Checked = True
                Me.chkINVCustomerPricesImport.Checked = True
                Me.chkInvCustomerInvoiceReports.Checked = True
                Me.chkInvVendors.Checked = True
                Me.chkInventoryReorderPoints.Checked = True
                ' chkReleaseChecks is ticked down to TRANSACTION ENTRY and cleared in the two
                ' lowest presets.
                Me.chkReleaseChecks.Checked = True
                ' chkChangeOwnPassword is ticked in every preset, down to RESIDENT VIEW ONLY.
                Me.chkChangeOwnPassword.Checked = True
                ' chkDebtWriteOff is ticked down to SHIFT MANAGER and cleared from TRANSACTION
                ' ENTRY down.
                Me.chkDebtWriteOff.Checked = True

                ' The bond boxes stop at different levels. chkBondEditing and chkBondPayments stay
                ' ticked down to TRANSACTION ENTRY and chkBondAgencyEditing only down to SHIFT
                ' MANAGER. chkBondViewing is ticked in every preset except ORDER ENTRY ONLY.
                Me.chkBondEditing.Checked = True
                Me.chkBondAgencyEditing.Checked = True
                Me.chkBondViewing.Checked = True
                Me.chkBondPayments.Checked = True
                ' chkScheduledPayments and chkSavingsTransfers are ticked down to TRANSACTION
                ' ENTRY, while chkProperty is ticked only down to SHIFT MANAGER.
                Me.chkScheduledPayments.Checked = True
                Me.chkSavingsTransfers.Checked = True
                Me.chkProperty.Checked = True

                Me.chkBondRemoval.Checked = True
                ' chkWorkRelease is ticked down to SHIFT MANAGER, one level further than
                ' chkBondRemoval above it.
                Me.chkWorkRelease.Checked = True

                ' chkPayrollPay is ticked only in the top two presets, while chkPayrollEdit stays
                ' ticked down to TRANSACTION ENTRY. The two middle presets therefore carry
                ' chkPayrollEdit without chkPayrollPay.
                Me.chkPayrollPay.Checked = True
                Me.chkPayrollEdit.Checked = True

                ' chkSettlements is ticked only in this branch. Every other preset clears
                ' that box.
                Me.chkSettlements.Checked = True
                ' chkViewClosedAccounts is ticked in every preset, including ORDER ENTRY ONLY and
                ' RESIDENT VIEW ONLY.
                Me.chkViewClosedAccounts.Checked = True

                ' chkStashTransactions and chkUnstashTransactions are ticked down to SHIFT
                ' MANAGER, and every branch gives the two the same value.
                Me.chkStashTransactions.Checked = True
                Me.chkUnstashTransactions.Checked = True

                ' In this group, chkPickerTracking, chkPayrollJobEdit and chkACHMoneyReceipt are
                ' ticked only in the top two presets. chkChangeCheckNumber and chkViewCheckbook
                ' stay ticked down to TRANSACTION ENTRY.
                Me.chkPickerTracking.Checked = True
                Me.chkChangeCheckNumber.Checked = True
                Me.chkViewCheckbook.Checked = True
                Me.chkPayrollJobEdit.Checked = True
                Me.chkACHMoneyReceipt.Checked = True

                ' chkTagEdit is ticked down to SHIFT MANAGER and chkTagTransactions down to
                ' TRANSACTION ENTRY, so TRANSACTION ENTRY keeps tag transactions but not tag
                ' editing.
                Me.chkTagEdit.Checked = True
                Me.chkTagTransactions.Checked = True

                ' In this group, chkDebitCards and chkWRDebitCards are ticked only in the top two
                ' presets and chkBookingIDEditing down to SHIFT MANAGER. The three boxes between
                ' them stay ticked down to TRANSACTION ENTRY.
                Me.chkDebitCards.Checked = True
                Me.chkWRDebitCards.Checked = True
                Me.chkResidentToResidentBilling.Checked = True
                Me.chkResetPhonePIN.Checked = True
                Me.chkBondRefund.Checked = True
                Me.chkBookingIDEditing.Checked = True

                ' The 12 visiting boxes, chkVisitorView to chkModifyInmatesOnVisits, are all
                ' ticked down to SHIFT MANAGER. TRANSACTION ENTRY keeps 8 and clears the void,
                ' voided-report, sign-in override and modify boxes. ORDER ENTRY ONLY keeps only
                ' chkVisitorView, and RESIDENT VIEW ONLY keeps none.
                Me.chkVisitorView.Checked = True
                Me.chkVisitorEditing.Checked = True
                Me.chkVisitView.Checked = True
                Me.chkVisitEditing.Checked = True
                Me.chkVisitorReports.Checked = True
                Me.chkVisitingReports.Checked = True
                Me.chkVisitVoid.Checked = True
                Me.chkVoidedVisitReports.Checked = True
                Me.chkPhonePinReports.Checked = True
                Me.chkVisitSignInOverride.Checked = True
                Me.chkVisitSignOut.Checked = True
                Me.chkModifyInmatesOnVisits.Checked = True

                ' chkViewElectronicMonitoringReports is ticked down to TRANSACTION ENTRY. That is
                ' one level further than the two editing boxes below it, which stop at SHIFT
                ' MANAGER.
                Me.chkViewElectronicMonitoringReports.Checked = True

                Me.chkEditElectronicMonitoring.Checked = True
                Me.chkEditAssignedInmateUsers.Checked = True

                ' chkAutoTransWaivers is ticked down to SHIFT MANAGER and cleared from TRANSACTION
                ' ENTRY down.
                Me.chkAutoTransWaivers.Checked = True

                ' chkManagePropertyKits and chkPropertyOverrides are ticked only in the top two
                ' presets, although chkProperty itself stays ticked in SHIFT MANAGER.
                Me.chkManagePropertyKits.Checked = True
                Me.chkPropertyOverrides.Checked = True
                ' chkEnableHelpMenu is ticked in every preset.
                Me.chkEnableHelpMenu.Checked = True

                ' chkGiftCardVoid and chkEditWRDeductionRules are ticked only in the top two
                ' presets. chkCreateHolds and chkRemoveHolds stay ticked down to TRANSACTION ENTRY
                ' and get the same value in every branch.
                Me.chkGiftCardVoid.Checked = True
                Me.chkEditWRDeductionRules.Checked = True
                Me.chkCreateHolds.Checked = True
                Me.chkRemoveHolds.Checked = True

                ' The two vending boxes are ticked down to SHIFT MANAGER, while
                ' chkAuthenticationAuditReports is ticked only in the top two presets.
                Me.chkEditVendingLocations.Checked = True
                Me.chkEditVendingMachines.Checked = True
                Me.chkAuthenticationAuditReports.Checked = True

            ' Matches ADMINISTRATOR except that chkAdmin and chkSettlements are
            ' cleared. Every other box is ticked. The boxes are listed in a slightly different
            ' order from the ADMINISTRATOR branch, so compare the two by name, not by position.
            Case "FULL ACCESS"

                ' Cleared explicitly so that moving down from ADMINISTRATOR removes the admin
                ' flag, not just the extra boxes.
                Me.chkAdmin.Checked = False
                ' Together with chkAdmin, this is one of the two boxes where this branch differs
                ' from ADMINISTRATOR. Switching from FULL ACCESS to ADMINISTRATOR flips exactly
                ' these two to True and leaves the other 119 as they were.
                Me.chkSettlements.Checked = False
                ' Every assignment from here to the end of the branch is True, which gives the 119
                ' ticked boxes of this preset.
                Me.chkProgramOptions.Checked = True
                Me.chkCashDisburse.Checked = True
                Me.chkCashDrawer.Checked = True
                Me.chkCheckReconcile.Checked = True
                Me.chkChecks.Checked = True
                Me.chkOffsiteCreditEntry.Checked = True
                Me.chkOffsiteCreditPosting.Checked = True
                Me.chkOffsiteWebCreditPosting.Checked = True
                Me.chkOnsiteCreditEntry.Checked = True
                Me.chkOnsiteCreditPosting.Checked = True
                Me.chkDeposits.Checked = True
                Me.chkResidentEdit.Checked = True
                Me.chkResIDEdit.Checked = True
                Me.chkResidentView.Checked = True
                Me.chkFundSweep.Checked = True
                Me.chkImportExport.Checked = True
                Me.chkRestrictions.Checked = True
                Me.chkAbandonedAccountForfeitures.Checked = True
                Me.chkCollectionAgencyDebtTransfer.Checked = True
                Me.chkPreBooking.Checked = True
                Me.chkPreBookingDisburse.Checked = True
                Me.chkPreBookingVoid.Checked = True
                Me.chkMassCommissaryCredit.Checked = True
                Me.chkMoneyCount.Checked = True
                Me.chkOffsiteOrderEntry.Checked = True
                Me.chkOffsiteOrderPosting.Checked = True
                Me.chkOnsiteOrderEntry.Checked = True
                Me.chkOnsiteOrderPosting.Checked = True
                Me.chkReceiveMoney.Checked = True
                Me.chkRelease.Checked = True
                Me.chkSiteFunds.Checked = True
                Me.chkUserEdit.Checked = True
                Me.chkBilling.Checked = True
                Me.chkResidentReports.Checked = True
                Me.chkTransactionReports.Checked = True
                Me.chkFinancialReports.Checked = True
                Me.chkOrderReports.Checked = True
                Me.chkFixMyTransactions.Checked = True
                Me.chkFixAnyTransaction.Checked = True
                Me.chkSiteInventory.Checked = True
                Me.chkCreditCards.Checked = True
                Me.chkFundBilling.Checked = True
                Me.chkFundCashDisburse.Checked = True
                Me.chkFundChecks.Checked = True
                Me.chkFundReceiveMoney.Checked = True
                Me.chkPerDiem.Checked = True
                Me.chkATMManagement.Checked = True
                Me.chkATMMoneyCount.Checked = True
                Me.chkVerifyOrders.Checked = True
                Me.chkInvProductEditingUI.Checked = True
                Me.chkInvCreateProducts.Checked = True
                Me.chkInvPurchaseOrders.Checked = True
                Me.chkInvInventoryAdjustments.Checked = True
                Me.chkInvTransactionReports.Checked = True
                Me.chkInvInventoryReports.Checked = True
                Me.chkInvSalesReports.Checked = True
                Me.chkInvCustomerEditUI.Checked = True
                Me.chkInvCustomerOrderUI.Checked = True
                Me.chkInvCustomerPricesUI.Checked = True
                Me.chkInvCustomerInvoiceReports.Checked = True
                Me.chkInvVendors.Checked = True
                Me.chkINVCustomerPricesImport.Checked = True
                Me.chkInventoryReorderPoints.Checked = True
                Me.chkReleaseChecks.Checked = True
                Me.chkChangeOwnPassword.Checked = True
                Me.chkDebtWriteOff.Checked = True
                Me.chkBondEditing.Checked = True
                Me.chkBondAgencyEditing.Checked = True
                Me.chkBondViewing.Checked = True

                Me.chkBondPayments.Checked = True
                Me.chkScheduledPayments.Checked = True
                Me.chkSavingsTransfers.Checked = True
                Me.chkProperty.Checked = True

                Me.chkBondRemoval.Checked = True
                Me.chkWorkRelease.Checked = True

                Me.chkPayrollPay.Checked = True
                Me.chkPayrollEdit.Checked = True
                Me.chkPickerTracking.Checked = True
                Me.chkChangeCheckNumber.Checked = True
                Me.chkPayrollJobEdit.Checked = True
                Me.chkViewCheckbook.Checked = True
                Me.chkACHMoneyReceipt.Checked = True

                Me.chkTagEdit.Checked = True
                Me.chkTagTransactions.Checked = True

                Me.chkDebitCards.Checked = True
                Me.chkWRDebitCards.Checked = True
                Me.chkResidentToResidentBilling.Checked = True
                Me.chkResetPhonePIN.Checked = True
                Me.chkBondRefund.Checked = True
                Me.chkBookingIDEditing.Checked = True

                Me.chkVisitorView.Checked = True
                Me.chkVisitorEditing.Checked = True
                Me.chkVisitView.Checked = True
                Me.chkVisitEditing.Checked = True
                Me.chkVisitorReports.Checked = True
                Me.chkVisitingReports.Checked = True
                Me.chkVisitVoid.Checked = True
                Me.chkVoidedVisitReports.Checked = True
                Me.chkPhonePinReports.Checked = True
                Me.chkVisitSignInOverride.Checked = True
                Me.chkVisitSignOut.Checked = True
                Me.chkModifyInmatesOnVisits.Checked = True

                Me.chkViewElectronicMonitoringReports.Checked = True

                Me.chkEditElectronicMonitoring.Checked = True
                Me.chkEditAssignedInmateUsers.Checked = True

                Me.chkAutoTransWaivers.Checked = True

                Me.chkManagePropertyKits.Checked = True
                Me.chkPropertyOverrides.Checked = True
                Me.chkEnableHelpMenu.Checked = True
                Me.chkStashTransactions.Checked = True
                Me.chkUnstashTransactions.Checked = True
                Me.chkGiftCardVoid.Checked = True
                Me.chkEditWRDeductionRules.Checked = True
                Me.chkCreateHolds.Checked = True
                Me.chkRemoveHolds.Checked = True

                Me.chkEditVendingLocations.Checked = True
                Me.chkEditVendingMachines.Checked = True
                Me.chkAuthenticationAuditReports.Checked = True
                ' chkViewClosedAccounts is set last here but right after chkSettlements in
                ' ADMINISTRATOR. Both branches set it True.
                Me.chkViewClosedAccounts.Checked = True

            ' Drops program options, user editing, site funds, import/export, restrictions,
            ' forfeitures and debt transfer compared with FULL ACCESS. It also clears the whole
            ' inventory group, ATM, per-diem, debit-card, payroll-pay and job-edit boxes. It keeps
            ' fixing any transaction, debt write-off, stash/unstash, holds and the full visiting
            ' group.
            Case "SHIFT MANAGER"

                ' The preset only changes through user selection. Clearing here is what takes away
                ' rights left over from a higher preset picked earlier in the same session.
                Me.chkAdmin.Checked = False
                ' Of the 121 boxes, this branch clears 43 and ticks 78. Picking it after FULL
                ' ACCESS turns 41 boxes from ticked to cleared and none the other way, since the
                ' two boxes FULL ACCESS already clears stay cleared.
                Me.chkSettlements.Checked = False
                Me.chkProgramOptions.Checked = False
                Me.chkCashDisburse.Checked = True
                ' The cash drawer and check reconcile boxes are cleared here while chkCashDisburse
                ' and chkChecks stay ticked. This preset therefore carries the disburse and check
                ' boxes without the drawer and reconcile ones.
                Me.chkCashDrawer.Checked = False
                Me.chkCheckReconcile.Checked = False
                Me.chkChecks.Checked = True
                Me.chkOffsiteCreditEntry.Checked = True
                Me.chkOffsiteCreditPosting.Checked = True
                Me.chkOffsiteWebCreditPosting.Checked = True
                Me.chkOnsiteCreditEntry.Checked = True
                Me.chkOnsiteCreditPosting.Checked = True
                Me.chkDeposits.Checked = True
                Me.chkResidentEdit.Checked = True
                Me.chkResIDEdit.Checked = True
                Me.chkResidentView.Checked = True
                Me.chkFundSweep.Checked = True
                ' These four are cleared here and in every lower preset, like chkSiteFunds and
                ' chkUserEdit further down.
                Me.chkImportExport.Checked = False
                Me.chkRestrictions.Checked = False
                Me.chkAbandonedAccountForfeitures.Checked = False
                Me.chkCollectionAgencyDebtTransfer.Checked = False
                Me.chkPreBooking.Checked = True
                Me.chkPreBookingDisburse.Checked = True
                Me.chkPreBookingVoid.Checked = True
                ' chkMassCommissaryCredit is cleared while chkBilling, chkMoneyCount and all four
                ' order boxes stay ticked.
                Me.chkMassCommissaryCredit.Checked = False
                Me.chkMoneyCount.Checked = True
                Me.chkOffsiteOrderEntry.Checked = True
                Me.chkOffsiteOrderPosting.Checked = True
                Me.chkOnsiteOrderEntry.Checked = True
                Me.chkOnsiteOrderPosting.Checked = True
                Me.chkReceiveMoney.Checked = True
                Me.chkRelease.Checked = True
                Me.chkSiteFunds.Checked = False
                Me.chkUserEdit.Checked = False
                Me.chkBilling.Checked = True
                Me.chkResidentReports.Checked = True
                Me.chkTransactionReports.Checked = True
                Me.chkFinancialReports.Checked = True
                Me.chkOrderReports.Checked = True
                Me.chkFixMyTransactions.Checked = True
                Me.chkFixAnyTransaction.Checked = True
                ' chkSiteInventory is cleared while chkCreditCards and all the fund boxes after it
                ' stay ticked.
                Me.chkSiteInventory.Checked = False
                Me.chkCreditCards.Checked = True
                Me.chkFundBilling.Checked = True
                Me.chkFundCashDisburse.Checked = True
                Me.chkFundChecks.Checked = True
                Me.chkFundReceiveMoney.Checked = True
                ' From chkPerDiem through chkInventoryReorderPoints, every box is cleared in SHIFT
                ' MANAGER and in all lower presets. Only ADMINISTRATOR and FULL ACCESS tick them.
                Me.chkPerDiem.Checked = False
                Me.chkATMManagement.Checked = False
                Me.chkATMMoneyCount.Checked = False
                Me.chkVerifyOrders.Checked = False
                Me.chkInvProductEditingUI.Checked = False
                Me.chkInvCreateProducts.Checked = False
                Me.chkInvPurchaseOrders.Checked = False
                Me.chkInvInventoryAdjustments.Checked = False
                Me.chkInvTransactionReports.Checked = False
                Me.chkInvInventoryReports.Checked = False
                Me.chkInvSalesReports.Checked = False
                Me.chkInvCustomerEditUI.Checked = False
                Me.chkInvCustomerOrderUI.Checked = False
                Me.chkInvCustomerPricesUI.Checked = False
                Me.chkInvCustomerInvoiceReports.Checked = False
                Me.chkInvVendors.Checked = False
                Me.chkINVCustomerPricesImport.Checked = False
                Me.chkInventoryReorderPoints.Checked = False
                Me.chkReleaseChecks.Checked = True
                Me.chkChangeOwnPassword.Checked = True
                Me.chkDebtWriteOff.Checked = True
                Me.chkBondEditing.Checked = True
                Me.chkBondAgencyEditing.Checked = True
                Me.chkBondViewing.Checked = True

                Me.chkBondPayments.Checked = True
                Me.chkScheduledPayments.Checked = True
                Me.chkSavingsTransfers.Checked = True
                Me.chkProperty.Checked = True

                ' Bond removal is cleared here while bond editing, payments and refunds stay
                ' ticked. Removal is ticked only in ADMINISTRATOR and FULL ACCESS.
                Me.chkBondRemoval.Checked = False
                Me.chkWorkRelease.Checked = True

                ' chkPayrollPay is cleared while chkPayrollEdit stays ticked. chkPickerTracking,
                ' chkPayrollJobEdit and chkACHMoneyReceipt are cleared too, while the check number
                ' and checkbook boxes stay ticked.
                Me.chkPayrollPay.Checked = False
                Me.chkPayrollEdit.Checked = True
                Me.chkPickerTracking.Checked = False
                Me.chkChangeCheckNumber.Checked = True
                Me.chkPayrollJobEdit.Checked = False
                Me.chkViewCheckbook.Checked = True
                Me.chkACHMoneyReceipt.Checked = False

                Me.chkTagEdit.Checked = True
                Me.chkTagTransactions.Checked = True

                ' Both debit-card boxes are cleared. The resident-to-resident billing, phone PIN,
                ' bond refund and booking ID boxes after them stay ticked.
                Me.chkDebitCards.Checked = False
                Me.chkWRDebitCards.Checked = False
                Me.chkResidentToResidentBilling.Checked = True
                Me.chkResetPhonePIN.Checked = True
                Me.chkBondRefund.Checked = True
                Me.chkBookingIDEditing.Checked = True

                Me.chkVisitorView.Checked = True
                Me.chkVisitorEditing.Checked = True
                Me.chkVisitView.Checked = True
                Me.chkVisitEditing.Checked = True
                Me.chkVisitorReports.Checked = True
                Me.chkVisitingReports.Checked = True
                Me.chkVisitVoid.Checked = True
                Me.chkVoidedVisitReports.Checked = True
                Me.chkPhonePinReports.Checked = True
                Me.chkVisitSignInOverride.Checked = True
                Me.chkVisitSignOut.Checked = True
                Me.chkModifyInmatesOnVisits.Checked = True

                Me.chkViewElectronicMonitoringReports.Checked = True

                Me.chkEditElectronicMonitoring.Checked = True
                Me.chkEditAssignedInmateUsers.Checked = True

                Me.chkAutoTransWaivers.Checked = True

                ' The property kit and override boxes are cleared while chkProperty stays ticked.
                Me.chkManagePropertyKits.Checked = False
                Me.chkPropertyOverrides.Checked = False
                Me.chkEnableHelpMenu.Checked = True

                Me.chkStashTransactions.Checked = True
                Me.chkUnstashTransactions.Checked = True
                ' chkGiftCardVoid and chkEditWRDeductionRules are cleared even though stash,
                ' unstash and the two hold boxes stay ticked.
                Me.chkGiftCardVoid.Checked = False
                Me.chkEditWRDeductionRules.Checked = False
                Me.chkCreateHolds.Checked = True
                Me.chkRemoveHolds.Checked = True

                Me.chkEditVendingLocations.Checked = True
                Me.chkEditVendingMachines.Checked = True
                ' chkAuthenticationAuditReports is cleared while both vending edit boxes stay
                ' ticked.
                Me.chkAuthenticationAuditReports.Checked = False
                Me.chkViewClosedAccounts.Checked = True

            ' A subset of SHIFT MANAGER: every box ticked here is also ticked there. Compared with
            ' SHIFT MANAGER, this preset additionally clears several groups: deposits, money count
            ' and pre-booking void; both fix-transaction boxes; credit cards, fund billing and
            ' debt write-off; bond agency editing, property, work release, tag editing and booking
            ' ID editing; and the visit void, override and inmate-modify boxes. It also clears
            ' electronic-monitoring editing, auto-trans waivers, stash/unstash and vending edits.
            Case "TRANSACTION ENTRY"

                ' Picking this preset after SHIFT MANAGER turns 24 boxes from ticked to cleared
                ' and none the other way, which leaves 54 ticked. Picking SHIFT MANAGER again
                ' afterwards ticks the same 24 back.
                Me.chkAdmin.Checked = False
                Me.chkSettlements.Checked = False
                Me.chkProgramOptions.Checked = False
                Me.chkCashDisburse.Checked = True
                Me.chkCashDrawer.Checked = False
                Me.chkCheckReconcile.Checked = False
                Me.chkChecks.Checked = True
                Me.chkOffsiteCreditEntry.Checked = True
                Me.chkOffsiteCreditPosting.Checked = True
                Me.chkOffsiteWebCreditPosting.Checked = True
                Me.chkOnsiteCreditEntry.Checked = True
                Me.chkOnsiteCreditPosting.Checked = True
                ' Deposits is cleared while the cash, check and fund receive/disburse boxes stay
                ' ticked, so this role can enter money without making deposits.
                Me.chkDeposits.Checked = False
                Me.chkResidentEdit.Checked = True
                Me.chkResIDEdit.Checked = True
                Me.chkResidentView.Checked = True
                Me.chkFundSweep.Checked = True
                Me.chkImportExport.Checked = False
                Me.chkRestrictions.Checked = False
                Me.chkAbandonedAccountForfeitures.Checked = False
                Me.chkCollectionAgencyDebtTransfer.Checked = False
                Me.chkPreBooking.Checked = True
                Me.chkPreBookingDisburse.Checked = True
                ' chkPreBookingVoid is cleared while chkPreBooking and chkPreBookingDisburse stay
                ' ticked.
                Me.chkPreBookingVoid.Checked = False
                Me.chkMassCommissaryCredit.Checked = False
                ' chkMoneyCount is cleared here along with chkDeposits above.
                Me.chkMoneyCount.Checked = False
                Me.chkOffsiteOrderEntry.Checked = True
                Me.chkOffsiteOrderPosting.Checked = True
                Me.chkOnsiteOrderEntry.Checked = True
                Me.chkOnsiteOrderPosting.Checked = True
                Me.chkReceiveMoney.Checked = True
                Me.chkRelease.Checked = True
                Me.chkSiteFunds.Checked = False
                Me.chkUserEdit.Checked = False
                Me.chkBilling.Checked = True
                Me.chkResidentReports.Checked = True
                Me.chkTransactionReports.Checked = True
                Me.chkFinancialReports.Checked = True
                Me.chkOrderReports.Checked = True
                ' Both fix-transaction boxes are cleared, so this role cannot correct its own
                ' entries either.
                Me.chkFixMyTransactions.Checked = False
                Me.chkFixAnyTransaction.Checked = False
                Me.chkSiteInventory.Checked = False
                ' chkCreditCards and chkFundBilling are cleared while the three fund boxes after
                ' them stay ticked.
                Me.chkCreditCards.Checked = False
                Me.chkFundBilling.Checked = False
                Me.chkFundCashDisburse.Checked = True
                Me.chkFundChecks.Checked = True
                Me.chkFundReceiveMoney.Checked = True
                Me.chkPerDiem.Checked = False
                Me.chkATMManagement.Checked = False
                Me.chkATMMoneyCount.Checked = False
                Me.chkVerifyOrders.Checked = False
                Me.chkInvProductEditingUI.Checked = False
                Me.chkInvCreateProducts.Checked = False
                Me.chkInvPurchaseOrders.Checked = False
                Me.chkInvInventoryAdjustments.Checked = False
                Me.chkInvTransactionReports.Checked = False
                Me.chkInvInventoryReports.Checked = False
                Me.chkInvSalesReports.Checked = False
                Me.chkInvCustomerEditUI.Checked = False
                Me.chkInvCustomerOrderUI.Checked = False
                Me.chkInvCustomerPricesUI.Checked = False
                Me.chkInvCustomerInvoiceReports.Checked = False
                Me.chkInvVendors.Checked = False
                Me.chkINVCustomerPricesImport.Checked = False
                Me.chkInventoryReorderPoints.Checked = False
                Me.chkReleaseChecks.Checked = True
                Me.chkChangeOwnPassword.Checked = True
                ' chkDebtWriteOff is cleared while chkReleaseChecks and chkChangeOwnPassword stay
                ' ticked.
                Me.chkDebtWriteOff.Checked = False

                Me.chkBondEditing.Checked = True
                ' chkBondAgencyEditing is cleared while chkBondEditing and the bond viewing and
                ' payment boxes stay ticked.
                Me.chkBondAgencyEditing.Checked = False
                Me.chkBondViewing.Checked = True
                Me.chkBondPayments.Checked = True
                Me.chkScheduledPayments.Checked = True
                Me.chkSavingsTransfers.Checked = True
                Me.chkProperty.Checked = False

                Me.chkBondRemoval.Checked = False
                ' chkWorkRelease and chkProperty are cleared here. chkBondRemoval was already
                ' cleared in SHIFT MANAGER.
                Me.chkWorkRelease.Checked = False

                Me.chkPayrollPay.Checked = False
                Me.chkPayrollEdit.Checked = True

                Me.chkPickerTracking.Checked = False
                Me.chkChangeCheckNumber.Checked = True
                Me.chkPayrollJobEdit.Checked = False
                Me.chkViewCheckbook.Checked = True
                Me.chkACHMoneyReceipt.Checked = False

                ' chkTagEdit is cleared while chkTagTransactions stays ticked.
                Me.chkTagEdit.Checked = False
                Me.chkTagTransactions.Checked = True

                Me.chkDebitCards.Checked = False
                Me.chkWRDebitCards.Checked = False
                Me.chkResidentToResidentBilling.Checked = True
                Me.chkResetPhonePIN.Checked = True
                Me.chkBondRefund.Checked = True
                ' chkBookingIDEditing is cleared while the billing, phone PIN and bond refund
                ' boxes just above stay ticked.
                Me.chkBookingIDEditing.Checked = False

                Me.chkVisitorView.Checked = True
                Me.chkVisitorEditing.Checked = True
                Me.chkVisitView.Checked = True
                Me.chkVisitEditing.Checked = True
                Me.chkVisitorReports.Checked = True
                Me.chkVisitingReports.Checked = True
                Me.chkVisitVoid.Checked = False
                Me.chkVoidedVisitReports.Checked = False
                Me.chkPhonePinReports.Checked = True
                ' chkVisitSignInOverride is cleared while chkVisitSignOut stays ticked. Likewise,
                ' chkModifyInmatesOnVisits is cleared while visit editing stays ticked.
                Me.chkVisitSignInOverride.Checked = False
                Me.chkVisitSignOut.Checked = True
                Me.chkModifyInmatesOnVisits.Checked = False

                Me.chkViewElectronicMonitoringReports.Checked = True

                ' Electronic-monitoring reports stay visible but editing is cleared. The same
                ' view-without-edit split applies to visit void and voided-visit reports.
                Me.chkEditElectronicMonitoring.Checked = False
                Me.chkEditAssignedInmateUsers.Checked = False

                Me.chkAutoTransWaivers.Checked = False

                Me.chkManagePropertyKits.Checked = False
                Me.chkPropertyOverrides.Checked = False
                Me.chkEnableHelpMenu.Checked = True

                ' Stash and unstash are both cleared here, while the two hold boxes below stay
                ' ticked.
                Me.chkStashTransactions.Checked = False
                Me.chkUnstashTransactions.Checked = False
                Me.chkGiftCardVoid.Checked = False
                Me.chkEditWRDeductionRules.Checked = False
                Me.chkCreateHolds.Checked = True
                Me.chkRemoveHolds.Checked = True

                ' Both vending edit boxes are cleared. They are the last of the 24 boxes this
                ' preset drops compared with SHIFT MANAGER.
                Me.chkEditVendingLocations.Checked = False
                Me.chkEditVendingMachines.Checked = False
                Me.chkAuthenticationAuditReports.Checked = False
                Me.chkViewClosedAccounts.Checked = True

            ' Only eight boxes end up ticked: onsite and offsite credit entry, onsite and offsite
            ' order entry, chkChangeOwnPassword, chkVisitorView, chkEnableHelpMenu and
            ' chkViewClosedAccounts. Everything else is cleared, including the matching posting
            ' boxes and chkResidentView.
            Case "ORDER ENTRY ONLY"

                ' Every box ticked here is also ticked in TRANSACTION ENTRY. Moving from that
                ' preset to this one turns 46 boxes from ticked to cleared and none the other way.
                Me.chkAdmin.Checked = False
                Me.chkSettlements.Checked = False
                Me.chkProgramOptions.Checked = False
                ' Cash disbursement and checks are cleared here, unlike in TRANSACTION ENTRY.
                Me.chkCashDisburse.Checked = False
                Me.chkCashDrawer.Checked = False
                Me.chkCheckReconcile.Checked = False
                Me.chkChecks.Checked = False
                ' Entry is ticked while the matching posting boxes stay cleared, for both credits
                ' and orders, onsite and offsite.
                Me.chkOffsiteCreditEntry.Checked = True
                Me.chkOffsiteCreditPosting.Checked = False
                Me.chkOffsiteWebCreditPosting.Checked = False
                Me.chkOnsiteCreditEntry.Checked = True
                Me.chkOnsiteCreditPosting.Checked = False
                Me.chkDeposits.Checked = False
                ' Resident editing and ID editing are cleared, unlike in TRANSACTION ENTRY.
                Me.chkResidentEdit.Checked = False
                Me.chkResIDEdit.Checked = False
                ' Cleared here even though RESIDENT VIEW ONLY ticks it, so neither of these two
                ' lowest presets is a subset of the other.
                Me.chkResidentView.Checked = False
                Me.chkFundSweep.Checked = False
                Me.chkImportExport.Checked = False
                Me.chkRestrictions.Checked = False
                Me.chkAbandonedAccountForfeitures.Checked = False
                Me.chkCollectionAgencyDebtTransfer.Checked = False
                Me.chkPreBooking.Checked = False
                Me.chkPreBookingDisburse.Checked = False
                Me.chkPreBookingVoid.Checked = False
                Me.chkMassCommissaryCredit.Checked = False
                Me.chkMoneyCount.Checked = False
                Me.chkOffsiteOrderEntry.Checked = True
                Me.chkOffsiteOrderPosting.Checked = False
                Me.chkOnsiteOrderEntry.Checked = True
                Me.chkOnsiteOrderPosting.Checked = False
                Me.chkReceiveMoney.Checked = False
                Me.chkRelease.Checked = False
                Me.chkSiteFunds.Checked = False
                Me.chkUserEdit.Checked = False
                ' chkBilling and all four report boxes are cleared, like every other box named for
                ' a report in this branch.
                Me.chkBilling.Checked = False
                Me.chkResidentReports.Checked = False
                Me.chkTransactionReports.Checked = False
                Me.chkFinancialReports.Checked = False
                Me.chkOrderReports.Checked = False
                Me.chkFixMyTransactions.Checked = False
                Me.chkFixAnyTransaction.Checked = False
                Me.chkSiteInventory.Checked = False
                Me.chkCreditCards.Checked = False
                Me.chkFundBilling.Checked = False
                Me.chkFundCashDisburse.Checked = False
                Me.chkFundChecks.Checked = False
                Me.chkFundReceiveMoney.Checked = False
                Me.chkPerDiem.Checked = False
                Me.chkATMManagement.Checked = False
                Me.chkATMMoneyCount.Checked = False
                Me.chkVerifyOrders.Checked = False
                Me.chkInvProductEditingUI.Checked = False
                Me.chkInvCreateProducts.Checked = False
                Me.chkInvPurchaseOrders.Checked = False
                Me.chkInvInventoryAdjustments.Checked = False
                Me.chkInvTransactionReports.Checked = False
                Me.chkInvInventoryReports.Checked = False
                Me.chkInvSalesReports.Checked = False
                Me.chkInvCustomerEditUI.Checked = False
                Me.chkInvCustomerOrderUI.Checked = False
                Me.chkInvCustomerPricesUI.Checked = False
                Me.chkInvCustomerInvoiceReports.Checked = False
                Me.chkInvVendors.Checked = False
                Me.chkINVCustomerPricesImport.Checked = False
                Me.chkInventoryReorderPoints.Checked = False
                Me.chkReleaseChecks.Checked = False
                Me.chkChangeOwnPassword.Checked = True
                Me.chkDebtWriteOff.Checked = False

                Me.chkBondEditing.Checked = False
                Me.chkBondAgencyEditing.Checked = False
                ' chkBondViewing is cleared here but ticked in RESIDENT VIEW ONLY. With
                ' chkResidentView, it is one of the two boxes the lower preset ticks and this one
                ' clears.
                Me.chkBondViewing.Checked = False
                Me.chkBondPayments.Checked = False
                Me.chkScheduledPayments.Checked = False
                Me.chkSavingsTransfers.Checked = False
                Me.chkProperty.Checked = False

                Me.chkBondRemoval.Checked = False
                Me.chkWorkRelease.Checked = False

                Me.chkPayrollPay.Checked = False
                Me.chkPayrollEdit.Checked = False
                Me.chkPickerTracking.Checked = False
                ' chkChangeCheckNumber and chkViewCheckbook are cleared here, though TRANSACTION
                ' ENTRY ticks both.
                Me.chkChangeCheckNumber.Checked = False
                Me.chkPayrollJobEdit.Checked = False
                Me.chkViewCheckbook.Checked = False
                Me.chkACHMoneyReceipt.Checked = False

                Me.chkTagEdit.Checked = False
                Me.chkTagTransactions.Checked = False

                Me.chkDebitCards.Checked = False
                Me.chkWRDebitCards.Checked = False
                Me.chkResidentToResidentBilling.Checked = False
                Me.chkResetPhonePIN.Checked = False
                Me.chkBondRefund.Checked = False
                Me.chkBookingIDEditing.Checked = False

                ' chkVisitorView is the only visiting box ticked in this preset. It is cleared in
                ' RESIDENT VIEW ONLY.
                Me.chkVisitorView.Checked = True
                Me.chkVisitorEditing.Checked = False
                Me.chkVisitView.Checked = False
                Me.chkVisitEditing.Checked = False
                Me.chkVisitorReports.Checked = False
                Me.chkVisitingReports.Checked = False
                Me.chkVisitVoid.Checked = False
                Me.chkVoidedVisitReports.Checked = False
                Me.chkPhonePinReports.Checked = False
                Me.chkVisitSignInOverride.Checked = False
                Me.chkVisitSignOut.Checked = False
                Me.chkModifyInmatesOnVisits.Checked = False

                Me.chkViewElectronicMonitoringReports.Checked = False

                Me.chkEditElectronicMonitoring.Checked = False
                Me.chkEditAssignedInmateUsers.Checked = False

                Me.chkAutoTransWaivers.Checked = False

                Me.chkManagePropertyKits.Checked = False
                Me.chkPropertyOverrides.Checked = False
                ' chkEnableHelpMenu, chkChangeOwnPassword and chkViewClosedAccounts are the only
                ' boxes ticked in both of the two lowest presets.
                Me.chkEnableHelpMenu.Checked = True

                Me.chkStashTransactions.Checked = False
                Me.chkUnstashTransactions.Checked = False
                Me.chkGiftCardVoid.Checked = False
                Me.chkEditWRDeductionRules.Checked = False
                ' ORDER ENTRY ONLY is the first preset from the top that clears both hold boxes.
                Me.chkCreateHolds.Checked = False
                Me.chkRemoveHolds.Checked = False

                Me.chkEditVendingLocations.Checked = False
                Me.chkEditVendingMachines.Checked = False
                Me.chkAuthenticationAuditReports.Checked = False
                Me.chkViewClosedAccounts.Checked = True

            ' Only five boxes end up ticked: chkResidentView, chkBondViewing,
            ' chkChangeOwnPassword, chkEnableHelpMenu and chkViewClosedAccounts. All entry,
            ' posting, editing and report boxes are cleared.
            Case "RESIDENT VIEW ONLY"

                ' Switching here from ORDER ENTRY ONLY clears five boxes and ticks two. The five
                ' cleared are the four entry boxes and chkVisitorView, and the two ticked are
                ' chkResidentView and chkBondViewing. The three boxes ticked in every preset keep
                ' their value.
                Me.chkAdmin.Checked = False
                Me.chkSettlements.Checked = False
                Me.chkProgramOptions.Checked = False
                Me.chkCashDisburse.Checked = False
                Me.chkCashDrawer.Checked = False
                Me.chkCheckReconcile.Checked = False
                Me.chkChecks.Checked = False
                ' The credit entry boxes that ORDER ENTRY ONLY ticks are cleared here.
                Me.chkOffsiteCreditEntry.Checked = False
                Me.chkOffsiteCreditPosting.Checked = False
                Me.chkOffsiteWebCreditPosting.Checked = False
                Me.chkOnsiteCreditEntry.Checked = False
                Me.chkOnsiteCreditPosting.Checked = False
                Me.chkDeposits.Checked = False
                Me.chkResidentEdit.Checked = False
                Me.chkResIDEdit.Checked = False
                ' The one resident box kept here. Resident editing and ID editing stay cleared.
                Me.chkResidentView.Checked = True
                Me.chkFundSweep.Checked = False
                Me.chkImportExport.Checked = False
                Me.chkRestrictions.Checked = False
                Me.chkAbandonedAccountForfeitures.Checked = False
                Me.chkCollectionAgencyDebtTransfer.Checked = False
                Me.chkPreBooking.Checked = False
                Me.chkPreBookingDisburse.Checked = False
                Me.chkPreBookingVoid.Checked = False
                Me.chkMassCommissaryCredit.Checked = False
                Me.chkMoneyCount.Checked = False
                ' The order entry boxes are cleared as well, so this preset ticks no entry or
                ' posting box.
                Me.chkOffsiteOrderEntry.Checked = False
                Me.chkOffsiteOrderPosting.Checked = False
                Me.chkOnsiteOrderEntry.Checked = False
                Me.chkOnsiteOrderPosting.Checked = False
                Me.chkReceiveMoney.Checked = False
                Me.chkRelease.Checked = False
                Me.chkSiteFunds.Checked = False
                Me.chkUserEdit.Checked = False
                Me.chkBilling.Checked = False
                Me.chkResidentReports.Checked = False
                Me.chkTransactionReports.Checked = False
                Me.chkFinancialReports.Checked = False
                Me.chkOrderReports.Checked = False
                Me.chkFixMyTransactions.Checked = False
                Me.chkFixAnyTransaction.Checked = False
                Me.chkSiteInventory.Checked = False
                Me.chkCreditCards.Checked = False
                Me.chkFundBilling.Checked = False
                Me.chkFundCashDisburse.Checked = False
                Me.chkFundChecks.Checked = False
                Me.chkFundReceiveMoney.Checked = False
                Me.chkPerDiem.Checked = False
                Me.chkATMManagement.Checked = False
                Me.chkATMMoneyCount.Checked = False
                Me.chkVerifyOrders.Checked = False
                Me.chkInvProductEditingUI.Checked = False
                Me.chkInvCreateProducts.Checked = False
                Me.chkInvPurchaseOrders.Checked = False
                Me.chkInvInventoryAdjustments.Checked = False
                Me.chkInvTransactionReports.Checked = False
                Me.chkInvInventoryReports.Checked = False
                Me.chkInvSalesReports.Checked = False
                Me.chkInvCustomerEditUI.Checked = False
                Me.chkInvCustomerOrderUI.Checked = False
                Me.chkInvCustomerPricesUI.Checked = False
                Me.chkInvCustomerInvoiceReports.Checked = False
                Me.chkInvVendors.Checked = False
                Me.chkINVCustomerPricesImport.Checked = False
                Me.chkInventoryReorderPoints.Checked = False
                Me.chkReleaseChecks.Checked = False
                Me.chkChangeOwnPassword.Checked = True
                Me.chkDebtWriteOff.Checked = False
                Me.chkBondEditing.Checked = False
                Me.chkBondAgencyEditing.Checked = False
                ' Bond viewing is the only bond box left ticked. Editing, agency editing,
                ' payments, removal and refund are all cleared.
                Me.chkBondViewing.Checked = True
                Me.chkBondPayments.Checked = False
                Me.chkScheduledPayments.Checked = False
                Me.chkSavingsTransfers.Checked = False
                Me.chkProperty.Checked = False

                Me.chkBondRemoval.Checked = False
                Me.chkWorkRelease.Checked = False

                Me.chkPayrollPay.Checked = False
                Me.chkPayrollEdit.Checked = False
                Me.chkPickerTracking.Checked = False
                Me.chkChangeCheckNumber.Checked = False
                Me.chkPayrollJobEdit.Checked = False
                Me.chkViewCheckbook.Checked = False
                Me.chkACHMoneyReceipt.Checked = False

                Me.chkTagEdit.Checked = False
                Me.chkTagTransactions.Checked = False

                Me.chkDebitCards.Checked = False
                Me.chkWRDebitCards.Checked = False
                Me.chkResidentToResidentBilling.Checked = False
                Me.chkResetPhonePIN.Checked = False
                Me.chkBondRefund.Checked = False
                Me.chkBookingIDEditing.Checked = False

                ' chkVisitorView is cleared, so this preset ticks none of the 12 visiting boxes.
                Me.chkVisitorView.Checked = False
                Me.chkVisitorEditing.Checked = False
                Me.chkVisitView.Checked = False
                Me.chkVisitEditing.Checked = False
                Me.chkVisitorReports.Checked = False
                Me.chkVisitingReports.Checked = False
                Me.chkVisitVoid.Checked = False
                Me.chkVoidedVisitReports.Checked = False
                Me.chkPhonePinReports.Checked = False
                Me.chkVisitSignInOverride.Checked = False
                Me.chkVisitSignOut.Checked = False
                Me.chkModifyInmatesOnVisits.Checked = False

                Me.chkViewElectronicMonitoringReports.Checked = False

                Me.chkEditElectronicMonitoring.Checked = False
                Me.chkEditAssignedInmateUsers.Checked = False

                Me.chkAutoTransWaivers.Checked = False

                Me.chkManagePropertyKits.Checked = False
                Me.chkPropertyOverrides.Checked = False
                Me.chkEnableHelpMenu.Checked = True

                Me.chkStashTransactions.Checked = False
                Me.chkUnstashTransactions.Checked = False
                Me.chkGiftCardVoid.Checked = False
                Me.chkEditWRDeductionRules.Checked = False
                Me.chkCreateHolds.Checked = False
                Me.chkRemoveHolds.Checked = False

                Me.chkEditVendingLocations.Checked = False
                Me.chkEditVendingMachines.Checked = False
                Me.chkAuthenticationAuditReports.Checked = False
                ' As in every branch, chkViewClosedAccounts ends ticked. It is the last of the
                ' five boxes this preset ticks.
                Me.chkViewClosedAccounts.Checked = True

        End Select

    End Sub

#End Region

End Class
