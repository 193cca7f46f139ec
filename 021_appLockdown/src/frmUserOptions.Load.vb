' Fills the user options form from stored settings when the form loads. The handler clears the
' option control map and both registry caches, then reads each site, station and user setting into
' its control, passing that control's Name to most accessors. After related values are read, it
' applies the enabled and visible rules that link controls, fills the day, tax rate, phone card
' group and fund combos from stored values, and calls the list loaders. _LoadInProgress is set for
' the whole load and cleared in a Finally block that also raises OptionsLoaded. A failing read
' shows GenericTryAgainError and leaves every later control unfilled.
Imports Infragistics.Win
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class frmUserOptions
    Inherits Form
    Implements IOptionsForm

    ''' <summary>
    ''' Fills every control on the form from stored site and station options. The whole body sits
    ''' between setting _LoadInProgress and the Finally block, so the flag is cleared and
    ''' OptionsLoaded is raised even when a read throws part way through. In that case, controls
    ''' after the failing line keep their designer values.
    ''' </summary>
    Private Sub frmUserOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' v holds the EnableDataExport value as an Object between the read and the two writes that
        ' follow it. It is not used again after the link visibility is set.
        Dim v As Object
        ' oValue is reused for all seven day entries. A New ValueListItem is created before each
        ' Add, so every combo item is a separate object.
        Dim oValue As ValueListItem
        Dim i As Long
        ' oGroup is the loop variable over _PropertyGroups after DBFind has refilled that list
        ' with active groups.
        Dim oGroup As PropertyGroup
        ' oEntity walks GlobalSettings.SiteFunds. Its EntityID is both the value added to the two
        ' fund lists and the key compared with the stored fund IDs.
        Dim oEntity As FinancialEntity
        Dim x As Integer
        ' Stays True for every assignment below. The Finally block is the only place it is set
        ' back, so an early Return added inside the Try would still reset it.
        _LoadInProgress = True
        ' The option accessors below are each given a control's Name. Clearing ControlHash first
        ' means a reopened form starts with an empty set rather than entries left from an earlier
        ' load.
        GlobalSettings.UserOptions.ControlHash.Clear()
        ' Both registries drop their cached items before any read, so the values shown come from
        ' storage rather than from copies cached earlier in the session.
        GlobalSettings.Registry.ClearAllCacheItems()
        GlobalSettings.SiteRegistry.ClearAllCacheItems()
        ' Only the statements inside this Try are covered by the catch and the Finally. The flag
        ' assignment and the three clear calls above run before it.
        Try


            ' The box is visible only while KioskProcessWithService is off. It can be turned on
            ' from this screen, but once saved it is hidden on the next open, even though its
            ' Checked value is still loaded further down.
            chkKioskProcessWithService.Visible = Not GlobalSettings.UserOptions.KioskProcessWithService
            ' v is an Object, so the Not is applied late-bound to whatever the property returns.
            ' The second assignment puts back the value read, so the link visibility on the next
            ' line follows the stored setting. The net effect of the pair is only what the setter
            ' does on each assignment.
            v = GlobalSettings.UserOptions.EnableDataExport
            GlobalSettings.UserOptions.EnableDataExport = Not v
            GlobalSettings.UserOptions.EnableDataExport = v
            lnkConfigureDataExport.Visible = GlobalSettings.UserOptions.EnableDataExport

            ' These two calls sit outside the design-mode check, so they run in the designer as
            ' well as at run time. Both run before any option is read with a control Name.
            LoadPriorityEditTypes()
            LoadIgnoreControlList()

            cmdSearch.Appearance.Image = picSearch.Image

            ' The facility name is shown only when there is more than one facility. In that case
            ' the window title also gets " -" and the name appended to its existing text.
            If GlobalSettings.Facilities.Count > 1 Then
                lblFacilityName.Text = GlobalSettings.CurrentFacility.Name
                Me.Text = Me.Text & " -" & GlobalSettings.CurrentFacility.Name
            Else
                ' Example: with one facility, Count is 1, so the label is hidden and the title
                ' keeps its designer text. A Count of 0 takes the same branch.
                lblFacilityName.Visible = False
            End If

            ' Each listed marker picture gets the master image. Numbers that are not listed here
            ' are not assigned.
            picStationOnly1.Image = picStationOnlyMaster.Image
            picStationOnly3.Image = picStationOnlyMaster.Image
            picStationOnly4.Image = picStationOnlyMaster.Image
            picStationOnly5.Image = picStationOnlyMaster.Image
            picStationOnly6.Image = picStationOnlyMaster.Image
            picStationOnly7.Image = picStationOnlyMaster.Image
            picStationOnly8.Image = picStationOnlyMaster.Image
            picStationOnly9.Image = picStationOnlyMaster.Image
            picStationOnly10.Image = picStationOnlyMaster.Image
            picStationOnly11.Image = picStationOnlyMaster.Image
            picStationOnly12.Image = picStationOnlyMaster.Image
            picStationOnly13.Image = picStationOnlyMaster.Image
            picStationOnly14.Image = picStationOnlyMaster.Image
            picStationOnly15.Image = picStationOnlyMaster.Image
            picStationOnly17.Image = picStationOnlyMaster.Image
            picStationOnly18.Image = picStationOnlyMaster.Image
            picStationOnly19.Image = picStationOnlyMaster.Image
            picStationOnly21.Image = picStationOnlyMaster.Image
            picStationOnly22.Image = picStationOnlyMaster.Image
            picStationOnly24.Image = picStationOnlyMaster.Image
            picStationOnly25.Image = picStationOnlyMaster.Image

            ' In the designer, none of the option reads below run. Only the layout assignments
            ' above take effect.
            If Not Me.DesignMode Then

                ' Both oOptions and GlobalSettings.UserOptions are used below for the same kind of
                ' read.
                Me.oOptions = GlobalSettings.UserOptions

                ' From here on, each setting is read by passing the Name of the control that shows
                ' it, which ties that control to the option. Reads with no name passed, such as
                ' station folders, impersonation fields and the positive pay frequency, do not tie
                ' their control this way.
                chkHousingGridPreordersOnly.Checked = oOptions.HousingGridWithPreordersOnly(chkHousingGridPreordersOnly.Name)
                ' The handler applies Not to an Object, so late binding is on, and each assignment
                ' below converts the accessor's result to the property's type at run time. A
                ' result that cannot be converted raises InvalidCastException at that line, for
                ' example text that is neither a Boolean nor a number going into Checked.
                chkWorkSignoutGrossAmount.Checked = oOptions.WorkSignoutGrossAmount(chkWorkSignoutGrossAmount.Name)
                chkWorkSignouts24HourTime.Checked = oOptions.WorkSignout24HourTime(chkWorkSignouts24HourTime.Name)
                chkISBAReporting.Checked = oOptions.ISBAReportsEnabled(chkISBAReporting.Name)

                ' The certificate flag and the resident credit card address are independent here.
                ' No assignment in this method enables or disables either control on the basis of
                ' the other.
                chkEnableCertificateOfAccount.Checked = oOptions.EnableCertificateOfAccount(chkEnableCertificateOfAccount.Name)
                txtIVRResidentCreditCardAddress.Text = oOptions.IVRResidentCreditCardAddress(txtIVRResidentCreditCardAddress.Name)

                chkUseAchSettlements.Checked = oOptions.SettlementUseAchSettlements(chkUseAchSettlements.Name)
                chkAutomaticACHSettlements.Checked = oOptions.SettlementUseAutomaticAchSettlements(chkAutomaticACHSettlements.Name)
                nmAutoACHSettlementsMinutesDelay.Value = oOptions.AutoACHSettlementsMinutesDelay(nmAutoACHSettlementsMinutesDelay.Name)
                ' This runs after both ACH checkboxes and the delay have their stored values, so
                ' any enabling it does is based on the loaded state.
                EnableDisableAutoACHSettlementsControls()
                ' Both calls run only at run time, after the ACH controls have been settled and
                ' before any security setting below is read.
                LoadPropertyGroups()
                LoadLoginTypes()
                'Security
                txtActiveDirectoryDomain.Text = GlobalSettings.SiteOptions.ActiveDirectoryDomain
                ' The restriction and override boxes from here through transaction tagging are
                ' one-to-one reads. No assignment in this method sets the Enabled state of any of
                ' them.
                chkRestrictionRemoveAssignByDate.Checked = oOptions.AssignRestrictionRemoveByDate(chkRestrictionRemoveAssignByDate.Name)
                chkManualPostingByRestriction.Checked = oOptions.EnableManualRestrictionPosting(chkManualPostingByRestriction.Name)

                chkPreorderRestrictionOverride.Checked = oOptions.PreorderRestrictionOverride(chkPreorderRestrictionOverride.Name)

                chkPostingRestrictionOverride.Checked = oOptions.PostingRestrictionOverride(chkPostingRestrictionOverride.Name)
                chkPostForOnsiteCustomerOnly.Checked = oOptions.FilterOrderPostByOnsiteCustomer(chkPostForOnsiteCustomerOnly.Name)
                chkCreditWithWarehouseReceipt.Checked = oOptions.CreditWithWarehouseReceiptView(chkCreditWithWarehouseReceipt.Name)
                chkEnableTransactionTagging.Checked = oOptions.EnableTransactionTagging(chkEnableTransactionTagging.Name)

                'PGP Encryption
                chkPGPEncryptFile.Checked = oOptions.PGPEncryptPositivePay(chkPGPEncryptFile.Name)
                ' The data folder is read before the five visibility lines and the key after them.
                ' The order makes no difference to the result, because visibility depends only on
                ' chkPGPEncryptFile, which already has its stored value.
                txtPGPAddData.Text = oOptions.PGPApplicationDataFolder(txtPGPAddData.Name)
                ' The PGP key and data folder controls are shown only when PGP encryption is
                ' checked. Their text is still loaded when they are hidden, so a later save sees
                ' the stored values.
                lblPGPKey.Visible = chkPGPEncryptFile.Checked
                txtPGPKey.Visible = chkPGPEncryptFile.Checked
                lblPGPAppData.Visible = chkPGPEncryptFile.Checked
                txtPGPAddData.Visible = chkPGPEncryptFile.Checked
                btnPGPAppDataSelector.Visible = chkPGPEncryptFile.Checked
                txtPGPKey.Text = GlobalSettings.UserOptions.PGPEncryptionKey(txtPGPKey.Name)

                ' The log folder box is filled whatever the event logging checkbox says. No
                ' assignment in this method disables the folder when that box is off.
                chkDisableEventViewer.Checked = GlobalSettings.UserOptions.LogEventsInsteadOfEventViewer(chkDisableEventViewer.Name)
                txtLogDirectory.Text = GlobalSettings.UserOptions.LogEventFolder(txtLogDirectory.Name)

                chkUserImportToUpdateRecords.Checked = GlobalSettings.UserOptions.UserImportUpdatesRecords(chkUserImportToUpdateRecords.Name)
                ' This is a station setting from StationConfig rather than UserOptions, and no
                ' control name is passed with it.
                chkAllowSharedFolders.Checked = GlobalSettings.StationConfig.AllowSharedFolders

                ' The positive pay export folder is read with its control name. The frequency
                ' settings further down are read without one.
                txtPPExportFolder.Text = GlobalSettings.UserOptions.PositivePayExportFolder(txtPPExportFolder.Name)


                txtWELSALIXBankID.Text = GlobalSettings.UserOptions.WELSALIXBankID(txtWELSALIXBankID.Name)


                chkShowUnpaidPayrollSavings.Checked = oOptions.ShowUnpaidPayrollSavings(chkShowUnpaidPayrollSavings.Name)

                'Portage specific settings
                ucMinDebt.Value = oOptions.MinimumPortageExportDebt(ucMinDebt.Name)
                ucPortageExportDaysSinceRelease.Value = oOptions.PortageDebtExportDaysSinceRelease(ucPortageExportDaysSinceRelease.Name)

                ' This day count and the date in dtTRIPDebtOlderThan further down come from two
                ' separate accessors. The method fills both and links neither to the other.
                nmTRIPDebtOlderThan.Value = oOptions.TRIPDebtDaysOlderThan(nmTRIPDebtOlderThan.Name)

                chkAutoDebtWriteoffAtRelease.Checked = oOptions.AutomaticDebtWriteoffOnRelease(chkAutoDebtWriteoffAtRelease.Name)

                chkEnableVisitationLog.Checked = oOptions.VisitationLogEnabled(chkEnableVisitationLog.Name)

                ' Each disclaimer checkbox is read before its text. Both texts are filled even
                ' when the matching checkbox is off, and no assignment here disables a text box
                ' for an unchecked disclaimer.
                chkPropertyDisclaimer1Enabled.Checked = oOptions.PropertyReceiptDisclaimerEnabled(chkPropertyDisclaimer1Enabled.Name)
                chkPropertyDisclaimer2Enabled.Checked = oOptions.PropertyReceiptDisclaimer2Enabled(chkPropertyDisclaimer2Enabled.Name)
                txtPropertyDisclaimer1.Text = oOptions.PropertyReceiptDisclaimer(txtPropertyDisclaimer1.Name)
                txtPropertyDisclaimer2.Text = oOptions.PropertyReceiptDisclaimer2(txtPropertyDisclaimer2.Name)
                chkEnableSecondPropertySignature.Checked = oOptions.EnableSecondPropertySignature(chkEnableSecondPropertySignature.Name)

                chkRequireManualRestrictionComments.Checked = oOptions.RequireCommentForManualRestriction(chkRequireManualRestrictionComments.Name)

                ' The include-release-date box is filled on its own. This method does not disable
                ' it when scheduled refunds are off.
                chkScheduledPaymentRefundEnabled.Checked = oOptions.AutoPaymentRefundEnabled(chkScheduledPaymentRefundEnabled.Name)
                chkScheduledPaymentRefundIncludeReleaseDate.Checked = oOptions.AutoPaymentRefundIncludeReleaseDate(chkScheduledPaymentRefundIncludeReleaseDate.Name)

                chkProductSalesByDetails.Checked = oOptions.ProductSalesByDetails(chkProductSalesByDetails.Name)
                chkScheduledRelease.Checked = oOptions.ScheduledReleaseTracking(chkScheduledRelease.Name)

                'Debit Card
                chkDebitCardsEnabled.Checked = oOptions.DebitCardsEnabled(chkDebitCardsEnabled.Name)
                ' The barcode scanner box gets its stored flag even when debit cards are off. No
                ' assignment here makes it depend on chkDebitCardsEnabled.
                chkDebitCardBarcodeScanner.Checked = oOptions.DebitCardBarcodeScanner(chkDebitCardBarcodeScanner.Name)

                'General
                chkDebitDemoMode.Checked = oOptions.DebitDemoMode(chkDebitDemoMode.Name)
                chkRestitutionWriteOff.Checked = oOptions.AutomaticRestitutionWriteoff(chkRestitutionWriteOff.Name)

                'Debit Card Library
                nmMaxDebitRelease.Value = oOptions.DebitReleaseAmount(nmMaxDebitRelease.Name)
                ' The three debit library values go into different properties: Value for the
                ' maximum release, Text for the code, and Value again for the card limit despite
                ' that control's txt prefix.
                txtDebitCode.Text = oOptions.DebitCode(txtDebitCode.Name)
                txtMaxCardsAllowed.Value = oOptions.MaximumDebitCards(txtMaxCardsAllowed.Name)
                chkEnableFeeIncluded.Checked = oOptions.EnableFeeIncluded(chkEnableFeeIncluded.Name)



                ' The report and receipt flags from here through the zero-balance release receipt
                ' are simple reads. Each control gets only its own option, and none of them feeds
                ' a later condition in this method.
                chkEnforceFullBatchImport.Checked = oOptions.EnforceFullBatchImport(chkEnforceFullBatchImport.Name)
                chkAccountForfeitureVisible.Checked = oOptions.AccountForfeitureReportVisible(chkAccountForfeitureVisible.Name)
                chkPrintAccountForfeiture.Checked = oOptions.PrintForfeitureReport(chkPrintAccountForfeiture.Name)
                chkDisplaySpendableBalanceonResidentBalanceDetails.Checked = oOptions.ShowSpendingBalanceOnBalanceDetailsReport(chkDisplaySpendableBalanceonResidentBalanceDetails.Name)
                chkReplaceVolWithMedSavings.Checked = oOptions.ReplaceVolSavingsWithMedSavingsOnReports(chkReplaceVolWithMedSavings.Name)
                chkSubheaderOnPage2.Checked = oOptions.ShowSubheaderOnPage2PlusOfReports(chkSubheaderOnPage2.Name)
                chkDOCOnResidentCollections.Checked = oOptions.DOCNumberOnCollectionsReport(chkDOCOnResidentCollections.Name)
                chkShowSubmitLineOnAuthForms.Checked = oOptions.ShowSubmitLineOnAuthForms(chkShowSubmitLineOnAuthForms.Name)
                chkShowValueOnPropertyReceipts.Checked = oOptions.ShowValueOnPropertyReceipts(chkShowValueOnPropertyReceipts.Name)
                chkUsePrintingLock.Checked = oOptions.UsePrintingLock(chkUsePrintingLock.Name)
                chkPrintLogging.Checked = oOptions.PrintingLogging(chkPrintLogging.Name)
                chkEnableCraftSales.Checked = oOptions.EnableCraftSales(chkEnableCraftSales.Name)
                chkEnableHolds.Checked = oOptions.EnableHoldInterface(chkEnableHolds.Name)
                chkShowBalance.Checked = oOptions.ShowCommissaryReceiptBalance(chkShowBalance.Name)
                chkReceiptShowReprint.Checked = oOptions.ReceiptShowReprint(chkReceiptShowReprint.Name)
                chkShowZeroIntakeReceipt.Checked = oOptions.ShowZeroIntakeReceipt(chkShowZeroIntakeReceipt.Name)
                chkPrintResidentReopenReceipt.Checked = oOptions.ShowReopenReceipts(chkPrintResidentReopenReceipt.Name)
                chkPrintZeroBalanceReleaseReceipts.Checked = oOptions.ShowZeroReleaseReceipt(chkPrintZeroBalanceReleaseReceipts.Name)


                'Inventory
                chkVendorProductUpdatePrice.Checked = oOptions.UpdateSitePriceOnVendorProductImport(chkVendorProductUpdatePrice.Name)
                ' The free-text location is filled before LoadLocations runs and before visibility
                ' is decided. It therefore holds the stored default even when the predefined combo
                ' is the control that is shown.
                txtLocation1.Text = oOptions.DefaultLocationString(txtLocation1.Name)
                LoadLocations()
                ' The free-text location box and the predefined location combo are alternatives,
                ' and exactly one is visible. LoadLocations runs first so the combo is filled
                ' before it can be shown.
                txtLocation1.Visible = Not oOptions.UsePreDefinedLocations
                cmbLocation1.Visible = oOptions.UsePreDefinedLocations

                'Relationships
                txtMainImageFilename.Text = oOptions.MainStatusImage(txtMainImageFilename.Name)

                'Resident Management
                chkCloseCashDrawersDaily.Checked = oOptions.CloseCashDrawersDaily(chkCloseCashDrawersDaily.Name)
                ' The three daily close options, for cash drawers, booking kiosk drawers and ATM
                ' drawers, are separate. Turning one off does not disable the others here.
                chkAutoCloseBookingKioskDrawers.Checked = oOptions.CloseBookingKioskDrawersDaily(chkAutoCloseBookingKioskDrawers.Name)
                chkAutoCloseATMCashDrawers.Checked = oOptions.CloseATMCashDrawersDaily(chkAutoCloseATMCashDrawers.Name)
                txtUnclaimedFundsLetterTemplate.Text = oOptions.UnclaimedFundsLetterTemplate(txtUnclaimedFundsLetterTemplate.Name)
                chkTFOrderIOPad4DigitItemCodes.Checked = oOptions.TFOrderIOPadItemCodesTo4Digits(chkTFOrderIOPad4DigitItemCodes.Name)

                txtReceiptDisclaimer.Text = oOptions.TransactionReceiptDisclaimer(txtReceiptDisclaimer.Name)
                ' This minimum release balance and nmMinBalanceForCheckRelease further down are
                ' read from different options. This method does not compare the two.
                nmMinReleaseBalance.Value = oOptions.MinReleaseBalance(nmMinReleaseBalance.Name)

                txtDebtExportFolder.Text = oOptions.DebtExportFolder(txtDebtExportFolder.Name)
                txtPortageExportIDNumber.Text = oOptions.PortageExportIDNumber(txtPortageExportIDNumber.Name)

                chkAlternateAddressEntry.Checked = oOptions.UseNewAddressTracking(chkAlternateAddressEntry.Name)

                chkResidentSSNTracking.Checked = oOptions.ResidentSSNTracked(chkResidentSSNTracking.Name)
                chkDriversLicenseTracking.Checked = oOptions.ResidentDriversLicenseTracked(chkDriversLicenseTracking.Name)

                ' chkTrackMiscIDUsingDOCNumber gets its own stored flag. No assignment makes it
                ' depend on chkDOCNumberTracking.
                chkDOCNumberTracking.Checked = oOptions.ResidentDOCNumberTracked(chkDOCNumberTracking.Name)
                chkTrackMiscIDUsingDOCNumber.Checked = oOptions.ResidentMiscIDTracked(chkTrackMiscIDUsingDOCNumber.Name)
                chkTrackOPUSID.Checked = oOptions.ResidentOPUSIDTracked(chkTrackOPUSID.Name)
                chkFederalIDTracking.Checked = oOptions.FederalIDTracking(chkFederalIDTracking.Name)

                ' Displaying the booking ID and searching by it are separate flags. The search box
                ' stays enabled when display is off.
                chkDisplayBookingID.Checked = oOptions.DisplayBookingID(chkDisplayBookingID.Name)
                chkEnableBookingIdOnResidentSearch.Checked = oOptions.SearchByBookingIdOnResidentSearch(chkEnableBookingIdOnResidentSearch.Name)


                chkEnableDebtCollectionExport.Checked = oOptions.DebtTransferExportEnabled(chkEnableDebtCollectionExport.Name)

                chkAltHousingReport.Checked = oOptions.ResidentHousingAltSort(chkAltHousingReport.Name)
                chkBalByLocation.Checked = oOptions.ResidentBalByLocation(chkBalByLocation.Name)

                ' This named read sets the checkbox after the visibility of the location controls
                ' has been decided from an unnamed read of the same option. Both use the same
                ' stored value, but only this checkbox is paired with it.
                chkPredefinedLocations.Checked = oOptions.UsePreDefinedLocations(chkPredefinedLocations.Name)

                chkPerDiemUseEndDate.Checked = oOptions.PerDiemChargeEndDate(chkPerDiemUseEndDate.Name)

                chkCashDrawerSaveWarning.Checked = oOptions.CashDrawerSaveWarning(chkCashDrawerSaveWarning.Name)
                chkOneClickDeposit.Checked = oOptions.EnableOneClickDeposits(chkOneClickDeposit.Name)

                chkFullCashDrawerFeeCollection.Checked = oOptions.FullCashDrawerFeeCollection(chkFullCashDrawerFeeCollection.Name)

                chkDefaultDepositCashDrawerAll.Checked = oOptions.DefaultDepositCashDrawerAll(chkDefaultDepositCashDrawerAll.Name)

                ' Credit card demo mode shows its stored value even when credit cards are off. No
                ' assignment here disables it.
                chkCreditCardEnable.Checked = oOptions.CreditCardEnable(chkCreditCardEnable.Name)
                chkCreditCardDemoMode.Checked = oOptions.CreditCardDemoMode(chkCreditCardDemoMode.Name)

                ' File-based and web-service ACH import are separate flags. Both may show as
                ' checked, because this method applies no exclusion between them.
                chkImportACHReimbursements.Checked = oOptions.ImportACHDeposits(chkImportACHReimbursements.Name)

                chkWebServiceImportACHReimbursements.Checked = oOptions.WebServiceImportACHDeposits(chkWebServiceImportACHReimbursements.Name)
                chkRestrictionIncludeCredits.Checked = oOptions.RestrictionIncludeCredits(chkRestrictionIncludeCredits.Name)

                chkCloseResidentsDaily.Checked = oOptions.CloseResidentsDaily(chkCloseResidentsDaily.Name)
                chkRequireBookingID.Checked = oOptions.RequireBookingID(chkRequireBookingID.Name)
                chkPrintResidentIDOnPinReport.Checked = oOptions.PrintResidentIDOnPinReport(chkPrintResidentIDOnPinReport.Name)

                'Site
                chkTagRemittanceDates.Checked = oOptions.TagRemittanceDates(chkTagRemittanceDates.Name)
                chkEnableCashDrawerStashes.Checked = oOptions.EnableCashDrawerStashing(chkEnableCashDrawerStashes.Name)
                chkCalculatePropertyOnRestrictionChecks.Checked = oOptions.CalculatePropertyInRCheck(chkCalculatePropertyOnRestrictionChecks.Name)
                chkEnableVarianceReports.Checked = oOptions.VarianceReportsEnabled(chkEnableVarianceReports.Name)
                ' The payment plan detail fields below are filled and left enabled even when
                ' payment plans are off. txtPastDueDays receives the stored value through Text, so
                ' a numeric result is converted to text at the assignment.
                chkEnablePaymentPlans.Checked = oOptions.PaymentPlansEnabled(chkEnablePaymentPlans.Name)
                chkRequireAdditionalInfo.Checked = oOptions.PaymentPlansAdditionalInfoEnabled(chkRequireAdditionalInfo.Name)
                txtStateRevenueDepartment.Text = oOptions.PaymentPlanStateRevenueDept(txtStateRevenueDepartment.Name)
                txtPaymentPlanHeaderFile.Text = oOptions.PaymentPlanHeaderFile(txtPaymentPlanHeaderFile.Name)
                txtPastDueDays.Text = oOptions.PaymentPlanPastDueDays(txtPastDueDays.Name)
                chkPaymentPlanUseRTFReport.Checked = oOptions.PaymentPlanRTFAgreementForm(chkPaymentPlanUseRTFReport.Name)
                ' The second letter's enable flag, minimum, cutoff days, header and footer are
                ' five separate reads. The four detail controls are filled whether the letter is
                ' enabled or not, and the third letter below follows the same pattern with its own
                ' options.
                chkEnableSecondDebtLetter.Checked = oOptions.DebtLetter2Enabled(chkEnableSecondDebtLetter.Name)
                nmSecondDebtLetterMinimum.Value = oOptions.DebtLetter2BalanceMinimum(nmSecondDebtLetterMinimum.Name)
                nmSecondDebtLetterCutoff.Value = oOptions.DebtLetter2CutoffDays(nmSecondDebtLetterCutoff.Name)
                txtSecondDebtLetterHeader.Text = oOptions.DebtLetter2HeaderFile(txtSecondDebtLetterHeader.Name)
                txtSecondDebtLetterFooter.Text = oOptions.DebtLetter2FooterFile(txtSecondDebtLetterFooter.Name)

                chkEnableThirdDebtLetter.Checked = oOptions.DebtLetter3Enabled(chkEnableThirdDebtLetter.Name)
                nmThirdDebtLetterMinimum.Value = oOptions.DebtLetter3BalanceMinimum(nmThirdDebtLetterMinimum.Name)
                nmThirdDebtLetterCutoff.Value = oOptions.DebtLetter3CutoffDays(nmThirdDebtLetterCutoff.Name)
                txtThirdDebtLetterHeader.Text = oOptions.DebtLetter3HeaderFile(txtThirdDebtLetterHeader.Name)
                txtThirdDebtLetterFooter.Text = oOptions.DebtLetter3FooterFile(txtThirdDebtLetterFooter.Name)

                'Additional Debt Letters
                txtMissingPaymentHeader.Text = oOptions.DebtLetterMissedPaymentHeaderFile(txtMissingPaymentHeader.Name)
                ' The additional letter templates are header and footer pairs for four letter
                ' kinds. Each box gets its own named read, and no path is checked for emptiness
                ' here.
                txtMissingPaymentFooter.Text = oOptions.DebtLetterMissedPaymentFooterFile(txtMissingPaymentFooter.Name)
                txtAdditionalDebtLetterHDR.Text = oOptions.DebtLetterAdditionalDebtHeaderFile(txtAdditionalDebtLetterHDR.Name)
                txtAdditionalDebtLetterFTR.Text = oOptions.DebtLetterAdditionalDebtFooterFile(txtAdditionalDebtLetterFTR.Name)
                txtElectronicMonitoringLetterHDR.Text = oOptions.DebtLetterEMHeaderFile(txtElectronicMonitoringLetterHDR.Name)
                txtElectronicMonitoringLetterFTR.Text = oOptions.DebtLetterEMFooterFile(txtElectronicMonitoringLetterFTR.Name)
                txtSupervisionLetterHDR.Text = oOptions.DebtLetterSupervisionHeaderFile(txtSupervisionLetterHDR.Name)
                txtSupervisionLetterFTR.Text = oOptions.DebtLetterSupervisionFooterFile(txtSupervisionLetterFTR.Name)

                chkNewPaymentPlanOnNewDebt.Checked = oOptions.NewPaymentPlanOnNewDebt(chkNewPaymentPlanOnNewDebt.Name)
                chkSecondDebtLetterReprinting.Checked = oOptions.SecondDebtLetterReprinting(chkSecondDebtLetterReprinting.Name)
                chkThirdDebtLetterReprinting.Checked = oOptions.ThirdDebtLetterReprinting(chkThirdDebtLetterReprinting.Name)
                chkRemoveSSNDOBFromPerDiemReport.Checked = oOptions.RemoveSSNDoBFromPerDiemReport(chkRemoveSSNDOBFromPerDiemReport.Name)
                chkDisableTransactionsClosedAccounts.Checked = oOptions.DisableTransactionsOnClosedResidents(chkDisableTransactionsClosedAccounts.Name)
                chkWriteOffTaggedTransOnRelease.Checked = oOptions.WriteOffOwedTagsOnRelease(chkWriteOffTaggedTransOnRelease.Name)

                chkRequireSignatureForProperty.Checked = oOptions.RequireSignatureForProperty(chkRequireSignatureForProperty.Name)
                chkAllowMultipleRemittances.Checked = oOptions.AllowMultipleRemittances(chkAllowMultipleRemittances.Name)

                chkEnableRemitCredits.Checked = GlobalSettings.UserOptions.EnableRemitCredits(chkEnableRemitCredits.Name)

                chkPagePerPayGrade.Checked = oOptions.PagePerPayGrade(chkPagePerPayGrade.Name)
                chkReversePaygrades.Checked = oOptions.ReversePaygradeLevels(chkReversePaygrades.Name)

                ' Immediate onsite printing, the receipt printer choice for it and offsite
                ' printing are independent flags. The receipt printer box is not disabled when
                ' immediate onsite printing is off.
                chkImmediatelyPrintOnSiteCommissary.Checked = oOptions.ImmediatelyPrintOnSiteCommissary(chkImmediatelyPrintOnSiteCommissary.Name)
                chkPrintPhonePinReportOnAccountOpenReopen.Checked = oOptions.PrintPhonePinReportOnAccountOpenReopen(chkPrintPhonePinReportOnAccountOpenReopen.Name)
                chkUseReceiptPrinterImmediateOnsitePrinting.Checked = oOptions.UseReceiptPrinterImmediateOnsiteReceiptPrinting(chkUseReceiptPrinterImmediateOnsitePrinting.Name)
                chkImmediatelyPrintOffsiteCommissaryReceipts.Checked = oOptions.ImmediatelyPrintOffSiteCommissary(chkImmediatelyPrintOffsiteCommissaryReceipts.Name)

                chkCommissaryShowSignature.Checked = oOptions.ReceiptCommissaryShowSignature(chkCommissaryShowSignature.Name)

                chkBillLadingAlphabetize.Checked = oOptions.ReportBillLadingAlpabetize(chkBillLadingAlphabetize.Name)
                chkRes2Location.Checked = oOptions.ReportResidentLocationsShowThreeLocations(chkRes2Location.Name)
                chkBillofLadingPageBreaks.Checked = oOptions.ReportBillLadingPageBreakAfterLocation2(chkBillofLadingPageBreaks.Name)

                chkPromptResidentImports.Checked = oOptions.PromptResidentImport(chkPromptResidentImports.Name)

                ' The custom tax label text is loaded and left editable whether or not the custom
                ' label checkbox is set.
                chkUseCustomTaxHeader.Checked = oOptions.UseCustomTaxLabel(chkUseCustomTaxHeader.Name)
                txtCustomTaxHeader.Text = oOptions.CustomTaxLabel(txtCustomTaxHeader.Name)

                txtPPAreaCode.Text = oOptions.PositivePayRiversideRegionalAreaCode(txtPPAreaCode.Name)
                chkStockLocationsOnPOReport.Checked = oOptions.StockLocationsOnPOReport(chkStockLocationsOnPOReport.Name)
                chkShowBinLocInPlaceOfStockLoc.Checked = oOptions.ShowBinLocInPlaceOfStockLocOnResidentReceipts(chkShowBinLocInPlaceOfStockLoc.Name)
                ' The bin location box can only be changed while stock locations on the PO report
                ' is checked, so it must be set after that box is read.
                chkShowBinLocInPlaceOfStockLoc.Enabled = chkStockLocationsOnPOReport.Checked
                chkShowInventoryReceiptsEndPage.Checked = oOptions.ShowInventoryReceiptsEndSheet(chkShowInventoryReceiptsEndPage.Name)

                chkAllowMultilineProductsOnInvReceipts.Checked = oOptions.AllowMultilineProductsOnWarehouseReceipts(chkAllowMultilineProductsOnInvReceipts.Name)
                chkAutoImportCustomerOrders.Checked = oOptions.AutoImportCustomerOrders(chkAutoImportCustomerOrders.Name)
                chkIncludeSeparatePicklistReports.Checked = oOptions.IncludeSeparatePicklistReports(chkIncludeSeparatePicklistReports.Name)
                chkVerifyOrdersOldFunctionality.Checked = oOptions.EnablePickListsOrderVerification(chkVerifyOrdersOldFunctionality.Name)

                txtCalbemexProductFilter.Text = oOptions.CalbemexSCPPhoneCardItemFilter(txtCalbemexProductFilter.Name)
                chkCalbemexAppendPhoneOrderID.Checked = oOptions.CalbemexSCPAppendPhoneOrderID(chkCalbemexAppendPhoneOrderID.Name)
                chkCalbemexSCPAppendLocations.Checked = oOptions.CalbemexSCPExportLocations(chkCalbemexSCPAppendLocations.Name)

                chkCysariaWSAppendPINToPhoneOrderID.Checked = oOptions.CysariaWSAppendPINToPhoneOrderID(chkCysariaWSAppendPINToPhoneOrderID.Name)


                txtRBCPositivePayHeader.Text = oOptions.RBCPositivePayHeader(txtRBCPositivePayHeader.Name)

                chkFirstCitizensPreventWeekendExport.Checked = oOptions.FirstCitizensPreventWeekendExports(chkFirstCitizensPreventWeekendExport.Name)

                ' The enable flag is loaded here. Whether the box can be changed is decided near
                ' the end of the method by the same DebitCardLibrary test that is used just below.
                chkEnableReleaseVerbiage.Checked = oOptions.ReleaseVerbiageEnabled(chkEnableReleaseVerbiage.Name)
                ' A DebitCardLibrary of 0 selects a different verbiage option for the same text
                ' box. Either way the box's Name goes to the option actually read, so the box is
                ' paired with whichever key applies to the current library.
                If GlobalSettings.UserOptions.DebitCardLibrary = 0 Then
                    txtReleaseVerbiage.Text = oOptions.CaldenexReleaseVerbiage(txtReleaseVerbiage.Name)
                Else
                    txtReleaseVerbiage.Text = oOptions.ReleaseVerbiage(txtReleaseVerbiage.Name)
                End If

                ' The three signature lines and the verbiage are filled before the group test, so
                ' their text is present even when the group keeps its designer Enabled state.
                chkCustomBillingReceipt.Checked = oOptions.CustomBillingReceiptEnabled(chkCustomBillingReceipt.Name)
                txtSignatureLine1.Text = oOptions.CustomBillingReceiptSignatureLine1(txtSignatureLine1.Name)
                txtSignatureLine2.Text = oOptions.CustomBillingReceiptSignatureLine2(txtSignatureLine2.Name)
                txtSignatureLine3.Text = oOptions.CustomBillingReceiptSignatureLine3(txtSignatureLine3.Name)
                txtSignatureVerbiage.Text = oOptions.CustomBillingReceiptSignatureVerbiage(txtSignatureVerbiage.Name)

                ' The billing receipt group is only ever enabled here and never disabled. When the
                ' option is off, the group keeps whatever Enabled state the designer gave it.
                If chkCustomBillingReceipt.Checked Then
                    grpBillingReceiptSettings.Enabled = True
                End If

                'Phone interface global interface and products
                chkPhoneInterface.Checked = oOptions.PhoneInterfaceEnabled(chkPhoneInterface.Name)
                ' The main phone interface flag does not enable or disable the product list,
                ' credit card or balance boxes here. Each box is filled from its own option.
                chkPhoneProductList.Checked = oOptions.PhoneProductListEnabled(chkPhoneProductList.Name)
                chkPhoneCreditCardAllowed.Checked = oOptions.PhoneCreditCardAllowed(chkPhoneCreditCardAllowed.Name)

                chkPlayActualBalance.Checked = oOptions.PhonePlayActualBalance(chkPlayActualBalance.Name)

                'Security
                txtICSExportFolder.Text = oOptions.ICSEnforcerExportPath(txtICSExportFolder.Name)
                ' The export path is read before the enforcer flag it belongs with. No assignment
                ' here disables the path or the export option boxes when the enforcer is off.
                chkICSEnforcer.Checked = oOptions.ICSEnforcerEnabled(chkICSEnforcer.Name)
                chkICSExportPINs.Checked = oOptions.ICSEnforcerExportPIN(chkICSExportPINs.Name)
                chkICSExportLocations.Checked = oOptions.ICSEnforcerExportLocations(chkICSExportLocations.Name)
                chkICSSyncEnabled.Checked = oOptions.ICSWebServiceSyncEnabled(chkICSSyncEnabled.Name)

                chkCalbemexExport.Checked = oOptions.CalbemexInterfaceEnabled(chkCalbemexExport.Name)
                chkCalbemexWebInterface.Checked = oOptions.CalbemexWebDebitServiceEnabled(chkCalbemexWebInterface.Name)
                txtCalbemexEndPoint.Text = oOptions.CalbemexWebEndPoint(txtCalbemexEndPoint.Name)

                chkCysaRiaInterface.Checked = oOptions.CysaRiaInterfaceEnabled(chkCysaRiaInterface.Name)

                chkEnableRentanexInterface.Checked = oOptions.RentaNexInterfaceEnabled(chkEnableRentanexInterface.Name)

                chkCysariaXMLEnabled.Checked = oOptions.CysaRiaXMLInterfaceEnabled(chkCysariaXMLEnabled.Name)

                chkTelerusInterface.Checked = oOptions.TelerusInterfaceEnabled(chkTelerusInterface.Name)
                ' The output frequency is a numeric Value read by name. The positive pay frequency
                ' further down, by contrast, goes into a Text property without a name.
                nmTelerusExportfrequency.Value = oOptions.TelerusOutputFrequency(nmTelerusExportfrequency.Name)

                chkCalbemexDebitCards.Checked = oOptions.CalbemexDebitInterfaceEnabled(chkCalbemexDebitCards.Name)

                ' The first free call flag is stored as text. Only an exact "Y" checks the box;
                ' any other value, including an empty one, leaves it unchecked.
                If oOptions.CalbemexSCPFirstCallFree(chkFirstCallFree.Name) = "Y" Then
                    chkFirstCallFree.Checked = True
                Else : chkFirstCallFree.Checked = False
                End If

                'Tracking
                chkICSExportSSN.Checked = oOptions.ICSEnforcerExportSSNAsPIN(chkICSExportSSN.Name)
                
                'Phone Photo Integration
                chkCysariaPhotoIntegrationEnabled.Checked = oOptions.CysaRiaPhotosEnabled(chkCysariaPhotoIntegrationEnabled.Name)
                ' Photo integration and sending the photo name lock each other. When integration
                ' is off, the send-name flag is read, and if it is on, the integration box is
                ' disabled. When integration is on, the send-name flag is not read at all, and its
                ' box is disabled while keeping its designer Checked state and staying unpaired
                ' with its option.
                If Not (chkCysariaPhotoIntegrationEnabled.Checked) Then
                    'Pending PT changes 8/22
                    chkCysariaSendPhotoName.Checked = oOptions.CysaRiaSendPhotoName(chkCysariaSendPhotoName.Name)
                    chkCysariaPhotoIntegrationEnabled.Enabled = Not chkCysariaSendPhotoName.Checked
                Else
                    chkCysariaSendPhotoName.Enabled = False
                End If

                ' User names, passwords and endpoints for these interfaces are copied into text
                ' boxes as stored. This method does not test them for emptiness or format.
                txtRALSAVIAPassword.Text = oOptions.RALSAVIAPassword(txtRALSAVIAPassword.Name)
                txtRALSAVIAUsername.Text = oOptions.RALSAVIAUserName(txtRALSAVIAUsername.Name)
                chkNCICWSInterfaceEnabled.Checked = oOptions.RALSAVIADebitInterfaceEnabled(chkNCICWSInterfaceEnabled.Name)

                txtTelmateWSDebitEndpoint.Text = oOptions.TelmateDebitWSEndpoint(txtTelmateWSDebitEndpoint.Name)
                txtTelmateWSDebitPass.Text = oOptions.TelmateDebitPassword(txtTelmateWSDebitPass.Name)
                txtTelmateWSDebitUserName.Text = oOptions.TelmateDebitUserName(txtTelmateWSDebitUserName.Name)
                chkTelmateWSDebitTransfersEnabled.Checked = oOptions.TelmateDebitTimeTransfersEnabled(chkTelmateWSDebitTransfersEnabled.Name)

                'CTI Phones
                txtCTIPhoneInterfaceUser.Text = oOptions.CTIUserName(txtCTIPhoneInterfaceUser.Name)
                txtCTIPhoneInterfacePass.Text = oOptions.CTIPassword(txtCTIPhoneInterfacePass.Name)
                chkCTIPhoneInterfaceEnabled.Checked = oOptions.CTIDebitInterfaceEnabled(chkCTIPhoneInterfaceEnabled.Name)

                'TALSALIA Interface
                chkTALSALIADebitTimeEnabled.Checked = oOptions.TALSALIADebitInterfaceEnabled(chkTALSALIADebitTimeEnabled.Name)

                'Encarrte
                chkSyvedexDebitTimeEnabled.Checked = oOptions.SyvedexDebitInterfaceEnabled(chkSyvedexDebitTimeEnabled.Name)
                ' The batch quantity is a numeric Value read by name. It is filled whether or not
                ' the debit time interface above is on.
                nmSyvedexBatchQty.Value = oOptions.SyvedexResidentBatchQty(nmSyvedexBatchQty.Name)

                'CSG
                chkCSGDebitTimeEnabled.Checked = GlobalSettings.UserOptions.CSGDebitInterfaceEnabled(chkCSGDebitTimeEnabled.Name)
                ' Both reads use GlobalSettings.UserOptions directly. The sync box is not made to
                ' depend on the interface box.
                chkCSGDebitInterfaceSyncResidentsEnabled.Checked = GlobalSettings.UserOptions.CSGDebitInterfaceSyncResidentsEnabled(chkCSGDebitInterfaceSyncResidentsEnabled.Name)

                ' The enforcer ID length is read here as a number. The later checkbox for using
                ' the enforcer ID length holds only a flag, and this method copies neither value
                ' into the other.
                nmICSEnforcerIDLength.Value = oOptions.ICSEnforcerIDLength(nmICSEnforcerIDLength.Name)

                txtICSExternalSiteID.Text = oOptions.ICSExternalSiteID(txtICSExternalSiteID.Name)

                chkPhoneCommissaryOrderingEnabled.Checked = oOptions.PhoneCommissaryOrderingEnabled(chkPhoneCommissaryOrderingEnabled.Name)
                chkEnablePhoneTimePurchasing.Checked = oOptions.PhoneAllowPhoneTimePurchases(chkEnablePhoneTimePurchasing.Name)
                chkEnablePhoneTimeRefunds.Checked = oOptions.PhoneAllowPhoneTimeRefunds(chkEnablePhoneTimeRefunds.Name)

                chkPhoneAllowInmateCharges.Checked = oOptions.PhoneAllowChargeListing(chkPhoneAllowInmateCharges.Name)
                chkShowDebitResponsibility.Checked = oOptions.ShowDebitResponsibility(chkShowDebitResponsibility.Name)
                chkICSPhoneTimeInterface.Checked = oOptions.PhoneICSPhoneTimeInterface(chkICSPhoneTimeInterface.Name)
                ' The phone time export folder, FTP server, user and password are filled whether
                ' or not the phone time interface box above is checked.
                txtICSPhoneTimeFolder.Text = oOptions.ICSPhoneTimeExportPath(txtICSPhoneTimeFolder.Name)
                txtICSPhoneTimeFTPServer.Text = oOptions.ICSPhoneTimeFTPServer(txtICSPhoneTimeFTPServer.Name)
                txtICSPhoneTimeFTPUser.Text = oOptions.ICSPhoneTimeFTPUser(txtICSPhoneTimeFTPUser.Name)
                txtICSPhoneTimeFTPPassword.Text = oOptions.ICSPhoneTimeFTPPassword(txtICSPhoneTimeFTPPassword.Name)
                chkPhoneFeesSeparate.Checked = oOptions.MovePhoneTimeFees(chkPhoneFeesSeparate.Name)

                chkRequireSecurePasscodes.Checked = oOptions.RequireSecurePasscode(chkRequireSecurePasscodes.Name)
                ' The minimum and the length are loaded as separate numbers and are not compared
                ' here. A stored minimum larger than the length is shown exactly as stored.
                nmMinimumPasscode.Value = oOptions.MinimumPasscode(nmMinimumPasscode.Name)
                nmPasscodeLength.Value = oOptions.PasscodeLength(nmPasscodeLength.Name)
                chkPhoneAllowResidentChangePasscode.Checked = oOptions.PhoneAllowResidentsChangePasscode(chkPhoneAllowResidentChangePasscode.Name)

                ' Each maximum has an enable box followed by its amounts. The amount inputs are
                ' filled and left enabled whatever the box says, and the period length and amount
                ' are not checked against each other.
                chkDebitTimeTransactionMaximum.Checked = oOptions.DebitTimeTransMaxEnabled(chkDebitTimeTransactionMaximum.Name)
                nmDebitTimeTransAmount.Value = oOptions.DebitTimeTransMaxAmount(nmDebitTimeTransAmount.Name)
                chkDebitTimePeriodMaximum.Checked = oOptions.DebitTimePeriodMaxEnabled(chkDebitTimePeriodMaximum.Name)
                nmDebitTimePeriodLength.Value = oOptions.DebitTimePeriodMaxLength(nmDebitTimePeriodLength.Name)
                nmDebitTimePeriodAmount.Value = oOptions.DebitTimePeriodMaxAmount(nmDebitTimePeriodAmount.Name)


                ' The PIN export type list is loaded before any of the web service interface
                ' checkboxes or text boxes that follow are set.
                LoadCysariaWSPINExportTypes()
                chkCysariaWSInterface.Checked = oOptions.CysaRiaWSInterfaceEnabled(chkCysariaWSInterface.Name)
                txtCysariaUserID.Text = oOptions.CysariaWSUserID(txtCysariaUserID.Name)
                txtCysariaUserKey.Text = oOptions.CysariaWSUserKey(txtCysariaUserKey.Name)
                txtCysariaWSEndpoint.Text = oOptions.CysariaWSEndpoint(txtCysariaWSEndpoint.Name)

                ' The three PIN generation flags are read independently, two through oOptions and
                ' one through GlobalSettings.UserOptions. No exclusion between birthdate and
                ' random PINs on reset is applied, so both may show as checked.
                chkGenerateBirthdatePIN.Checked = oOptions.PhonePINSetBirthdateOnBookin(chkGenerateBirthdatePIN.Name)
                chkBirthdatePINOnReset.Checked = oOptions.PhonePINSetBirthdateOnReset(chkBirthdatePINOnReset.Name)
                chkRandomPINOnReset.Checked = GlobalSettings.UserOptions.PhonePINSetRandomOnReset(chkRandomPINOnReset.Name)


                'Lattice
                chkLatticeDebitTimeEnabled.Checked = oOptions.PhoneLatticeDebitTimeEnabled(chkLatticeDebitTimeEnabled.Name)
                ' The realtime flag and the endpoint text are independent here. The endpoint box
                ' stays filled and enabled when the realtime flag is off.
                txtLatticeSenderID.Text = oOptions.PhoneLatticeSenderID(txtLatticeSenderID.Name)
                chkLatticeDebitTimeRefund.Checked = oOptions.EnableLatticePhoneTimeRefunds(chkLatticeDebitTimeRefund.Name)
                chkLatticeUseRealtimeInterface.Checked = oOptions.LatticeUseRealtimeDebitService(chkLatticeUseRealtimeInterface.Name)
                txtLatticeEndPoint.Text = oOptions.LatticePhoneTimeEndPoint(txtLatticeEndPoint.Name)

                'Lattice ID Type Fields
                chkUseDOBAndNewDOCIDFields.Checked = oOptions.UseDOBAndNewDOCIDFields(chkUseDOBAndNewDOCIDFields.Name)
                ' Both ID type lists are loaded after chkUseDOBAndNewDOCIDFields has its stored
                ' value. Any code in them that reads that checkbox therefore sees the loaded
                ' state.
                LoadLatticeIDTypes()
                LoadLatticeLockdownIDTypes()

                ' The export and PIN choices from here down to the never-send box are independent
                ' checkboxes. No exclusion is applied, so a stored combination such as SSN as PIN
                ' together with never sending a PIN shows exactly as saved.
                chkLatticeCombineIDPIN.Checked = oOptions.LatticeExportIDPlusPIN(chkLatticeCombineIDPIN.Name)
                chkLatticeDOCIDExport.Checked = oOptions.LatticeExportDOCIDField(chkLatticeDOCIDExport.Name)
                'TALSALIA PINS
                chkLatticeCPCPINs.Checked = oOptions.LatticeTALSALIAPins(chkLatticeCPCPINs.Name)
                chkLatticeCPCDOBandResID.Checked = oOptions.LatticeTALSALIADobAndResidentID(chkLatticeCPCDOBandResID.Name)
                chkTALSALIAExcludeBirthdate.Checked = oOptions.LatticeTALSALIAPinsExcludeBirthdate(chkTALSALIAExcludeBirthdate.Name)
                chkTALSALIAExportLocations.Checked = oOptions.LatticeTALSALIAIncludeResidentLocation(chkTALSALIAExportLocations.Name)
                'SSN Pin
                chkLatticeDOBSSNPins.Checked = oOptions.LatticeDOBSSNPINs(chkLatticeDOBSSNPins.Name)
                'SSN Pin V2
                chkLatticeDOBSSNPinsV2.Checked = oOptions.LatticeDOBSSNPINsV2(chkLatticeDOBSSNPinsV2.Name)
                'Interface ID Field
                chkLatticeUseFinancialInterfaceID.Checked = oOptions.LatticeUseFinancialInterfaceID(chkLatticeUseFinancialInterfaceID.Name)
                'SSN as pin
                chkLatticeSSNAPIN.Checked = oOptions.LatticeSSNAPIN(chkLatticeSSNAPIN.Name)
                'Disable sending PIN
                chkLatticeNeverSendPIN.Checked = oOptions.LatticeNeverSendPIN(chkLatticeNeverSendPIN.Name)

                chkCCPhoneBonding.Checked = oOptions.CCBondingOverPhone(chkCCPhoneBonding.Name)
                chkCCPhoneDeposits.Checked = oOptions.CCDepositOverPhone(chkCCPhoneDeposits.Name)

                ' The provider ID override is a numeric value read by name. This method gives zero
                ' no special treatment.
                nmProviderIDOverride.Value = oOptions.OverridePhoneProviderID(nmProviderIDOverride.Name)

                chkSortPhoneCardsByBatch.Checked = oOptions.SortPhoneCardsByBatch(chkSortPhoneCardsByBatch.Name)
                ' The kiosk deposit fee and the provider fee are shown as two separate amounts.
                ' They are not added together or compared during load.
                nmPhoneDepositFee.Value = oOptions.KioskPhoneDepositFee(nmPhoneDepositFee.Name)
                nmProviderFee.Value = oOptions.KioskPhoneDepositProviderFee(nmProviderFee.Name)
                chkPhoneDepositDemoMode.Checked = oOptions.KioskPhoneDepositDemoMode(chkPhoneDepositDemoMode.Name)

                chkCysariaDebitTimeFee.Checked = oOptions.ChargeCysariaDebitTimeFee(chkCysariaDebitTimeFee.Name)
                nmCysariaDebitTimeFeeAmount.Value = oOptions.CysariaDebitTimeFeeAmount(nmCysariaDebitTimeFeeAmount.Name)

                ' Each fee or threshold amount sits next to its enable flag but is filled whether
                ' or not that flag is set.
                chkEnablePhoneDebtOverrideThreshold.Checked = oOptions.EnablePhoneCCAddDebtOverride(chkEnablePhoneDebtOverrideThreshold.Name)
                nmPhoneOverrideDebtAmount.Value = oOptions.PhoneCCAddDebtOverrideAmount(nmPhoneOverrideDebtAmount.Name)

                chkPlayBalanceOnMainMenu.Checked = oOptions.EnableResidentBalanceOnPhone(chkPlayBalanceOnMainMenu.Name)

                ' The SIP transfer user and host are kept as two text fields. They are not joined
                ' or checked here.
                chkPhoneSipTransferEnabled.Checked = oOptions.PhoneSipTransferEnabled(chkPhoneSipTransferEnabled.Name)
                txtPhoneSipTransferUser.Text = oOptions.PhoneSipTransferToUser(txtPhoneSipTransferUser.Name)
                txtPhoneSipTransferHost.Text = oOptions.PhoneSipTransferToHost(txtPhoneSipTransferHost.Name)


                chkPhoneBasicInformationMenu.Checked = oOptions.PhoneBasicInformationEnabled(chkPhoneBasicInformationMenu.Name)
                chkPhoneListResidentDebt.Checked = oOptions.PhoneListResidentDebt(chkPhoneListResidentDebt.Name)
                chkPhoneOnlyBondsOnTransList.Checked = oOptions.PhoneOnlyBondsOnTransList(chkPhoneOnlyBondsOnTransList.Name)

                chkInmateVisitationInformation.Checked = oOptions.PhoneInmateVisitationInformationEnabled(chkInmateVisitationInformation.Name)

                chkIncludeHoldReasons.Checked = oOptions.PhoneIncludeHoldReasons(chkIncludeHoldReasons.Name)
                chkEnableFreePhoneTimeFeePeriod.Checked = GlobalSettings.UserOptions.EnableFreePhoneTimeFeePeriod(chkEnableFreePhoneTimeFeePeriod.Name)
                chkEnableFreePhoneTimeFeeByDay.Checked = GlobalSettings.UserOptions.EnableFreePhoneTimeFeeByDay(chkEnableFreePhoneTimeFeeByDay.Name)

                ' All three counts are read before the enabling blocks below. They therefore hold
                ' stored values even in the inputs those blocks disable.
                nmNumberOfFreeFeeDaysPeriod.Value = GlobalSettings.UserOptions.NumberOfFreeFeeDaysPeriod(nmNumberOfFreeFeeDaysPeriod.Name)
                nmNumberOfFreeFeeChargesPeriod.Value = GlobalSettings.UserOptions.NumberOfFreeFeeChargesPeriod(nmNumberOfFreeFeeChargesPeriod.Name)
                nmNumberOfFreeFeeChargesByDay.Value = GlobalSettings.UserOptions.NumberOfFreeFeeChargesByDay(nmNumberOfFreeFeeChargesByDay.Name)

                ' Period-based and by-day free fee modes are made exclusive by enabling. If only
                ' the period mode is on, its two counts are enabled and the by-day inputs and
                ' checkbox are disabled. If neither mode is on, all four inputs end disabled.
                If chkEnableFreePhoneTimeFeePeriod.Checked Then
                    nmNumberOfFreeFeeDaysPeriod.Enabled = True
                    nmNumberOfFreeFeeChargesPeriod.Enabled = True
                    nmNumberOfFreeFeeChargesByDay.Enabled = False
                    cmbFreePhoneTimeFeeDay.Enabled = False
                    chkEnableFreePhoneTimeFeeByDay.Enabled = False
                Else
                    nmNumberOfFreeFeeDaysPeriod.Enabled = False
                    nmNumberOfFreeFeeChargesPeriod.Enabled = False
                End If

                ' This block runs after the period block and overrides it. If both flags are
                ' stored True, both checkboxes end disabled, the period counts are disabled and
                ' the by-day count and day combo end enabled. The by-day mode therefore wins the
                ' inputs, but the user cannot untick either box.
                If chkEnableFreePhoneTimeFeeByDay.Checked Then
                    nmNumberOfFreeFeeDaysPeriod.Enabled = False
                    nmNumberOfFreeFeeChargesPeriod.Enabled = False
                    nmNumberOfFreeFeeChargesByDay.Enabled = True
                    cmbFreePhoneTimeFeeDay.Enabled = True
                    chkEnableFreePhoneTimeFeePeriod.Enabled = False
                Else
                    ' Example: with period on and by-day off, the first block enables the two
                    ' period counts and disables the by-day count, combo and checkbox. This Else
                    ' then disables the by-day count and combo again, so the result is the same.
                    nmNumberOfFreeFeeChargesByDay.Enabled = False
                    cmbFreePhoneTimeFeeDay.Enabled = False
                End If

                ' The combo is emptied and then filled in DayOfWeek order from Sunday to Saturday,
                ' so list positions 0 to 6 match the enum. i is a Long that starts at 0 from its
                ' declaration and is only used here. Example: a stored value of "Wednesday"
                ' selects index 3. A stored value that equals none of the seven names leaves
                ' nothing selected.
                cmbFreePhoneTimeFeeDay.Items.Clear()

                ' DisplayText and DataValue are the same day name, so the list shows and stores
                ' the enum name text.
                oValue = New ValueListItem
                oValue.DisplayText = DayOfWeek.Sunday.ToString
                oValue.DataValue = DayOfWeek.Sunday.ToString
                cmbFreePhoneTimeFeeDay.Items.Add(oValue)
                ' The comparison is against the enum name text, so the stored value must be the
                ' day name exactly as DayOfWeek.ToString gives it.
                If GlobalSettings.UserOptions.FreePhoneTimeFeeDay = oValue.DataValue Then
                    cmbFreePhoneTimeFeeDay.SelectedIndex = i
                End If
                ' i is advanced only after the compare, so when SelectedIndex is set it still
                ' holds the index of the item just added.
                i = i + 1

                oValue = New ValueListItem
                oValue.DisplayText = DayOfWeek.Monday.ToString
                oValue.DataValue = DayOfWeek.Monday.ToString
                cmbFreePhoneTimeFeeDay.Items.Add(oValue)
                If GlobalSettings.UserOptions.FreePhoneTimeFeeDay = oValue.DataValue Then
                    cmbFreePhoneTimeFeeDay.SelectedIndex = i
                End If
                i = i + 1

                oValue = New ValueListItem
                oValue.DisplayText = DayOfWeek.Tuesday.ToString
                oValue.DataValue = DayOfWeek.Tuesday.ToString
                cmbFreePhoneTimeFeeDay.Items.Add(oValue)
                If GlobalSettings.UserOptions.FreePhoneTimeFeeDay = oValue.DataValue Then
                    cmbFreePhoneTimeFeeDay.SelectedIndex = i
                End If
                i = i + 1

                oValue = New ValueListItem
                oValue.DisplayText = DayOfWeek.Wednesday.ToString
                oValue.DataValue = DayOfWeek.Wednesday.ToString
                cmbFreePhoneTimeFeeDay.Items.Add(oValue)
                If GlobalSettings.UserOptions.FreePhoneTimeFeeDay = oValue.DataValue Then
                    cmbFreePhoneTimeFeeDay.SelectedIndex = i
                End If
                i = i + 1

                oValue = New ValueListItem
                oValue.DisplayText = DayOfWeek.Thursday.ToString
                oValue.DataValue = DayOfWeek.Thursday.ToString
                cmbFreePhoneTimeFeeDay.Items.Add(oValue)
                If GlobalSettings.UserOptions.FreePhoneTimeFeeDay = oValue.DataValue Then
                    cmbFreePhoneTimeFeeDay.SelectedIndex = i
                End If
                i = i + 1

                oValue = New ValueListItem
                oValue.DisplayText = DayOfWeek.Friday.ToString
                oValue.DataValue = DayOfWeek.Friday.ToString
                cmbFreePhoneTimeFeeDay.Items.Add(oValue)
                If GlobalSettings.UserOptions.FreePhoneTimeFeeDay = oValue.DataValue Then
                    cmbFreePhoneTimeFeeDay.SelectedIndex = i
                End If
                i = i + 1

                oValue = New ValueListItem
                oValue.DisplayText = DayOfWeek.Saturday.ToString
                oValue.DataValue = DayOfWeek.Saturday.ToString
                cmbFreePhoneTimeFeeDay.Items.Add(oValue)
                If GlobalSettings.UserOptions.FreePhoneTimeFeeDay = oValue.DataValue Then
                    cmbFreePhoneTimeFeeDay.SelectedIndex = i
                End If
                ' After Saturday, i is 7, one past the last index. It is not read again.
                i = i + 1

                ' The value is read a second time, now with the combo's Name, and the result is
                ' only parked in _tempLoadObject. The selection above used reads without a name,
                ' so this call exists only to hand the control to the option store. The same
                ' pattern appears for the tax-rate combo, the phone card group, both fund lists
                ' and the invoice logo path.
                _tempLoadObject = GlobalSettings.UserOptions.FreePhoneTimeFeeDay(cmbFreePhoneTimeFeeDay.Name)
                chkDebugLog.Checked = oOptions.DebugLogEnabled(chkDebugLog.Name)

                chkOnsiteProductsOnly.Checked = oOptions.OnsiteInventoryOnly(chkOnsiteProductsOnly.Name)

                chkIncludeFailuresOnAllReceiptsReport.Checked = oOptions.IncludeMissingIDsInAllReceiptsReport(chkIncludeFailuresOnAllReceiptsReport.Name)

                ' Maximum and minimum ID digits are two separate numbers that this method does not
                ' compare. A stored minimum above the maximum is shown as stored.
                nmResIDDigits.Value = oOptions.ResidentIDDigits(nmResIDDigits.Name)
                nmResIDMinDigits.Value = oOptions.ResidentIDMinDigits(nmResIDMinDigits.Name)
                chkNonnumericResidentIDs.Checked = oOptions.ResidentIDAllowNonnumeric(chkNonnumericResidentIDs.Name)
                nmLocationFields.Value = oOptions.ResidentLocationFields(nmLocationFields.Name)

                chkGenderTrack.Checked = oOptions.ResidentGenderTracked(chkGenderTrack.Name)
                chkEthnicTrack.Checked = oOptions.ResidentEthnicTracked(chkEthnicTrack.Name)
                chkAddressTrack.Checked = oOptions.ResidentAddressTracked(chkAddressTrack.Name)
                chkBirthdayTrack.Checked = oOptions.ResidentBirthdayTracked(chkBirthdayTrack.Name)
                chkPrivilegeLevelTrack.Checked = oOptions.ResidentPrivilegeTracked(chkPrivilegeLevelTrack.Name)
                ' The default privilege level is filled and left enabled even when privilege
                ' tracking is off.
                nmDefaultPrivilegeLevel.Value = oOptions.DefaultPrivilegeLevel(nmDefaultPrivilegeLevel.Name)
                chkResidentAutoID.Checked = oOptions.ResidentAutoID(chkResidentAutoID.Name)
                nmLogoffMinutes.Value = oOptions.LogoffMinutes(nmLogoffMinutes.Name)

                ' The maximum receipt balance is read before its enable flag. The amount stays
                ' filled and editable whatever that flag is.
                nmMaxReceiptBalance.Value = oOptions.ResidentMaxReceiptBalance(nmMaxReceiptBalance.Name)
                chkEnableMaxReceiptBalance.Checked = oOptions.EnableResidentMaxReceiptBalance(chkEnableMaxReceiptBalance.Name)
                chkResInactiveSearch.Checked = oOptions.ResidentSearchShowInactive(chkResInactiveSearch.Name)
                chkBookInTrack.Checked = oOptions.ResidentBookInTracked(chkBookInTrack.Name)

                chkIsWarehouse.Checked = oOptions.IsWarehouse(chkIsWarehouse.Name)

                chkEnableAgencyTracking.Checked = oOptions.AgencyTrackingEnabled(chkEnableAgencyTracking.Name)
                chkEnableReleaseDisposition.Checked = oOptions.ReleaseDispositionTrackingEnabled(chkEnableReleaseDisposition.Name)
                chkEnableResidentPhotos.Checked = oOptions.ResidentPhotosEnabled(chkEnableResidentPhotos.Name)
                ' The photo folder is filled whether or not resident photos are enabled. No
                ' assignment in this method disables it.
                txtResidentPhotoFolder.Text = oOptions.PhotoFolder(txtResidentPhotoFolder.Name)
                chkEnableEntityHistory.Checked = oOptions.EnableEntityHistory(chkEnableEntityHistory.Name)

                chkReopenPromptEnabled.Checked = oOptions.ReopenPromptEnabled(chkReopenPromptEnabled.Name)

                chkEnableElectronicMonitoring.Checked = oOptions.EnableElectronicMonitoring(chkEnableElectronicMonitoring.Name)
                chkEnableUserAssignedEntities.Checked = oOptions.EnableUserAssignedEntities(chkEnableUserAssignedEntities.Name)

                'Accounting
                chkEnableFundSweepbyDate.Checked = oOptions.EnableFundSweepByDate(chkEnableFundSweepbyDate.Name)
                chkEnablePaymentsOverrideFundThreshold.Checked = oOptions.EnableFundCollectionThresholdOverride(chkEnablePaymentsOverrideFundThreshold.Name)
                chkScheduledPaymentDates.Checked = oOptions.ScheduledPaymentDates(chkScheduledPaymentDates.Name)
                chkPerDiemEnable.Checked = oOptions.PerDiemInvoicingEnabled(chkPerDiemEnable.Name)
                ' The per diem self rate is filled even when per diem invoicing is off. The two
                ' receipt error texts and the authorize statement after it are plain text reads
                ' with no fallback for an empty stored value.
                nmPerDiemSelfRate.Value = oOptions.PerDiemSelfRate(nmPerDiemSelfRate.Name)
                txtLowBalanceRcptError.Text = oOptions.LowBalanceRcptError(txtLowBalanceRcptError.Name)
                txtSpendingLimitRcptError.Text = oOptions.SpendingLimitRcptError(txtSpendingLimitRcptError.Name)
                txtAuthorizeStatement.Text = oOptions.ReceiptAuthorizeStatement(txtAuthorizeStatement.Name)

                chkGroupReleaseIndividualReceipts.Checked = oOptions.GroupReleasePrintIndividualReceipts(chkGroupReleaseIndividualReceipts.Name)
                chkPropertyReleaseReceipts.Checked = oOptions.PropertyReleasePrintReceipts(chkPropertyReleaseReceipts.Name)
                chkShowFedID.Checked = oOptions.GroupReleaseShowFederalID(chkShowFedID.Name)
                chkPropertyReleaseWarning.Checked = oOptions.PropertyReleaseWarning(chkPropertyReleaseWarning.Name)


                'Printing
                chkAutoDriveMapping.Checked = oOptions.AutomaticDriveMapping(chkAutoDriveMapping.Name)
                ' The drive mapping user, password and path are copied into text boxes whether or
                ' not automatic mapping is on.
                txtAutoDriveMappingUser.Text = oOptions.AutomaticDriveMappingUser(txtAutoDriveMappingUser.Name)
                txtAutoDriveMappingPassword.Text = oOptions.AutomaticDriveMappingPassword(txtAutoDriveMappingPassword.Name)
                txtAutoDriveMappingPath.Text = oOptions.AutomaticDriveMappingPath(txtAutoDriveMappingPath.Name)

                chkPermissionPrinting.Checked = oOptions.PermissionlessPrinting(chkPermissionPrinting.Name)
                chkPrintWithPDF.Checked = oOptions.PrintReportsFromPDF(chkPrintWithPDF.Name)
                chkShowPrinterToggle.Checked = oOptions.AllowTogglePrinting(chkShowPrinterToggle.Name)
                chkPrintCheckByDefault.Checked = oOptions.PrintCheckByDefault(chkPrintCheckByDefault.Name)

                'Restrictions
                chkCommentColumnOnRestrictions.Checked = oOptions.EnableRestrictionCommentColumn(chkCommentColumnOnRestrictions.Name)

                ' Both folders are text reads. No path is checked for existence during load.
                txtInvoiceExportFolder.Text = oOptions.InvoiceExportFolder(txtInvoiceExportFolder.Name)
                txtACHImportFolder.Text = oOptions.ACHImportFolder(txtACHImportFolder.Name)

                'Sales Tax
                chkTaxAdmitKits.Checked = oOptions.TaxableAdmitKits(chkTaxAdmitKits.Name)

                nmMinBalanceForCheckRelease.Value = oOptions.MinCheckBalance(nmMinBalanceForCheckRelease.Name)

                ' Receive and bill, fund inclusion and monthly fixed rates are separate flags.
                ' nmPreferredDaysInMonth is filled even when monthly fixed rates are off.
                chkEnableReceiveAndBill.Checked = oOptions.ReceiveAndBillEnabled(chkEnableReceiveAndBill.Name)
                chkIncludeFundsInInstitution.Checked = GlobalSettings.UserOptions.IncludeFundsInInstitution(chkIncludeFundsInInstitution.Name)
                chkMonthlyFixedRatesEnabled.Checked = oOptions.MonthlyFixedRatesEnabled(chkMonthlyFixedRatesEnabled.Name)
                nmPreferredDaysInMonth.Value = oOptions.PreferredDaysInMonth(nmPreferredDaysInMonth.Name)
                chkPMJAllowMissingContactInfo.Checked = oOptions.PMJAllowMissingContactInfo(chkPMJAllowMissingContactInfo.Name)

                chkDebtWriteoff.Checked = oOptions.DebtWriteoffEnable(chkDebtWriteoff.Name)
                chkEnableDebtCollectionVoids.Checked = oOptions.EnableDebtCollectionVoids(chkEnableDebtCollectionVoids.Name)
                chkEnableDebtPayoffAtForfeiture.Checked = oOptions.EnableDebtPayoffAtForfeiture(chkEnableDebtPayoffAtForfeiture.Name)
                ' The writeoff day counts are filled whatever the writeoff flag says. Release days
                ' and bill age days are two independent numbers.
                nmDebtWriteoffReleaseDays.Value = oOptions.DebtWriteoffReleaseDays(nmDebtWriteoffReleaseDays.Name)
                nmDebtWriteoffBillDays.Value = oOptions.DebtWriteoffBillAgeDays(nmDebtWriteoffBillDays.Name)
                chkPayoffIgnoresMinBalance.Checked = oOptions.PayoffIgnoresMinimumBalance(chkPayoffIgnoresMinBalance.Name)
                chkPMJIncludeFacilityID.Checked = oOptions.PayMyJailerIncludeFacilityID(chkPMJIncludeFacilityID.Name)
                ' The facility ID text is filled even when the include-facility-ID box is off.
                txtPMJFacilityID.Text = oOptions.PayMyJailerFacilityID(txtPMJFacilityID.Name)

                chkPMJExportNewDebt.Checked = oOptions.PayMyJailerOnlyNewDebts(chkPMJExportNewDebt.Name)
                chkPMJAutoAtRelease.Checked = oOptions.PayMyJailerAutoAtRelease(chkPMJAutoAtRelease.Name)
                ' These header and footer files are the general debt letter files, separate from
                ' the second and third letter files read earlier. This method fills all of them
                ' independently.
                txtDebtLetterHeader.Text = oOptions.DebtLetterHeader(txtDebtLetterHeader.Name)
                txtDebtLetterFooter.Text = oOptions.DebtLetterFooter(txtDebtLetterFooter.Name)
                chkDebtLetterTransactions.Checked = oOptions.DebtLetterShowTrans(chkDebtLetterTransactions.Name)
                chkDebtLetterAtRelease.Checked = oOptions.DebtLetterAtRelease(chkDebtLetterAtRelease.Name)
                chkDebtLetterOnAutoClose.Checked = oOptions.DebtLetterOnAutoClose(chkDebtLetterOnAutoClose.Name)
                txtTRIPDebtLetter.Text = oOptions.TRIPDebtLetter(txtTRIPDebtLetter.Name)
                nmDebtLetterMinDebt.Value = oOptions.DebtLetterMinDebtBalance(nmDebtLetterMinDebt.Name)
                chkDebtLetterAddressOnly.Checked = oOptions.DebtLetterPrintWithAddressOnly(chkDebtLetterAddressOnly.Name)
                chkTripDebtAttachment.Checked = oOptions.TripDebtBreakdownReport(chkTripDebtAttachment.Name)
                chkExtraFieldsOnAgingDebtReport.Checked = oOptions.ExtraFieldsAgingDebtReportEnabled(chkExtraFieldsOnAgingDebtReport.Name)
                chkEnforceMinBalRelease.Checked = oOptions.EnforceMinBalOnRelease(chkEnforceMinBalRelease.Name)
                chkDuplicateAddWarnings.Checked = oOptions.DuplicateAddWarning(chkDuplicateAddWarnings.Name)
                chkDuplicateBillWarnings.Checked = oOptions.DuplicateBillWarning(chkDuplicateBillWarnings.Name)

                'Check
                chkCheckPrintPrompt.Checked = GlobalSettings.UserOptions.CheckPrintPrompt(chkCheckPrintPrompt.Name)
                ' The signature and logo image paths among these check options are filled as text.
                ' They are not opened or checked during load.
                chkCheckAcctInfo.Checked = GlobalSettings.UserOptions.CheckInsertAcctInfo(chkCheckAcctInfo.Name)
                chkCheckPrintAddress.Checked = GlobalSettings.UserOptions.CheckPrintAddress(chkCheckPrintAddress.Name)
                txtCheckSignaturePath.Text = GlobalSettings.UserOptions.CheckSignatureImagePath(txtCheckSignaturePath.Name)
                txtCheckLogoImagePath.Text = GlobalSettings.UserOptions.CheckLogoImagePath(txtCheckLogoImagePath.Name)
                chkHideCheckReceiptCheckNumber.Checked = GlobalSettings.UserOptions.HideRectieptCheckNumber(chkHideCheckReceiptCheckNumber.Name)
                chkImportStatement.Checked = GlobalSettings.UserOptions.ImportStatement(chkImportStatement.Name)

                chkPrintCheckNumber.Checked = GlobalSettings.UserOptions.PrintCheckNumber(chkPrintCheckNumber.Name)

                chkUnclearedChecks.Checked = GlobalSettings.UserOptions.UnclearedChecksCapture(chkUnclearedChecks.Name)
                chkPrintWindowReceiptWithCheck.Checked = GlobalSettings.UserOptions.PrintWindowReceiptWithChecks(chkPrintWindowReceiptWithCheck.Name)
                chkCauseNumberBondPayments.Checked = GlobalSettings.UserOptions.CauseNumberBondPaymentChecks(chkCauseNumberBondPayments.Name)
                chkEnablePaychecksClosedResidents.Checked = GlobalSettings.UserOptions.EnablePaychecksClosedResidents(chkEnablePaychecksClosedResidents.Name)
                chkCheckInsertPayToInfo.Checked = GlobalSettings.UserOptions.CheckInsertPayToInfo(chkCheckInsertPayToInfo.Name)
                chkResidentSignatureLine.Checked = GlobalSettings.UserOptions.CheckResidentSignatureLine(chkResidentSignatureLine.Name)


                'Export
                chkEnableAutoExport.Checked = GlobalSettings.UserOptions.EnableAutoExport(chkEnableAutoExport.Name)

                ' The search flags are independent. Stripping letters and stripping characters
                ' after a hyphen may both show as checked, because no exclusion is applied.
                chkAdvEntrySearch.Checked = GlobalSettings.UserOptions.ResidentAdvancedEntrySearch(chkAdvEntrySearch.Name)
                chkReverseAdvancedSearchOnEntry.Checked = GlobalSettings.UserOptions.ReverseAdvancedSearchOnEntry(chkReverseAdvancedSearchOnEntry.Name)
                chkStripLettersFromIDSearch.Checked = GlobalSettings.UserOptions.StripLettersFromNumericIDsOnSearch(chkStripLettersFromIDSearch.Name)
                chkStripCharactersAfterHyphen.Checked = GlobalSettings.UserOptions.StripCharactersAfterHyphenIDOnSearch(chkStripCharactersAfterHyphen.Name)
                chkAdvScanSearch.Checked = GlobalSettings.UserOptions.ResidentAdvancedScanSearch(chkAdvScanSearch.Name)
                chkScanOrderByGroup.Checked = GlobalSettings.UserOptions.ScanSortByGroup(chkScanOrderByGroup.Name)
                ' The stored scan application goes into a numeric Value by name. This method does
                ' not interpret what each number selects.
                nmScanApp.Value = GlobalSettings.UserOptions.ScanApplication(nmScanApp.Name)

                chkScanSelectStacker.Checked = GlobalSettings.UserOptions.ScanSelectStacker(chkScanSelectStacker.Name)

                chkhasTransportPrinter.Checked = GlobalSettings.UserOptions.ScannerHasTransportPrinter(chkhasTransportPrinter.Name)

                ' The scanner present flag does not enable or disable the reject options. Each
                ' reject box gets its own flag, and the indigent reject balance is filled even
                ' when indigent rejection is off.
                chkScanEnabled.Checked = GlobalSettings.UserOptions.ScannerPresent(chkScanEnabled.Name)
                chkScanDiagnostics.Checked = GlobalSettings.UserOptions.ScanDiagnosticsEnabled(chkScanDiagnostics.Name)
                chkRJLowBalance.Checked = GlobalSettings.UserOptions.ScanRejectLowBalance(chkRJLowBalance.Name)
                chkRJSiteSpending.Checked = GlobalSettings.UserOptions.ScanRejectSiteSpending(chkRJSiteSpending.Name)
                chkRJPrivilege.Checked = GlobalSettings.UserOptions.ScanRejectPrivilege(chkRJPrivilege.Name)
                chkRJRestrictions.Checked = GlobalSettings.UserOptions.ScanRejectRestrictions(chkRJRestrictions.Name)
                chkRJIndigent.Checked = GlobalSettings.UserOptions.ScanRejectIndigent(chkRJIndigent.Name)
                nmRJIndigentBalance.Value = GlobalSettings.UserOptions.ScanRejectIndigentBalance(nmRJIndigentBalance.Name)
                chkRJNotProcessed.Checked = GlobalSettings.UserOptions.ScanRejectSheetClearsOrder(chkRJNotProcessed.Name)
                chkScanToFile.Checked = GlobalSettings.UserOptions.ScanToFile(chkScanToFile.Name)
                txtScanPath.Text = GlobalSettings.UserOptions.ScanExportPath(txtScanPath.Name)
                chkScanFromFile.Checked = GlobalSettings.UserOptions.ScanFromFile(chkScanFromFile.Name)
                chkSkipRestrictionCheckOnScan.Checked = GlobalSettings.UserOptions.SkipRestrictionCheckOnScan(chkSkipRestrictionCheckOnScan.Name)


                'Positive Pay
                chkPositivePayManualExport.Checked = GlobalSettings.UserOptions.PositivePayManualExport(chkPositivePayManualExport.Name)
                ' Read without a control name, unlike the neighbouring positive pay option.
                chkUsePositivePayExportFrequency.Checked = GlobalSettings.UserOptions.UsePositivePayExportFrequency
                ' The change handler's body is called directly right after the checkbox gets its
                ' stored value, so the controls that depend on it match the loaded state. It must
                ' stay after the assignment above it.
                DochkUsePositivePayExportFrequency_CheckedChanged()
                ' The frequency is read without a control name, so this box is not paired with the
                ' option the way the other boxes are.
                txtPositivePayExportFrequency.Text = GlobalSettings.UserOptions.PositivePayExportFrequencyMinutes

                ' The scan path box and its browse button are usable if either scanning to a file
                ' or scanning from a file is on. They are disabled only when both are off.
                txtScanPath.Enabled = (chkScanToFile.Checked OrElse chkScanFromFile.Checked)
                cmdScanPath.Enabled = (chkScanToFile.Checked OrElse chkScanFromFile.Checked)

                chkDisplayTransactionFade.Checked = GlobalSettings.UserOptions.DisplayTransactionFade(chkDisplayTransactionFade.Name)
                chkDisplayTransTopMost.Checked = GlobalSettings.UserOptions.DisplayTransactionEntryTopMost(chkDisplayTransTopMost.Name)
                ' Savings percent and savings amount are two separate numbers read by name.
                ' Neither is derived from the other, and both are filled even when savings
                ' accounts are off.
                nmSavingsPercent.Value = GlobalSettings.UserOptions.SavingsPercent(nmSavingsPercent.Name)
                chkSavingsPayrollOnly.Checked = GlobalSettings.UserOptions.CollectSavingsForPayrollOnly(chkSavingsPayrollOnly.Name)
                chkSavingsAccounts.Checked = GlobalSettings.UserOptions.SavingsAccountsEnabled(chkSavingsAccounts.Name)
                chkVoluntarySavings.Checked = GlobalSettings.UserOptions.VoluntarySavingsEnabled(chkVoluntarySavings.Name)
                nmSavingsAmount.Value = GlobalSettings.UserOptions.SavingsAmount(nmSavingsAmount.Name)
                chkSavingsDefault.Checked = GlobalSettings.UserOptions.SavingsEnabledDefault(chkSavingsDefault.Name)
                chkVoluntarySavingsReleaseDebt.Checked = GlobalSettings.UserOptions.VoluntarySavingsPayDebt(chkVoluntarySavingsReleaseDebt.Name)
                chkMandatorySavingsReleaseDebt.Checked = GlobalSettings.UserOptions.MandatorySavingsPayDebt(chkMandatorySavingsReleaseDebt.Name)

                ' Medical savings follows the same pattern: amount and percent are filled
                ' regardless of the enable flag.
                nmMedSavingsAmount.Value = GlobalSettings.UserOptions.MedicalSavingsAmount(nmMedSavingsAmount.Name)
                nmMedSavingsPercent.Value = GlobalSettings.UserOptions.MedicalSavingsPercent(nmMedSavingsPercent.Name)
                chkEnableMedicalSavings.Checked = GlobalSettings.UserOptions.MedicalSavingsEnabled(chkEnableMedicalSavings.Name)
                chkMedicalSavingsPayDebtOnRelease.Checked = GlobalSettings.UserOptions.MedicalSavingsPayDebt(chkMedicalSavingsPayDebtOnRelease.Name)

                ' The work release fee percent is placed as returned, with no scaling. The credit
                ' card percent further down, by contrast, is multiplied by 100 before display.
                nmWRMaxFeePercent.Value = GlobalSettings.UserOptions.WorkReleaseFeePercent(nmWRMaxFeePercent.Name)
                nmWRPerDiemRate.Value = GlobalSettings.UserOptions.WorkReleasePerDiemFee(nmWRPerDiemRate.Name)
                chkWorkReleaseDeductionsEnabled.Checked = GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled(chkWorkReleaseDeductionsEnabled.Name)
                chkWorkReleasePayDebt.Checked = GlobalSettings.UserOptions.WorkReleasePayDebtDefault(chkWorkReleasePayDebt.Name)
                chkWorkReleaseSimplePaychecks.Checked = GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled(chkWorkReleaseSimplePaychecks.Name)
                ' The four debt override flags, for cash, checks, release and money receipts, are
                ' independent, and each is filled from its own option.
                chkCashDebtOverride.Checked = GlobalSettings.UserOptions.IgnoreDebtCashDisburse(chkCashDebtOverride.Name)
                chkCheckDebtOverride.Checked = GlobalSettings.UserOptions.IgnoreDebtCheckDisburse(chkCheckDebtOverride.Name)
                chkReleaseCheckDebtOverride.Checked = GlobalSettings.UserOptions.IgnoreDebtRelease(chkReleaseCheckDebtOverride.Name)
                chkMoneyReceiptsDebtOverride.Checked = GlobalSettings.UserOptions.IgnoreDebtMoneyReceipt(chkMoneyReceiptsDebtOverride.Name)

                dtLastRemittanceDate.Value = GlobalSettings.UserOptions.LastTagRemittance(dtLastRemittanceDate.Name)
                dtRemittCutOffDate.Value = GlobalSettings.UserOptions.TagRemittanceCutOffDate(dtRemittCutOffDate.Name)
                dtTRIPDebtOlderThan.Value = GlobalSettings.UserOptions.TRIPDebtOlderThanDate(dtTRIPDebtOlderThan.Name)
                ' The first quarter start goes through LoadQuarterDate rather than an option
                ' accessor. The picker's Name is passed to it in the same way the accessors
                ' receive names.
                dtStartOfFirstQuarter.Value = LoadQuarterDate(dtStartOfFirstQuarter.Name)
                chkEditScheduledPaymentComments.Checked = GlobalSettings.UserOptions.EnableAutoTransCommentEditing(chkEditScheduledPaymentComments.Name)
                chkEditSchedulePaymentTotalAmount.Checked = GlobalSettings.UserOptions.EnableAutoTransTotalAmountEditing(chkEditSchedulePaymentTotalAmount.Name)
                ' The impersonation account comes from SiteOptions and is read without control
                ' names, so these three boxes are not paired with options here.
                txtWindowsUser.Text = GlobalSettings.SiteOptions.ImpersonationUser
                txtWindowsDomain.Text = GlobalSettings.SiteOptions.ImpersonationDomain
                txtWindowsPassword.Text = GlobalSettings.SiteOptions.ImpersonationPassword

                ' The posting flags are loaded as stored. Immediate onsite posting does not enable
                ' or disable the finalize-after-posting box here.
                chkUpgrade.Checked = GlobalSettings.UserOptions.LockdownUpgrade(chkUpgrade.Name)
                chkAutoExportCredits.Checked = GlobalSettings.UserOptions.AutoExportCredits(chkAutoExportCredits.Name)
                chkAutoExportOrders.Checked = GlobalSettings.UserOptions.AutoExportOrders(chkAutoExportOrders.Name)
                chkAllowZeroOrders.Checked = GlobalSettings.UserOptions.OrderAllowZeroOrders(chkAllowZeroOrders.Name)
                chkAllowZeroDollarOrders.Checked = GlobalSettings.UserOptions.AllowZeroDollarOrders(chkAllowZeroDollarOrders.Name)
                chkInvoicePrintAfterPost.Checked = GlobalSettings.UserOptions.InvoicePrintAfterPosting(chkInvoicePrintAfterPost.Name)
                chkPostOnsiteOfsiteSeparate.Checked = GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate(chkPostOnsiteOfsiteSeparate.Name)
                chkImmediateOnsitePost.Checked = GlobalSettings.UserOptions.ImmediateOnsitePosting(chkImmediateOnsitePost.Name)
                chkCommissaryPostingPrompt.Checked = GlobalSettings.UserOptions.CommissaryPostingPrompt(chkCommissaryPostingPrompt.Name)
                chkFinalizeAfterImmediateOnsitePost.Checked = GlobalSettings.UserOptions.FinalizeAfterImmediateOnsitePost(chkFinalizeAfterImmediateOnsitePost.Name)

                nmNonCommissaryBalance.Value = GlobalSettings.UserOptions.NonCommissaryBalance(nmNonCommissaryBalance.Name)

                chkScheduledOrderPosting.Checked = GlobalSettings.UserOptions.ScheduledOrderPosting(chkScheduledOrderPosting.Name)
                chkResidentTaxBySubtotal.Checked = GlobalSettings.UserOptions.ResidentTaxBySubtotal(chkResidentTaxBySubtotal.Name)

                chkCollectCommissary.Checked = GlobalSettings.UserOptions.CollectCommissaryEnabled(chkCollectCommissary.Name)
                chkDeletePreordersCustomerChange.Checked = GlobalSettings.UserOptions.DeletePreorderOnCustomerChange(chkDeletePreordersCustomerChange.Name)

                ' With commissary collection on, automatic order posting and scheduled posting are
                ' disabled. Their values are still loaded and shown, and this only runs after both
                ' controls have been read.
                If chkCollectCommissary.Checked Then
                    cmbAutoOrderPost.Enabled = False
                    chkScheduledOrderPosting.Enabled = False
                End If

                nmMinimumOrderRequirement.Value = GlobalSettings.UserOptions.MinimumOrder(nmMinimumOrderRequirement.Name)

                ' The skip-web variant is filled whether or not the base auto post flag is set. No
                ' assignment here disables it.
                chkAutoPostOnlyItemsWithin.Checked = GlobalSettings.UserOptions.AutoPostOnlyItemsWithin(chkAutoPostOnlyItemsWithin.Name)
                chkAutoPostOnlyWithinSkipWeb.Checked = GlobalSettings.UserOptions.AutoPostOnlyItemsWithinSkipWeb(chkAutoPostOnlyWithinSkipWeb.Name)
                chkSiteInventory.Checked = oOptions.EnableOnsiteInventory(chkSiteInventory.Name)

                'Inventory
                txtCustImportFolder.Text = GlobalSettings.UserOptions.CustomerImportPath(txtCustImportFolder.Name)
                txtProductExportFilename.Text = GlobalSettings.UserOptions.CustomerProductExportFileName(txtProductExportFilename.Name)
                chkEasyPickReceipts.Checked = GlobalSettings.UserOptions.InvEasyPickReceipts(chkEasyPickReceipts.Name)

                chkINVReceiptGroups.Checked = GlobalSettings.UserOptions.ReceiptOrdersShowProductGroup(chkINVReceiptGroups.Name)
                chkBlindReceiptHousingLocations.Checked = GlobalSettings.UserOptions.BlindReceiptHousingLocations(chkBlindReceiptHousingLocations.Name)
                ' The accessor's result goes through CBool before it is assigned to Checked.
                chkEstimateTaxOnCommissionsReports.Checked = CBool(GlobalSettings.UserOptions.EstimateTaxOnCommissionsReports(chkEstimateTaxOnCommissionsReports.Name))
                chkINVReceiptPicked.Checked = GlobalSettings.UserOptions.ReceiptOrdersShowPicked(chkINVReceiptPicked.Name)
                chkEnableProductFileExport.Checked = GlobalSettings.UserOptions.EnableProductFileExport(chkEnableProductFileExport.Name)
                chkAutoFillPOReceiptPrices.Checked = GlobalSettings.UserOptions.AutoFillPOReceiptPrices(chkAutoFillPOReceiptPrices.Name)
                ' This read goes through PrintOptions, a member of UserOptions, and still passes
                ' the control's Name. The pull sheet location filter below is numeric and is
                ' filled regardless of the alternate pull sheet flag.
                chkInventoryReceiptCollate.Checked = GlobalSettings.UserOptions.PrintOptions.InventoryReceiptCollate(chkInventoryReceiptCollate.Name)
                chkCustomerOrderOutOfStockWarning.Checked = GlobalSettings.UserOptions.CustomerOrderOutOfStockWarning(chkCustomerOrderOutOfStockWarning.Name)
                chkOutOfStockReport.Checked = GlobalSettings.UserOptions.CustomerOrderOutOfStockReport(chkOutOfStockReport.Name)
                chkPrintPOReceipts.Checked = GlobalSettings.UserOptions.PrintPOReceipts(chkPrintPOReceipts.Name)
                chkPrintPOImportReceipt.Checked = GlobalSettings.UserOptions.PrintPOImportReceipt(chkPrintPOImportReceipt.Name)
                chkAlternatePullSheet.Checked = GlobalSettings.UserOptions.AlternatePullSheetReport(chkAlternatePullSheet.Name)
                nmPullSheetLocationFilter.Value = GlobalSettings.UserOptions.PullSheetLocationFilter(nmPullSheetLocationFilter.Name)

                chkDisableBackorderFills.Checked = GlobalSettings.UserOptions.DisableBackorderFills(chkDisableBackorderFills.Name)
                chkCheckForCountsOnCredit.Checked = GlobalSettings.UserOptions.CheckForCountsOnCreditAdjust(chkCheckForCountsOnCredit.Name)


                chkOutofStockonMenu.Checked = GlobalSettings.UserOptions.OutofStockonMenu(chkOutofStockonMenu.Name)
                chkUpdateTrackFlagOnVendorProductImport.Checked = GlobalSettings.UserOptions.UpdateTrackFlagOnVendorProductImport(chkUpdateTrackFlagOnVendorProductImport.Name)
                chkEnableInventoryCountReasons.Checked = GlobalSettings.UserOptions.EnableINVAdjustmentReasonCodes(chkEnableInventoryCountReasons.Name)
                chkPrintReceiptOnVerifiedOrder.Checked = GlobalSettings.UserOptions.PrintReceiptOnOrderVerify(chkPrintReceiptOnVerifiedOrder.Name)


                ' Every item is compared, so if more than one item has the stored DataValue, the
                ' last one wins. If none match, the selection is left unchanged.
                For Each listitem As ValueListItem In cmbNumTaxRates.Items
                    ' DataValue and the stored count are compared as Objects under late binding,
                    ' so VB's mixed-type rules apply. A number and numeric text that spell the
                    ' same value can compare as equal.
                    If listitem.DataValue = GlobalSettings.UserOptions.NumberOfTaxRates Then
                        cmbNumTaxRates.SelectedItem = listitem
                    End If
                Next
                ' Pairs the combo with the option after the selection loop, as at the free phone
                ' fee day.
                _tempLoadObject = GlobalSettings.UserOptions.NumberOfTaxRates(cmbNumTaxRates.Name)

                chkDepositBreakdown.Checked = GlobalSettings.UserOptions.DepositBreakdown(chkDepositBreakdown.Name)

                chkPreBookingEnabled.Checked = GlobalSettings.UserOptions.PreBookingEnabled(chkPreBookingEnabled.Name)
                chkCashOnlyPreBooking.Checked = GlobalSettings.UserOptions.CashOnlyPreBooking(chkCashOnlyPreBooking.Name)

                ' SSN on reports, location on the collection report and comments on collections
                ' are separate report flags. No dependency between them is applied here.
                chkShowSSNBilling.Checked = GlobalSettings.UserOptions.ShowSSNOnReports(chkShowSSNBilling.Name)
                chkShowLocationCollectionReport.Checked = GlobalSettings.UserOptions.ShowLocationCollectionReport(chkShowLocationCollectionReport.Name)
                chkShowCommentCollections.Checked = GlobalSettings.UserOptions.ShowCommentCollections(chkShowCommentCollections.Name)

                chkCashDrawerDepositBreakdown.Checked = GlobalSettings.UserOptions.CashDrawerDepositBreakdown(chkCashDrawerDepositBreakdown.Name)
                chkCashDrawerTransCount.Checked = GlobalSettings.UserOptions.CashDrawerTransTypeCount(chkCashDrawerTransCount.Name)
                chkCashDrawerPrevTransSeperate.Checked = GlobalSettings.UserOptions.CashDrawerPrevTransaction(chkCashDrawerPrevTransSeperate.Name)

                chkRemoveRestrictionsOnRelease.Checked = GlobalSettings.UserOptions.RemoveRestrictionsOnClose(chkRemoveRestrictionsOnRelease.Name)

                chkWVWithholdingsOnDepositsEnabled.Checked = GlobalSettings.UserOptions.WVWithholdingsOnDepositsEnabled(chkWVWithholdingsOnDepositsEnabled.Name)

                chkWarnInvoiceReprint.Checked = GlobalSettings.UserOptions.WarnInvoiceReprint(chkWarnInvoiceReprint.Name)

                ' The printer name goes into a text box and the print delay into a numeric Value.
                ' The delay is shown as stored, with no unit conversion.
                txtReceiptPrinterLDN.Text = GlobalSettings.UserOptions.ReceiptPrinterLDN(txtReceiptPrinterLDN.Name)
                nmEpsonPrintDelay.Value = GlobalSettings.UserOptions.EpsonPrintDelay(nmEpsonPrintDelay.Name)

                ' Read without a control name, so this box is not paired with its option.
                txtMaxOrderVerifyReceiptAge.Text = GlobalSettings.UserOptions.MaxOrderVerifyReceiptAge

                chkPhoneLogging.Checked = GlobalSettings.UserOptions.PhoneLoggingEnabled(chkPhoneLogging.Name)
                chkPhoneCheckRestrictions.Checked = GlobalSettings.UserOptions.PhoneCheckRestrictionsDuringOrder(chkPhoneCheckRestrictions.Name)
                ' Kiosk menu restrictions depend on phone restrictions. The phone box is set
                ' first, then the kiosk box is enabled only if the phone box is checked. The kiosk
                ' box is checked only if both its stored flag and the phone box are set, so with
                ' phone checks off it always shows unchecked, whatever is stored.
                chkKioskMenuRestrictions.Enabled = chkPhoneCheckRestrictions.Checked
                chkKioskMenuRestrictions.Checked = GlobalSettings.UserOptions.KioskCheckRestrictionsDuringOrder(chkKioskMenuRestrictions.Name) AndAlso chkPhoneCheckRestrictions.Checked

                ' These are plain text reads. The excluded codes box takes the stored text as one
                ' string, and this method does not split or check it.
                txtExportSiteCode.Text = GlobalSettings.UserOptions.ExportSiteCode(txtExportSiteCode.Name)
                txtExcludedSiteCodes.Text = GlobalSettings.UserOptions.ExcludeExportSiteCodes(txtExcludedSiteCodes.Name)
                txtExportVendorCode.Text = GlobalSettings.UserOptions.ExportVendorCode(txtExportVendorCode.Name)
                txtPhoneInterfaceEndpoint.Text = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint(txtPhoneInterfaceEndpoint.Name)

                chkPhoneHangup.Checked = GlobalSettings.UserOptions.PhoneHangUp(chkPhoneHangup.Name)

                chkPhoneCalbemexPINResetOption.Checked = GlobalSettings.UserOptions.PhoneCalbemexPINResetOption(chkPhoneCalbemexPINResetOption.Name)

                chkSendCreateUpdateToCalbemex.Checked = GlobalSettings.UserOptions.SendCreateUpdateToCalbemex(chkSendCreateUpdateToCalbemex.Name)

                ' Only active groups are loaded, so a stored phone card group that is no longer
                ' active matches nothing and leaves the blank or default selection.
                _PropertyGroups.DBFind(PropertyGroupList.DBFindEnum.AllActive, 0)

                ' The leading empty entry lets "no group" be shown. After each Add, Items.Count -
                ' 1 is the index of the item just added. The stored group is compared with the
                ' trimmed name, and that trimmed name is also the item's value.
                cmbPhoneCardGroups.Items.Add("", "")
                For Each oGroup In _PropertyGroups
                    ' The first Add argument is the data value and the second is the display text,
                    ' the same order the fund lists use with an ID and then a name. Here the
                    ' untrimmed group name is stored and the trimmed name is shown.
                    cmbPhoneCardGroups.Items.Add(oGroup.GroupName, oGroup.GroupName.Trim)
                    ' Only the group name is trimmed, not the stored value. Example: a stored
                    ' "Cards" matches a group named "Cards  ", but a stored "Cards " matches
                    ' nothing. If two groups trim to the same name, the later one is selected.
                    If GlobalSettings.UserOptions.PhoneCardGroup = oGroup.GroupName.Trim Then
                        cmbPhoneCardGroups.SelectedIndex = cmbPhoneCardGroups.Items.Count - 1
                    End If
                Next
                ' Pairs the combo with the option after the loop above, which compared against
                ' reads made without a name.
                _tempLoadObject = GlobalSettings.UserOptions.PhoneCardGroup(cmbPhoneCardGroups.Name)

                ' Index 0 of both fund lists is a blank entry with value 0, so the first fund sits
                ' at index 1 and x starts there. Because every fund is added to both lists in the
                ' same order, one counter gives the index for either list. Example: the third fund
                ' in SiteFunds is at index 3 in both.
                x = 1
                ' Both lists get the same blank item at index 0, so the order of these two Adds
                ' does not change any index.
                ddlACHPhoneTimeFund.Items.Add(0, " ")
                ddlPhoneFund.Items.Add(0, " ")
                ' With no site funds, the loop body never runs, both lists hold only the blank
                ' entry, and x stays at 1.
                For Each oEntity In GlobalSettings.SiteFunds
                    ddlPhoneFund.Items.Add(oEntity.EntityID, oEntity.Name)
                    ddlACHPhoneTimeFund.Items.Add(oEntity.EntityID, oEntity.Name)
                    ' If the stored fund ID matches no site fund, the list keeps its default
                    ' selection, which is not forced onto the blank entry.
                    If oEntity.EntityID = GlobalSettings.UserOptions.PhoneCardFund() Then ddlPhoneFund.SelectedIndex = x
                    If oEntity.EntityID = GlobalSettings.UserOptions.ACHPhoneFeesFund() Then ddlACHPhoneTimeFund.SelectedIndex = x

                    ' x is raised only after both compares, so during a pass it equals the index
                    ' that both lists have just given this fund.
                    x = x + 1
                Next
                ' Both fund lists are paired with their options only after the loop, because the
                ' reads inside the loop pass no name.
                _tempLoadObject = GlobalSettings.UserOptions.PhoneCardFund(ddlPhoneFund.Name)
                _tempLoadObject = GlobalSettings.UserOptions.ACHPhoneFeesFund(ddlACHPhoneTimeFund.Name)

                txtPhoneSiteCode.Text = GlobalSettings.UserOptions.PhoneSiteCode(txtPhoneSiteCode.Name)
                txtPhoneServerAddress.Text = GlobalSettings.UserOptions.PhoneServerAddress(txtPhoneServerAddress.Name)
                ' The port is read as a numeric Value by name and is not checked against any range
                ' here.
                nmPhoneServerPort.Value = GlobalSettings.UserOptions.PhoneServerPort(nmPhoneServerPort.Name)
                chkEncryptPhoneConnector.Checked = GlobalSettings.UserOptions.EncryptRemoteConnectors(chkEncryptPhoneConnector.Name)


                chkEnableAutomaticSiteCodes.Checked = GlobalSettings.UserOptions.EnableAutomaticSiteCodeEntry(chkEnableAutomaticSiteCodes.Name)
                chkForceAutomaticSiteCodes.Checked = GlobalSettings.UserOptions.ForceAutomaticSiteCodeEntry(chkForceAutomaticSiteCodes.Name)
                ' Forcing automatic site codes only makes sense when automatic entry is enabled,
                ' so the force box follows the enable box read just above.
                chkForceAutomaticSiteCodes.Enabled = chkEnableAutomaticSiteCodes.Checked

                chkEncryptPhoneConnectorTrafficV2.Checked = GlobalSettings.UserOptions.EncryptPhoneConnectorTrafficV2(chkEncryptPhoneConnectorTrafficV2.Name)

                'DRABEVO Vendors

                txtDRABEVOSystemID.Text = GlobalSettings.UserOptions.LANVAVIODebitInterfaceSystemID(txtDRABEVOSystemID.Name)

                ' Each interface's enable flag and its IDs or endpoints are read side by side. No
                ' assignment in this method disables an interface's text fields when its flag is
                ' off.
                chkLANVAVIOWSInterface.Checked = GlobalSettings.UserOptions.LANVAVIODebitInterfaceEnabled(chkLANVAVIOWSInterface.Name)
                chkDRABEVOAddSecurityPins.Checked = GlobalSettings.UserOptions.DRABEVOAddSecurityPins(chkDRABEVOAddSecurityPins.Name)
                chkDRABEVOWebPortalInterface.Checked = GlobalSettings.UserOptions.DRABEVOPinServiceEnabled(chkDRABEVOWebPortalInterface.Name)
                txtDRABEVOWebPortalSubID.Text = GlobalSettings.UserOptions.DRABEVOPinServiceSubID(txtDRABEVOWebPortalSubID.Name)
                chkGTLICMPinPortalInterface.Checked = GlobalSettings.UserOptions.GTLICMPinServiceEnabled(chkGTLICMPinPortalInterface.Name)
                txtGTLICMPinPortalSystemID.Text = GlobalSettings.UserOptions.GTLICMSubID(txtGTLICMPinPortalSystemID.Name)
                chkGTLICMUseEnforcerIDLength.Checked = GlobalSettings.UserOptions.GTLICMUseICSEnforcerIDLength(chkGTLICMUseEnforcerIDLength.Name)
                chkGTLICMUseSecurityPINs.Checked = GlobalSettings.UserOptions.GTLICMPinServiceUseSecurityPINs(chkGTLICMUseSecurityPINs.Name)
                chkGTLVACIInterface.Checked = GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled(chkGTLVACIInterface.Name)
                txtGTLVACISystemID.Text = GlobalSettings.UserOptions.GTLVACIDebitInterfaceSiteNumber(txtGTLVACISystemID.Name)
                txtGTLVACIDepReason.Text = GlobalSettings.UserOptions.GTLVACIDebitInterfaceDepReason(txtGTLVACIDepReason.Name)
                chkGTLVACIExportInmates.Checked = GlobalSettings.UserOptions.GTLVACIExportInmate(chkGTLVACIExportInmates.Name)
                chkGTLVACIImportPins.Checked = GlobalSettings.UserOptions.GTLVACIGetPinsFromDRABEVO(chkGTLVACIImportPins.Name)

                ' Padding is a flag and the ID length is a separate number. The length is filled
                ' even when padding is off.
                chkGTLVACIResidentIDPaddingEnabled.Checked = GlobalSettings.UserOptions.GTLVACIResidentIDPaddingEnabled(chkGTLVACIResidentIDPaddingEnabled.Name)
                txtGTLVACIEndpoint.Text = GlobalSettings.UserOptions.GTLVACIEndpoint(txtGTLVACIEndpoint.Name)
                UcGTLVACIIDLength.Value = GlobalSettings.UserOptions.GTLVACIIDLength(UcGTLVACIIDLength.Name)

                chkInfinityDebitTimeEnabled.Checked = GlobalSettings.UserOptions.InfinityDebitResidentEnabled(chkInfinityDebitTimeEnabled.Name)
                txtInfinityDebitEndpoint.Text = GlobalSettings.UserOptions.InfinityDebitTimeEndpoint(txtInfinityDebitEndpoint.Name)
                txtInfinityDebitUserID.Text = GlobalSettings.UserOptions.InfinityDebitTimeUserName(txtInfinityDebitUserID.Name)
                txtInfinityDebitPassword.Text = GlobalSettings.UserOptions.InfinityDebitTimePassword(txtInfinityDebitPassword.Name)

                'Reliance
                chkEnableRelianceDebitInterface.Checked = GlobalSettings.UserOptions.ReliancePhoneTimeEnabled(chkEnableRelianceDebitInterface.Name)
                txtRelianceDebitTimeVendorID.Text = GlobalSettings.UserOptions.RelianceDebitTimeVendorID(txtRelianceDebitTimeVendorID.Name)
                txtRelianceDebitTimeEndpoint.Text = GlobalSettings.UserOptions.RelianceDebitTimeEndpoint(txtRelianceDebitTimeEndpoint.Name)


                chkEnableLegacyInmateService.Checked = GlobalSettings.UserOptions.LegacyInmatePhonesEnabled(chkEnableLegacyInmateService.Name)

                'ICS Web Service
                chkEnableICSWebServiceInterface.Checked = GlobalSettings.UserOptions.ICSWebServiceEnabled(chkEnableICSWebServiceInterface.Name)
                chkICSWebServiceExportLocations.Checked = GlobalSettings.UserOptions.ICSWebServiceExportLocations(chkICSWebServiceExportLocations.Name)
                chkICSWebServiceExportPins.Checked = GlobalSettings.UserOptions.ICSWebServiceExportPins(chkICSWebServiceExportPins.Name)
                chkICSWebServiceExportSSNAsPin.Checked = GlobalSettings.UserOptions.ICSWebServiceExportSsnForPins(chkICSWebServiceExportSSNAsPin.Name)
                chkICSWebServiceReattemptFailedReleases.Checked = GlobalSettings.UserOptions.ICSWebServiceReAttemptFailedReleases(chkICSWebServiceReattemptFailedReleases.Name)

                chkEnableRenmerenPhoneTimeInterface.Checked = GlobalSettings.UserOptions.PhoneRenmerenDebitTimeEnabled(chkEnableRenmerenPhoneTimeInterface.Name)
                chkRenmerenUseFinancialInterfaceID.Checked = GlobalSettings.UserOptions.RenmerenUseFinancialInterfaceID(chkRenmerenUseFinancialInterfaceID.Name)

                'Inbound Phone Interfaces
                chkTurnkeyWSDebitInterfaceEnabled.Checked = GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled(chkTurnkeyWSDebitInterfaceEnabled.Name)
                chkComAppWSDebitInterfaceEnabled.Checked = GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled(chkComAppWSDebitInterfaceEnabled.Name)
                chkHomeWAVWSDebitTransferEnabled.Checked = GlobalSettings.UserOptions.HomeWAVDebitTimeTransfersEnabled(chkHomeWAVWSDebitTransferEnabled.Name)

                ' Edovo
                chkEnableEdovoDebitInterface.Checked = GlobalSettings.UserOptions.EdovoDebitInterfaceEnabled(chkEnableEdovoDebitInterface.Name)
                chkEnableDigitalPhoneCards.Checked = GlobalSettings.UserOptions.PhoneAllowDigitalPhoneCardPurchases(chkEnableDigitalPhoneCards.Name)
                chkEdovoAlternateRefund.Checked = GlobalSettings.UserOptions.PhoneEdovoAlternateRefund(chkEdovoAlternateRefund.Name)


                ' Each day's start and stop times are shown as 12-hour text with an AM/PM marker.
                ' Example: a stored 14:30 becomes "02:30 PM".
                tmSunPhoneStart.Value = GlobalSettings.UserOptions.SunPhoneStart(tmSunPhoneStart.Name).ToString("hh:mm tt")
                tmMonPhoneStart.Value = GlobalSettings.UserOptions.MonPhoneStart(tmMonPhoneStart.Name).ToString("hh:mm tt")
                tmTuePhoneStart.Value = GlobalSettings.UserOptions.TuePhoneStart(tmTuePhoneStart.Name).ToString("hh:mm tt")
                tmWedPhoneStart.Value = GlobalSettings.UserOptions.WedPhoneStart(tmWedPhoneStart.Name).ToString("hh:mm tt")
                tmThuPhoneStart.Value = GlobalSettings.UserOptions.ThuPhoneStart(tmThuPhoneStart.Name).ToString("hh:mm tt")
                tmFriPhoneStart.Value = GlobalSettings.UserOptions.FriPhoneStart(tmFriPhoneStart.Name).ToString("hh:mm tt")
                tmSatPhoneStart.Value = GlobalSettings.UserOptions.SatPhoneStart(tmSatPhoneStart.Name).ToString("hh:mm tt")

                ' Stops use the same 12-hour format as starts. Example: a stored 00:15 becomes
                ' "12:15 AM", since hh gives 12 for the midnight hour. The tt marker comes from
                ' the current culture's AM and PM designators.
                tmSunPhoneStop.Value = GlobalSettings.UserOptions.SunPhoneStop(tmSunPhoneStop.Name).ToString("hh:mm tt")
                tmMonPhoneStop.Value = GlobalSettings.UserOptions.MonPhoneStop(tmMonPhoneStop.Name).ToString("hh:mm tt")
                tmTuePhoneStop.Value = GlobalSettings.UserOptions.TuePhoneStop(tmTuePhoneStop.Name).ToString("hh:mm tt")
                tmWedPhoneStop.Value = GlobalSettings.UserOptions.WedPhoneStop(tmWedPhoneStop.Name).ToString("hh:mm tt")
                tmThuPhoneStop.Value = GlobalSettings.UserOptions.ThuPhoneStop(tmThuPhoneStop.Name).ToString("hh:mm tt")
                tmFriPhoneStop.Value = GlobalSettings.UserOptions.FriPhoneStop(tmFriPhoneStop.Name).ToString("hh:mm tt")
                tmSatPhoneStop.Value = GlobalSettings.UserOptions.SatPhoneStop(tmSatPhoneStop.Name).ToString("hh:mm tt")


                ' Random PIN assignment and its book-in-only limit are separate flags. The limit
                ' box stays enabled when random PINs are off.
                chkUsePhoneOrderID.Checked = GlobalSettings.UserOptions.UsePhoneOrderID(chkUsePhoneOrderID.Name)
                chkAssignRandomPIN.Checked = GlobalSettings.UserOptions.AssignRandomPIN(chkAssignRandomPIN.Name)
                chkGenerateRandomPINOnlyAtBookin.Checked = GlobalSettings.UserOptions.AssignRandomPINOnlyOnBookReopen(chkGenerateRandomPINOnlyAtBookin.Name)

                chkOldATMUnload.Checked = GlobalSettings.UserOptions.EnableOldATMUnload(chkOldATMUnload.Name)

                chkKioskProcessWithService.Checked = GlobalSettings.UserOptions.KioskProcessWithService(chkKioskProcessWithService.Name)

                chkMonthlyFeeReports.Checked = GlobalSettings.UserOptions.ExportMonthlyFeeReports(chkMonthlyFeeReports.Name)

                chkATMDisplayAdmitKitDebt.Checked = GlobalSettings.UserOptions.ATMDisplayAdmitKitDebt(chkATMDisplayAdmitKitDebt.Name)

                ' The picture path is plain text and is not checked for existence here.
                txtTransactionPicturePath.Text = GlobalSettings.UserOptions.TransactionPicturePath(txtTransactionPicturePath.Name)

                chkATMTransactionPictureWS.Checked = GlobalSettings.UserOptions.ATMTransactionPictureWS(chkATMTransactionPictureWS.Name)

                'Bonding
                chkBookingKioskEnable.Checked = GlobalSettings.UserOptions.EnableBookingKiosk(chkBookingKioskEnable.Name)
                chkUseBookingKioskWithBonding.Checked = GlobalSettings.UserOptions.UseBookingKioskWithBonding(chkUseBookingKioskWithBonding.Name)

                ' Each denomination box from 1 to 100 reads its own option, and none is disabled
                ' when the bill acceptor is off. The coin reverse flag is likewise filled
                ' regardless of the coin acceptor flag.
                chkBillAcceptorEnable.Checked = GlobalSettings.UserOptions.ATMBillAcceptorEnable(chkBillAcceptorEnable.Name)
                chkCoinAcceptorEnable.Checked = GlobalSettings.UserOptions.CoinEnable(chkCoinAcceptorEnable.Name)
                chkCoinAcceptorReverse.Checked = GlobalSettings.UserOptions.CoinReverseLogic(chkCoinAcceptorReverse.Name)
                chkAccept1.Checked = GlobalSettings.UserOptions.Accept1(chkAccept1.Name)
                chkAccept2.Checked = GlobalSettings.UserOptions.Accept2(chkAccept2.Name)
                chkAccept5.Checked = GlobalSettings.UserOptions.Accept5(chkAccept5.Name)
                chkAccept10.Checked = GlobalSettings.UserOptions.Accept10(chkAccept10.Name)
                chkAccept20.Checked = GlobalSettings.UserOptions.Accept20(chkAccept20.Name)
                chkAccept50.Checked = GlobalSettings.UserOptions.Accept50(chkAccept50.Name)
                chkAccept100.Checked = GlobalSettings.UserOptions.Accept100(chkAccept100.Name)

                chkManualMoneyInput.Checked = GlobalSettings.UserOptions.AllowManualMoneyInput(chkManualMoneyInput.Name)

                nmKioskPort.Value = GlobalSettings.UserOptions.KioskPort(nmKioskPort.Name)

                ' EnableRemoteBooking has a Checked property like the chk boxes. Its loaded value
                ' selects the kiosk ID branch just below.
                EnableRemoteBooking.Checked = GlobalSettings.UserOptions.EnableRemoteBooking(EnableRemoteBooking.Name)

                ' When remote booking is off, the kiosk ID shows 0 and is locked, and the stored
                ' ID is not read. The box is then not paired with its option for this load.
                If Not EnableRemoteBooking.Checked Then
                    ' The integer 0 is converted to the text "0" on assignment.
                    RemoteBookingKioskID.Text = 0
                    RemoteBookingKioskID.Enabled = False
                Else
                    ' On this branch the stored ID is read by name and the box is enabled, so the
                    ' box can be edited whenever remote booking is on.
                    RemoteBookingKioskID.Text = GlobalSettings.UserOptions.RemoteBookingKioskID(RemoteBookingKioskID.Name)
                    RemoteBookingKioskID.Enabled = True
                End If

                ' The bonding flags are read one by one. The agency, address and advanced options
                ' are not disabled when bonding is off.
                chkBondingEnable.Checked = GlobalSettings.UserOptions.BondOptionsEnabled(chkBondingEnable.Name)
                chkSelfAgency.Checked = GlobalSettings.UserOptions.EnableSelfBondAgencyOptions(chkSelfAgency.Name)
                chkFillBondAddress.Checked = GlobalSettings.UserOptions.FillBondAddress(chkFillBondAddress.Name)
                chkFlexibleAdvancedBonding.Checked = GlobalSettings.UserOptions.FlexibleAdvancedBondingEnabled(chkFlexibleAdvancedBonding.Name)
                chkAllowBondsOnClosedResidents.Checked = GlobalSettings.UserOptions.AddBondsToClosedResidents(chkAllowBondsOnClosedResidents.Name)
                chkCloseBondsOnRelease.Checked = GlobalSettings.UserOptions.CloseBondsOnRelease(chkCloseBondsOnRelease.Name)
                ' The encrypted reader flag is filled even when no card reader is marked present.
                chkCCReaderPresent.Checked = GlobalSettings.UserOptions.CreditCardReaderPresent(chkCCReaderPresent.Name)
                chkCreditCardReaderEncrypted.Checked = GlobalSettings.UserOptions.CreditCardReaderIsEncrypted(chkCreditCardReaderEncrypted.Name)
                ' The minimum is shown as stored, while the percent on the next line is scaled by
                ' 100.
                nmCCFeeMin.Value = GlobalSettings.UserOptions.CreditCardMinimum(nmCCFeeMin.Name)
                ' The percentage is stored as a fraction and shown multiplied by 100. Example: a
                ' stored 0.035 displays as 3.5.
                txtCCFeePercent.Value = GlobalSettings.UserOptions.CreditCardPercent(txtCCFeePercent.Name) * 100
                chkBondPaymentsPerPage.Checked = GlobalSettings.UserOptions.BondPaymentReportPerPage(chkBondPaymentsPerPage.Name)
                txtBondTemplate.Text = GlobalSettings.UserOptions.BondTemplatePath(txtBondTemplate.Name)
                chkBondClosedBeforePay.Checked = GlobalSettings.UserOptions.BondClosedBeforePay(chkBondClosedBeforePay.Name)
                chkOffenseDateMandatory.Checked = oOptions.BondRequireOffenseDate(chkOffenseDateMandatory.Name)
                chkIncludeSavingsOnBondPayoff.Checked = GlobalSettings.UserOptions.IncludeSavingsOnBondPayoff(chkIncludeSavingsOnBondPayoff.Name)
                chkEnableBondSweepReport.Checked = GlobalSettings.UserOptions.EnableBondSweepReport(chkEnableBondSweepReport.Name)
                chkWisconsinBondingCR203.Checked = GlobalSettings.UserOptions.WisconsinBondingCR203(chkWisconsinBondingCR203.Name)
                chkCancelledBondsOnBondOutDropdown.Checked = GlobalSettings.UserOptions.ShowCancelledBondsOnBondOutScreen(chkCancelledBondsOnBondOutDropdown.Name)

                chkPrintReceiptswithBondCheck.Checked = oOptions.PrintBondReceiptsWithCheck(chkPrintReceiptswithBondCheck.Name)
                chkPrintIndividualBondPaymentReportsWithBondCheck.Checked = oOptions.PrintBondPaymentReportsWithBondCheck(chkPrintIndividualBondPaymentReportsWithBondCheck.Name)
                chkAdvancedBondsDefaultChecked.Checked = oOptions.BondPaymentAdvancedDefaultChecked(chkAdvancedBondsDefaultChecked.Name)

                chkPreFillCCAgreement.Checked = oOptions.PreFillCCAgreement(chkPreFillCCAgreement.Name)

                ' Fee amounts are filled even when their enable flags are off. Example: a second
                ' bond fee that is switched off still shows its stored amount in
                ' ucSecondBondFeeAmount.
                chkBondFee.Checked = GlobalSettings.UserOptions.BondFeeEnabled(chkBondFee.Name)
                ucBondFee.Value = GlobalSettings.UserOptions.BondFee(ucBondFee.Name)

                chkSecondBondFee.Checked = GlobalSettings.UserOptions.SecondBondFeeEnabled(chkSecondBondFee.Name)
                ucSecondBondFeeAmount.Value = GlobalSettings.UserOptions.SecondBondFee(ucSecondBondFeeAmount.Name)

                ' Comment text is read before the matching enable flags, and both texts are filled
                ' whatever those flags say.
                txtBondFee1Comment.Text = GlobalSettings.UserOptions.BondFee1Comment(txtBondFee1Comment.Name)
                txtBondFee2Comment.Text = GlobalSettings.UserOptions.BondFee2Comment(txtBondFee2Comment.Name)

                chkBondFee1Comment.Checked = GlobalSettings.UserOptions.BondFee1CommentEnabled(chkBondFee1Comment.Name)
                chkBondFee2Comment.Checked = GlobalSettings.UserOptions.BondFee2CommentEnabled(chkBondFee2Comment.Name)

                ' The send-to text is filled whether notifications are on or off. The fax flag is
                ' read independently of the notification flag.
                chkEmailNotification.Checked = GlobalSettings.UserOptions.BondNotificationEnabled(chkEmailNotification.Name)
                chkEmailNotificationReceiptInfo.Checked = GlobalSettings.UserOptions.BondNotificationReceiptInfo(chkEmailNotificationReceiptInfo.Name)
                txtNotificationSendTo.Text = GlobalSettings.UserOptions.BondNotificationSendTo(txtNotificationSendTo.Name)
                chkFaxBondOutNotification.Checked = GlobalSettings.UserOptions.BondNotificationIsFax(chkFaxBondOutNotification.Name)
                chkAllowReleasingWithActiveBonds.Checked = GlobalSettings.UserOptions.ResidentReleaseWithActiveBonds(chkAllowReleasingWithActiveBonds.Name)

                chkAllowZeroDollarNonResidentBonds.Checked = GlobalSettings.UserOptions.ZeroDollarNonResidentBonds(chkAllowZeroDollarNonResidentBonds.Name)

                chkPhoneBondCCAgree.Checked = GlobalSettings.UserOptions.PrintBondCCAgree(chkPhoneBondCCAgree.Name)
                txtCreditCardSiteCode.Text = GlobalSettings.UserOptions.CreditCardSiteCode(txtCreditCardSiteCode.Name)
                txtWebCommissaryCCCode.Text = GlobalSettings.UserOptions.WebCommissaryCreditCardCode(txtWebCommissaryCCCode.Name)
                chkShowCancelledBondsOnReports.Checked = GlobalSettings.UserOptions.ShowCancelledBondsOnReports(chkShowCancelledBondsOnReports.Name)

                'Customer
                Me._OrigCustInvoiceNumber = GlobalSettings.UserOptions.CustomerInvoiceNumberLast(nmNextCustomerInvoice.Name) + 1
                nmNextCustomerInvoice.Value = _OrigCustInvoiceNumber
                nmProductCodeMax.Value = GlobalSettings.UserOptions.ProductOrderCodeMax(nmProductCodeMax.Name)

                nmInvoiceReference.Value = GlobalSettings.UserOptions.Commissary1InvoiceReference(nmInvoiceReference.Name)
                txtCommissary1CustomerCode.Text = GlobalSettings.UserOptions.Commissary1CustomerCode(txtCommissary1CustomerCode.Name)

                ' The serial connection flag is filled even when no signature pad is marked
                ' attached.
                ChkSignaturePad.Checked = GlobalSettings.UserOptions.SignatureDeviceAttached(ChkSignaturePad.Name)
                chkSigSerial.Checked = GlobalSettings.UserOptions.SignatureDeviceIsCom(chkSigSerial.Name)

                ' The main and alternate indigent settings are six independent numbers. No
                ' relation between balances, periods and day counts is enforced here.
                nmIndigentBalance.Value = GlobalSettings.UserOptions.IndigentBalance(nmIndigentBalance.Name)
                nmAltIndigentBalance.Value = GlobalSettings.UserOptions.AlternateIndigentBalance(nmAltIndigentBalance.Name)
                nmIndigentMaxBalanceDays.Value = GlobalSettings.UserOptions.IndigentMaxBalanceDays(nmIndigentMaxBalanceDays.Name)
                nmIndigentMaxBalancePeriod.Value = GlobalSettings.UserOptions.IndigentMaxPeriodBalance(nmIndigentMaxBalancePeriod.Name)
                nmAltIndigentBalanceMaxPeriod.Value = GlobalSettings.UserOptions.IndigentAltMaxPeriodBalance(nmAltIndigentBalanceMaxPeriod.Name)
                nmAltIndigentMaxBalanceDays.Value = GlobalSettings.UserOptions.IndigentAltMaxBalanceDays(nmAltIndigentMaxBalanceDays.Name)

                chkIndigentBalanceMandatorySavings.Checked = GlobalSettings.UserOptions.IndigentBalanceIncludeMandatorySavings(chkIndigentBalanceMandatorySavings.Name)
                chkIndigentIncludeVoluntarySavings.Checked = GlobalSettings.UserOptions.IndigentBalanceIncludeVoluntarySavings(chkIndigentIncludeVoluntarySavings.Name)

                nmIndigentDays.Value = GlobalSettings.UserOptions.IndigentDays(nmIndigentDays.Name)
                nmIndigentCommDays.Value = GlobalSettings.UserOptions.IndigentCommissaryDays(nmIndigentCommDays.Name)
                nmIndigentBookInDays.Value = GlobalSettings.UserOptions.IndigentBookInDays(nmIndigentBookInDays.Name)
                nmAlternateIndigentBookinDays.Value = GlobalSettings.UserOptions.AlternateIndigentBookInDays(nmAlternateIndigentBookinDays.Name)
                ' The calendar start and end days are filled even when calendar days are not used,
                ' and the start is not checked against the end.
                chkIndUseCalendarDays.Checked = GlobalSettings.UserOptions.IndigentNMUseCalendarDays(chkIndUseCalendarDays.Name)
                nmIndigentNMStartDay.Value = GlobalSettings.UserOptions.IndigentNMCalendarStartDay(nmIndigentNMStartDay.Name)
                nmIndigentNMEndDay.Value = GlobalSettings.UserOptions.IndigentNMCalendarEndDay(nmIndigentNMEndDay.Name)
                chkIndIgnoreDebtPayments.Checked = GlobalSettings.UserOptions.IndigentNMIgnoreDebtPayments(chkIndIgnoreDebtPayments.Name)

                chkIndigentItemPurchases.Checked = GlobalSettings.UserOptions.IndigentItemPurchases(chkIndigentItemPurchases.Name)

                nmIndigentMaxReceipts.Value = GlobalSettings.UserOptions.IndigentMaxReceipts(nmIndigentMaxReceipts.Name)
                chkIndigentIncludeFundReceipts.Checked = GlobalSettings.UserOptions.IndigentIncludeFundPayments(chkIndigentIncludeFundReceipts.Name)

                chkAlternateIndigentReport.Checked = GlobalSettings.UserOptions.AlternateIndigentReport(chkAlternateIndigentReport.Name)

                chkMoneyReceiptPrimaryAcctOnly.Checked = GlobalSettings.UserOptions.IndigentMaxReceiptsPrimaryAccountOnly(chkMoneyReceiptPrimaryAcctOnly.Name)
                chkUseOnlyIndigentRestriction.Checked = GlobalSettings.UserOptions.UseOnlyIndigentRestriction(chkUseOnlyIndigentRestriction.Name)

                chkTaxTransfer.Checked = GlobalSettings.UserOptions.AutoTaxTransfer(chkTaxTransfer.Name)
                chkInvoiceAccountCache.Checked = GlobalSettings.UserOptions.InvoiceAccountCache(chkInvoiceAccountCache.Name)
                chkPrintDuplicateCheck.Checked = GlobalSettings.UserOptions.PrintDuplicateCheck(chkPrintDuplicateCheck.Name)

                chkAllowSitePriceOnWebEnabled.Checked = oOptions.AllowSitePriceOnWebVendPricelists(chkAllowSitePriceOnWebEnabled.Name)
                chkDisableOnsiteIndigentPosting.Checked = GlobalSettings.UserOptions.DisableOnsiteIndigentPosting(chkDisableOnsiteIndigentPosting.Name)

                chkCheckAddressEntry.Checked = GlobalSettings.UserOptions.CheckAddressEntry(chkCheckAddressEntry.Name)
                chkFullName.Checked = GlobalSettings.UserOptions.PrintFullName(chkFullName.Name)
                ' Like the collate flag earlier, this is reached through PrintOptions and still
                ' takes the control's Name.
                chkMicrPrinting.Checked = GlobalSettings.UserOptions.PrintOptions.PrintMicrOnChecks(chkMicrPrinting.Name)

                chkAgencySelect.Checked = GlobalSettings.UserOptions.CheckAgencySelect(chkAgencySelect.Name)
                chkSettlementCommentOverride.Checked = GlobalSettings.UserOptions.SettlementCommentOverride(chkSettlementCommentOverride.Name)

                ' Same scheme as the invoice number: a last PO of 500 shows 501, and that starting
                ' value is kept in _OrigPONumber.
                Me._OrigPONumber = GlobalSettings.UserOptions.PONumberLast(nmNextPONumber.Name) + 1
                nmNextPONumber.Value = _OrigPONumber

                'Interfaces
                chkMoneyAddInterface.Checked = GlobalSettings.UserOptions.MoneyAddATMInterface(chkMoneyAddInterface.Name)

                chkSinglePersonCounting.Checked = GlobalSettings.UserOptions.ShowSingleBookingDrawer(chkSinglePersonCounting.Name)

                chkSaveMoneyOrderNumber.Checked = GlobalSettings.UserOptions.SaveMoneyOrderNumber(chkSaveMoneyOrderNumber.Name)
                chkSaveMoneyOrderComment.Checked = GlobalSettings.UserOptions.SaveMoneyOrderComment(chkSaveMoneyOrderComment.Name)
                chkSaveCheckNumber.Checked = GlobalSettings.UserOptions.SaveCheckNumber(chkSaveCheckNumber.Name)
                chkSaveCheckComment.Checked = GlobalSettings.UserOptions.SaveCheckComment(chkSaveCheckComment.Name)
                chkPostOnlyRestrictionOnInvoices.Checked = GlobalSettings.UserOptions.PostOnlyRestrictionOnInvoices(chkPostOnlyRestrictionOnInvoices.Name)
                ' The recipient text on the next line is filled whether or not invoice emails are
                ' enabled.
                chkEnableCommissaryInvoiceEmails.Checked = GlobalSettings.UserOptions.EmailCommissaryReportsEnabled(chkEnableCommissaryInvoiceEmails.Name)
                txtCommissaryInvoiceSendTo.Text = GlobalSettings.UserOptions.CommissaryReportsSendTo(txtCommissaryInvoiceSendTo.Name)

                ' Each PIN report comment flag comes before its text. Both texts are filled
                ' whatever the flags are.
                chkPinDisclaimer1.Checked = GlobalSettings.UserOptions.PinReportComment1Enabled(chkPinDisclaimer1.Name)
                txtPinDisclaimer1.Text = GlobalSettings.UserOptions.PinReportComment1(txtPinDisclaimer1.Name)
                chkPinDisclaimer2.Checked = GlobalSettings.UserOptions.PinReportComment2Enabled(chkPinDisclaimer2.Name)
                txtPinDisclaimer2.Text = GlobalSettings.UserOptions.PinReportComment2(txtPinDisclaimer2.Name)

                ' This reads the stored CollectCommissaryEnabled setting, not
                ' chkCollectCommissary, so the two match only because nothing between the two
                ' reads changes the checkbox.
                chkResidentTaxBySubtotal.Enabled = Not GlobalSettings.UserOptions.CollectCommissaryEnabled
                chkUseCreditReasons.Checked = GlobalSettings.UserOptions.OrderCreditReasonInventoryUseCreditReasons(chkUseCreditReasons.Name)
                txtPartnerSupportEmail.Text = GlobalSettings.UserOptions.PartnerSupportEmail(txtPartnerSupportEmail.Name)

                ' An empty stored logo path leaves whatever text the box already has. The next
                ' line still pairs the box with the option.
                If GlobalSettings.UserOptions.InvoiceLogoPath <> "" Then
                    txtInvoiceLogoPath.Text = GlobalSettings.UserOptions.InvoiceLogoPath
                End If
                ' Pairs the logo path box with its option, even when the text above was left
                ' unchanged.
                _tempLoadObject = GlobalSettings.UserOptions.InvoiceLogoPath(txtInvoiceLogoPath.Name)
                chkSendOnsiteProductsToKiosk.Checked = GlobalSettings.UserOptions.SendOnsiteProductsToKiosk(chkSendOnsiteProductsToKiosk.Name)

                chkCustomerInvoiceIncludesCredits.Checked = GlobalSettings.UserOptions.CustomerInvoiceIncludesCredits(chkCustomerInvoiceIncludesCredits.Name)

                ' The stored height is turned into text with ToString before it reaches the box,
                ' so the box shows the number's default string form.
                txtCheckMemoHeight.Text = GlobalSettings.UserOptions.CheckMemoHeight(txtCheckMemoHeight.Name).ToString

                chkCheckMemoCanGrow.Checked = GlobalSettings.UserOptions.CheckMemoCanGrow(chkCheckMemoCanGrow.Name)

                nmMaxLatticeTransactionID.Value = GlobalSettings.UserOptions.PhoneLatticeMaxFinancialInterfaceID(nmMaxLatticeTransactionID.Name)

                ' IsNewEntity is set to False before LoadContacts runs, so the contact control is
                ' already marked as an existing entity when it loads.
                ucSiteContacts.IsNewEntity = False
                ucSiteContacts.LoadContacts(0)

                POContactDropdown_Load()

                ' The positive pay label is renamed only when the Quaneren LANDAVEL interface is current.
                ' Otherwise it keeps its designer text.
                If GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.QuanerenLANDAVEL Then
                    lblPositivePay.Text = "Quaneren Check Export"
                End If

                ' A failure listing ports is caught here, so the remaining Display and Load calls
                ' still run. The combo then shows "Update Scanner" instead of a port.
                Try
                    LoadCombo_Port(cmbScanPort)
                Catch ex As Exception
                    cmbScanPort.Text = "Update Scanner"
                End Try

                ' The list loaders run one after another and have no try block of their own. An
                ' exception in one of them skips all the loaders that follow it.
                LoadReceiptPrintingOptions()
                LoadTransactionCommentOptions()
                DisplayPrinters()
                DisplayResIDFormats()
                DisplayResSearchFormats()
                DisplayReceiptPrintFormats()
                DisplayCashDrawers()
                DisplayCustomers()
                DisplayBankAccounts()
                DisplayScheduledPaymentTypes()
                DisplayFunds()
                DisplayExportFormats()
                DisplayInventoryReceiptFormats()
                DisplayInvAdjustTypes()
                DisplayScanFormats()
                DisplayPayrollMethods()
                DisplayQBInterfaceGroups()
                DisplayDebtExportFormats()
                DisplayATMCollectionFunds()
                DisplayRestrictions()
                DisplayBillAcceptorPorts()
                DisplayCoinAcceptorPorts()
                DisplayCoinTypes()
                DisplayKioskCashDrawers()
                DisplayBondAgencies()
                DisplayAutoPostingOptions()
                DisplayAutoCreditOptions()
                DisplayResidentRestrictions()
                DisplayPositivePayFormats()
                DisplayPayrollDeductionFormats()
                DisplayDebitAgency()
                LoadReleaseTypes()
                LoadTransactionSpans()
                DisplayLessThanMinBalanceRelease()
                LoadPricelistAutoCalculateMethods()

                ' The return value is discarded. The call is made with the admit kits button's
                ' Name, in the same way the other controls are paired with their options.
                GlobalSettings.UserOptions.AdmitKits(cmdAdmitKits.Name)

                chkSetFocusToResidentFindAfterTransaction.Checked = GlobalSettings.UserOptions.SetFocusToResidentSearchAfterTransaction(chkSetFocusToResidentFindAfterTransaction.Name)
                chkSavingsDrawerSameAsUserDrawer.Checked = GlobalSettings.UserOptions.SavingsDrawerSameAsUserDrawer(chkSavingsDrawerSameAsUserDrawer.Name)
                chkShowSavingsSplit.Checked = GlobalSettings.UserOptions.ShowSavingsSplit(chkShowSavingsSplit.Name)

                ' This matches the verbiage choice above. With library 0, the enable checkbox is
                ' disabled, so its stored value is shown but cannot be changed here.
                If GlobalSettings.UserOptions.DebitCardLibrary = 0 Then
                    chkEnableReleaseVerbiage.Enabled = False
                Else
                    ' Any nonzero library value, positive or negative, takes this branch and
                    ' leaves the box enabled.
                    chkEnableReleaseVerbiage.Enabled = True
                End If

                ' The cache size goes into a Text property and the duration into a numeric Value,
                ' and both are read by name.
                txtProductCacheSize.Text = GlobalSettings.UserOptions.ProductCacheSize(txtProductCacheSize.Name)
                nmProductCacheDuration.Value = GlobalSettings.UserOptions.ProductCacheDuration(nmProductCacheDuration.Name)

                ' This is the last call in the design-mode block. It runs after every phone
                ' interface checkbox above has its stored value and after all the list loaders.
                LoadPhoneInterfaceSwitches()

            End If

            ' Focus goes to the search box only when the whole load succeeds, because the catch
            ' path skips this line.
            txtSearch.Select()

        Catch ex As Exception
            ' Any other exception ends the load at the failing line. Nothing after it in the Try
            ' block runs, including the Display and Load list calls and the search box focus.
            GenericTryAgainError("LOAD ERROR", ex)
        Finally
            ' Runs after both success and failure. Subscribers to OptionsLoaded must therefore
            ' cope with a form whose later controls were never filled, because
            ' GenericTryAgainError has already been shown for the exception.
            _LoadInProgress = False
            ' The flag is cleared before the event is raised, so OptionsLoaded handlers already
            ' see _LoadInProgress as False.
            RaiseEvent OptionsLoaded()
        End Try


    End Sub


End Class
