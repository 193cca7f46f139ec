' Saves the options form. A single click handler first checks rules that link several fields. It
' then copies each control's value onto the shared GlobalSettings objects (UserOptions,
' SiteOptions, StationConfig and SiteFunds) and turns several time-of-day text boxes into
' scheduler dates. When a check fails, the handler shows a message, often switches to the tab
' holding the bad field, and returns with the form still open. After the values are written, it
' reloads global state that depends on them, such as cash drawers, bank accounts, customer sites
' and restriction rules. Finally it sends a short list of kiosk values to a kiosk service client
' and closes the form, even when the main save block threw.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports System.ServiceModel
Imports System.Globalization
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    ''' <summary>
    ''' Handles the Save button. An Exit Sub inside the Try leaves the form open and skips both the
    ''' kiosk push and CloseForm. Any GlobalSettings values assigned before that Exit Sub have
    ''' already changed in memory. An exception takes a different path: it jumps to the Catch at the
    ''' end of the main block, and then the kiosk push and CloseForm still run. So a failed
    ''' conversion closes the form with the earlier assignments kept and the later ones never made.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As System.EventArgs) Handles cmdSave.Click
        Dim AutoOrderPostDate As DateTime
        Dim CheckMemoHeight As Double
        ' Despite its name, this holds the minute part of a parsed time of day. It is filled from
        ' the same token as intCompareMinutes and is used to build the order-post and credit-post
        ' times.
        Dim tmptranstype As Integer
        Dim AutoCreditPostTime As DateTime
        ' Receives the parsed user key when the key is checked as a GUID further down. It is reset
        ' to Guid.Empty just before that check.
        Dim LegacyRegionID As Guid
        ' Scratch array reused for each time text box. After Split(":"), element 0 is the hour and
        ' element 1 holds the minutes followed by the AM/PM marker.
        Dim strAutoOrderPostTime As String()
        Dim strTimeSplit As String()
        Dim intCompareHour As Integer
        Dim intCompareMinutes As Integer
        Dim dtSelectedExportTime As DateTime
        Dim dtOldExportTime As DateTime
        Dim dtSelectedVendingTime As DateTime
        Dim dtOldVendingTime As DateTime
        ' Number of days to add to today to reach a chosen weekday. It is reused by the order-post
        ' scheduling and by the commissary email scheduling, and reset to 0 before each use that
        ' may skip its branch.
        Dim CurrentDay As Integer
        ' Starts at the DayOfWeek default, Sunday. The order-post day combo sets it only inside
        ' the branch for an unset or disabled schedule, and the commissary email day combo
        ' overwrites it when that combo has a selection. If neither sets it, the commissary
        ' schedule works from Sunday or from whatever day the order-post section left behind.
        Dim AutoPostDay As DayOfWeek

        ' Used as a sentinel. It is set to a fixed early date that marks a commissary report date
        ' as never set. Its date part also becomes the base date on which the credit-post time of
        ' day is stored.
        Dim dtLastCreditReportSent As DateTime
        ' Becomes True only when credit reasons go from off to on in this save. That change
        ' triggers a one-time export of the credit reason list.
        Dim blnForceCreditReasonSync As Boolean


        ' The first group of checks returns before anything is written, so a rejection there
        ' changes nothing. Checks further down sit between writes, so a rejection there leaves the
        ' values assigned above it already changed on UserOptions.
        Try

            ' Check for matching toggles on site config for booking kiosk printing. 
            If chkImmediatelyPrintOnSiteCommissary.Checked Then

                ' Compare the toggle to make sure it matches with the selected format. 
                If cmbInventoryReceiptFormat.SelectedItem.DataValue <> InventoryReceiptFormats.InventoryReceiptTypes.EpsonDotMatrix Then

                    ' Immediate onsite printing accepts three receipt formats: dot matrix, 80 mm
                    ' thermal and 55 mm mobile. The nested comparisons reach the error only when
                    ' the selected format is none of the three. SelectedItem is read without a
                    ' guard, so the format combo needs a selection at this point or the outer
                    ' Catch takes over.
                    If cmbInventoryReceiptFormat.SelectedItem.DataValue <> InventoryReceiptFormats.InventoryReceiptTypes.Thermal80MM Then

                        If cmbInventoryReceiptFormat.SelectedItem.DataValue <> InventoryReceiptFormats.InventoryReceiptTypes.Mobile55MM Then

                            ' The message names the rejected format by casting DataValue back to
                            ' InventoryReceiptTypes and calling ToString. The save stops here
                            ' before any option is written.
                            MsgBox("Immediate Onsite Printing does not support this receipt format: " & CType(cmbInventoryReceiptFormat.SelectedItem.DataValue, InventoryReceiptFormats.InventoryReceiptTypes).ToString, MsgBoxStyle.Critical, "Invalid Format")
                            Exit Sub

                        End If

                    End If

                End If
                
            End If

            ' Printing onsite orders to the default printer is stricter than immediate printing.
            ' Only the dot matrix format passes, so a thermal or mobile format that cleared the
            ' check above still stops the save here. The two flags and the format are stored much
            ' further down, so the pair stays consistent only because these checks run first.
            If chkUseReceiptPrinterImmediateOnsitePrinting.Checked Then

                ' Compare that chkUseReceiptPrinterImmediateOnsitePrinting matches the selected Format. 
                If cmbInventoryReceiptFormat.SelectedItem.DataValue <> InventoryReceiptFormats.InventoryReceiptTypes.EpsonDotMatrix Then

                    MsgBox("Print onsite orders to Default Printer does not support this receipt format: " & CType(cmbInventoryReceiptFormat.SelectedItem.DataValue, InventoryReceiptFormats.InventoryReceiptTypes).ToString, MsgBoxStyle.Critical, "Invalid Format")
                    Exit Sub
                End If

            End If

            ' The alternate refund toggle needs a nonzero provider ID override. For example, an
            ' override of 0 with the toggle checked stops the save, while any other value passes.
            ' Both values are stored later from these same controls with no further check.
            If chkEdovoAlternateRefund.Checked And nmProviderIDOverride.Value = 0 Then
                MsgBox("Edovo Alternate Refund requires a value to be set for Provider ID Override", MsgBoxStyle.Critical, "Provider ID Override Required")
                Exit Sub
            End If

            'validate the PP Export frequency is a whole number
            Dim intPPExportFrequency As Integer = 0
            ' TryParse both validates the text and fills intPPExportFrequency. "15" passes, while
            ' "15.5", "abc" or empty text fail. The later CInt on the same text box depends on
            ' this check having passed, so the check has to stay ahead of that assignment.
            If (Not Integer.TryParse(txtPositivePayExportFrequency.Text, intPPExportFrequency)) Then
                MsgBox("Error saving positive pay export frequency, must be a whole number.")

                ' The Checks tab is selected by its key before Focus is called, so the bad field
                ' is visible when it receives the cursor.
                UltraTabControl1.SelectedTab = UltraTabControl1.Tabs("Checks") 'select the tab with Positive Pay values on it.
                txtPositivePayExportFrequency.Focus()
                Exit Sub
            End If

            ' The birthdate and random PIN-on-reset options exclude each other. Both are stored
            ' later as separate flags, and this is the only place in the handler that keeps the
            ' pair consistent.
            If chkBirthdatePINOnReset.Checked AndAlso chkRandomPINOnReset.Checked Then
                MsgBox("Birthdate on PIN Reset and Random on PIN Reset for Generate Birthdate PIN At Book-In cannot both be selected. Choose one.")
                UltraTabControl1.SelectedTab = UltraTabControl1.Tabs("Phone")
                chkBirthdatePINOnReset.Focus()
                Exit Sub
            End If

            ' The trimmed text is compared with the stored image name, so the background refresh
            ' runs only when the name really changed. Adding or removing trailing spaces alone
            ' does not trigger it.
            If GlobalSettings.UserOptions.MainStatusImage <> txtMainImageFilename.Text.Trim Then
                ' Set logo... 
                GlobalSettings.UserOptions.MainStatusImage = txtMainImageFilename.Text.Trim

                ' Refresh main status background. 
                Try

                    Dim oMainRefresh As New TFGlobals

                    ' Reloads the main window background from the new image name. Any exception
                    ' from the refresh is swallowed by the empty Catch, so a bad image path does
                    ' not stop the save. The new name has already been stored by this point.
                    TFGlobals.MainForm.LoadBackground()

                Catch ex As Exception
                End Try
            End If

            ' Invoice Logo
            GlobalSettings.UserOptions.InvoiceLogoPath = txtInvoiceLogoPath.Text

            ' Check Account for Phone Fees
            If Not ValidatePhoneFeeFunds() Then
                ' ValidatePhoneFeeFunds and ValidateACHFeeFunds gate the save. A False result from
                ' either one returns here. By then the status image and invoice logo path have
                ' already been updated.
                Exit Sub
            End If
            If Not ValidateACHFeeFunds() Then
                Exit Sub
            End If

            ' Index -1 means no storage group is chosen. In that case the stored group ID and the
            ' random PIN override record keep their old values.
            If cmbCCStorageGroup.SelectedIndex > -1 Then
                GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID = cmbCCStorageGroup.SelectedItem.DataValue

                ' The following code prompts the user for a password (given to them by Support) or sets random pins to be enabled.
                If cmbCCStorageGroup.SelectedIndex > 0 Then
                    ' Any group after the first entry turns on the swipe rule. Random PINs then
                    ' stay off only if an override is already on record or is granted through the
                    ' prompt below.
                    If chkAssignRandomPIN.Checked = False Then
                        ' A nonzero value is the ID of the user who granted an override earlier,
                        ' so the prompt appears only when no override is on record. Once granted,
                        ' later saves with random PINs still off skip the prompt.
                        If GlobalSettings.UserOptions.RandomPINsOverridden = 0 Then
                            Dim strPass As String = GetPassword("Swipe at Book-in", "Random PINs should be enabled when using Swipe at Book-in.  To by-pass this requirement, type the password given to you by a LanlaLin support representative.  Otherwise, click ""Cancel"" and Random PINs will be enabled.")
                            ' The entry is upper-cased before the comparison with the fixed
                            ' override word, so letter case does not matter. A match records the
                            ' current user's ID and the current time as the override.
                            If strPass.ToUpper = "SWIPE_OVERRIDE_PASSWORD" Then
                                GlobalSettings.UserOptions.RandomPINsOverridden = GlobalSettings.CurrentUser.UserID
                                GlobalSettings.UserOptions.RandomPINsOverriddenDateTime = Date.Now
                            Else
                                ' Any other answer checks the random PIN box instead. That box is
                                ' read again much further down when AssignRandomPIN is stored, so
                                ' the forced value is what gets saved.
                                chkAssignRandomPIN.Checked = True
                            End If
                        End If
                    Else
                        ' With random PINs turned on, any earlier override is cleared. The user ID
                        ' goes back to 0 and the timestamp back to the early placeholder date, so
                        ' a later switch back to non-random PINs prompts again.
                        GlobalSettings.UserOptions.RandomPINsOverridden = 0
                        GlobalSettings.UserOptions.RandomPINsOverriddenDateTime = #1/1/1900#
                    End If
                End If
            End If

            'Check for cc site code when enabling phone time purchasing
            If chkEnablePhoneTimePurchasing.Checked Then
                ' VB compares a String with Nothing as if Nothing were an empty string, so this
                ' catches an empty site code. A code made only of spaces is not caught.
                If txtCreditCardSiteCode.Text = Nothing Then
                    MessageBox.Show("You must have a Credit Card Code when enabling Phone Time Purchasing", "Error", System.Windows.Forms.MessageBoxButtons.OK)
                    UltraTabControl1.SelectedTab = UltraTabControl1.Tabs("Bonding")
                    ' The site code lives on the Bonding tab even though the option that needs it
                    ' is a phone setting, so the tab is switched before focusing the field.
                    txtCreditCardSiteCode.Focus()
                    ' By this point the logo paths, the card storage group and any PIN override
                    ' changes have already been written, so this exit leaves those changes in
                    ' place.
                    Exit Sub
                End If
            End If

            ' Check memo height.
            If (Double.TryParse(txtCheckMemoHeight.Text, NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, CheckMemoHeight)) Then
                ' The parse allows only digits and a decimal point, read with the invariant
                ' culture. "2.5" is accepted, while "2,5", a sign or surrounding spaces fail and
                ' fall to the Else branch. A parsed value must be above 0 and at most 12: 0 is
                ' rejected, 12 is accepted and 12.01 is rejected.
                If CheckMemoHeight <= 0 OrElse CheckMemoHeight > 12 Then
                    MsgBox("Error saving Check Memo Height, please enter a decimal value between 0 and 12.")
                    UltraTabControl1.SelectedTab = UltraTabControl1.Tabs("Checks")
                    txtCheckMemoHeight.Focus()
                    Exit Sub
                End If
            Else
                ' Text that does not parse gets the same message, tab switch and focus as a value
                ' out of range, so the user sees one error for both cases.
                MsgBox("Error saving Check Memo Height, please enter a decimal value between 0 and 12.")
                UltraTabControl1.SelectedTab = UltraTabControl1.Tabs("Checks")
                txtCheckMemoHeight.Focus()
                Exit Sub
            End If
            ' Reached only after the parse and range checks, so CheckMemoHeight holds a value
            ' greater than 0 and no more than 12 here.
            GlobalSettings.UserOptions.CheckMemoHeight = CheckMemoHeight
            ' Save check memo can grow toggle
            GlobalSettings.UserOptions.CheckMemoCanGrow = chkCheckMemoCanGrow.Checked

            ' User Import Options.
            GlobalSettings.UserOptions.LogEventsInsteadOfEventViewer = chkDisableEventViewer.Checked
            GlobalSettings.UserOptions.LogEventFolder = txtLogDirectory.Text
            GlobalSettings.UserOptions.UserImportUpdatesRecords = chkUserImportToUpdateRecords.Checked

            'Enable Machine level shared folder access
            GlobalSettings.StationConfig.AllowSharedFolders = chkAllowSharedFolders.Checked
            ' Station settings are written to the database at once through DBUpdate, separately
            ' from UserOptions. A later validation exit or exception in this handler does not undo
            ' this write.
            GlobalSettings.StationConfig.DBUpdate()

            ' Positive Pay Data.
            GlobalSettings.UserOptions.PositivePayExportFolder = txtPPExportFolder.Text
            GlobalSettings.UserOptions.WELSALIXBankID = txtWELSALIXBankID.Text

            ' Housing Grid - Preorders Only
            GlobalSettings.UserOptions.HousingGridWithPreordersOnly = chkHousingGridPreordersOnly.Checked

            ' Work Signout Grid - For Gross Amount in Work Signout Grid
            GlobalSettings.UserOptions.WorkSignoutGrossAmount = chkWorkSignoutGrossAmount.Checked

            ' Work Signout Grid - For 24 Hour Time Format in Work Signout Grid
            GlobalSettings.UserOptions.WorkSignout24HourTime = chkWorkSignouts24HourTime.Checked

            ' IVR options
            GlobalSettings.UserOptions.IVRResidentCreditCardAddress = txtIVRResidentCreditCardAddress.Text

            ' ISBA options
            GlobalSettings.UserOptions.ISBAReportsEnabled = chkISBAReporting.Checked

            ' Certificate of Account
            GlobalSettings.UserOptions.EnableCertificateOfAccount = chkEnableCertificateOfAccount.Checked

            ' Settlements
            GlobalSettings.UserOptions.SettlementUseAchSettlements = chkUseAchSettlements.Checked
            GlobalSettings.UserOptions.SettlementUseAutomaticAchSettlements = chkAutomaticACHSettlements.Checked
            GlobalSettings.UserOptions.AutoACHSettlementsMinutesDelay = nmAutoACHSettlementsMinutesDelay.Value

            ' Restrictions Options.
            GlobalSettings.UserOptions.AssignRestrictionRemoveByDate = chkRestrictionRemoveAssignByDate.Checked 'Global  1
            GlobalSettings.UserOptions.EnableManualRestrictionPosting = chkManualPostingByRestriction.Checked
            GlobalSettings.UserOptions.PostingRestrictionOverride = chkPostingRestrictionOverride.Checked
            GlobalSettings.UserOptions.PreorderRestrictionOverride = chkPreorderRestrictionOverride.Checked
            GlobalSettings.UserOptions.EnableTransactionTagging = chkEnableTransactionTagging.Checked
            GlobalSettings.UserOptions.EnableRestrictionCommentColumn = chkCommentColumnOnRestrictions.Checked

            ' Orders - Make sure is cached.
            GlobalSettings.UserOptions.CreditWithWarehouseReceiptView = chkCreditWithWarehouseReceipt.Checked 'Global 2
            GlobalSettings.UserOptions.FilterOrderPostByOnsiteCustomer = chkPostForOnsiteCustomerOnly.Checked

            ' Accounting Reports - Make sure is cached.
            GlobalSettings.UserOptions.ShowUnpaidPayrollSavings = chkShowUnpaidPayrollSavings.Checked
            GlobalSettings.UserOptions.AutoPaymentRefundEnabled = chkScheduledPaymentRefundEnabled.Checked 'Global 5
            GlobalSettings.UserOptions.AutoPaymentRefundIncludeReleaseDate = chkScheduledPaymentRefundIncludeReleaseDate.Checked
            GlobalSettings.UserOptions.ProductSalesByDetails = chkProductSalesByDetails.Checked
            GlobalSettings.UserOptions.ScheduledReleaseTracking = chkScheduledRelease.Checked 'Global
            GlobalSettings.UserOptions.PrintCheckByDefault = chkPrintCheckByDefault.Checked

            ' Debit Card Options
            GlobalSettings.UserOptions.DebitAgencyFundID = cmbDebitFund.SelectedItem.DataValue
            GlobalSettings.UserOptions.DebitCardsEnabled = chkDebitCardsEnabled.Checked
            GlobalSettings.UserOptions.DebitCardBarcodeScanner = chkDebitCardBarcodeScanner.Checked
            GlobalSettings.UserOptions.DebitDemoMode = chkDebitDemoMode.Checked
            GlobalSettings.UserOptions.AutomaticRestitutionWriteoff = chkRestitutionWriteOff.Checked
            GlobalSettings.UserOptions.DebitReleaseAmount = nmMaxDebitRelease.Value
            GlobalSettings.UserOptions.DebitCode = txtDebitCode.Text
            GlobalSettings.UserOptions.MaximumDebitCards = txtMaxCardsAllowed.Value

            GlobalSettings.UserOptions.EnforceFullBatchImport = chkEnforceFullBatchImport.Checked
            GlobalSettings.UserOptions.EnableFeeIncluded = chkEnableFeeIncluded.Checked

            'Account Forfeiture Report settings.
            GlobalSettings.UserOptions.PrintForfeitureReport = chkPrintAccountForfeiture.Checked
            GlobalSettings.UserOptions.AccountForfeitureReportVisible = chkAccountForfeitureVisible.Checked


            'Craft Sales
            GlobalSettings.UserOptions.EnableCraftSales = chkEnableCraftSales.Checked

            ' Holds Interface Setup
            GlobalSettings.UserOptions.EnableHoldInterface = chkEnableHolds.Checked

            If GlobalSettings.UserOptions.SMARTPodKioskCatalogFrequency = 60 Then
                GlobalSettings.UserOptions.SMARTPodKioskCatalogFrequency = GlobalSettings.UserOptions.SMARTPodKioskCatalogFrequency
            End If

            If GlobalSettings.UserOptions.SMARTPodKioskResidentFrequency = 10 Then
                GlobalSettings.UserOptions.SMARTPodKioskResidentFrequency = GlobalSettings.UserOptions.SMARTPodKioskResidentFrequency
            End If

            If GlobalSettings.UserOptions.SMARTPodKioskTransactionHistoryFrequency = 60 Then
                GlobalSettings.UserOptions.SMARTPodKioskTransactionHistoryFrequency = GlobalSettings.UserOptions.SMARTPodKioskTransactionHistoryFrequency
            End If

            'on site commissary receipts
            GlobalSettings.UserOptions.ShowCommissaryReceiptBalance = chkShowBalance.Checked
            GlobalSettings.UserOptions.ReceiptShowReprint = chkReceiptShowReprint.Checked
            GlobalSettings.UserOptions.ShowZeroIntakeReceipt = chkShowZeroIntakeReceipt.Checked
            GlobalSettings.UserOptions.ShowZeroReleaseReceipt = chkPrintZeroBalanceReleaseReceipts.Checked
            GlobalSettings.UserOptions.ShowReopenReceipts = chkPrintResidentReopenReceipt.Checked
            GlobalSettings.UserOptions.UnclaimedFundsLetterTemplate = txtUnclaimedFundsLetterTemplate.Text

            'Orders IO Pad 4 Digit Item codes toggle
            Globals.GlobalSettings.UserOptions.TFOrderIOPadItemCodesTo4Digits = Me.chkTFOrderIOPad4DigitItemCodes.Checked

            GlobalSettings.UserOptions.TransactionReceiptDisclaimer = txtReceiptDisclaimer.Text

            'close cash drawers daily checkbox
            GlobalSettings.UserOptions.CloseCashDrawersDaily = Me.chkCloseCashDrawersDaily.Checked
            GlobalSettings.UserOptions.CloseBookingKioskDrawersDaily = Me.chkAutoCloseBookingKioskDrawers.Checked
            GlobalSettings.UserOptions.CloseATMCashDrawersDaily = Me.chkAutoCloseATMCashDrawers.Checked

            'Inventory options
            GlobalSettings.UserOptions.UpdateSitePriceOnVendorProductImport = Me.chkVendorProductUpdatePrice.Checked
            ' Unlike the combos guarded by SelectedIndex further down, this line reads
            ' SelectedItem directly. A combo with no selection therefore raises an exception,
            ' which ends the rest of the save in the outer Catch.
            GlobalSettings.UserOptions.POContactID = Me.cmbPOContact.SelectedItem.DataValue

            'New Address Tracking
            'alternate address tracking should be doing the opposite of what newadress struture is. So when new Address is checked the alternate address is unchecked.
            GlobalSettings.UserOptions.UseNewAddressTracking = Me.chkAlternateAddressEntry.Checked

            'UR#12481 Demographic Snapshot: Make SSN and Driver's License Optional
            GlobalSettings.UserOptions.ResidentSSNTracked = Me.chkResidentSSNTracking.Checked
            GlobalSettings.UserOptions.ResidentDriversLicenseTracked = Me.chkDriversLicenseTracking.Checked

            'UR#12965 Add DOC Number Tracking Toggle
            GlobalSettings.UserOptions.ResidentDOCNumberTracked = chkDOCNumberTracking.Checked

            'UR#15491 - Track Misc ID using DOC# Field
            GlobalSettings.UserOptions.ResidentMiscIDTracked = chkTrackMiscIDUsingDOCNumber.Checked

            'UR#13741 Add OPUS ID Tracking
            GlobalSettings.UserOptions.ResidentOPUSIDTracked = chkTrackOPUSID.Checked

            'UR#15040 Add Federal ID Tracking
            GlobalSettings.UserOptions.FederalIDTracking = chkFederalIDTracking.Checked

            'Agency Tracking
            GlobalSettings.UserOptions.AgencyTrackingEnabled = chkEnableAgencyTracking.Checked

            'Release Disposition
            GlobalSettings.UserOptions.ReleaseDispositionTrackingEnabled = chkEnableReleaseDisposition.Checked

            ' Display Booking ID
            GlobalSettings.UserOptions.DisplayBookingID = chkDisplayBookingID.Checked

            ' UR#12778 Add Booking ID on Resident Search Screen as a Search option
            GlobalSettings.UserOptions.SearchByBookingIdOnResidentSearch = Me.chkEnableBookingIdOnResidentSearch.Checked

            'Print Resident ID on Resident Phone Pin Report
            GlobalSettings.UserOptions.PrintResidentIDOnPinReport = chkPrintResidentIDOnPinReport.Checked

            'Tag Remittance Dates
            GlobalSettings.UserOptions.TagRemittanceDates = chkTagRemittanceDates.Checked
            GlobalSettings.UserOptions.ResidentHousingAltSort = chkAltHousingReport.Checked
            GlobalSettings.UserOptions.ResidentBalByLocation = chkBalByLocation.Checked
            ' UsePreDefinedLocations is read back a little further down to decide where the
            ' default location comes from, so this assignment has to stay ahead of that branch.
            GlobalSettings.UserOptions.UsePreDefinedLocations = chkPredefinedLocations.Checked

            'Save per diem end date for collection
            GlobalSettings.UserOptions.PerDiemChargeEndDate = chkPerDiemUseEndDate.Checked

            'Save Cash Drawer save double entry warning
            GlobalSettings.UserOptions.CashDrawerSaveWarning = chkCashDrawerSaveWarning.Checked

            GlobalSettings.UserOptions.EnableOneClickDeposits = chkOneClickDeposit.Checked

            'Save Full Cash Drawer Collection Fees Toggle
            GlobalSettings.UserOptions.FullCashDrawerFeeCollection = chkFullCashDrawerFeeCollection.Checked

            'Save Default Deposit Cash Drawer All Toggle
            GlobalSettings.UserOptions.DefaultDepositCashDrawerAll = chkDefaultDepositCashDrawerAll.Checked

            'Save the toggle for credit card enable
            GlobalSettings.UserOptions.CreditCardEnable = chkCreditCardEnable.Checked

            'Save the toggle for credit card demo mode
            GlobalSettings.UserOptions.CreditCardDemoMode = chkCreditCardDemoMode.Checked

            GlobalSettings.UserOptions.ImportACHDeposits = chkImportACHReimbursements.Checked
            GlobalSettings.UserOptions.WebServiceImportACHDeposits = chkWebServiceImportACHReimbursements.Checked
            GlobalSettings.UserOptions.RestrictionIncludeCredits = chkRestrictionIncludeCredits.Checked
            GlobalSettings.UserOptions.PromptResidentImport = chkPromptResidentImports.Checked
            GlobalSettings.UserOptions.CloseResidentsDaily = chkCloseResidentsDaily.Checked
            GlobalSettings.UserOptions.EnableCashDrawerStashing = chkEnableCashDrawerStashes.Checked
            GlobalSettings.UserOptions.CalculatePropertyInRCheck = chkCalculatePropertyOnRestrictionChecks.Checked


            GlobalSettings.UserOptions.VarianceReportsEnabled = chkEnableVarianceReports.Checked
            GlobalSettings.UserOptions.RequireBookingID = Me.chkRequireBookingID.Checked
            GlobalSettings.UserOptions.RemoveSSNDoBFromPerDiemReport = chkRemoveSSNDOBFromPerDiemReport.Checked

            GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents = chkDisableTransactionsClosedAccounts.Checked
            GlobalSettings.UserOptions.WriteOffOwedTagsOnRelease = chkWriteOffTaggedTransOnRelease.Checked
            GlobalSettings.UserOptions.RequireSignatureForProperty = chkRequireSignatureForProperty.Checked
            GlobalSettings.UserOptions.AllowMultipleRemittances = chkAllowMultipleRemittances.Checked
            GlobalSettings.UserOptions.EnableRemitCredits = chkEnableRemitCredits.Checked
            GlobalSettings.UserOptions.PagePerPayGrade = chkPagePerPayGrade.Checked
            GlobalSettings.UserOptions.ReversePaygradeLevels = chkReversePaygrades.Checked
            ' The two immediate-printing flags stored here are the ones checked against the
            ' receipt format at the top. The format itself is stored near the end from the same
            ' combo, so the saved pair matches what was validated.
            GlobalSettings.UserOptions.ImmediatelyPrintOnSiteCommissary = chkImmediatelyPrintOnSiteCommissary.Checked
            GlobalSettings.UserOptions.PrintPhonePinReportOnAccountOpenReopen = chkPrintPhonePinReportOnAccountOpenReopen.Checked
            GlobalSettings.UserOptions.UseReceiptPrinterImmediateOnsiteReceiptPrinting = chkUseReceiptPrinterImmediateOnsitePrinting.Checked
            GlobalSettings.UserOptions.ImmediatelyPrintOffSiteCommissary = chkImmediatelyPrintOffsiteCommissaryReceipts.Checked
            GlobalSettings.UserOptions.ReceiptCommissaryShowSignature = chkCommissaryShowSignature.Checked
            GlobalSettings.UserOptions.ReportBillLadingAlpabetize = chkBillLadingAlphabetize.Checked
            GlobalSettings.UserOptions.ReportResidentLocationsShowThreeLocations = chkRes2Location.Checked
            GlobalSettings.UserOptions.ReportBillLadingPageBreakAfterLocation2 = chkBillofLadingPageBreaks.Checked
            GlobalSettings.UserOptions.UseCustomTaxLabel = chkUseCustomTaxHeader.Checked
            GlobalSettings.UserOptions.CustomTaxLabel = txtCustomTaxHeader.Text
            ' UsePreDefinedLocations was set from its checkbox a few lines above, so this branch
            ' follows the value just chosen, not the old one. With predefined locations, the
            ' combo's display text is stored. With free entry, the trimmed text box is stored.
            If GlobalSettings.UserOptions.UsePreDefinedLocations = True Then
                GlobalSettings.UserOptions.DefaultLocationString = cmbLocation1.SelectedItem.DisplayText
            Else
                GlobalSettings.UserOptions.DefaultLocationString = txtLocation1.Text.Trim
            End If
            GlobalSettings.UserOptions.DefaultTransactionGridSpan = cmbDefaultTransactionGridSpan.SelectedItem.DataValue
            GlobalSettings.UserOptions.VisitationLogEnabled = chkEnableVisitationLog.Checked

            ' Federal Compliance. 
            If dtLastRemittanceDate.Enabled = True Then
                ' The remittance dates are stored only while their pickers are enabled. A disabled
                ' picker keeps the saved date untouched, whatever value it shows.
                GlobalSettings.UserOptions.LastTagRemittance = dtLastRemittanceDate.Value
            End If

            If dtRemittCutOffDate.Enabled = True Then
                GlobalSettings.UserOptions.TagRemittanceCutOffDate = dtRemittCutOffDate.Value
            End If

            ' Unlike the two remittance dates above, this date is stored whether or not its picker
            ' is enabled.
            GlobalSettings.UserOptions.TRIPDebtOlderThanDate = dtTRIPDebtOlderThan.Value
            GlobalSettings.UserOptions.PropertyReceiptDisclaimerEnabled = Me.chkPropertyDisclaimer1Enabled.Checked
            GlobalSettings.UserOptions.PropertyReceiptDisclaimer2Enabled = Me.chkPropertyDisclaimer2Enabled.Checked
            GlobalSettings.UserOptions.PropertyReceiptDisclaimer = Me.txtPropertyDisclaimer1.Text
            GlobalSettings.UserOptions.PropertyReceiptDisclaimer2 = txtPropertyDisclaimer2.Text
            GlobalSettings.UserOptions.EnableSecondPropertySignature = chkEnableSecondPropertySignature.Checked


            GlobalSettings.UserOptions.RequireCommentForManualRestriction = chkRequireManualRestrictionComments.Checked
            'Federal Compliance Tab
            SetQuarterDates()

            'Scheduled Payments Tab
            GlobalSettings.UserOptions.EnableAutoTransCommentEditing = chkEditScheduledPaymentComments.Checked
            GlobalSettings.UserOptions.EnableAutoTransTotalAmountEditing = chkEditSchedulePaymentTotalAmount.Checked

            'Calbemex SCP
            GlobalSettings.UserOptions.CalbemexSCPPhoneCardItemFilter = txtCalbemexProductFilter.Text.Trim
            GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID = chkCalbemexAppendPhoneOrderID.Checked
            GlobalSettings.UserOptions.CalbemexSCPExportLocations = chkCalbemexSCPAppendLocations.Checked

            'Cysaria WS
            GlobalSettings.UserOptions.CysariaWSAppendPINToPhoneOrderID = chkCysariaWSAppendPINToPhoneOrderID.Checked

            GlobalSettings.UserOptions.ReleaseVerbiageEnabled = chkEnableReleaseVerbiage.Checked
            ' One release verbiage text box feeds one of two stored properties, chosen by the
            ' active debit card library. The other property keeps its previous text, so switching
            ' libraries later brings back that library's earlier wording.
            If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Caldenex Then
                GlobalSettings.UserOptions.CaldenexReleaseVerbiage = txtReleaseVerbiage.Text
            Else
                GlobalSettings.UserOptions.ReleaseVerbiage = txtReleaseVerbiage.Text
            End If


            'Custom Signatures.
            GlobalSettings.UserOptions.CustomBillingReceiptEnabled = chkCustomBillingReceipt.Checked
            GlobalSettings.UserOptions.CustomBillingReceiptSignatureLine1 = Me.txtSignatureLine1.Text
            GlobalSettings.UserOptions.CustomBillingReceiptSignatureLine2 = Me.txtSignatureLine2.Text
            GlobalSettings.UserOptions.CustomBillingReceiptSignatureLine3 = Me.txtSignatureLine3.Text
            GlobalSettings.UserOptions.CustomBillingReceiptSignatureVerbiage = Me.txtSignatureVerbiage.Text

            'Include Separate Picklist Reports
            GlobalSettings.UserOptions.IncludeSeparatePicklistReports = chkIncludeSeparatePicklistReports.Checked

            'Enable Picklist Verification
            GlobalSettings.UserOptions.EnablePickListsOrderVerification = chkVerifyOrdersOldFunctionality.Checked

            ' Save user options.
            GlobalSettings.UserOptions.LogoffMinutes = nmLogoffMinutes.Value
            GlobalSettings.UserOptions.MinReleaseBalance = nmMinReleaseBalance.Value
            GlobalSettings.UserOptions.ResidentMaxReceiptBalance = nmMaxReceiptBalance.Value
            GlobalSettings.UserOptions.EnableResidentMaxReceiptBalance = chkEnableMaxReceiptBalance.Checked
            GlobalSettings.UserOptions.ResidentSearchShowInactive = chkResInactiveSearch.Checked

            GlobalSettings.UserOptions.IsWarehouse = chkIsWarehouse.Checked

            ' Per diem invoicing.
            GlobalSettings.UserOptions.PerDiemInvoicingEnabled = chkPerDiemEnable.Checked
            GlobalSettings.UserOptions.PerDiemSelfRate = nmPerDiemSelfRate.Value

            ' Commissary receipts.
            GlobalSettings.UserOptions.LowBalanceRcptError = txtLowBalanceRcptError.Text
            GlobalSettings.UserOptions.SpendingLimitRcptError = txtSpendingLimitRcptError.Text

            ' Other receipt options. 
            GlobalSettings.UserOptions.ReceiptAuthorizeStatement = txtAuthorizeStatement.Text
            GlobalSettings.UserOptions.GroupReleasePrintIndividualReceipts = chkGroupReleaseIndividualReceipts.Checked
            GlobalSettings.UserOptions.PropertyReleasePrintReceipts = chkPropertyReleaseReceipts.Checked
            GlobalSettings.UserOptions.GroupReleaseShowFederalID = chkShowFedID.Checked
            GlobalSettings.UserOptions.PropertyReleaseWarning = chkPropertyReleaseWarning.Checked


            GlobalSettings.UserOptions.DebugLogEnabled = chkDebugLog.Checked

            ' Misc
            GlobalSettings.UserOptions.ResidentIDDigits = nmResIDDigits.Value
            GlobalSettings.UserOptions.ResidentIDMinDigits = nmResIDMinDigits.Value
            GlobalSettings.UserOptions.ResidentIDAllowNonnumeric = chkNonnumericResidentIDs.Checked
            GlobalSettings.UserOptions.ResidentLocationFields = nmLocationFields.Value
            GlobalSettings.UserOptions.ResidentGenderTracked = chkGenderTrack.Checked
            GlobalSettings.UserOptions.ResidentEthnicTracked = chkEthnicTrack.Checked
            GlobalSettings.UserOptions.ResidentAddressTracked = chkAddressTrack.Checked
            GlobalSettings.UserOptions.ResidentBirthdayTracked = chkBirthdayTrack.Checked
            GlobalSettings.UserOptions.ResidentPrivilegeTracked = chkPrivilegeLevelTrack.Checked
            GlobalSettings.UserOptions.DefaultPrivilegeLevel = nmDefaultPrivilegeLevel.Value
            GlobalSettings.UserOptions.ResidentBookInTracked = chkBookInTrack.Checked
            GlobalSettings.UserOptions.ResidentAutoID = chkResidentAutoID.Checked

            ' 97466: Bonding Resident Selection
            GlobalSettings.UserOptions.IncludeFundsInInstitution = chkIncludeFundsInInstitution.Checked

            ' The SelectedIndex >= 0 guard used here, and in most combos below, leaves the stored
            ' value unchanged when the combo has no selection.
            If cmbResidentWristbandIDType.SelectedIndex >= 0 Then
                GlobalSettings.UserOptions.ResidentWristbandIDType = cmbResidentWristbandIDType.SelectedItem.DataValue
            End If

            ' Resident Photos
            GlobalSettings.UserOptions.ResidentPhotosEnabled = chkEnableResidentPhotos.Checked
            GlobalSettings.UserOptions.PhotoFolder = txtResidentPhotoFolder.Text

            ' Entity History
            GlobalSettings.UserOptions.EnableEntityHistory = chkEnableEntityHistory.Checked

            ' Reopen prompt.
            GlobalSettings.UserOptions.ReopenPromptEnabled = chkReopenPromptEnabled.Checked

            ' Electronic Monitoring.
            GlobalSettings.UserOptions.EnableElectronicMonitoring = chkEnableElectronicMonitoring.Checked

            GlobalSettings.UserOptions.EnableUserAssignedEntities = chkEnableUserAssignedEntities.Checked
            GlobalSettings.UserOptions.EnableFundSweepByDate = chkEnableFundSweepbyDate.Checked
            GlobalSettings.UserOptions.EnableFundCollectionThresholdOverride = chkEnablePaymentsOverrideFundThreshold.Checked

            ' Scheduled Payments. 
            GlobalSettings.UserOptions.ScheduledPaymentDates = Me.chkScheduledPaymentDates.Checked

            ' Impersonation.
            GlobalSettings.SiteOptions.ImpersonationUser = txtWindowsUser.Text
            GlobalSettings.SiteOptions.ImpersonationDomain = txtWindowsDomain.Text
            GlobalSettings.SiteOptions.ImpersonationPassword = txtWindowsPassword.Text
            ' The logon type is written only when a login type is selected. The impersonation
            ' user, domain and password above are written from their text boxes every time,
            ' untrimmed.
            If cmbLoginTypes.SelectedIndex >= 0 Then GlobalSettings.SiteOptions.LogonType = cmbLoginTypes.SelectedItem.DataValue
            GlobalSettings.SiteOptions.ActiveDirectoryDomain = Me.txtActiveDirectoryDomain.Text

            GlobalSettings.UserOptions.LockdownUpgrade = chkUpgrade.Checked

            ' Automatic drive mappings.
            GlobalSettings.UserOptions.AutomaticDriveMapping = chkAutoDriveMapping.Checked
            GlobalSettings.UserOptions.AutomaticDriveMappingPath = txtAutoDriveMappingPath.Text
            GlobalSettings.UserOptions.AutomaticDriveMappingUser = txtAutoDriveMappingUser.Text
            GlobalSettings.UserOptions.AutomaticDriveMappingPassword = txtAutoDriveMappingPassword.Text

            ' PayMyJailer
            GlobalSettings.UserOptions.PMJAllowMissingContactInfo = Me.chkPMJAllowMissingContactInfo.Checked

            ' Debt Writeoff
            GlobalSettings.UserOptions.DebtWriteoffEnable = chkDebtWriteoff.Checked
            GlobalSettings.UserOptions.DebtWriteoffReleaseDays = nmDebtWriteoffReleaseDays.Value
            GlobalSettings.UserOptions.DebtWriteoffBillAgeDays = nmDebtWriteoffBillDays.Value

            ' Portage options
            GlobalSettings.UserOptions.PortageExportIDNumber = txtPortageExportIDNumber.Text

            'Payoff ignores minimum balance option
            GlobalSettings.UserOptions.PayoffIgnoresMinimumBalance = chkPayoffIgnoresMinBalance.Checked

            'PMJ Options
            GlobalSettings.UserOptions.PayMyJailerAutoAtRelease = chkPMJAutoAtRelease.Checked
            If cmbDebtExcludeResidentsByRestriction.SelectedIndex >= 0 Then
                GlobalSettings.UserOptions.PayMyJailerResidentRestrictionID = cmbDebtExcludeResidentsByRestriction.SelectedItem.DataValue
            End If
            GlobalSettings.UserOptions.PayMyJailerFacilityID = txtPMJFacilityID.Text
            GlobalSettings.UserOptions.PayMyJailerIncludeFacilityID = chkPMJIncludeFacilityID.Checked
            GlobalSettings.UserOptions.PayMyJailerOnlyNewDebts = chkPMJExportNewDebt.Checked

            ' Timed Product Options
            Dim timedProductFund As FinancialEntity
            ' Choosing a timed product fund also changes that fund's record. The fund is looked up
            ' in SiteFunds, flagged as cash-only, and DBUpdate writes the fund list to the
            ' database at once. If the ID is not found in SiteFunds, only the option is stored and
            ' no fund is changed.
            If cmbTimedProductFund.SelectedIndex >= 0 Then
                GlobalSettings.UserOptions.TimedProductFundID = cmbTimedProductFund.SelectedItem.DataValue
                timedProductFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.TimedProductFundID)
                If Not IsNothing(timedProductFund) Then
                    timedProductFund.CashOnlySales = True
                    GlobalSettings.SiteFunds.DBUpdate()
                End If
            End If

            ' Fee Payment Options
            If cmbFeePaymentFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.FeePaymentFundID = cmbFeePaymentFund.SelectedItem.DataValue

            ' Debt Collection Voids
            GlobalSettings.UserOptions.EnableDebtCollectionVoids = chkEnableDebtCollectionVoids.Checked

            'Debt Payoff at Forfeiture
            GlobalSettings.UserOptions.EnableDebtPayoffAtForfeiture = chkEnableDebtPayoffAtForfeiture.Checked

            ' Debt Letters
            GlobalSettings.UserOptions.DebtLetterHeader = txtDebtLetterHeader.Text
            GlobalSettings.UserOptions.DebtLetterFooter = txtDebtLetterFooter.Text
            GlobalSettings.UserOptions.DebtLetterShowTrans = chkDebtLetterTransactions.Checked
            GlobalSettings.UserOptions.DebtLetterAtRelease = chkDebtLetterAtRelease.Checked
            GlobalSettings.UserOptions.DebtLetterOnAutoClose = chkDebtLetterOnAutoClose.Checked
            GlobalSettings.UserOptions.TRIPDebtLetter = txtTRIPDebtLetter.Text
            GlobalSettings.UserOptions.DebtLetterPrintWithAddressOnly = chkDebtLetterAddressOnly.Checked
            GlobalSettings.UserOptions.DebtLetterMinDebtBalance = nmDebtLetterMinDebt.Value
            GlobalSettings.UserOptions.TripDebtBreakdownReport = chkTripDebtAttachment.Checked
            GlobalSettings.UserOptions.ExtraFieldsAgingDebtReportEnabled = chkExtraFieldsOnAgingDebtReport.Checked

            ' Debt Transfer Export
            GlobalSettings.UserOptions.DebtTransferExportEnabled = chkEnableDebtCollectionExport.Checked
            GlobalSettings.UserOptions.DebtExportFolder = txtDebtExportFolder.Text

            ' Debt collection agency ctl
            If cmbDebtCollectionAgencyFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.DebtCollectionFundID = cmbDebtCollectionAgencyFund.SelectedItem.DataValue

            ' Pay My Jailer.  Even though it's says MJ, it isn't.  It works for any company.  Deal with it.
            GlobalSettings.UserOptions.PayMyJailerAutoAtReleaseFrom = cmbPMJAutoTransferFromFund.SelectedItem.DataValue

            ' Enforce Minimum Balance on Release Options
            GlobalSettings.UserOptions.EnforceMinBalOnRelease = chkEnforceMinBalRelease.Checked

            ' Duplicate Warning Options
            GlobalSettings.UserOptions.DuplicateAddWarning = Me.chkDuplicateAddWarnings.Checked
            GlobalSettings.UserOptions.DuplicateBillWarning = Me.chkDuplicateBillWarnings.Checked

            ' Resident Payment Plans
            GlobalSettings.UserOptions.PaymentPlansEnabled = chkEnablePaymentPlans.Checked
            GlobalSettings.UserOptions.PaymentPlanStateRevenueDept = txtStateRevenueDepartment.Text
            GlobalSettings.UserOptions.PaymentPlanPastDueDays = txtPastDueDays.Text
            GlobalSettings.UserOptions.PaymentPlanHeaderFile = txtPaymentPlanHeaderFile.Text
            GlobalSettings.UserOptions.PaymentPlanRTFAgreementForm = chkPaymentPlanUseRTFReport.Checked
            GlobalSettings.UserOptions.PaymentPlansAdditionalInfoEnabled = chkRequireAdditionalInfo.Checked

            ' Second Debt Letter
            GlobalSettings.UserOptions.DebtLetter2Enabled = chkEnableSecondDebtLetter.Checked

            ' Second Debt Letter Reprinting
            If chkSecondDebtLetterReprinting.Checked AndAlso Not chkEnableSecondDebtLetter.Checked Then
                ' The second letter's enable flag was stored just above, so an exit here leaves
                ' that flag updated while the reprint flag and the second letter's minimum, cutoff
                ' and files keep their old values.
                MsgBox("Reprinting the second debt letter requires the second debt letter to be enabled.")
                Exit Sub
            End If
            GlobalSettings.UserOptions.SecondDebtLetterReprinting = chkSecondDebtLetterReprinting.Checked


            GlobalSettings.UserOptions.DebtLetter2BalanceMinimum = nmSecondDebtLetterMinimum.Value
            GlobalSettings.UserOptions.DebtLetter2CutoffDays = nmSecondDebtLetterCutoff.Value
            GlobalSettings.UserOptions.DebtLetter2HeaderFile = txtSecondDebtLetterHeader.Text
            GlobalSettings.UserOptions.DebtLetter2FooterFile = txtSecondDebtLetterFooter.Text

            ' Third Debt Letter
            If chkEnableThirdDebtLetter.Checked AndAlso Not (nmThirdDebtLetterCutoff.Value > nmSecondDebtLetterCutoff.Value) Then
                ' When the third letter is enabled, its cutoff must be strictly greater than the
                ' second letter's. With a second cutoff of 30, a third cutoff of 30 is rejected
                ' and 45 passes. With the third letter disabled, the cutoffs are not compared.
                MsgBox("Third Debt Letter Cutoff must be more than Second Debt Letter Cutoff", MsgBoxStyle.OkOnly, "Third Debt Letter")
                Exit Sub
            End If
            GlobalSettings.UserOptions.DebtLetter3Enabled = chkEnableThirdDebtLetter.Checked

            ' Third Debt Letter Reprinting 
            If chkThirdDebtLetterReprinting.Checked AndAlso Not chkEnableThirdDebtLetter.Checked Then
                ' The same rule as for the second letter: reprinting needs the third letter
                ' enabled in this same save. Values stored above this point stay changed on exit.
                MsgBox("Reprinting the third debt letter requires the third debt letter to be enabled.")
                Exit Sub
            End If
            GlobalSettings.UserOptions.ThirdDebtLetterReprinting = chkThirdDebtLetterReprinting.Checked


            GlobalSettings.UserOptions.DebtLetter3BalanceMinimum = nmThirdDebtLetterMinimum.Value
            GlobalSettings.UserOptions.DebtLetter3CutoffDays = nmThirdDebtLetterCutoff.Value
            GlobalSettings.UserOptions.DebtLetter3HeaderFile = txtThirdDebtLetterHeader.Text
            GlobalSettings.UserOptions.DebtLetter3FooterFile = txtThirdDebtLetterFooter.Text
            GlobalSettings.UserOptions.DebtLetterMissedPaymentHeaderFile = txtMissingPaymentHeader.Text
            GlobalSettings.UserOptions.DebtLetterMissedPaymentFooterFile = txtMissingPaymentFooter.Text
            GlobalSettings.UserOptions.DebtLetterAdditionalDebtHeaderFile = txtAdditionalDebtLetterHDR.Text
            GlobalSettings.UserOptions.DebtLetterAdditionalDebtFooterFile = txtAdditionalDebtLetterFTR.Text
            GlobalSettings.UserOptions.NewPaymentPlanOnNewDebt = chkNewPaymentPlanOnNewDebt.Checked
            GlobalSettings.UserOptions.DebtLetterEMHeaderFile = txtElectronicMonitoringLetterHDR.Text
            GlobalSettings.UserOptions.DebtLetterEMFooterFile = txtElectronicMonitoringLetterFTR.Text

            GlobalSettings.UserOptions.DebtLetterSupervisionHeaderFile = txtSupervisionLetterHDR.Text
            GlobalSettings.UserOptions.DebtLetterSupervisionFooterFile = txtSupervisionLetterFTR.Text

            ' Checks.
            GlobalSettings.UserOptions.CheckPrintPrompt = chkCheckPrintPrompt.Checked
            GlobalSettings.UserOptions.CheckInsertAcctInfo = chkCheckAcctInfo.Checked
            GlobalSettings.UserOptions.CheckInsertPayToInfo = chkCheckInsertPayToInfo.Checked
            GlobalSettings.UserOptions.CheckPrintAddress = chkCheckPrintAddress.Checked
            GlobalSettings.UserOptions.PrintDuplicateCheck = chkPrintDuplicateCheck.Checked
            GlobalSettings.UserOptions.CheckSignatureImagePath = Me.txtCheckSignaturePath.Text
            GlobalSettings.UserOptions.CheckLogoImagePath = Me.txtCheckLogoImagePath.Text
            GlobalSettings.UserOptions.CheckResidentSignatureLine = chkResidentSignatureLine.Checked
            GlobalSettings.UserOptions.EnableAutoExport = chkEnableAutoExport.Checked
            GlobalSettings.UserOptions.HideRectieptCheckNumber = Me.chkHideCheckReceiptCheckNumber.Checked
            GlobalSettings.UserOptions.ResidentAdvancedEntrySearch = chkAdvEntrySearch.Checked
            GlobalSettings.UserOptions.ReverseAdvancedSearchOnEntry = chkReverseAdvancedSearchOnEntry.Checked
            GlobalSettings.UserOptions.StripLettersFromNumericIDsOnSearch = chkStripLettersFromIDSearch.Checked
            GlobalSettings.UserOptions.StripCharactersAfterHyphenIDOnSearch = chkStripCharactersAfterHyphen.Checked
            GlobalSettings.UserOptions.ImportStatement = chkImportStatement.Checked

            GlobalSettings.UserOptions.CheckAddressEntry = chkCheckAddressEntry.Checked

            GlobalSettings.UserOptions.CheckAgencySelect = chkAgencySelect.Checked
            GlobalSettings.UserOptions.PrintCheckNumber = chkPrintCheckNumber.Checked
            GlobalSettings.UserOptions.UnclearedChecksCapture = chkUnclearedChecks.Checked
            GlobalSettings.UserOptions.PrintWindowReceiptWithChecks = chkPrintWindowReceiptWithCheck.Checked
            GlobalSettings.UserOptions.CauseNumberBondPaymentChecks = chkCauseNumberBondPayments.Checked
            GlobalSettings.UserOptions.EnablePaychecksClosedResidents = chkEnablePaychecksClosedResidents.Checked


            GlobalSettings.UserOptions.PrintFullName = chkFullName.Checked
            GlobalSettings.UserOptions.PrintOptions.PrintMicrOnChecks = chkMicrPrinting.Checked
            GlobalSettings.UserOptions.SettlementCommentOverride = chkSettlementCommentOverride.Checked

            ' The positive pay format and its template path are written only when a format is
            ' selected. With no selection, both keep their stored values.
            If cmbPositivePay.SelectedIndex >= 0 Then
                GlobalSettings.UserOptions.PositivePayFormat = cmbPositivePay.SelectedItem.DataValue

                'changes to positive pay format have been causing bank ids to change, which can now cause login failures. 
                'I have changed my saving of this field to force the field to its current value. What appears to be happening is it is being forced to a 1 (fnb) or a 2 (rbc).
                'this seems to fork them and cause serious problems. Couldn't get to that fork so I papered a bandaid here.
                GlobalSettings.UserOptions.PositivePayWellsGarderioBankID = GlobalSettings.UserOptions.PositivePayWellsGarderioBankID
                ' The template path is stored only for the Template format and only while its
                ' panel is shown. Switching to another format keeps the last template path on
                ' record.
                If pnlPosPayTemplate.Visible = True AndAlso cmbPositivePay.SelectedItem.DataValue = TFFileIOBase.PositivePayFormats.Template Then
                    GlobalSettings.UserOptions.PositivePayTemplatePath = txtPositivePayTemplate.Text
                End If
            End If

            'positive pay export from File menu
            GlobalSettings.UserOptions.UsePositivePayExportFrequency = chkUsePositivePayExportFrequency.Checked
            ' CInt cannot fail here, because the same text already passed Integer.TryParse at the
            ' top of the handler.
            GlobalSettings.UserOptions.PositivePayExportFrequencyMinutes = CInt(txtPositivePayExportFrequency.Text)
            GlobalSettings.UserOptions.PositivePayManualExport = chkPositivePayManualExport.Checked

            ' Cash disbursements. 
            GlobalSettings.UserOptions.ResidentAdvancedScanSearch = chkAdvScanSearch.Checked
            GlobalSettings.UserOptions.ScanSortByGroup = chkScanOrderByGroup.Checked
            GlobalSettings.UserOptions.ScanApplication = nmScanApp.Value
            GlobalSettings.UserOptions.ScanSelectStacker = chkScanSelectStacker.Checked

            ' Scale scan options.
            GlobalSettings.UserOptions.ScannerHasTransportPrinter = CInt(chkhasTransportPrinter.Checked)
            GlobalSettings.UserOptions.ScannerPresent = chkScanEnabled.Checked
            GlobalSettings.UserOptions.ScanPort = cmbScanPort.Text
            GlobalSettings.UserOptions.ScanDiagnosticsEnabled = Me.chkScanDiagnostics.Checked
            GlobalSettings.UserOptions.ScanRejectLowBalance = chkRJLowBalance.Checked
            GlobalSettings.UserOptions.ScanRejectPrivilege = chkRJPrivilege.Checked
            GlobalSettings.UserOptions.ScanRejectRestrictions = chkRJRestrictions.Checked
            GlobalSettings.UserOptions.ScanRejectSiteSpending = chkRJSiteSpending.Checked
            GlobalSettings.UserOptions.ScanRejectIndigent = chkRJIndigent.Checked
            GlobalSettings.UserOptions.ScanRejectIndigentBalance = nmRJIndigentBalance.Value
            GlobalSettings.UserOptions.ScanRejectSheetClearsOrder = chkRJNotProcessed.Checked
            GlobalSettings.UserOptions.ScanToFile = chkScanToFile.Checked
            GlobalSettings.UserOptions.ScanExportPath = txtScanPath.Text
            GlobalSettings.UserOptions.ScanFromFile = chkScanFromFile.Checked
            GlobalSettings.UserOptions.SkipRestrictionCheckOnScan = chkSkipRestrictionCheckOnScan.Checked
            GlobalSettings.UserOptions.DisplayTransactionEntryTopMost = chkDisplayTransTopMost.Checked
            ' Fading is kept only together with the top-most transaction window. Clearing top-most
            ' forces DisplayTransactionFade to False, whatever its checkbox shows.
            If GlobalSettings.UserOptions.DisplayTransactionEntryTopMost = True Then
                GlobalSettings.UserOptions.DisplayTransactionFade = chkDisplayTransactionFade.Checked
            Else
                GlobalSettings.UserOptions.DisplayTransactionFade = False
            End If
            ' Inventory
            GlobalSettings.UserOptions.ProductOrderCodeMax = nmProductCodeMax.Value
            GlobalSettings.UserOptions.Commissary1InvoiceReference = nmInvoiceReference.Value
            GlobalSettings.UserOptions.Commissary1CustomerCode = txtCommissary1CustomerCode.Text
            GlobalSettings.UserOptions.IndigentBalance = nmIndigentBalance.Value
            GlobalSettings.UserOptions.AlternateIndigentBalance = nmAltIndigentBalance.Value
            GlobalSettings.UserOptions.IndigentMaxPeriodBalance = nmIndigentMaxBalancePeriod.Value
            GlobalSettings.UserOptions.IndigentAltMaxPeriodBalance = nmAltIndigentBalanceMaxPeriod.Value
            GlobalSettings.UserOptions.IndigentAltMaxBalanceDays = nmAltIndigentMaxBalanceDays.Value
            GlobalSettings.UserOptions.IndigentMaxBalanceDays = nmIndigentMaxBalanceDays.Value
            GlobalSettings.UserOptions.IndigentBalanceIncludeMandatorySavings = chkIndigentBalanceMandatorySavings.Checked
            GlobalSettings.UserOptions.IndigentBalanceIncludeVoluntarySavings = chkIndigentIncludeVoluntarySavings.Checked

            GlobalSettings.UserOptions.IndigentDays = nmIndigentDays.Value
            GlobalSettings.UserOptions.IndigentBookInDays = nmIndigentBookInDays.Value
            GlobalSettings.UserOptions.AlternateIndigentBookInDays = nmAlternateIndigentBookinDays.Value
            GlobalSettings.UserOptions.IndigentCommissaryDays = nmIndigentCommDays.Value
            GlobalSettings.UserOptions.IndigentNMUseCalendarDays = chkIndUseCalendarDays.Checked
            GlobalSettings.UserOptions.IndigentNMCalendarStartDay = nmIndigentNMStartDay.Value
            GlobalSettings.UserOptions.IndigentNMCalendarEndDay = nmIndigentNMEndDay.Value
            GlobalSettings.UserOptions.IndigentNMIgnoreDebtPayments = chkIndIgnoreDebtPayments.Checked

            GlobalSettings.UserOptions.IndigentItemPurchases = chkIndigentItemPurchases.Checked
            GlobalSettings.UserOptions.IndigentMaxReceipts = nmIndigentMaxReceipts.Value
            GlobalSettings.UserOptions.AlternateIndigentReport = chkAlternateIndigentReport.Checked
            GlobalSettings.UserOptions.IndigentIncludeFundPayments = chkIndigentIncludeFundReceipts.Checked
            GlobalSettings.UserOptions.IndigentMaxReceiptsPrimaryAccountOnly = chkMoneyReceiptPrimaryAcctOnly.Checked

            If cmbAltIndBalPaymentFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.AltIndBalanceScheduledFundID = cmbAltIndBalPaymentFund.SelectedItem.DataValue

            ' The first entry of the indigent restriction combo counts as no restriction. Turning
            ' on indigent-restriction-only mode therefore needs a later entry to be picked. The
            ' settings written above this point stay changed if the save stops here.
            If chkUseOnlyIndigentRestriction.Checked AndAlso cmbIndigentRestriction.SelectedIndex = 0 Then
                MsgBox("Please select an indigent restriction.")
                Exit Sub
            End If

            ' Reached only after the check above. The restriction ID itself is stored further
            ' down, and index 0 is stored there like any other entry when this mode is off.
            GlobalSettings.UserOptions.UseOnlyIndigentRestriction = chkUseOnlyIndigentRestriction.Checked


            GlobalSettings.UserOptions.AutoTaxTransfer = chkTaxTransfer.Checked
            GlobalSettings.UserOptions.InvoiceAccountCache = chkInvoiceAccountCache.Checked
            GlobalSettings.UserOptions.OrderAllowZeroOrders = chkAllowZeroOrders.Checked
            GlobalSettings.UserOptions.AllowZeroDollarOrders = chkAllowZeroDollarOrders.Checked

            'Mandatory Saving
            GlobalSettings.UserOptions.SavingsPercent = nmSavingsPercent.Value
            GlobalSettings.UserOptions.CollectSavingsForPayrollOnly = chkSavingsPayrollOnly.Checked
            GlobalSettings.UserOptions.SavingsAccountsEnabled = chkSavingsAccounts.Checked
            GlobalSettings.UserOptions.VoluntarySavingsEnabled = chkVoluntarySavings.Checked
            GlobalSettings.UserOptions.SavingsAmount = nmSavingsAmount.Value
            GlobalSettings.UserOptions.SavingsEnabledDefault = chkSavingsDefault.Checked
            GlobalSettings.UserOptions.MandatorySavingsPayDebt = chkMandatorySavingsReleaseDebt.Checked
            GlobalSettings.UserOptions.VoluntarySavingsPayDebt = chkVoluntarySavingsReleaseDebt.Checked

            'Medical Savings
            GlobalSettings.UserOptions.MedicalSavingsPayDebt = chkMedicalSavingsPayDebtOnRelease.Checked
            GlobalSettings.UserOptions.MedicalSavingsEnabled = chkEnableMedicalSavings.Checked
            GlobalSettings.UserOptions.MedicalSavingsPercent = nmMedSavingsPercent.Value
            GlobalSettings.UserOptions.MedicalSavingsAmount = nmMedSavingsAmount.Value
            'Work Release
            GlobalSettings.UserOptions.WorkReleasePerDiemFee = nmWRPerDiemRate.Value
            GlobalSettings.UserOptions.WorkReleaseFeePercent = nmWRMaxFeePercent.Value
            GlobalSettings.UserOptions.WorkReleasePayDebtDefault = chkWorkReleasePayDebt.Checked
            GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled = chkWorkReleaseDeductionsEnabled.Checked
            GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled = chkWorkReleaseSimplePaychecks.Checked


            ' Cash Disburse Debt waive
            GlobalSettings.UserOptions.IgnoreDebtCashDisburse = chkCashDebtOverride.Checked
            ' Check Disburse Debt waive
            GlobalSettings.UserOptions.IgnoreDebtCheckDisburse = chkCheckDebtOverride.Checked
            ' At release debt waive
            GlobalSettings.UserOptions.IgnoreDebtRelease = chkReleaseCheckDebtOverride.Checked

            GlobalSettings.UserOptions.IgnoreDebtMoneyReceipt = chkMoneyReceiptsDebtOverride.Checked

            ' Permissionless Printing.
            GlobalSettings.UserOptions.PermissionlessPrinting = chkPermissionPrinting.Checked

            'Enable Printing reports with PDF
            GlobalSettings.UserOptions.PrintReportsFromPDF = chkPrintWithPDF.Checked

            'Enable Printer Toggle in Reports
            GlobalSettings.UserOptions.AllowTogglePrinting = chkShowPrinterToggle.Checked

            'Portage Debt Export Processing options. 
            GlobalSettings.UserOptions.PortageDebtExportDaysSinceRelease = ucPortageExportDaysSinceRelease.Value
            GlobalSettings.UserOptions.MinimumPortageExportDebt = ucMinDebt.Value

            'TRIP Debt Export
            GlobalSettings.UserOptions.TRIPDebtDaysOlderThan = nmTRIPDebtOlderThan.Value

            'Automatic Debt Writeoffs
            GlobalSettings.UserOptions.AutomaticDebtWriteoffOnRelease = chkAutoDebtWriteoffAtRelease.Checked

            ' Release type in tranaction window; with no item selected (a saved default the list
            ' does not offer) the saved default stays.
            If cmbDefaultReleaseType.SelectedItem IsNot Nothing Then GlobalSettings.UserOptions.DefaultReleaseType = CType(cmbDefaultReleaseType.SelectedItem.DataValue, Transaction.ReleaseType)

            'Positive Pay RIV
            GlobalSettings.UserOptions.PositivePayRiversideRegionalAreaCode = txtPPAreaCode.Text

            'Minimum Balance for Release
            GlobalSettings.UserOptions.MinCheckBalance = Me.nmMinBalanceForCheckRelease.Value

            'auto toggles
            GlobalSettings.UserOptions.AutoExportCredits = chkAutoExportCredits.Checked
            GlobalSettings.UserOptions.AutoExportOrders = chkAutoExportOrders.Checked

            ' Invoice print after post.
            GlobalSettings.UserOptions.InvoicePrintAfterPosting = chkInvoicePrintAfterPost.Checked

            'Posting on site/off site orders as Separate 
            GlobalSettings.UserOptions.PostOnsiteOffsiteSeparate = chkPostOnsiteOfsiteSeparate.Checked

            'Immediate Onsite Posting
            GlobalSettings.UserOptions.ImmediateOnsitePosting = chkImmediateOnsitePost.Checked

            'Make a commissary posting prompt for onsite posting
            GlobalSettings.UserOptions.CommissaryPostingPrompt = chkCommissaryPostingPrompt.Checked

            GlobalSettings.UserOptions.FinalizeAfterImmediateOnsitePost = Me.chkFinalizeAfterImmediateOnsitePost.Checked

            'Minimum Balance Check... 
            GlobalSettings.UserOptions.NonCommissaryBalance = nmNonCommissaryBalance.Value

            'Scheduled Order Posting... 
            GlobalSettings.UserOptions.ScheduledOrderPosting = chkScheduledOrderPosting.Checked

            'Resident Tax by Subtotal
            GlobalSettings.UserOptions.ResidentTaxBySubtotal = chkResidentTaxBySubtotal.Checked

            'Enable Turn on Collect Commissary
            GlobalSettings.UserOptions.CollectCommissaryEnabled = chkCollectCommissary.Checked

            ' Minimum Order Requirement
            GlobalSettings.UserOptions.MinimumOrder = nmMinimumOrderRequirement.Value

            'Delete Preorders on customer change
            GlobalSettings.UserOptions.DeletePreorderOnCustomerChange = chkDeletePreordersCustomerChange.Checked

            ' Auto Post Orders that can be posted
            GlobalSettings.UserOptions.AutoPostOnlyItemsWithin = Me.chkAutoPostOnlyItemsWithin.Checked
            GlobalSettings.UserOptions.AutoPostOnlyItemsWithinSkipWeb = Me.chkAutoPostOnlyWithinSkipWeb.Checked

            'Disable Onsite Indigent Posting
            GlobalSettings.UserOptions.DisableOnsiteIndigentPosting = Me.chkDisableOnsiteIndigentPosting.Checked

            'Allow Site Price when creating Web Pricelist
            GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists = Me.chkAllowSitePriceOnWebEnabled.Checked
            ' The calculation method is read from SelectedItem without a guard, so this combo,
            ' like the others read directly, needs a selection for the save to go on.
            GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod = Me.cmbWebVendPricelistAutocalcMethod.SelectedItem.DataValue

            'Inventory
            GlobalSettings.UserOptions.EnableOnsiteInventory = chkSiteInventory.Checked

            GlobalSettings.UserOptions.CustomerImportPath = txtCustImportFolder.Text
            GlobalSettings.UserOptions.CustomerProductExportFileName = txtProductExportFilename.Text

            GlobalSettings.UserOptions.InvEasyPickReceipts = Me.chkEasyPickReceipts.Checked
            GlobalSettings.UserOptions.ReceiptOrdersShowPicked = chkINVReceiptPicked.Checked
            GlobalSettings.UserOptions.ReceiptOrdersShowProductGroup = chkINVReceiptGroups.Checked
            GlobalSettings.UserOptions.BlindReceiptHousingLocations = Me.chkBlindReceiptHousingLocations.Checked

            'Enable export of the product pricelist when creating corresponding purchase order file
            GlobalSettings.UserOptions.EnableProductFileExport = chkEnableProductFileExport.Checked

            'Autofill site pricing in Purchase Order receipt form
            GlobalSettings.UserOptions.AutoFillPOReceiptPrices = chkAutoFillPOReceiptPrices.Checked

            'New inventory Receipt page e collation setting. Using settings toggle.
            GlobalSettings.UserOptions.PrintOptions.InventoryReceiptCollate = chkInventoryReceiptCollate.Checked

            ' Customer order out of stock warning.
            GlobalSettings.UserOptions.CustomerOrderOutOfStockWarning = chkCustomerOrderOutOfStockWarning.Checked
            GlobalSettings.UserOptions.CustomerOrderOutOfStockReport = chkOutOfStockReport.Checked

            'PO Receipt printing toggle.
            GlobalSettings.UserOptions.PrintPOReceipts = chkPrintPOReceipts.Checked
            GlobalSettings.UserOptions.PrintPOImportReceipt = chkPrintPOImportReceipt.Checked
            GlobalSettings.UserOptions.AlternatePullSheetReport = chkAlternatePullSheet.Checked
            GlobalSettings.UserOptions.PullSheetLocationFilter = nmPullSheetLocationFilter.Value


            ' Disable backorder fills.
            GlobalSettings.UserOptions.DisableBackorderFills = chkDisableBackorderFills.Checked

            ' Check for sheet counts.
            GlobalSettings.UserOptions.CheckForCountsOnCreditAdjust = chkCheckForCountsOnCredit.Checked

            'Out of stock on menu
            GlobalSettings.UserOptions.OutofStockonMenu = chkOutofStockonMenu.Checked

            'Stock Locations on PO Report
            GlobalSettings.UserOptions.StockLocationsOnPOReport = chkStockLocationsOnPOReport.Checked

            'ShowBinLoc in place of StockLoc
            GlobalSettings.UserOptions.ShowBinLocInPlaceOfStockLocOnResidentReceipts = chkShowBinLocInPlaceOfStockLoc.Checked

            'Summarized End of Sheet Totals
            GlobalSettings.UserOptions.ShowInventoryReceiptsEndSheet = chkShowInventoryReceiptsEndPage.Checked

            ' Allow multiline products on an inventory Receipt to print on multiple lines. 
            GlobalSettings.UserOptions.AllowMultilineProductsOnWarehouseReceipts = chkAllowMultilineProductsOnInvReceipts.Checked


            ' Automatically import vendor/customer orders.
            GlobalSettings.UserOptions.AutoImportCustomerOrders = Me.chkAutoImportCustomerOrders.Checked

            'Auto toggles
            GlobalSettings.UserOptions.UpdateTrackFlagOnVendorProductImport = chkUpdateTrackFlagOnVendorProductImport.Checked
            GlobalSettings.UserOptions.EnableINVAdjustmentReasonCodes = chkEnableInventoryCountReasons.Checked

            ' Settings in Central Settings for printing on credit sheet. 
            GlobalSettings.UserOptions.PrintReceiptOnOrderVerify = chkPrintReceiptOnVerifiedOrder.Checked

            ' Tax rates.
            GlobalSettings.UserOptions.NumberOfTaxRates = cmbNumTaxRates.SelectedItem.DataValue
            GlobalSettings.UserOptions.WarnInvoiceReprint = chkWarnInvoiceReprint.Checked

            GlobalSettings.UserOptions.MaxOrderVerifyReceiptAge = txtMaxOrderVerifyReceiptAge.Text

            ' Estimate tax on reports toggle save.
            GlobalSettings.UserOptions.EstimateTaxOnCommissionsReports = chkEstimateTaxOnCommissionsReports.Checked

            GlobalSettings.UserOptions.PhoneLoggingEnabled = chkPhoneLogging.Checked
            GlobalSettings.UserOptions.PhoneCheckRestrictionsDuringOrder = chkPhoneCheckRestrictions.Checked
            ' Kiosk restriction checks are stored as on only when phone restriction checks are
            ' also on. Checking the kiosk box alone stores False.
            GlobalSettings.UserOptions.KioskCheckRestrictionsDuringOrder = chkKioskMenuRestrictions.Checked AndAlso chkPhoneCheckRestrictions.Checked
            GlobalSettings.UserOptions.PhoneInterfaceEnabled = chkPhoneInterface.Checked
            GlobalSettings.UserOptions.PhoneProductListEnabled = chkPhoneProductList.Checked
            GlobalSettings.UserOptions.PhoneCreditCardAllowed = chkPhoneCreditCardAllowed.Checked
            GlobalSettings.UserOptions.PhonePlayActualBalance = chkPlayActualBalance.Checked
            GlobalSettings.UserOptions.ICSEnforcerExportPath = txtICSExportFolder.Text
            GlobalSettings.UserOptions.CalbemexInterfaceEnabled = chkCalbemexExport.Checked
            GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled = chkCalbemexWebInterface.Checked
            GlobalSettings.UserOptions.CalbemexWebEndPoint = txtCalbemexEndPoint.Text
            GlobalSettings.UserOptions.PhoneCalbemexPINResetOption = chkPhoneCalbemexPINResetOption.Checked
            GlobalSettings.UserOptions.SendCreateUpdateToCalbemex = chkSendCreateUpdateToCalbemex.Checked
            GlobalSettings.UserOptions.CysaRiaInterfaceEnabled = chkCysaRiaInterface.Checked
            GlobalSettings.UserOptions.RentaNexInterfaceEnabled = chkEnableRentanexInterface.Checked
            GlobalSettings.UserOptions.CysaRiaXMLInterfaceEnabled = chkCysariaXMLEnabled.Checked
            GlobalSettings.UserOptions.ICSEnforcerEnabled = chkICSEnforcer.Checked
            GlobalSettings.UserOptions.ICSEnforcerExportPIN = chkICSExportPINs.Checked
            GlobalSettings.UserOptions.ICSEnforcerExportLocations = chkICSExportLocations.Checked
            GlobalSettings.UserOptions.ICSEnforcerIDLength = nmICSEnforcerIDLength.Value
            GlobalSettings.UserOptions.ICSExternalSiteID = txtICSExternalSiteID.Text
            GlobalSettings.UserOptions.ICSWebServiceSyncEnabled = chkICSSyncEnabled.Checked
            GlobalSettings.UserOptions.ExportSiteCode = txtExportSiteCode.Text
            GlobalSettings.UserOptions.ExcludeExportSiteCodes = txtExcludedSiteCodes.Text
            GlobalSettings.UserOptions.ExportVendorCode = txtExportVendorCode.Text
            GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint = txtPhoneInterfaceEndpoint.Text
            GlobalSettings.UserOptions.TelerusInterfaceEnabled = chkTelerusInterface.Checked
            GlobalSettings.UserOptions.TelerusOutputFrequency = nmTelerusExportfrequency.Value
            GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled = chkCalbemexDebitCards.Checked
            GlobalSettings.UserOptions.RALSAVIADebitInterfaceEnabled = chkNCICWSInterfaceEnabled.Checked
            GlobalSettings.UserOptions.RALSAVIAUserName = txtRALSAVIAUsername.Text.Trim
            GlobalSettings.UserOptions.RALSAVIAPassword = txtRALSAVIAPassword.Text.Trim

            GlobalSettings.UserOptions.TelmateDebitTimeTransfersEnabled = chkTelmateWSDebitTransfersEnabled.Checked
            ' Unlike the two credentials just above, these three values are stored untrimmed, so
            ' stray spaces typed in the boxes are kept.
            GlobalSettings.UserOptions.TelmateDebitPassword = txtTelmateWSDebitPass.Text
            GlobalSettings.UserOptions.TelmateDebitUserName = txtTelmateWSDebitUserName.Text
            GlobalSettings.UserOptions.TelmateDebitWSEndpoint = txtTelmateWSDebitEndpoint.Text

            GlobalSettings.UserOptions.CTIDebitInterfaceEnabled = chkCTIPhoneInterfaceEnabled.Checked
            GlobalSettings.UserOptions.CSGDebitInterfaceEnabled = Me.chkCSGDebitTimeEnabled.Checked
            GlobalSettings.UserOptions.CSGDebitInterfaceSyncResidentsEnabled = Me.chkCSGDebitInterfaceSyncResidentsEnabled.Checked
            GlobalSettings.UserOptions.CTIUserName = txtCTIPhoneInterfaceUser.Text.Trim
            GlobalSettings.UserOptions.CTIPassword = txtCTIPhoneInterfacePass.Text.Trim
            GlobalSettings.UserOptions.SyvedexDebitInterfaceEnabled = Me.chkSyvedexDebitTimeEnabled.Checked '  DEC 2018
            GlobalSettings.UserOptions.SyvedexResidentBatchQty = Me.nmSyvedexBatchQty.Value
            GlobalSettings.UserOptions.ICSEnforcerExportSSNAsPIN = Me.chkICSExportSSN.Checked
            GlobalSettings.UserOptions.CysaRiaPhotosEnabled = Me.chkCysariaPhotoIntegrationEnabled.Checked
            GlobalSettings.UserOptions.CysaRiaSendPhotoName = Me.chkCysariaSendPhotoName.Checked


            ' Stored as the string "Y" or "N" rather than as a Boolean.
            If chkFirstCallFree.Checked Then
                GlobalSettings.UserOptions.CalbemexSCPFirstCallFree = "Y"
            Else
                GlobalSettings.UserOptions.CalbemexSCPFirstCallFree = "N"
            End If

            'Phone Commissary Ordering
            GlobalSettings.UserOptions.PhoneCommissaryOrderingEnabled = chkPhoneCommissaryOrderingEnabled.Checked
            ' This flag's checkbox is the one the site code check near the top reads. So in this
            ' save it is stored as True only when a credit card site code is present.
            GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases = chkEnablePhoneTimePurchasing.Checked
            GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds = chkEnablePhoneTimeRefunds.Checked
            GlobalSettings.UserOptions.PhoneAllowChargeListing = Me.chkPhoneAllowInmateCharges.Checked

            GlobalSettings.UserOptions.ShowDebitResponsibility = Me.chkShowDebitResponsibility.Checked

            GlobalSettings.UserOptions.PhoneICSPhoneTimeInterface = chkICSPhoneTimeInterface.Checked
            GlobalSettings.UserOptions.ICSPhoneTimeExportPath = txtICSPhoneTimeFolder.Text
            GlobalSettings.UserOptions.ICSPhoneTimeFTPServer = txtICSPhoneTimeFTPServer.Text
            GlobalSettings.UserOptions.ICSPhoneTimeFTPUser = txtICSPhoneTimeFTPUser.Text
            GlobalSettings.UserOptions.ICSPhoneTimeFTPPassword = txtICSPhoneTimeFTPPassword.Text

            GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled = chkCysariaWSInterface.Checked
            GlobalSettings.UserOptions.CysariaWSUserID = txtCysariaUserID.Text.Trim

            LegacyRegionID = Guid.Empty
            ' The user key is checked as a GUID only when the pin portal option is checked and the
            ' key is not empty. An empty key, or any key while that option is off, is accepted as
            ' typed. Guid.TryParse accepts the standard GUID layouts, with or without braces and
            ' hyphens.
            If chkGTLICMPinPortalInterface.Checked AndAlso Not String.IsNullOrEmpty(txtCysariaUserKey.Text) AndAlso Not Guid.TryParse(txtCysariaUserKey.Text.Trim, LegacyRegionID) Then
                MessageBox.Show("Invalid User Key Format")
                ' Settings assigned above, including the phone interface options, are already
                ' changed when this exit returns.
                Exit Sub
            End If

            ' The trimmed text is stored as entered, not the parsed GUID, so the user's own
            ' formatting of the key is kept.
            GlobalSettings.UserOptions.CysariaWSUserKey = txtCysariaUserKey.Text.Trim
            GlobalSettings.UserOptions.CysariaWSEndpoint = txtCysariaWSEndpoint.Text.Trim
            GlobalSettings.UserOptions.UsePhoneOrderID = chkUsePhoneOrderID.Checked

            'Phone PIN number assign at go to housing
            GlobalSettings.UserOptions.AssignRandomPIN = chkAssignRandomPIN.Checked

            'Birthdate assigned as PIN number
            GlobalSettings.UserOptions.AssignRandomPINOnlyOnBookReopen = chkGenerateRandomPINOnlyAtBookin.Checked
            ' These PIN flags are written as set. The two reset options were already checked for
            ' conflict near the top, and the random PIN flag saved just above may have been forced
            ' on by the swipe prompt.
            GlobalSettings.UserOptions.PhonePINSetBirthdateOnBookin = chkGenerateBirthdatePIN.Checked
            GlobalSettings.UserOptions.PhonePINSetBirthdateOnReset = chkBirthdatePINOnReset.Checked
            GlobalSettings.UserOptions.PhonePINSetRandomOnReset = chkRandomPINOnReset.Checked

            GlobalSettings.UserOptions.MovePhoneTimeFees = chkPhoneFeesSeparate.Checked
            GlobalSettings.UserOptions.RequireSecurePasscode = Me.chkRequireSecurePasscodes.Checked
            GlobalSettings.UserOptions.MinimumPasscode = Me.nmMinimumPasscode.Value
            GlobalSettings.UserOptions.PasscodeLength = Me.nmPasscodeLength.Value
            GlobalSettings.UserOptions.PhoneAllowResidentsChangePasscode = Me.chkPhoneAllowResidentChangePasscode.Checked

            ''Debit time transaction limits
            GlobalSettings.UserOptions.DebitTimeTransMaxEnabled = chkDebitTimeTransactionMaximum.Checked
            GlobalSettings.UserOptions.DebitTimeTransMaxAmount = nmDebitTimeTransAmount.Value
            GlobalSettings.UserOptions.DebitTimePeriodMaxEnabled = chkDebitTimePeriodMaximum.Checked
            GlobalSettings.UserOptions.DebitTimePeriodMaxLength = nmDebitTimePeriodLength.Value
            GlobalSettings.UserOptions.DebitTimePeriodMaxAmount = nmDebitTimePeriodAmount.Value

            'Phone card batch sorting            
            GlobalSettings.UserOptions.SortPhoneCardsByBatch = Me.chkSortPhoneCardsByBatch.Checked

            'Phone Deposits            
            GlobalSettings.UserOptions.KioskPhoneDepositFee = Me.nmPhoneDepositFee.Value
            GlobalSettings.UserOptions.KioskPhoneDepositProviderFee = Me.nmProviderFee.Value
            GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = chkPhoneDepositDemoMode.Checked

            'Phone debit time fee            
            GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = Me.chkCysariaDebitTimeFee.Checked
            GlobalSettings.UserOptions.CysariaDebitTimeFeeAmount = Me.nmCysariaDebitTimeFeeAmount.Value

            'Phone Debt Override Threshold
            GlobalSettings.UserOptions.EnablePhoneCCAddDebtOverride = Me.chkEnablePhoneDebtOverrideThreshold.Checked
            GlobalSettings.UserOptions.PhoneCCAddDebtOverrideAmount = Me.nmPhoneOverrideDebtAmount.Value

            GlobalSettings.UserOptions.EnableResidentBalanceOnPhone = Me.chkPlayBalanceOnMainMenu.Checked

            GlobalSettings.UserOptions.PhoneSipTransferEnabled = Me.chkPhoneSipTransferEnabled.Checked
            GlobalSettings.UserOptions.PhoneSipTransferToUser = Me.txtPhoneSipTransferUser.Text
            GlobalSettings.UserOptions.PhoneSipTransferToHost = Me.txtPhoneSipTransferHost.Text

            GlobalSettings.UserOptions.PhoneBasicInformationEnabled = chkPhoneBasicInformationMenu.Checked
            GlobalSettings.UserOptions.PhoneOnlyBondsOnTransList = Me.chkPhoneOnlyBondsOnTransList.Checked
            GlobalSettings.UserOptions.PhoneListResidentDebt = chkPhoneListResidentDebt.Checked
            GlobalSettings.UserOptions.PhoneInmateVisitationInformationEnabled = chkInmateVisitationInformation.Checked
            GlobalSettings.UserOptions.PhoneIncludeHoldReasons = Me.chkIncludeHoldReasons.Checked

            ' A free fee period or free fee day needs a phone time fee that is both enabled and
            ' above zero. For example, the fee box checked with an amount of 0 and the period
            ' option on makes the first group True, so the save stops. With the fee checked at
            ' 1.50, the save passes whatever the free options are.
            If (Not chkCysariaDebitTimeFee.Checked OrElse nmCysariaDebitTimeFeeAmount.Value <= 0) AndAlso (chkEnableFreePhoneTimeFeePeriod.Checked OrElse chkEnableFreePhoneTimeFeeByDay.Checked) Then
                MessageBox.Show("Free phone time fee can not be enabled if a phone time fee is not set.")
                Exit Sub
            End If
            ' Reached only when the rule above holds, so in this save these free fee options are
            ' stored as on only together with a positive fee.
            GlobalSettings.UserOptions.EnableFreePhoneTimeFeePeriod = chkEnableFreePhoneTimeFeePeriod.Checked
            GlobalSettings.UserOptions.EnableFreePhoneTimeFeeByDay = chkEnableFreePhoneTimeFeeByDay.Checked
            GlobalSettings.UserOptions.NumberOfFreeFeeChargesPeriod = nmNumberOfFreeFeeChargesPeriod.Value
            GlobalSettings.UserOptions.NumberOfFreeFeeDaysPeriod = nmNumberOfFreeFeeDaysPeriod.Value
            GlobalSettings.UserOptions.NumberOfFreeFeeChargesByDay = nmNumberOfFreeFeeChargesByDay.Value

            ' The free fee day is stored as the combo's display text, not its data value, and only
            ' when that text is not empty. SelectedItem is read without a Nothing check.
            If cmbFreePhoneTimeFeeDay.SelectedItem.DisplayText.Length > 0 Then GlobalSettings.UserOptions.FreePhoneTimeFeeDay = (cmbFreePhoneTimeFeeDay.SelectedItem.DisplayText)

            ' Phone deposit fund setup. 
            If cmbPhoneDepositFund.SelectedItem IsNot Nothing Then GlobalSettings.UserOptions.KioskPhoneDepositFund = cmbPhoneDepositFund.SelectedItem.DataValue
            ' These fund combos are guarded by SelectedItem rather than SelectedIndex. Either way,
            ' an empty selection keeps the stored fund.
            If cmbPhoneDepositFeeFund.SelectedItem IsNot Nothing Then GlobalSettings.UserOptions.KioskPhoneDepositFeeFund = cmbPhoneDepositFeeFund.SelectedItem.DataValue
            If cmbPhoneDepositProviderFeeFund.SelectedItem IsNot Nothing Then GlobalSettings.UserOptions.KioskPhoneDepositProviderFeeFund = cmbPhoneDepositProviderFeeFund.SelectedItem.DataValue

            ' Phone card setup.
            If cmbPhoneCardGroups.SelectedItem IsNot Nothing Then GlobalSettings.UserOptions.PhoneCardGroup = CStr(cmbPhoneCardGroups.SelectedItem.DataValue).Trim
            Dim phoneFund As FinancialEntity
            ' As with the timed product fund, the chosen phone card fund is flagged as cash-only
            ' and SiteFunds is written to the database at once when the fund is found.
            If ddlPhoneFund.SelectedItem IsNot Nothing Then
                GlobalSettings.UserOptions.PhoneCardFund = ddlPhoneFund.SelectedItem.DataValue
                phoneFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
                If Not IsNothing(phoneFund) Then
                    phoneFund.CashOnlySales = True
                    GlobalSettings.SiteFunds.DBUpdate()
                End If
            End If

            'Phone Account
            If ddlACHPhoneTimeFund.SelectedItem IsNot Nothing Then GlobalSettings.UserOptions.ACHPhoneFeesFund = ddlACHPhoneTimeFund.SelectedItem.DataValue

            ' Phone site code.
            GlobalSettings.UserOptions.PhoneSiteCode = txtPhoneSiteCode.Text.Trim
            ' Server IP addresss. 
            GlobalSettings.UserOptions.PhoneServerAddress = txtPhoneServerAddress.Text.Trim

            ' Server port. 
            GlobalSettings.UserOptions.PhoneServerPort = nmPhoneServerPort.Value

            ' Encryption. 
            GlobalSettings.UserOptions.EncryptRemoteConnectors = chkEncryptPhoneConnector.Checked

            ' Automatic site codes.
            GlobalSettings.UserOptions.EnableAutomaticSiteCodeEntry = chkEnableAutomaticSiteCodes.Checked
            GlobalSettings.UserOptions.ForceAutomaticSiteCodeEntry = chkForceAutomaticSiteCodes.Checked

            'DRABEVO In-Mate Interface
            GlobalSettings.UserOptions.EncryptPhoneConnectorTrafficV2 = chkEncryptPhoneConnectorTrafficV2.Checked

            'DRABEVO Inmate Money WS
            GlobalSettings.UserOptions.LANVAVIODebitInterfaceEnabled = chkLANVAVIOWSInterface.Checked
            GlobalSettings.UserOptions.LANVAVIODebitInterfaceSystemID = txtDRABEVOSystemID.Text
            GlobalSettings.UserOptions.DRABEVOAddSecurityPins = chkDRABEVOAddSecurityPins.Checked

            'DRABEVO Pin Portal
            GlobalSettings.UserOptions.DRABEVOPinServiceEnabled = chkDRABEVOWebPortalInterface.Checked
            GlobalSettings.UserOptions.DRABEVOPinServiceSubID = txtDRABEVOWebPortalSubID.Text

            GlobalSettings.UserOptions.GTLICMPinServiceEnabled = chkGTLICMPinPortalInterface.Checked
            GlobalSettings.UserOptions.GTLICMSubID = txtGTLICMPinPortalSystemID.Text
            GlobalSettings.UserOptions.GTLICMUseICSEnforcerIDLength = chkGTLICMUseEnforcerIDLength.Checked
            GlobalSettings.UserOptions.GTLICMPinServiceUseSecurityPINs = chkGTLICMUseSecurityPINs.Checked

            'DRABEVO SYMERIA
            GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled = chkGTLVACIInterface.Checked
            ' CInt on free text throws for an empty or non-numeric entry. That sends the save to
            ' the outer Catch, and no option after this point is written.
            GlobalSettings.UserOptions.GTLVACIDebitInterfaceSiteNumber = CInt(txtGTLVACISystemID.Text)
            GlobalSettings.UserOptions.GTLVACIDebitInterfaceDepReason = CInt(txtGTLVACIDepReason.Text)
            GlobalSettings.UserOptions.GTLVACIExportInmate = chkGTLVACIExportInmates.Checked
            GlobalSettings.UserOptions.GTLVACIGetPinsFromDRABEVO = chkGTLVACIImportPins.Checked
            GlobalSettings.UserOptions.GTLVACIResidentIDPaddingEnabled = chkGTLVACIResidentIDPaddingEnabled.Checked
            GlobalSettings.UserOptions.GTLVACIEndpoint = Me.txtGTLVACIEndpoint.Text
            GlobalSettings.UserOptions.GTLVACIIDLength = UcGTLVACIIDLength.Value

            'Infinity Debit Time WS
            GlobalSettings.UserOptions.InfinityDebitResidentEnabled = chkInfinityDebitTimeEnabled.Checked
            GlobalSettings.UserOptions.InfinityDebitTimeUserName = txtInfinityDebitUserID.Text
            GlobalSettings.UserOptions.InfinityDebitTimePassword = txtInfinityDebitPassword.Text
            GlobalSettings.UserOptions.InfinityDebitTimeEndpoint = txtInfinityDebitEndpoint.Text


            'Reliance Phone Time
            GlobalSettings.UserOptions.ReliancePhoneTimeEnabled = chkEnableRelianceDebitInterface.Checked
            GlobalSettings.UserOptions.RelianceDebitTimeVendorID = txtRelianceDebitTimeVendorID.Text
            GlobalSettings.UserOptions.RelianceDebitTimeEndpoint = txtRelianceDebitTimeEndpoint.Text

            'Lattice Debit Time
            GlobalSettings.UserOptions.PhoneHangUp = chkPhoneHangup.Checked ' LATTICE CHANGE.DATE 2012.MARCH.21. FUNCTION YOU'RE LOOKING FOR IS IN LatticeDebitTimeIO.vb
            GlobalSettings.UserOptions.PhoneLatticeDebitTimeEnabled = chkLatticeDebitTimeEnabled.Checked
            GlobalSettings.UserOptions.PhoneLatticeSenderID = txtLatticeSenderID.Text
            GlobalSettings.UserOptions.LatticePhoneTimeEndPoint = txtLatticeEndPoint.Text
            GlobalSettings.UserOptions.EnableLatticePhoneTimeRefunds = chkLatticeDebitTimeRefund.Checked
            GlobalSettings.UserOptions.LatticeUseRealtimeDebitService = chkLatticeUseRealtimeInterface.Checked
            GlobalSettings.UserOptions.UseDOBAndNewDOCIDFields = chkUseDOBAndNewDOCIDFields.Checked
            GlobalSettings.UserOptions.LatticeExportDOCIDField = chkLatticeDOCIDExport.Checked
            GlobalSettings.UserOptions.LatticeExportIDPlusPIN = chkLatticeCombineIDPIN.Checked
            GlobalSettings.UserOptions.LatticeTALSALIAPins = chkLatticeCPCPINs.Checked
            GlobalSettings.UserOptions.LatticeTALSALIADobAndResidentID = chkLatticeCPCDOBandResID.Checked
            GlobalSettings.UserOptions.LatticeTALSALIAIncludeResidentLocation = chkTALSALIAExportLocations.Checked
            GlobalSettings.UserOptions.LatticeTALSALIAPinsExcludeBirthdate = chkTALSALIAExcludeBirthdate.Checked
            GlobalSettings.UserOptions.LatticeDOBSSNPINs = Me.chkLatticeDOBSSNPins.Checked
            GlobalSettings.UserOptions.LatticeDOBSSNPINsV2 = Me.chkLatticeDOBSSNPinsV2.Checked
            GlobalSettings.UserOptions.LatticeUseFinancialInterfaceID = chkLatticeUseFinancialInterfaceID.Checked
            GlobalSettings.UserOptions.LatticeSSNAPIN = Me.chkLatticeSSNAPIN.Checked
            GlobalSettings.UserOptions.LatticeNeverSendPIN = Me.chkLatticeNeverSendPIN.Checked

            ' CInt turns the combo's data value into the integer ID type. The stored type stays
            ' unchanged when nothing is selected.
            If Me.cmbLatticeExportID.SelectedItem IsNot Nothing Then GlobalSettings.UserOptions.PhoneLatticeExportIDType = CInt(Me.cmbLatticeExportID.SelectedItem.DataValue)
            If Me.cmbCysariaWSPINExport.SelectedItem IsNot Nothing Then GlobalSettings.UserOptions.CysariaWSExportPINType = CInt(Me.cmbCysariaWSPINExport.SelectedItem.DataValue)

            If Me.cmbCysariaLOPRestriction.SelectedItem IsNot Nothing Then
                GlobalSettings.UserOptions.LossOfPhonePrivilegeRestrictionID = CInt(cmbCysariaLOPRestriction.SelectedItem.DataValue)
            End If

            If cmbAltIndRestriction.SelectedIndex >= 0 Then
                GlobalSettings.UserOptions.AltIndBalanceRestrictionID = cmbAltIndRestriction.SelectedItem.DataValue
            End If
            If cmbIndigentRestriction.SelectedIndex >= 0 Then
                ' Index 0 is stored here like any other entry. The earlier check forbids it only
                ' when indigent-restriction-only mode is on.
                GlobalSettings.UserOptions.IndigentRestrictionID = cmbIndigentRestriction.SelectedItem.DataValue
            End If

            'Lattice Pin Export ID Type
            If Me.cmbLatticeLockdownID.SelectedItem IsNot Nothing Then GlobalSettings.UserOptions.PhoneLatticeIDType = cmbLatticeLockdownID.SelectedItem.DataValue

            ' Legacy Inmate Phones Service Setting
            GlobalSettings.UserOptions.LegacyInmatePhonesEnabled = chkEnableLegacyInmateService.Checked

            'Credit Card Bonding and Deposits Over Phone
            GlobalSettings.UserOptions.CCBondingOverPhone = Me.chkCCPhoneBonding.Checked
            GlobalSettings.UserOptions.CCDepositOverPhone = Me.chkCCPhoneDeposits.Checked

            'Phone Provider ID Override
            GlobalSettings.UserOptions.OverridePhoneProviderID = Me.nmProviderIDOverride.Value

            'ICS Web Service Interface Toggle
            GlobalSettings.UserOptions.ICSWebServiceEnabled = Me.chkEnableICSWebServiceInterface.Checked
            GlobalSettings.UserOptions.ICSWebServiceExportLocations = Me.chkICSWebServiceExportLocations.Checked
            GlobalSettings.UserOptions.ICSWebServiceExportPins = Me.chkICSWebServiceExportPins.Checked
            GlobalSettings.UserOptions.ICSWebServiceExportSsnForPins = Me.chkICSWebServiceExportSSNAsPin.Checked
            GlobalSettings.UserOptions.ICSWebServiceReAttemptFailedReleases = Me.chkICSWebServiceReattemptFailedReleases.Checked

            'Beals Debit Time
            GlobalSettings.UserOptions.PhoneRenmerenDebitTimeEnabled = Me.chkEnableRenmerenPhoneTimeInterface.Checked
            GlobalSettings.UserOptions.RenmerenUseFinancialInterfaceID = Me.chkRenmerenUseFinancialInterfaceID.Checked

            'QuaviLia WS Option
            GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled = chkTurnkeyWSDebitInterfaceEnabled.Checked

            'ComApp WS Interface Toggle
            GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled = chkComAppWSDebitInterfaceEnabled.Checked

            ' HomeWAV WS Interface Toggle
            GlobalSettings.UserOptions.HomeWAVDebitTimeTransfersEnabled = chkHomeWAVWSDebitTransferEnabled.Checked

            'Calling Restriction
            If cmbCallingRestriction.SelectedItem IsNot Nothing Then GlobalSettings.UserOptions.CallingRestrictionID = cmbCallingRestriction.SelectedItem.DataValue

            ' Edovo Debit Time
            GlobalSettings.UserOptions.EdovoDebitInterfaceEnabled = Me.chkEnableEdovoDebitInterface.Checked
            GlobalSettings.UserOptions.PhoneAllowDigitalPhoneCardPurchases = Me.chkEnableDigitalPhoneCards.Checked
            ' This flag passed the provider ID override check at the top, and the override was
            ' stored a few lines above from the same control.
            GlobalSettings.UserOptions.PhoneEdovoAlternateRefund = Me.chkEdovoAlternateRefund.Checked

            'Resident Phone Times
            GlobalSettings.UserOptions.SunPhoneStart = CType(Me.tmSunPhoneStart.Text, DateTime)
            ' Each day's start and stop times are converted from the editor text with CType, which
            ' parses using the current culture. Text that cannot be parsed throws into the outer
            ' Catch, which skips the rest of the save.
            GlobalSettings.UserOptions.MonPhoneStart = CType(Me.tmMonPhoneStart.Text, DateTime)
            GlobalSettings.UserOptions.TuePhoneStart = CType(Me.tmTuePhoneStart.Text, DateTime)
            GlobalSettings.UserOptions.WedPhoneStart = CType(Me.tmWedPhoneStart.Text, DateTime)
            GlobalSettings.UserOptions.ThuPhoneStart = CType(Me.tmThuPhoneStart.Text, DateTime)
            GlobalSettings.UserOptions.FriPhoneStart = CType(Me.tmFriPhoneStart.Text, DateTime)
            GlobalSettings.UserOptions.SatPhoneStart = CType(Me.tmSatPhoneStart.Text, DateTime)
            GlobalSettings.UserOptions.SunPhoneStop = CType(Me.tmSunPhoneStop.Text, DateTime)
            GlobalSettings.UserOptions.MonPhoneStop = CType(Me.tmMonPhoneStop.Text, DateTime)
            GlobalSettings.UserOptions.TuePhoneStop = CType(Me.tmTuePhoneStop.Text, DateTime)
            GlobalSettings.UserOptions.WedPhoneStop = CType(Me.tmWedPhoneStop.Text, DateTime)
            GlobalSettings.UserOptions.ThuPhoneStop = CType(Me.tmThuPhoneStop.Text, DateTime)
            GlobalSettings.UserOptions.FriPhoneStop = CType(Me.tmFriPhoneStop.Text, DateTime)
            GlobalSettings.UserOptions.SatPhoneStop = CType(Me.tmSatPhoneStop.Text, DateTime)

            ' PGP.
            GlobalSettings.UserOptions.PGPEncryptPositivePay = chkPGPEncryptFile.Checked
            GlobalSettings.UserOptions.PGPEncryptionKey = txtPGPKey.Text
            GlobalSettings.UserOptions.PGPApplicationDataFolder = txtPGPAddData.Text

            ' Bond Options.
            GlobalSettings.UserOptions.BondOptionsEnabled = chkBondingEnable.Checked
            GlobalSettings.UserOptions.EnableSelfBondAgencyOptions = chkSelfAgency.Checked
            GlobalSettings.UserOptions.CreditCardReaderPresent = chkCCReaderPresent.Checked
            GlobalSettings.UserOptions.CreditCardReaderIsEncrypted = Me.chkCreditCardReaderEncrypted.Checked
            GlobalSettings.UserOptions.CreditCardMinimum = nmCCFeeMin.Value
            GlobalSettings.UserOptions.FlexibleAdvancedBondingEnabled = Me.chkFlexibleAdvancedBonding.Checked
            GlobalSettings.UserOptions.AddBondsToClosedResidents = Me.chkAllowBondsOnClosedResidents.Checked
            GlobalSettings.UserOptions.CloseBondsOnRelease = Me.chkCloseBondsOnRelease.Checked
            GlobalSettings.UserOptions.FillBondAddress = Me.chkFillBondAddress.Checked

            ' An empty percent is reported by throwing. The exception reaches GenericTryAgainError
            ' in the outer Catch, and the form then closes with all later options unsaved.
            If txtCCFeePercent.Text.Length = 0 Then
                Throw New Exception("Credit card percent must be specified")
            End If
            ' The entry is a percentage and is stored as a fraction: "3.5" becomes 0.035. CType
            ' parses with the current culture and throws on non-numeric text.
            GlobalSettings.UserOptions.CreditCardPercent = CType(txtCCFeePercent.Text, Double) / 100.0

            GlobalSettings.UserOptions.BondFeeEnabled = chkBondFee.Checked
            GlobalSettings.UserOptions.BondFee = ucBondFee.Value
            GlobalSettings.UserOptions.BondRequireOffenseDate = chkOffenseDateMandatory.Checked
            GlobalSettings.UserOptions.WisconsinBondingCR203 = chkWisconsinBondingCR203.Checked
            GlobalSettings.UserOptions.ShowCancelledBondsOnBondOutScreen = chkCancelledBondsOnBondOutDropdown.Checked
            GlobalSettings.UserOptions.PrintBondReceiptsWithCheck = chkPrintReceiptswithBondCheck.Checked
            GlobalSettings.UserOptions.PrintBondPaymentReportsWithBondCheck = chkPrintIndividualBondPaymentReportsWithBondCheck.Checked
            GlobalSettings.UserOptions.BondPaymentAdvancedDefaultChecked = chkAdvancedBondsDefaultChecked.Checked
            GlobalSettings.UserOptions.PreFillCCAgreement = chkPreFillCCAgreement.Checked
            ' Unlike the bond fee amount just above, the fee fund is written only when one is
            ' selected.
            If cmbBondFeeFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.BondFeeFundID = cmbBondFeeFund.SelectedItem.DataValue
            GlobalSettings.UserOptions.BondTemplatePath = txtBondTemplate.Text
            GlobalSettings.UserOptions.BondPaymentReportPerPage = chkBondPaymentsPerPage.Checked

            If cmbBondAgencyDefault.SelectedIndex >= 0 Then GlobalSettings.UserOptions.BondAgencyIDDefault = cmbBondAgencyDefault.SelectedItem.DataValue
            GlobalSettings.UserOptions.BondClosedBeforePay = chkBondClosedBeforePay.Checked

            GlobalSettings.UserOptions.IncludeSavingsOnBondPayoff = Me.chkIncludeSavingsOnBondPayoff.Checked
            'BondSweepReport
            GlobalSettings.UserOptions.EnableBondSweepReport = chkEnableBondSweepReport.Checked

            'Second Bond Fee
            GlobalSettings.UserOptions.SecondBondFeeEnabled = Me.chkSecondBondFee.Checked
            GlobalSettings.UserOptions.SecondBondFee = Me.ucSecondBondFeeAmount.Value
            GlobalSettings.UserOptions.BondFee1Comment = txtBondFee1Comment.Text
            GlobalSettings.UserOptions.BondFee2Comment = txtBondFee2Comment.Text
            GlobalSettings.UserOptions.BondFee1CommentEnabled = chkBondFee1Comment.Checked
            GlobalSettings.UserOptions.BondFee2CommentEnabled = chkBondFee2Comment.Checked

            'Allow zero dollar non-resident bonds
            GlobalSettings.UserOptions.ZeroDollarNonResidentBonds = chkAllowZeroDollarNonResidentBonds.Checked

            'Allow releasing residents with active bonds
            GlobalSettings.UserOptions.ResidentReleaseWithActiveBonds = chkAllowReleasingWithActiveBonds.Checked

            If cmbSecondBondFeeFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.SecondBondFeeFundID = cmbSecondBondFeeFund.SelectedItem.DataValue

            GlobalSettings.UserOptions.CreditCardSiteCode = txtCreditCardSiteCode.Text
            GlobalSettings.UserOptions.WebCommissaryCreditCardCode = txtWebCommissaryCCCode.Text

            'RBC Position Pay Header
            GlobalSettings.UserOptions.RBCPositivePayHeader = txtRBCPositivePayHeader.Text.Trim

            ' First Citizens Bank Positive Pay 
            GlobalSettings.UserOptions.FirstCitizensPreventWeekendExports = chkFirstCitizensPreventWeekendExport.Checked

            'ACH Deposit Fee
            GlobalSettings.UserOptions.ACHImportFolder = txtACHImportFolder.Text

            'Invoice Exports
            GlobalSettings.UserOptions.InvoiceExportFolder = txtInvoiceExportFolder.Text

            GlobalSettings.UserOptions.KioskProcessWithService = chkKioskProcessWithService.Checked

            ' ATM unload receipt.
            GlobalSettings.UserOptions.PrintATMCashTransactionOnUnload = chkPrintReceiptAfterATMUnload.Checked

            ' ATM Input Options
            GlobalSettings.UserOptions.EnableOldATMUnload = chkOldATMUnload.Checked

            ' Money Add ATM Interface
            GlobalSettings.UserOptions.MoneyAddATMInterface = chkMoneyAddInterface.Checked

            ' Fee reports
            GlobalSettings.UserOptions.ExportMonthlyFeeReports = chkMonthlyFeeReports.Checked
            GlobalSettings.UserOptions.ATMDisplayAdmitKitDebt = chkATMDisplayAdmitKitDebt.Checked

            GlobalSettings.UserOptions.TransactionPicturePath = txtTransactionPicturePath.Text
            GlobalSettings.UserOptions.ATMTransactionPictureWS = chkATMTransactionPictureWS.Checked

            If cmbATMCollectionFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ATMCollectionFundID = cmbATMCollectionFund.SelectedItem.DataValue
            If cmbATMCollectionRestriction.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ATMCollectionRestrictionID = cmbATMCollectionRestriction.SelectedItem.DataValue
            If cmbATMAccountFlagRestriction.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ATMFlagRestrictionID = cmbATMAccountFlagRestriction.SelectedItem.DataValue

            If cmbNoFeeATMFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.NoFeeATMFundID = cmbNoFeeATMFund.SelectedItem.DataValue
            If cmbNoFeeATMFund2.SelectedIndex >= 0 Then GlobalSettings.UserOptions.NoFeeATMFundID2 = cmbNoFeeATMFund2.SelectedItem.DataValue

            If cmbWorkReleaseFeeFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.WorkReleaseFeeFundID = cmbWorkReleaseFeeFund.SelectedItem.DataValue

            ' Bond ntoification
            GlobalSettings.UserOptions.BondNotificationEnabled = chkEmailNotification.Checked
            GlobalSettings.UserOptions.BondNotificationReceiptInfo = chkEmailNotificationReceiptInfo.Checked
            GlobalSettings.UserOptions.BondNotificationSendTo = txtNotificationSendTo.Text.Trim
            GlobalSettings.UserOptions.BondNotificationIsFax = chkFaxBondOutNotification.Checked

            ' PRINT CREDIT CARD AUTHORIZATION IN PHONE BONDING.
            GlobalSettings.UserOptions.PrintBondCCAgree = chkPhoneBondCCAgree.Checked

            'Show Cancelled bonds on all bond reports
            GlobalSettings.UserOptions.ShowCancelledBondsOnReports = chkShowCancelledBondsOnReports.Checked

            'Tax Admit Kits
            GlobalSettings.UserOptions.TaxableAdmitKits = chkTaxAdmitKits.Checked

            'Booking Kiosk Settings
            GlobalSettings.UserOptions.EnableBookingKiosk = chkBookingKioskEnable.Checked
            GlobalSettings.UserOptions.UseBookingKioskWithBonding = chkUseBookingKioskWithBonding.Checked
            GlobalSettings.UserOptions.ATMBillAcceptorEnable = chkBillAcceptorEnable.Checked
            GlobalSettings.UserOptions.CoinEnable = chkCoinAcceptorEnable.Checked
            GlobalSettings.UserOptions.CoinReverseLogic = chkCoinAcceptorReverse.Checked


            ' Money accepted
            GlobalSettings.UserOptions.Accept1 = chkAccept1.Checked
            GlobalSettings.UserOptions.Accept2 = chkAccept2.Checked
            GlobalSettings.UserOptions.Accept5 = chkAccept5.Checked
            GlobalSettings.UserOptions.Accept10 = chkAccept10.Checked
            GlobalSettings.UserOptions.Accept20 = chkAccept20.Checked
            GlobalSettings.UserOptions.Accept50 = chkAccept50.Checked
            GlobalSettings.UserOptions.Accept100 = chkAccept100.Checked
            GlobalSettings.UserOptions.AllowManualMoneyInput = chkManualMoneyInput.Checked

            ' Kiosk port (for use in both sides listening).
            GlobalSettings.UserOptions.KioskPort = CType(nmKioskPort.Value, String)
            ' The remote booking kiosk ID text must be an integer. Other text throws into the
            ' outer Catch and skips every setting after this one.
            GlobalSettings.UserOptions.RemoteBookingKioskID = CType(RemoteBookingKioskID.Text, Integer)
            GlobalSettings.UserOptions.EnableRemoteBooking = EnableRemoteBooking.Checked

            ' Bill acceptor
            If cmbBillAcceptorPort.SelectedIndex >= 0 Then GlobalSettings.UserOptions.BillAcceptorPort = cmbBillAcceptorPort.SelectedItem.DataValue

            ' Coin acceptor.
            If cmbCoinType.SelectedIndex >= 0 Then GlobalSettings.UserOptions.KioskCoinType = cmbCoinType.SelectedItem.DataValue
            If cmbCoinAcceptorPort.SelectedIndex >= 0 Then GlobalSettings.UserOptions.KioskCoinPort = cmbCoinAcceptorPort.SelectedItem.DataValue

            ' Cash Drawer
            If cmbKioskCashDrawer.SelectedIndex >= 0 Then GlobalSettings.UserOptions.KioskCashDrawer = cmbKioskCashDrawer.SelectedItem.DataValue

            ' Single bookin drawer
            GlobalSettings.UserOptions.ShowSingleBookingDrawer = chkSinglePersonCounting.Checked

            '=========================================
            'MARK: Start of Scheduler Post time section
            '=========================================
            'changes the time that the scheduler picks up the post files from the FTP folder
            'Array to store messily formatted times
            strAutoOrderPostTime = New String(3) {}
            strTimeSplit = New String(3) {}

            ' The time editor text is expected in the form "h:mm AM". "2:05 PM" splits on ":" into
            ' "2" and "05 PM", and element 1 then splits on the space into "05" and "PM". Text
            ' without a colon, or without a space after the minutes, leaves too few elements, and
            ' the indexing below throws.
            strAutoOrderPostTime = tmAutoOrderPostTime.Text.Split(":")

            'Breaks apart hours, minutes and AM/PM from eachother
            strTimeSplit = strAutoOrderPostTime(1).Split(" ")

            ' CInt drops leading zeros, so "02" gives hour 2 and "05" gives minute 5.
            intCompareHour = CInt(strAutoOrderPostTime(0))

            'If the hour begins with a 0 it will read as nothing so the 0 is not stored
            intCompareMinutes = CInt(strTimeSplit(0))

            'converts the time to military time
            If (strTimeSplit(1) = "PM" Or strTimeSplit(1) = "pm") And intCompareHour <> "12" Then
                ' Converts to a 24-hour hour: 3 PM gives 15, while 12 PM stays 12. The marker test
                ' accepts only all-upper or all-lower "AM" or "PM", so "Pm" leaves the hour as
                ' typed.
                intCompareHour = intCompareHour + 12
            ElseIf (strTimeSplit(1) = "AM" Or strTimeSplit(1) = "am") And intCompareHour = "12" Then

                ' 12 AM becomes 24 here, and the check below folds it to 0, giving midnight.
                intCompareHour = intCompareHour + 12
            End If

            'Since minutes could have 0s in it (i.e 00,02,09,etc.) we cant reassign the value of intCompareMinutes
            'just take the last string in the array for minutes 
            tmptranstype = CInt(strTimeSplit(0))

            ' Maps 24 back to 0, so AddHours stays on the same day. "12:30 AM" ends as hour 0 and
            ' minute 30.
            If (intCompareHour = 24) Then intCompareHour = 0
            ' Reset, so a save that skips the branch below adds no days to the stored date.
            CurrentDay = 0

            'if the user selects a new time then...
            AutoOrderPostDate = GlobalSettings.UserOptions.AutoOrderPostingDate()

            ' user didn't pick a date (but they saved!)
            If (AutoOrderPostDate <= #1/1/1900# OrElse GlobalSettings.UserOptions.ScheduledOrderPosting = False) Then

                ' Set to the next available day.
                AutoOrderPostDate = Date.Today
                ' The enclosing branch runs when no real date is stored, or when scheduled posting
                ' is off. ScheduledOrderPosting was set from its checkbox earlier in this handler,
                ' so "off" means the user's new choice. The base is today at the selected time,
                ' for example 14:05 for "2:05 PM".
                AutoOrderPostDate = AutoOrderPostDate.AddHours(intCompareHour)
                AutoOrderPostDate = AutoOrderPostDate.AddMinutes(tmptranstype)

                ' With no day selected, AutoPostDay keeps its Sunday default.
                If cmbAutoOrderPostDay.SelectedIndex >= 0 Then AutoPostDay = CType(cmbAutoOrderPostDay.SelectedItem.DataValue, DayOfWeek)


                ' Counts the days from today to the chosen weekday, using DayOfWeek numbers from
                ' Sunday = 0 to Saturday = 6. For example, today Wednesday (3) and chosen Monday
                ' (1) give -2, which the next step turns into 5, the coming Monday.
                CurrentDay = AutoPostDay - Date.Today.DayOfWeek

                If CurrentDay < 0 Then
                    CurrentDay = 7 + CurrentDay
                ElseIf CurrentDay = 0 Then
                    ' When the chosen day is today, the run stays today only if the chosen hour is
                    ' at least one hour after the current hour. At 14:40, an hour of 15 stays
                    ' today, while 14 or earlier moves to next week. Minutes are not considered.
                    If intCompareHour - Date.Now.Hour < 1 Then
                        CurrentDay = 7
                    End If
                End If

            End If

            ' With scheduled posting off, the stored date becomes the computed day and time. The
            ' branch above is certain to have run in this case, because the option it tests was
            ' set from this same checkbox.
            If chkScheduledOrderPosting.Checked = False Then
                GlobalSettings.UserOptions.AutoOrderPostingDate = AutoOrderPostDate.AddDays(CurrentDay)
            Else
                ' With scheduled posting on, the computed weekday is not stored. Only a change in
                ' the time of day is written.
                If AutoOrderPostDate.Date > #1/1/1900# Then
                    ' Compares only the time-of-day parts. Equal times leave the stored date
                    ' alone, so saving again without touching the time does not move the schedule.
                    If AutoOrderPostDate.TimeOfDay.CompareTo(DateToday.AddHours(intCompareHour).AddMinutes(tmptranstype).TimeOfDay) <> 0 Then
                        ' A different time is stored on yesterday's date. For example, choosing
                        ' 3:30 AM on a Thursday stores Wednesday at 03:30.
                        GlobalSettings.UserOptions.AutoOrderPostingDate = Date.Today.AddDays(-1).AddHours(intCompareHour).AddMinutes(tmptranstype)
                    End If
                Else
                    ' A stored value whose date part is not after the sentinel also gets yesterday
                    ' at the selected time.
                    GlobalSettings.UserOptions.AutoOrderPostingDate = Date.Today.AddDays(-1).AddHours(intCompareHour).AddMinutes(tmptranstype)
                End If
            End If

            If cmbAutoOrderPost.SelectedIndex >= 0 Then GlobalSettings.UserOptions.AutoOrderPostingSetting = cmbAutoOrderPost.SelectedItem.DataValue
            GlobalSettings.UserOptions.PostOnlyRestrictionOnInvoices = chkPostOnlyRestrictionOnInvoices.Checked

            'Commissary Send Reports
            GlobalSettings.UserOptions.EmailCommissaryReportsEnabled = chkEnableCommissaryInvoiceEmails.Checked
            GlobalSettings.UserOptions.CommissaryReportsSendTo = txtCommissaryInvoiceSendTo.Text
            ' The commissary email day reuses AutoPostDay. With no selection, it keeps whatever
            ' value the order-post section left there.
            If cmbCommissaryInvoiceEmailDay.SelectedIndex >= 0 Then AutoPostDay = CType(cmbCommissaryInvoiceEmailDay.SelectedItem.DataValue, DayOfWeek)

            '' This date is arbitrary and is used to see if the user tried to set the date.
            dtLastCreditReportSent = #1/1/1900#

            '' If the commissary invoice has no users tried to set the date and the Last Commissary Send is not the date and they don't contain the default value
            If ((AutoPostDay <> GlobalSettings.UserOptions.LastCommissaryReports.DayOfWeek) OrElse (GlobalSettings.UserOptions.LastCommissaryReports = dtLastCreditReportSent)) AndAlso GlobalSettings.UserOptions.EmailCommissaryReportsEnabled Then
                ' Runs when emailing is on, and either the chosen weekday differs from the weekday
                ' of the stored next report date or no date has been set yet (the sentinel). For
                ' example, today Friday (5) and chosen Tuesday (2) give -3, then 4, so the next
                ' report date becomes the coming Tuesday.
                CurrentDay = AutoPostDay - Date.Today.DayOfWeek

                '' Check if current day is before the week day setting
                If CurrentDay < 0 Then
                    ' Unlike the order-post logic, choosing today's weekday here always pushes the
                    ' next report a full week ahead, whatever the hour.
                    CurrentDay = 7 + CurrentDay

                    '' Check if current day is the same as the week day setting
                ElseIf CurrentDay = 0 Then

                    '' When the day of week is the same as the current day when the setting is first triggered, set it a week ahead
                    CurrentDay = 7

                End If

                ' Set the last time the credit report was set
                GlobalSettings.UserOptions.LastCommissaryReports = System.DateTime.Today()

                ''Increase the new auto credit report by one week and set it
                GlobalSettings.UserOptions.LastCommissaryReports = GlobalSettings.UserOptions.LastCommissaryReports().AddDays(CurrentDay)

            End If

            'POSITIVE PAY
            strAutoOrderPostTime = New String(3) {}

            ' The positive pay export time is parsed into hour and minutes the same way as the
            ' order-post time.
            strAutoOrderPostTime = timPositivePayExport.Text.Split(":")

            'Breaks apart hours, minutes and AM/PM from eachother
            strTimeSplit = strAutoOrderPostTime(1).Split(" ")

            intCompareHour = CInt(strAutoOrderPostTime(0))

            'If the hour begins with a 0 it will read as nothing so the 0 is not stored
            intCompareMinutes = CInt(strTimeSplit(0))

            'converts the time to military time
            If (strTimeSplit(1) = "PM" Or strTimeSplit(1) = "pm") And intCompareHour <> "12" Then
                intCompareHour = intCompareHour + 12
            ElseIf (strTimeSplit(1) = "AM" Or strTimeSplit(1) = "am") And intCompareHour = "12" Then

                intCompareHour = intCompareHour + 12
            End If

            ' Only the hour and minute are compared, so saving the same time again keeps the
            ' stored date part of the export time. A changed time is stored on today's date: a
            ' stored 08:00 and a newly chosen 9:15 AM store today at 09:15.
            dtOldExportTime = GlobalSettings.UserOptions.PositivePayExportTime
            dtSelectedExportTime = Date.Today.AddHours(intCompareHour).AddMinutes(intCompareMinutes)

            ' If the user selects a new time then...
            If dtOldExportTime.Hour <> dtSelectedExportTime.Hour OrElse dtOldExportTime.Minute <> dtSelectedExportTime.Minute Then
                GlobalSettings.UserOptions.PositivePayExportTime = dtSelectedExportTime
            End If

            'Vending Post
            strAutoOrderPostTime = New String(3) {}

            strAutoOrderPostTime = tmVendingPostTime.Text.Split(":")

            'Breaks apart hours, minutes and AM/PM from eachother
            strTimeSplit = strAutoOrderPostTime(1).Split(" ")

            intCompareHour = CInt(strAutoOrderPostTime(0))
            'If the hour begins with a 0 it will read as nothing so the 0 is not stored
            intCompareMinutes = CInt(strTimeSplit(0))
            'converts the time to military time
            If (strTimeSplit(1) = "PM" Or strTimeSplit(1) = "pm") And intCompareHour <> "12" Then
                intCompareHour = intCompareHour + 12
            ElseIf (strTimeSplit(1) = "AM" Or strTimeSplit(1) = "am") And intCompareHour = "12" Then
                intCompareHour = intCompareHour + 12
            End If

            ' The vending post time follows the same rule. It is stored as today at the new time,
            ' and only when the hour or minute changed.
            dtOldVendingTime = GlobalSettings.UserOptions.LastVendingPostTime
            dtSelectedVendingTime = DateToday.AddHours(intCompareHour).AddMinutes(intCompareMinutes)

            ' If the user selects a new time then...
            If dtOldVendingTime.Hour <> dtSelectedVendingTime.Hour OrElse dtOldVendingTime.Minute <> dtSelectedVendingTime.Minute Then
                GlobalSettings.UserOptions.LastVendingPostTime = dtSelectedVendingTime
            End If

            'Receive and bill setting toggle
            GlobalSettings.UserOptions.ReceiveAndBillEnabled = Me.chkEnableReceiveAndBill.Checked

            'Receive and bill monthly rate toggle
            GlobalSettings.UserOptions.MonthlyFixedRatesEnabled = chkMonthlyFixedRatesEnabled.Checked
            GlobalSettings.UserOptions.PreferredDaysInMonth = nmPreferredDaysInMonth.Value

            'amtrust order entry
            GlobalSettings.UserOptions.SaveMoneyOrderNumber = chkSaveMoneyOrderNumber.Checked
            GlobalSettings.UserOptions.SaveMoneyOrderComment = chkSaveMoneyOrderComment.Checked
            GlobalSettings.UserOptions.SaveCheckNumber = chkSaveCheckNumber.Checked
            GlobalSettings.UserOptions.SaveCheckComment = chkSaveCheckComment.Checked

            'sig pad attached
            GlobalSettings.UserOptions.SignatureDeviceAttached = chkSignaturePad.Checked
            GlobalSettings.UserOptions.SignatureDeviceIsCom = chkSigSerial.Checked

            'Print receipt for resident payroll
            GlobalSettings.UserOptions.ResidentPayrollReceiptPrint = chkResidentPayrollReceipt.Checked

            'Max jobs allowed to be assigned to an inamte
            GlobalSettings.UserOptions.MaxJobsPerInmate = nmMaxJobsPerInmate.Value

            GlobalSettings.UserOptions.RequirePayrollBeforeRelease = chkRequirePayrollBeforeRelease.Checked

            'Enable barcode job assignment
            GlobalSettings.UserOptions.JobAssignmentByBarcodeEnable = chkEnableBarcodePayrollAssignment.Checked

            ' The form shows the next invoice number, while the option stores the last number
            ' used, hence the minus one: entering 1500 stores 1499. The write happens only when
            ' the box differs from the value it was loaded with, so an unchanged box leaves the
            ' stored number as it is.
            If nmNextCustomerInvoice.Value <> _OrigCustInvoiceNumber Then
                GlobalSettings.UserOptions.CustomerInvoiceNumberLast = nmNextCustomerInvoice.Value - 1
            End If

            ' Assign PIN Report Comments
            GlobalSettings.UserOptions.PinReportComment1Enabled = chkPinDisclaimer1.Checked
            GlobalSettings.UserOptions.PinReportComment1 = txtPinDisclaimer1.Text.Trim
            GlobalSettings.UserOptions.PinReportComment2Enabled = chkPinDisclaimer2.Checked
            GlobalSettings.UserOptions.PinReportComment2 = txtPinDisclaimer2.Text.Trim

            ' The same next-versus-last mapping applies to purchase order numbers: a next number
            ' of 200 stores 199 as the last one used.
            If nmNextPONumber.Value <> _OrigPONumber Then
                GlobalSettings.UserOptions.PONumberLast = (nmNextPONumber.Value - 1)
            End If

            ' Save receipt printing options
            SaveReceiptPrintingOptions()

            ' Save transaction comment options
            SaveTransactionCommentOptions()

            ' Receipt printer.
            If cmbReceiptPrinter.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ReceiptPrinterName = cmbReceiptPrinter.SelectedItem.DataValue

            'Default Printer
            If cmbDefaultPrinter.SelectedIndex >= 0 Then GlobalSettings.UserOptions.DefaultPrinterName = cmbDefaultPrinter.SelectedItem.DataValue

            ' Check printer.
            If cmbCheckPrinter.SelectedIndex >= 0 Then GlobalSettings.UserOptions.CheckPrinterName = cmbCheckPrinter.SelectedItem.DataValue
            ' The savings check printer is separate from the main check printer. Each keeps its
            ' stored name when its combo has no selection.
            If cmbSavingsCheckPrinter.SelectedIndex >= 0 Then GlobalSettings.UserOptions.SavingsCheckPrinterName = cmbSavingsCheckPrinter.SelectedItem.DataValue

            ' Resident Name Format
            If cmbResIDFormat.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ReceiptName = CType(cmbResIDFormat.SelectedItem.DataValue, libLockdown.UserOptions.ReceiptNameEnum)
            ' Each format combo's data value is cast to the matching UserOptions enum. A value
            ' outside the enum would still be stored, because CType on an enum does not check its
            ' range.
            If cmbResSearchFormat.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ResidentSearchFormat = CType(cmbResSearchFormat.SelectedItem.DataValue, libLockdown.UserOptions.ResidentSearchFormatEnum)
            If cmbReceiptPrintFormat.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ReceiptPrintFormat = CType(cmbReceiptPrintFormat.SelectedItem.DataValue, libLockdown.UserOptions.ReceiptPrintEnum)

            ' ACH Transaction Defaults.
            If cmbACHSettlementFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.SettlementAchFundIdDefault = cmbACHSettlementFund.SelectedItem.DataValue

            ' Auto close debt letter printer.
            If cmbAutoDebtLetterPrinter.SelectedIndex >= 0 Then GlobalSettings.UserOptions.AutoCloseDebtLetterPrinterName = cmbAutoDebtLetterPrinter.SelectedItem.DataValue

            ' Prebooking.
            If cmbPreBookingFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.PreBookingFundID = cmbPreBookingFund.SelectedItem.DataValue
            GlobalSettings.UserOptions.PreBookingEnabled = chkPreBookingEnabled.Checked
            GlobalSettings.UserOptions.CashOnlyPreBooking = chkCashOnlyPreBooking.Checked
            GlobalSettings.UserOptions.DepositBreakdown = chkDepositBreakdown.Checked
            GlobalSettings.UserOptions.ShowSSNOnReports = chkShowSSNBilling.Checked
            GlobalSettings.UserOptions.ShowLocationCollectionReport = chkShowLocationCollectionReport.Checked
            GlobalSettings.UserOptions.ShowCommentCollections = chkShowCommentCollections.Checked
            GlobalSettings.UserOptions.CashDrawerDepositBreakdown = chkCashDrawerDepositBreakdown.Checked
            GlobalSettings.UserOptions.CashDrawerTransTypeCount = Me.chkCashDrawerTransCount.Checked
            GlobalSettings.UserOptions.CashDrawerPrevTransaction = Me.chkCashDrawerPrevTransSeperate.Checked


            ' Remove restrictions on release.
            GlobalSettings.UserOptions.RemoveRestrictionsOnClose = chkRemoveRestrictionsOnRelease.Checked
            GlobalSettings.UserOptions.WVWithholdingsOnDepositsEnabled = chkWVWithholdingsOnDepositsEnabled.Checked


            ' Set focus to find after completed transaction.
            GlobalSettings.UserOptions.SetFocusToResidentSearchAfterTransaction = chkSetFocusToResidentFindAfterTransaction.Checked

            ' Dual cash drawers.
            If cmbCashDrawers.SelectedIndex >= 0 Then
                ' The ID is read into a Long so it can be compared with the drawer already loaded.
                ' That drawer is reloaded only when the chosen ID differs.
                Dim CashDrawerID As Long = cmbCashDrawers.SelectedItem.DataValue
                GlobalSettings.UserOptions.CashDrawerID = cmbCashDrawers.SelectedItem.DataValue
                If CashDrawerID <> GlobalSettings.CashDrawer.CashDrawerID Then
                    ' The option is written before the reload is called.
                    GlobalSettings.LoadCashDrawer()
                End If
            End If
            If cmbSavingsCashDrawer.SelectedIndex >= 0 Then
                Dim SavingsCashDrawerID As Long = cmbSavingsCashDrawer.SelectedItem.DataValue
                GlobalSettings.UserOptions.SavingsCashDrawerID = cmbSavingsCashDrawer.SelectedItem.DataValue
                ' The savings drawer is reloaded only when one is already loaded and its ID
                ' differs. With none loaded, only the ID is stored.
                If Not GlobalSettings.SavingsCashDrawer Is Nothing Then
                    If SavingsCashDrawerID <> GlobalSettings.SavingsCashDrawer.CashDrawerID Then
                        GlobalSettings.LoadSavingsCashDrawer()
                    End If
                End If
            End If
            If cmbWorkReleaseCashDrawer.SelectedIndex >= 0 Then
                Dim WorkReleaseCashDrawerID As Long = cmbWorkReleaseCashDrawer.SelectedItem.DataValue
                GlobalSettings.UserOptions.WorkReleaseCashDrawerID = cmbWorkReleaseCashDrawer.SelectedItem.DataValue
                ' Same rule as the savings drawer: the work release drawer is reloaded only if one
                ' is loaded and its ID changed.
                If Not GlobalSettings.WorkReleaseCashDrawer Is Nothing Then
                    If WorkReleaseCashDrawerID <> GlobalSettings.WorkReleaseCashDrawer.CashDrawerID Then
                        GlobalSettings.LoadWorkReleaseCashDrawer()
                    End If
                End If
            End If
            ' The settlement drawer IDs are only stored. Nothing in memory is reloaded for them,
            ' unlike the user, savings, work release and bond drawers.
            If cmbSettlementCashDrawers.SelectedIndex >= 0 Then
                Dim SettlementCashDrawerID As Long = cmbSettlementCashDrawers.SelectedItem.DataValue
                GlobalSettings.UserOptions.SettlementCashDrawerID = cmbSettlementCashDrawers.SelectedItem.DataValue
            End If
            If cmbSettlementSavingsCashDrawers.SelectedIndex >= 0 Then
                Dim SettlementCashDrawerID As Long = cmbSettlementSavingsCashDrawers.SelectedItem.DataValue
                GlobalSettings.UserOptions.SettlementSavingsCashDrawerID = cmbSettlementSavingsCashDrawers.SelectedItem.DataValue
            End If


            If cmbBondCashDrawer.SelectedIndex >= 0 Then
                Dim BondCashDrawer As Long = cmbBondCashDrawer.SelectedItem.DataValue
                GlobalSettings.UserOptions.BondAgencyCashDrawerID = cmbBondCashDrawer.SelectedItem.DataValue
                ' The bond agency drawer is loaded when none is in memory yet or when its ID
                ' changed, unlike the savings and work release drawers above.
                If GlobalSettings.BondAgencyCashDrawer Is Nothing OrElse BondCashDrawer <> GlobalSettings.BondAgencyCashDrawer.CashDrawerID Then
                    GlobalSettings.LoadBondAgencyCashDrawer()
                End If
            End If


            ' Processing method.
            If cmbDefaultScheduledPayment.SelectedIndex >= 0 Then GlobalSettings.UserOptions.DefaultAutoTransProcessingMethod = (cmbDefaultScheduledPayment.SelectedItem.DataValue)

            ' Trust fund banking account.
            If cmbTrustBankAccount.SelectedIndex >= 0 Then
                ' Changing the trust fund bank account needs a password. Saving again with the
                ' same account skips the prompt.
                If cmbTrustBankAccount.SelectedItem.DataValue <> GlobalSettings.UserOptions.BankAccountIDTrustFund Then
                    Dim strPass As String = GetPasswordWithDefaultPrompt()
                    ' The entry is lower-cased before the comparison, so letter case does not
                    ' matter. A wrong entry keeps the old account and shows a warning, while the
                    ' rest of the save goes on.
                    If strPass.ToLower = "trust_account_password" Then
                        GlobalSettings.UserOptions.BankAccountIDTrustFund = cmbTrustBankAccount.SelectedItem.DataValue
                        ' Bank accounts are reloaded only if the newly stored ID differs from the
                        ' account currently loaded.
                        If GlobalSettings.UserOptions.BankAccountIDTrustFund <> GlobalSettings.BankAccountTrustFund.BankAccountID Then
                            GlobalSettings.LoadBankAccounts()
                        End If
                    Else
                        MsgBox("Trust fund banking account change NOT ACCEPTED.  Contact technical support to complete this operation.", MsgBoxStyle.Exclamation)
                    End If
                End If
            End If

            ' Fund sweeps.
            If cmbSweepFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.SweepEntityID = cmbSweepFund.SelectedItem.DataValue

            ' Gift card fund.
            If cmbGiftCardFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.GiftCardEntityID = cmbGiftCardFund.SelectedItem.DataValue

            ' Forfeiture fund.
            If cmbForfeitureFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ForfeitureEntityID = cmbForfeitureFund.SelectedItem.DataValue

            ' Default sale fund. 
            If cmbSaleFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.DefaultSaleEntityID = cmbSaleFund.SelectedItem.DataValue

            ' Indigent sale fund.
            If cmbIndigentSalesFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.IndigentSalesEntityID = cmbIndigentSalesFund.SelectedItem.DataValue

            ' Group release fund.
            If cmbGroupReleaseFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ReleaseGroupFundEntityID = cmbGroupReleaseFund.SelectedItem.DataValue

            ' Export formats.
            If cmbExportFormat.SelectedIndex >= 0 Then GlobalSettings.UserOptions.DefaultExportFormat = CType(cmbExportFormat.SelectedItem.DataValue, TFOrderIO.OrderFormatEnum)

            ' The receipt format stored here is the same selection the printing checks at the top
            ' compared against.
            If cmbInventoryReceiptFormat.SelectedIndex >= 0 Then GlobalSettings.UserOptions.INVResidentReceiptFormat = cmbInventoryReceiptFormat.SelectedItem.DataValue

            If cmbDefaultInvAdjust.SelectedIndex >= 0 Then GlobalSettings.UserOptions.InvAdjustDefaultType = CType(cmbDefaultInvAdjust.SelectedItem.DataValue(), Transaction.InventoryAdjustType)

            If cmbScanFormat.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ScanFormat = cmbScanFormat.SelectedItem.DataValue

            If cmbPayrollMethod.SelectedIndex >= 0 Then GlobalSettings.UserOptions.PayrollMethod = CType(cmbPayrollMethod.SelectedItem.DataValue, Transaction.PayrollType)

            If cmbPayrollDeduction.SelectedIndex >= 0 Then GlobalSettings.UserOptions.PayrollDeductionFormat = CType(cmbPayrollDeduction.SelectedItem.DataValue, FinancialEntity.PayrollDeductionFormat)

            If cmbCraftSales.SelectedIndex >= 0 Then GlobalSettings.UserOptions.CraftSalesFundID = cmbCraftSales.SelectedItem.DataValue

            If cmbPettyCashDrawer.SelectedIndex >= 0 Then GlobalSettings.UserOptions.PettyCashDrawerID = cmbPettyCashDrawer.SelectedItem.DataValue

            ' Index 0 is treated as no drawer and stored as 0. Any later entry stores its data
            ' value.
            If cmbCashDisbursementDrawer.SelectedIndex > 0 Then
                GlobalSettings.UserOptions.CashDisbursementDrawerID = cmbCashDisbursementDrawer.SelectedItem.DataValue
            Else
                GlobalSettings.UserOptions.CashDisbursementDrawerID = 0
            End If

            If cmbOnsiteCustomer.SelectedIndex >= 0 Then GlobalSettings.UserOptions.OnsiteCustomerID = cmbOnsiteCustomer.SelectedItem.DataValue

            ' Debt transfer formats.
            If cmbDebtTransferFormat.SelectedIndex >= 0 Then GlobalSettings.UserOptions.DebtExportFormat = cmbDebtTransferFormat.SelectedItem.DataValue

            ' Per diem self fee and general fund.
            If cmbPerDiemFeeFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.PerDiemSelfFundID = cmbPerDiemFeeFund.SelectedItem.DataValue

            ' Worker fund.
            If cmbResidentWorkerFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ResidentWorkerFundID = cmbResidentWorkerFund.SelectedItem.DataValue

            ' Money receipt - general fund.
            If cmbGeneralFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.GeneralFundID = cmbGeneralFund.SelectedItem.DataValue

            ' Index 0 here leaves the stored over/short fund unchanged rather than clearing it,
            ' unlike the cash disbursement drawer above.
            If cmbOverShortFund.SelectedIndex > 0 Then GlobalSettings.UserOptions.OverShortEntityID = (cmbOverShortFund.SelectedItem.DataValue)

            'Resident Choose Restriction record at BI. 
            GlobalSettings.UserOptions.PrimaryResidentRestriction = cmbPrimaryResidentRestriction.SelectedItem.DataValue

            'Weekly restriction sale rec to pull amount from.
            If cmbWeeklyRestriction.SelectedIndex >= 0 Then GlobalSettings.UserOptions.WeeklyLimitRestrictionID = cmbWeeklyRestriction.SelectedItem.DataValue

            'Commission fund for money receipt restriction
            If cmbCommissionFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.CommissionFundID = cmbCommissionFund.SelectedItem.DataValue

            ' Fee ACH fund.
            If cmbFeeAchFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.FeeAchFundID = cmbFeeAchFund.SelectedItem.DataValue




            ' Group Receipt Fund.
            If cmbGroupReceiptFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.GroupMoneyReceiptFundID = cmbGroupReceiptFund.SelectedItem.DataValue

            ' Less than minimum balance release charge.
            If cmbLessthanMinBalanceRelease.SelectedIndex >= 0 Then GlobalSettings.UserOptions.LessThanMinBalanceRelease = cmbLessthanMinBalanceRelease.SelectedItem.DataValue

            ' EM Fund.
            If cmbElectronicMonitoringFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.ElectronicMontioringFundID = cmbElectronicMonitoringFund.SelectedItem.DataValue

            ' Supervision Fund.
            If cmbSupervisionFund.SelectedIndex >= 0 Then GlobalSettings.UserOptions.SupervisionFundID = cmbSupervisionFund.SelectedItem.DataValue

            If cmbDebtExcludeResidentsByRestriction.SelectedIndex >= 0 Then GlobalSettings.UserOptions.PayMyJailerResidentRestrictionID = cmbDebtExcludeResidentsByRestriction.SelectedItem.DataValue

            ' Export the credit reason list to all customers if the toggle is toggled on.
            blnForceCreditReasonSync = False

            ' The old flag is read before it is overwritten just below, so the export fires only
            ' on an off-to-on change. Saving again with the box still checked does not export
            ' again.
            If (Not GlobalSettings.UserOptions.OrderCreditReasonInventoryUseCreditReasons) And chkUseCreditReasons.Checked Then
                blnForceCreditReasonSync = True
            End If

            GlobalSettings.UserOptions.OrderCreditReasonInventoryUseCreditReasons = chkUseCreditReasons.Checked

            If blnForceCreditReasonSync = True Then
                Try
                    ' Errors from the export are shown and the save goes on, so the flag stays on
                    ' even if the customers were not updated.
                    CreditReason.ExportCreditReasonsToAllCustomers()
                Catch ex As Exception
                    MsgBox("Error sending Credit Reasons " & ex.Message & ".", MsgBoxStyle.Exclamation)
                End Try
            End If

            GlobalSettings.UserOptions.PartnerSupportEmail = txtPartnerSupportEmail.Text.Trim

            GlobalSettings.UserOptions.SendOnsiteProductsToKiosk = chkSendOnsiteProductsToKiosk.Checked

            GlobalSettings.UserOptions.CustomerInvoiceIncludesCredits = chkCustomerInvoiceIncludesCredits.Checked

            GlobalSettings.UserOptions.SavingsDrawerSameAsUserDrawer = chkSavingsDrawerSameAsUserDrawer.Checked

            GlobalSettings.UserOptions.ShowSavingsSplit = chkShowSavingsSplit.Checked

            'toggle this so that the Onsite flag is an option that can be toggled on/off
            GlobalSettings.UserOptions.OnsiteInventoryOnly = chkOnsiteProductsOnly.Checked

            'Set The Lattice Max Financial Interface Transaction ID
            GlobalSettings.UserOptions.PhoneLatticeMaxFinancialInterfaceID = CInt(nmMaxLatticeTransactionID.Value)
            'Set the toggle for all receipt print settings tab show So it has no more than 3 pages
            GlobalSettings.UserOptions.IncludeMissingIDsInAllReceiptsReport = chkIncludeFailuresOnAllReceiptsReport.Checked

            ' An empty or null value is stored as an empty string. Otherwise the value is
            ' converted with CStr.
            If Not String.IsNullOrEmpty(txtReceiptPrinterLDN.Value) Then
                GlobalSettings.UserOptions.ReceiptPrinterLDN = CStr(txtReceiptPrinterLDN.Value)
            Else
                GlobalSettings.UserOptions.ReceiptPrinterLDN = ""
            End If
            ' A non-numeric delay skips only this option and shows a warning. The save goes on and
            ' the form still closes. The message's example of 1500 for 1.5 seconds shows the value
            ' is in milliseconds.
            If IsNumeric(nmEpsonPrintDelay.Value) Then
                GlobalSettings.UserOptions.EpsonPrintDelay = nmEpsonPrintDelay.Value
            Else
                MsgBox("Added Delay Between Prints was NOT saved. The field requires a numeric value between 1 and 99999. Example: A value of 1500 would be an added delay of 1.5 seconds.", MsgBoxStyle.Exclamation)
            End If

            'Save the product cache information.
            GlobalSettings.UserOptions.ProductCacheSize = txtProductCacheSize.Text
            GlobalSettings.UserOptions.ProductCacheDuration = nmProductCacheDuration.Value

            '=========================================
            'MARK: Start of Scheduler Credit Post time section
            '=========================================

            ' Save the Credit Posting Date.
            If cmbAutoCreditPostDay.SelectedIndex >= 0 Then GlobalSettings.UserOptions.AutoCreditPostingDayOfWeek = cmbAutoCreditPostDay.SelectedIndex

            ' Both credit-post settings store the combo's SelectedIndex rather than its data
            ' value, so the order of the combo items decides the stored numbers.
            If cmbAutoCreditPost.SelectedIndex >= 0 Then GlobalSettings.UserOptions.AutoCreditPostingSetting = cmbAutoCreditPost.SelectedIndex

            'changes the time that the scheduler posts credits 
            'Array to store messily formatted times
            strAutoOrderPostTime = New String(3) {}

            ' Parsed with the same "h:mm AM" rules and 24-hour conversion as the order-post time,
            ' including folding 12 AM to hour 0.
            strAutoOrderPostTime = tmAutoCreditPostTime.Text.Split(":")

            'Breaks apart hours, minutes and AM/PM from eachother
            strTimeSplit = strAutoOrderPostTime(1).Split(" ")

            intCompareHour = CInt(strAutoOrderPostTime(0))
            'If the hour begins with a 0 it will read as nothing so the 0 is not stored
            intCompareMinutes = CInt(strTimeSplit(0))
            'converts the time to military time
            If (strTimeSplit(1) = "PM" Or strTimeSplit(1) = "pm") And intCompareHour <> "12" Then
                intCompareHour = intCompareHour + 12
            ElseIf (strTimeSplit(1) = "AM" Or strTimeSplit(1) = "am") And intCompareHour = "12" Then
                intCompareHour = intCompareHour + 12
            End If

            'Since minutes could have 0s in it (i.e 00,02,09,etc.) we cant reassign the value of intCompareMinutes
            'just take the last string in the array for minutes 
            tmptranstype = CInt(strTimeSplit(0))
            If (intCompareHour = 24) Then intCompareHour = 0
            CurrentDay = 0

            'if the user selects a new time then...
            AutoCreditPostTime = dtLastCreditReportSent.Date
            ' The credit-post time is stored on the sentinel date, so only its time of day carries
            ' meaning. "2:15 PM" is stored as the sentinel date at 14:15.
            AutoCreditPostTime = AutoCreditPostTime.AddHours(intCompareHour)
            AutoCreditPostTime = AutoCreditPostTime.AddMinutes(tmptranstype)

            ' Stored on every successful save, whether or not the time changed, unlike the
            ' positive pay and vending times.
            GlobalSettings.UserOptions.AutoCreditPostingTime = AutoCreditPostTime

            ' Runs only when nothing above threw. An earlier exception skips the contacts save and
            ' both reloads that follow it.
            ucSiteContacts.SaveContacts(0)

            ' Reload customer sites.
            GlobalSettings.LoadCustomerSites()

            'Refresh restrictions
            GlobalSettings.LoadResidentRestrictionRules()

        Catch ex As Exception
            ' Any exception from the block above is shown here. Execution then goes on to the
            ' kiosk push and CloseForm.
            GenericTryAgainError("SAVE ERROR", ex)
        End Try

        'Save Settings to AlvoZa KioskService
        Try

            ' Runs after the main block whether it succeeded or not, so these values are whatever
            ' UserOptions holds at that point, including values a failed save never reached.
            Dim AtmSettings As Dictionary(Of String, String) = New Dictionary(Of String, String)

            ' Dictionary.Add throws on a duplicate key, so each key here has to stay unique. VB
            ' converts the values to strings implicitly. CreditCardPercent goes out as the stored
            ' fraction, for example 0.035 rather than 3.5.
            AtmSettings.Add("ResPhotosEnabled", GlobalSettings.UserOptions.ResidentPhotosEnabled())
            AtmSettings.Add("KioskPhoneDepositFee", GlobalSettings.UserOptions.KioskPhoneDepositFee())
            AtmSettings.Add("KioskPhoneDepositProviderFee", GlobalSettings.UserOptions.KioskPhoneDepositProviderFee())
            AtmSettings.Add("CreditCardMinimum", GlobalSettings.UserOptions.CreditCardMinimum())
            AtmSettings.Add("CreditCardPercent", GlobalSettings.UserOptions.CreditCardPercent())
            AtmSettings.Add("EnableCashDrawerStashing", GlobalSettings.UserOptions.EnableCashDrawerStashing())

            ' The client comes from ServiceWrappers. Any failure to obtain it, or inside
            ' SaveATMSettings, is only logged and never shown to the user.
            Dim client As IAlvoZaKioskSVC = ServiceWrappers.GetAlvoZaKioskSVC

            client.SaveATMSettings(AtmSettings)

        Catch ex As Exception
            ' The error is logged under this form's type, and execution still reaches CloseForm
            ' below.
            EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
        End Try


        ' Closes the form after both blocks, including when the main save ended in an exception.
        ' Only the Exit Sub paths inside the main block keep the form open.
        CloseForm()

    End Sub


End Class
