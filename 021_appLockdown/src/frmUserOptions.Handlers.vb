' Handlers for the options form. Browse buttons write a picked folder or file path into a text box
' through two helpers, and check box and combo handlers switch dependent inputs on or off as their
' state changes. The Edit links and LockEditedFields share one mapping from link to locked fields,
' and the search and history links add state of their own. Several handlers return early while
' _LoadInProgress is set, so values being loaded raise no prompts and clear no other boxes.
' PhoneInterfaceSwitch_CheckedChanged acts only on the list that LoadPhoneInterfaceSwitches builds
' from _layoutControls, so that dictionary must be filled before the list is built.
Imports Infragistics.Win.UltraWinEditors
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' The options form's handlers that were not joined: browse buttons fill their text box, check
''' boxes enable the inputs they name, links open their dialogs or unlock their field, and the
''' search and history links.
''' </summary>
Partial Public Class frmUserOptions

    ''' <summary>
    ''' The control the last search hit painted yellow. The next search sets it back to Transparent
    ''' before looking again; it is not set back to Nothing.
    ''' </summary>
    Private HighlightedControl As Control

#Region "Browse buttons"
    ''' <summary>A folder picked for Box; an empty answer leaves the box as it was.</summary>
    Private Sub BrowseFolder(Box As Control, Description As String)
        ' The box's current text is passed with the description, and the returned path is used
        ' only if it is not empty.
        Dim path As String = modGeneral.FolderBrowserDialogPath(Description, Box.Text)
        ' An empty result is taken as a cancel, so the box keeps its old value rather than being
        ' blanked.
        If path <> "" Then Box.Text = path
    End Sub

    ''' <summary>A file picked for Box (letter headers and footers are rich text).</summary>
    Private Sub BrowseFile(Box As Control, Optional Filter As String = "Rich Text Files (*.rtf)|*.rtf", Optional Extension As String = "*.rtf")
        ' Unlike BrowseFolder, the dialog is given the station's shared folder and not the box's
        ' current text. The filter and extension default to rich text unless a caller passes
        ' others.
        Dim path As String = OpenFileDialogPath("Select the file to use.", GlobalSettings.StationConfig.SharedFolder, False, "", Filter, Extension)
        If path <> "" Then Box.Text = path
    End Sub

    Private Sub cmdCustImportFolder_Click(sender As Object, e As EventArgs) Handles cmdCustImportFolder.Click
        BrowseFolder(txtCustImportFolder, "Select the customer import folder.")
    End Sub
    Private Sub cmdLogDirectory_Click(sender As Object, e As EventArgs) Handles cmdLogDirectory.Click
        BrowseFolder(txtLogDirectory, "Select the log folder.")
    End Sub
    Private Sub cmdPPExportPath_Click(sender As Object, e As EventArgs) Handles cmdPPExportPath.Click
        BrowseFolder(txtPPExportFolder, "Select the positive pay export folder.")
    End Sub
    Private Sub cmdScanPath_Click(sender As Object, e As EventArgs) Handles cmdScanPath.Click
        BrowseFolder(txtScanPath, "Select the scan folder.")
    End Sub
    Private Sub cmdTransactionPicturePath_Click(sender As Object, e As EventArgs) Handles cmdTransactionPicturePath.Click
        BrowseFolder(txtTransactionPicturePath, "Select the transaction picture folder.")
    End Sub
    ''' <summary>
    ''' The template may be any file type, so this caller passes the all-files filter instead of the
    ''' rich text default.
    ''' </summary>
    Private Sub cmdPosPayTempPath_Click(sender As Object, e As EventArgs) Handles cmdPosPayTempPath.Click
        BrowseFile(txtPositivePayTemplate, "All Files (*.*)|*.*", "*.*")
    End Sub
    ''' <summary>Checks the positive pay template file and shows what is wrong with it.</summary>
    Private Sub btnValidatePosPay_Click(sender As Object, e As EventArgs) Handles btnValidatePosPay.Click
        ' Starts empty and is handed to Validate; whatever text it holds afterward is shown when
        ' validation fails.
        Dim errors As String = ""
        ' Checks the path now in the text box, so a template can be tested before the options are
        ' saved.
        If New PositivePayTemplateImporter().Validate(errors, txtPositivePayTemplate.Text) Then
            MsgBox("The positive pay template is valid.")
        Else
            MsgBox("The positive pay template has errors:" & vbCrLf & errors, MsgBoxStyle.Exclamation)
        End If
    End Sub
    Private Sub cmdAddLogo_Click(sender As Object, e As EventArgs) Handles cmdAddLogo.Click
        ' The filter offers four image types, while the extension passed is the bitmap one.
        BrowseFile(txtInvoiceLogoPath, "Images (*.bmp;*.jpg;*.gif;*.png)|*.bmp;*.jpg;*.gif;*.png", "*.bmp")
    End Sub
    Private Sub cmdDebtLetterHeader_Click(sender As Object, e As EventArgs) Handles cmdDebtLetterHeader.Click
        ' Each letter header and footer button below relies on BrowseFile's rich text defaults.
        BrowseFile(txtDebtLetterHeader)
    End Sub
    Private Sub cmdDebtLetterFooter_Click(sender As Object, e As EventArgs) Handles cmdDebtLetterFooter.Click
        BrowseFile(txtDebtLetterFooter)
    End Sub
    Private Sub cmdSecondDebtLetterHeaderFile_Click(sender As Object, e As EventArgs) Handles cmdSecondDebtLetterHeaderFile.Click
        BrowseFile(txtSecondDebtLetterHeader)
    End Sub
    Private Sub cmdSecondDebtLetterFooterFile_Click(sender As Object, e As EventArgs) Handles cmdSecondDebtLetterFooterFile.Click
        BrowseFile(txtSecondDebtLetterFooter)
    End Sub
    Private Sub cmdThirdDebtLetterHeaderFile_Click(sender As Object, e As EventArgs) Handles cmdThirdDebtLetterHeaderFile.Click
        BrowseFile(txtThirdDebtLetterHeader)
    End Sub
    Private Sub cmdThirdDebtLetterFooterFile_Click(sender As Object, e As EventArgs) Handles cmdThirdDebtLetterFooterFile.Click
        BrowseFile(txtThirdDebtLetterFooter)
    End Sub
    Private Sub cmdAdditionalDebtLetterHeaderFile_Click(sender As Object, e As EventArgs) Handles cmdAdditionalDebtLetterHeaderFile.Click
        BrowseFile(txtAdditionalDebtLetterHDR)
    End Sub
    Private Sub cmdAdditionalDebtLetterFooterFile_Click(sender As Object, e As EventArgs) Handles cmdAdditionalDebtLetterFooterFile.Click
        BrowseFile(txtAdditionalDebtLetterFTR)
    End Sub
    Private Sub cmdElectronicMonitoringLetterHeaderFile_Click(sender As Object, e As EventArgs) Handles cmdElectronicMonitoringLetterHeaderFile.Click
        BrowseFile(txtElectronicMonitoringLetterHDR)
    End Sub
    Private Sub cmdElectronicMonitoringLetterFooterFile_Click(sender As Object, e As EventArgs) Handles cmdElectronicMonitoringLetterFooterFile.Click
        BrowseFile(txtElectronicMonitoringLetterFTR)
    End Sub
    Private Sub cmdSupervisionLetterHeaderFile_Click(sender As Object, e As EventArgs) Handles cmdSupervisionLetterHeaderFile.Click
        BrowseFile(txtSupervisionLetterHDR)
    End Sub
    Private Sub cmdSupervisionLetterFooterFile_Click(sender As Object, e As EventArgs) Handles cmdSupervisionLetterFooterFile.Click
        BrowseFile(txtSupervisionLetterFTR)
    End Sub
    Private Sub cmdMissingPaymentHeaderFile_Click(sender As Object, e As EventArgs) Handles cmdMissingPaymentHeaderFile.Click
        BrowseFile(txtMissingPaymentHeader)
    End Sub
    Private Sub cmdMissingPaymentFooterFile_Click(sender As Object, e As EventArgs) Handles cmdMissingPaymentFooterFile.Click
        BrowseFile(txtMissingPaymentFooter)
    End Sub
    Private Sub cmdPaymentPlanHeaderFile_Click(sender As Object, e As EventArgs) Handles cmdPaymentPlanHeaderFile.Click
        BrowseFile(txtPaymentPlanHeaderFile)
    End Sub
    Private Sub cmdTRIPDebtLetter_Click(sender As Object, e As EventArgs) Handles cmdTRIPDebtLetter.Click
        BrowseFile(txtTRIPDebtLetter)
    End Sub
#End Region

#Region "Check boxes"
    Private Sub EnableRemoteBooking_CheckedChanged(sender As Object, e As EventArgs) Handles EnableRemoteBooking.CheckedChanged
        ' The kiosk ID can be edited only while remote booking is on.
        RemoteBookingKioskID.Enabled = EnableRemoteBooking.Checked
    End Sub

    ''' <summary>Forcing site codes needs them enabled.</summary>
    Private Sub AutomaticSiteCodes_Click(sender As Object, e As EventArgs) Handles chkEnableAutomaticSiteCodes.Click, chkForceAutomaticSiteCodes.Click
        ' Both check boxes' Click events run this. Turning Enable off clears Force first, so Force
        ' can never be left on while disabled. For example, with Enable and Force both on,
        ' unchecking Enable leaves Force unchecked and greyed. Clicking Force alone leaves Enable
        ' as it is, so Force stays enabled.
        If Not chkEnableAutomaticSiteCodes.Checked Then chkForceAutomaticSiteCodes.Checked = False
        chkForceAutomaticSiteCodes.Enabled = chkEnableAutomaticSiteCodes.Checked
    End Sub

    Private Sub chkEnableElectronicMonitoring_CheckStateChanged(sender As Object, e As EventArgs) Handles chkEnableElectronicMonitoring.CheckStateChanged
        ' The fund, both letter paths and both browse buttons follow the one check box together.
        For Each c As Control In New Control() {cmbElectronicMonitoringFund, txtElectronicMonitoringLetterHDR, txtElectronicMonitoringLetterFTR, cmdElectronicMonitoringLetterHeaderFile, cmdElectronicMonitoringLetterFooterFile}
            c.Enabled = chkEnableElectronicMonitoring.Checked
        Next
    End Sub

    Private Sub chkEnableMaxReceiptBalance_CheckStateChanged(sender As Object, e As EventArgs) Handles chkEnableMaxReceiptBalance.CheckStateChanged
        nmMaxReceiptBalance.Enabled = chkEnableMaxReceiptBalance.Checked
    End Sub

    Private Sub chkUseOnlyIndigentRestriction_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseOnlyIndigentRestriction.CheckedChanged
        cmbIndigentRestriction.Enabled = chkUseOnlyIndigentRestriction.Checked
    End Sub

    Private Sub chkAlternatePullSheet_CheckStateChanged(sender As Object, e As EventArgs) Handles chkAlternatePullSheet.CheckStateChanged
        nmPullSheetLocationFilter.Enabled = chkAlternatePullSheet.Checked
    End Sub

    ''' <summary>The scan folder is used when scanning to or from a file.</summary>
    Private Sub ScanFile_CheckStateChanged(sender As Object, e As EventArgs) Handles chkScanToFile.CheckStateChanged, chkScanFromFile.CheckStateChanged
        ' With either box on, the path is enabled. With both off, it is disabled. The browse
        ' button then copies the text box's state.
        txtScanPath.Enabled = chkScanToFile.Checked OrElse chkScanFromFile.Checked
        cmdScanPath.Enabled = txtScanPath.Enabled
    End Sub

    Private Sub chkTagRemittanceDates_Click(sender As Object, e As EventArgs) Handles chkTagRemittanceDates.Click
        ' These are Edit links, not the date fields. Tagging only decides whether the links can be
        ' clicked, and EditLink_Click then unlocks the date pickers behind them.
        lblLastRemittanceDateEdit.Enabled = chkTagRemittanceDates.Checked
        lblRemitCutOffDateEdit.Enabled = chkTagRemittanceDates.Checked
    End Sub

    Private Sub chkEnableEdovoDebitInterface_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableEdovoDebitInterface.CheckedChanged
        chkEdovoAlternateRefund.Enabled = chkEnableEdovoDebitInterface.Checked
    End Sub

    ''' <summary>
    ''' The handler is bound to both CheckedChanged and Click of the same box, so it can run twice
    ''' for one click. Each run sets the same values.
    ''' </summary>
    Private Sub chkEnablePhoneTimePurchasing_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnablePhoneTimePurchasing.CheckedChanged, chkEnablePhoneTimePurchasing.Click
        ddlACHPhoneTimeFund.Enabled = chkEnablePhoneTimePurchasing.Checked
        chkEnablePhoneTimeRefunds.Enabled = chkEnablePhoneTimePurchasing.Checked
    End Sub

    ''' <summary>The free phone fee modes exclude each other, as Load sets them.</summary>
    Private Sub FreePhoneTimeFee_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableFreePhoneTimeFeePeriod.CheckedChanged, chkEnableFreePhoneTimeFeeByDay.CheckedChanged
        ' Both flags are read once, so every line below works from the same pair of values.
        Dim period As Boolean = chkEnableFreePhoneTimeFeePeriod.Checked, byDay As Boolean = chkEnableFreePhoneTimeFeeByDay.Checked
        ' Worked cases: period on and by-day off enables the period counts and locks the by-day
        ' check box. By-day on and period off enables the by-day count and day picker and locks
        ' the period check box. If both are on, the by-day fields are enabled, the period fields
        ' are disabled, and both check boxes are locked.
        nmNumberOfFreeFeeDaysPeriod.Enabled = period AndAlso Not byDay
        nmNumberOfFreeFeeChargesPeriod.Enabled = period AndAlso Not byDay
        nmNumberOfFreeFeeChargesByDay.Enabled = byDay
        cmbFreePhoneTimeFeeDay.Enabled = byDay
        ' Each mode's check box is locked while the other mode is on, so the user must turn one
        ' off before choosing the other.
        chkEnableFreePhoneTimeFeeByDay.Enabled = Not period
        chkEnableFreePhoneTimeFeePeriod.Enabled = Not byDay
    End Sub

    Private Sub chkUseAchSettlements_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseAchSettlements.CheckedChanged, chkAutomaticACHSettlements.CheckedChanged
        ' Either check box changing re-applies the full rule, so the delay field follows both
        ' boxes.
        EnableDisableAutoACHSettlementsControls()
    End Sub

    Private Sub EnableDisableAutoACHSettlementsControls()
        chkAutomaticACHSettlements.Enabled = chkUseAchSettlements.Checked
        ' The delay in minutes applies only when settlements are used and are also automatic.
        ' Turning settlements off disables it even if automatic stays checked.
        nmAutoACHSettlementsMinutesDelay.Enabled = chkUseAchSettlements.Checked AndAlso chkAutomaticACHSettlements.Checked
    End Sub

    Private Sub chkUsePositivePayExportFrequency_CheckedChanged(sender As Object, e As EventArgs) Handles chkUsePositivePayExportFrequency.CheckedChanged
        ' The body is kept in a separate method that can be called without event arguments.
        DochkUsePositivePayExportFrequency_CheckedChanged()
    End Sub

    Private Sub DochkUsePositivePayExportFrequency_CheckedChanged()
        txtPositivePayExportFrequency.Enabled = chkUsePositivePayExportFrequency.Checked
        lblExportFrequency.Enabled = chkUsePositivePayExportFrequency.Checked
    End Sub

    ''' <summary>The template path is shown for the Template positive pay format only.</summary>
    Private Sub cmbPositivePay_SelectionChanged(sender As Object, e As EventArgs) Handles cmbPositivePay.SelectionChanged
        ' A missing selection hides the panel. DataValue is an Object, so the comparison with the
        ' enum is resolved at run time.
        pnlPosPayTemplate.Visible = cmbPositivePay.SelectedItem IsNot Nothing AndAlso cmbPositivePay.SelectedItem.DataValue = TFFileIOBase.PositivePayFormats.Template
    End Sub

    ''' <summary>Only one phone vendor's interface is switched on at a time.</summary>
    Private Sub LoadPhoneInterfaceSwitches()
        ' The list is emptied first so each call rebuilds it from the current _layoutControls.
        _PhoneInterfaceSwitches.Clear()
        For Each c As Control In _layoutControls.Values
            ' Only check editors are taken, and only when the name starts with chk, contains Phone
            ' and ends with InterfaceEnabled. Because \w* may be empty, a name such as
            ' chkPhoneInterfaceEnabled matches.
            If TypeOf c Is UltraCheckEditor AndAlso System.Text.RegularExpressions.Regex.IsMatch(c.Name, "^chk\w*Phone\w*InterfaceEnabled$") Then
                _PhoneInterfaceSwitches.Add(DirectCast(c, UltraCheckEditor))
                ' Every collected switch shares one handler, which unchecks the others.
                AddHandler DirectCast(c, UltraCheckEditor).CheckedChanged, AddressOf PhoneInterfaceSwitch_CheckedChanged
            End If
        Next
    End Sub

    Private Sub PhoneInterfaceSwitch_CheckedChanged(sender As Object, e As EventArgs)
        ' Nothing happens during load, so stored values are shown as they are, and nothing happens
        ' when a switch is turned off.
        If _LoadInProgress OrElse Not DirectCast(sender, UltraCheckEditor).Checked Then Return
        For Each other As UltraCheckEditor In _PhoneInterfaceSwitches
            ' Unchecking another switch raises its own CheckedChanged, which stops at the Not
            ' Checked test above, so the calls do not cascade.
            If other IsNot sender Then other.Checked = False
        Next
    End Sub

    ''' <summary>Commissary collection turns off automatic and scheduled order posting and tax by subtotal, as Load shows them.</summary>
    Private Sub chkCollectCommissary_CheckedChanged(sender As Object, e As EventArgs) Handles chkCollectCommissary.CheckedChanged
        ' Collecting commissary locks the auto order post choice, scheduled posting and tax by
        ' subtotal. The tax by subtotal handler below locks commissary collection the other way,
        ' so the two cannot both be turned on by hand.
        cmbAutoOrderPost.Enabled = Not chkCollectCommissary.Checked
        chkScheduledOrderPosting.Enabled = Not chkCollectCommissary.Checked
        chkResidentTaxBySubtotal.Enabled = Not chkCollectCommissary.Checked
    End Sub

    ''' <summary>Kiosk menu restrictions apply only with phone restrictions on (Load shows them so, Save stores them so).</summary>
    Private Sub chkPhoneCheckRestrictions_CheckedChanged(sender As Object, e As EventArgs) Handles chkPhoneCheckRestrictions.CheckedChanged
        chkKioskMenuRestrictions.Enabled = chkPhoneCheckRestrictions.Checked
        ' Turning phone restrictions off also clears the kiosk restriction, so no hidden kiosk
        ' setting stays on.
        If Not chkPhoneCheckRestrictions.Checked Then chkKioskMenuRestrictions.Checked = False
    End Sub

    Private Sub chkStockLocationsOnPOReport_CheckedChanged(sender As Object, e As EventArgs) Handles chkStockLocationsOnPOReport.CheckedChanged
        ' Bin locations can replace stock locations only when stock locations are printed on the
        ' PO report.
        chkShowBinLocInPlaceOfStockLoc.Enabled = chkStockLocationsOnPOReport.Checked
    End Sub

    ''' <summary>Booking kiosk and ATM drawers are closed only by the daily close of cash drawers.</summary>
    Private Sub chkCloseCashDrawersDaily_CheckedChanged(sender As Object, e As EventArgs) Handles chkCloseCashDrawersDaily.CheckedChanged
        ' Both auto close options are greyed while the daily close is off.
        chkAutoCloseBookingKioskDrawers.Enabled = chkCloseCashDrawersDaily.Checked
        chkAutoCloseATMCashDrawers.Enabled = chkCloseCashDrawersDaily.Checked
    End Sub

    ''' <summary>The Portage settings are read by the SDC debt export only.</summary>
    Private Sub cmbDebtTransferFormat_SelectionChanged(sender As Object, e As EventArgs) Handles cmbDebtTransferFormat.SelectionChanged
        ' No selection counts as not SDC, so the Portage fields are disabled until an SDC item is
        ' chosen.
        Dim sdc As Boolean = cmbDebtTransferFormat.SelectedItem IsNot Nothing AndAlso CInt(cmbDebtTransferFormat.SelectedItem.DataValue) = DebtExportFormat.SDC
        For Each c As Control In New Control() {lblPortageExportID, txtPortageExportIDNumber, lblPortageDebtExportDaysSinceRelease, ucPortageExportDaysSinceRelease, lblMinimumDebt, ucMinDebt}
            c.Enabled = sdc
        Next
    End Sub

    ''' <summary>
    ''' Immediate onsite printing takes the Epson, 80mm and 55mm formats and printing to the default
    ''' printer Epson only, as Save checks; a toggle that is on stays open to be turned off.
    ''' </summary>
    Private Sub cmbInventoryReceiptFormat_SelectionChanged(sender As Object, e As EventArgs) Handles cmbInventoryReceiptFormat.SelectionChanged
        ' With no selection, both toggles keep their current enabled state.
        If cmbInventoryReceiptFormat.SelectedItem Is Nothing Then Return
        Dim format As InventoryReceiptFormats.InventoryReceiptTypes = CType(cmbInventoryReceiptFormat.SelectedItem.DataValue, InventoryReceiptFormats.InventoryReceiptTypes)
        ' Example: with Thermal80MM chosen and both toggles off, onsite printing is enabled and
        ' default-printer printing is disabled, because only the Epson format passes its test. A
        ' toggle that is already checked passes its test whatever format is chosen.
        chkImmediatelyPrintOnSiteCommissary.Enabled = chkImmediatelyPrintOnSiteCommissary.Checked OrElse format = InventoryReceiptFormats.InventoryReceiptTypes.EpsonDotMatrix OrElse format = InventoryReceiptFormats.InventoryReceiptTypes.Thermal80MM OrElse format = InventoryReceiptFormats.InventoryReceiptTypes.Mobile55MM
        chkUseReceiptPrinterImmediateOnsitePrinting.Enabled = chkUseReceiptPrinterImmediateOnsitePrinting.Checked OrElse format = InventoryReceiptFormats.InventoryReceiptTypes.EpsonDotMatrix
    End Sub

    ''' <summary>The basic information menu lists the resident's debt, bonds, visits and holds (Load and Save keep them together).</summary>
    Private Sub chkPhoneBasicInformationMenu_CheckedChanged(sender As Object, e As EventArgs) Handles chkPhoneBasicInformationMenu.CheckedChanged
        ' The four listing options follow the basic information menu check box together.
        For Each c As Control In New Control() {chkPhoneListResidentDebt, chkPhoneOnlyBondsOnTransList, chkInmateVisitationInformation, chkIncludeHoldReasons}
            c.Enabled = chkPhoneBasicInformationMenu.Checked
        Next
    End Sub

    ''' <summary>The Lattice PIN formats shape the APIN only; a DOCID export sends the ID as it is.</summary>
    Private Sub cmbLatticeExportID_SelectionChanged(sender As Object, e As EventArgs) Handles cmbLatticeExportID.SelectionChanged
        ' No selection counts as not APIN, so all five PIN format options are disabled.
        Dim apin As Boolean = cmbLatticeExportID.SelectedItem IsNot Nothing AndAlso CInt(cmbLatticeExportID.SelectedItem.DataValue) = LatticeDebitTimeIO.IdFields.APIN
        For Each c As Control In New Control() {chkLatticeCPCPINs, chkTALSALIAExcludeBirthdate, chkLatticeDOBSSNPins, chkLatticeDOBSSNPinsV2, chkLatticeSSNAPIN}
            c.Enabled = apin
        Next
    End Sub

    ''' <summary>The automatic drive mapping maps the shared folder, so it is set only where shared folders are allowed.</summary>
    Private Sub chkAllowSharedFolders_Click(sender As Object, e As EventArgs) Handles chkAllowSharedFolders.Click
        ' The mapping check box and its path, user and password boxes are enabled or disabled
        ' together.
        For Each c As Control In New Control() {chkAutoDriveMapping, txtAutoDriveMappingPath, txtAutoDriveMappingUser, txtAutoDriveMappingPassword}
            c.Enabled = chkAllowSharedFolders.Checked
        Next
    End Sub

    ''' <summary>Tax by subtotal and commissary collection exclude each other, as collecting commissary disables tax by subtotal.</summary>
    Private Sub chkResidentTaxBySubtotal_CheckStateChanged(sender As Object, e As EventArgs) Handles chkResidentTaxBySubtotal.CheckStateChanged
        ' Checking tax by subtotal locks commissary collection. See
        ' chkCollectCommissary_CheckedChanged for the reverse.
        chkCollectCommissary.Enabled = Not chkResidentTaxBySubtotal.Checked
    End Sub

    ''' <summary>The collection report prints the location in the SSN column, so the location choice waits while SSNs are shown.</summary>
    Private Sub chkShowSSNBilling_CheckStateChanged(sender As Object, e As EventArgs) Handles chkShowSSNBilling.CheckStateChanged
        ' While SSNs are shown on billing, the location option for the collection report is
        ' greyed.
        chkShowLocationCollectionReport.Enabled = Not chkShowSSNBilling.Checked
    End Sub

    ''' <summary>The cashless import settings are read by the cashless product imports only.</summary>
    Private Sub cmbExportFormat_SelectionChanged(sender As Object, e As EventArgs) Handles cmbExportFormat.SelectionChanged
        ' DataValue is read only when an item is selected, so CInt is never applied to a missing
        ' selection.
        Dim format As Object = If(cmbExportFormat.SelectedItem Is Nothing, Nothing, cmbExportFormat.SelectedItem.DataValue)
        ' Only the CASHLESS and CashlessDrIS_DEF order formats enable the configure link.
        lblConfigureCashlessProductImport.Enabled = format IsNot Nothing AndAlso (CInt(format) = TFOrderIO.OrderFormatEnum.CASHLESS OrElse CInt(format) = TFOrderIO.OrderFormatEnum.CashlessDrIS_DEF)
    End Sub

    ''' <summary>Version 2 encryption needs the site's access token of 32 characters or more; without it the token dialog opens.</summary>
    Private Sub chkEncryptPhoneConnectorTrafficV2_CheckedChanged(sender As Object, e As EventArgs) Handles chkEncryptPhoneConnectorTrafficV2.CheckedChanged
        ' The token is read from the stored options and not from the form. A length of 31 opens
        ' the dialog, and 32 or more returns. The check box stays checked whatever the dialog
        ' does.
        If _LoadInProgress OrElse Not chkEncryptPhoneConnectorTrafficV2.Checked OrElse GlobalSettings.UserOptions.LockdownTransferAccessToken.Length > 31 Then Return
        ' Using disposes the modal dialog once it closes.
        Using frm As New frmAccessTokenOptions
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>The service closes every resident each night once this is on, so it is confirmed as the mass close is.</summary>
    Private Sub chkCloseResidentsDaily_CheckStateChanged(sender As Object, e As EventArgs) Handles chkCloseResidentsDaily.CheckStateChanged
        If _LoadInProgress OrElse Not chkCloseResidentsDaily.Checked Then Return
        ' Any answer but Yes, including No, Cancel or closing the box, unchecks the option. That
        ' unchecking raises this handler again, which stops at the Not Checked test.
        If MsgBox("The service will close every resident account each night between 2 and 4 AM.  Are you sure?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then chkCloseResidentsDaily.Checked = False
    End Sub

    ''' <summary>
    ''' These switches govern no other option on the form (the program reads them elsewhere; no
    ''' code reads the variance switch yet), so turning one on tells what it does.
    ''' </summary>
    Private Sub OptionNotice(sender As Object, e As EventArgs) Handles chkDeletePreordersCustomerChange.Click, chkDisableOnsiteIndigentPosting.Click, chkEnableVarianceReports.Click, chkEnableCertificateOfAccount.CheckedChanged, chkOnsiteProductsOnly.CheckedChanged, chkRequirePayrollBeforeRelease.CheckStateChanged
        ' The senders are bound through Click, CheckedChanged or CheckStateChanged events, but all
        ' are check editors. Nothing is shown during load or when an option is turned off.
        If _LoadInProgress OrElse Not DirectCast(sender, UltraCheckEditor).Checked Then Return
        ' The sender arrives as Object, so it is matched by control name against each bound check
        ' box.
        Select Case DirectCast(sender, Control).Name
            Case chkDeletePreordersCustomerChange.Name : MsgBox("A resident's preorders will be deleted when the resident's location changes.")
            Case chkDisableOnsiteIndigentPosting.Name : MsgBox("Onsite indigent orders will not be posted to the indigent sales fund.")
            Case chkEnableVarianceReports.Name : MsgBox("Variance reports are turned on once the options are saved.")
            Case chkEnableCertificateOfAccount.Name : MsgBox("The resident screen will offer the certificate of prisoner account with its months.")
            Case chkOnsiteProductsOnly.Name : MsgBox("Imported products will be marked as onsite items.")
            Case chkRequirePayrollBeforeRelease.Name : MsgBox("A resident with unpaid payroll cannot be released until it is paid.")
        End Select
    End Sub

    Private Sub txtCCFeePercent_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCCFeePercent.KeyPress
        ' A key is accepted only if it is a digit, a control key such as Backspace, or a first
        ' decimal point. Example: with 2.5 in the box, a second . is rejected, while 7 or
        ' Backspace goes through.
        e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse (e.KeyChar = "."c AndAlso Not txtCCFeePercent.Text.Contains(".")))
    End Sub
#End Region

#Region "Validation"
    ''' <summary>Phone time purchases need the fund their ACH fees go to.</summary>
    Private Function ValidatePhoneFeeFunds() As Boolean
        ' A fund counts as missing when nothing is selected or the selected value is 0.
        If chkEnablePhoneTimePurchasing.Checked AndAlso (ddlACHPhoneTimeFund.SelectedItem Is Nothing OrElse CInt(ddlACHPhoneTimeFund.SelectedItem.DataValue) = 0) Then
            MsgBox("Select the fund for phone time fees.")
            ' The Phone tab is shown so the user lands on the empty fund, and False tells the
            ' caller not to go on.
            UltraTabControl1.SelectedTab = UltraTabControl1.Tabs("Phone")
            Return False
        End If
        Return True
    End Function

    ''' <summary>ACH settlements need the fund their fees go to.</summary>
    Private Function ValidateACHFeeFunds() As Boolean
        ' The same test as the phone fund. On failure the Checks tab is shown and False is
        ' returned.
        If chkUseAchSettlements.Checked AndAlso (cmbFeeAchFund.SelectedItem Is Nothing OrElse CInt(cmbFeeAchFund.SelectedItem.DataValue) = 0) Then
            MsgBox("Select the fund for ACH fees.")
            UltraTabControl1.SelectedTab = UltraTabControl1.Tabs("Checks")
            Return False
        End If
        Return True
    End Function
#End Region

#Region "Links"
    Private Sub cmdCreditReasons_Click(sender As Object, e As EventArgs) Handles cmdCreditReasons.Click
        ' Each link below opens its dialog modally over this form, and Using disposes it when it
        ' closes.
        Using frm As New frmCreditReasons
            frm.ShowDialog(Me)
        End Using
    End Sub
    Private Sub cmdProductGroups_Click(sender As Object, e As EventArgs) Handles cmdProductGroups.Click
        Using frm As New frmProductGroupEdit
            frm.ShowDialog(Me)
        End Using
    End Sub
    Private Sub lblBarcodePayrollConfig_Click(sender As Object, e As EventArgs) Handles lblBarcodePayrollConfig.Click
        Using frm As New frmPayrollBarcodeOptions
            frm.ShowDialog(Me)
        End Using
    End Sub
    Private Sub lblSmartCardOptions_Click(sender As Object, e As EventArgs) Handles lblSmartCardOptions.Click
        Using frm As New frmSmartCardOptions
            frm.ShowDialog(Me)
        End Using
    End Sub
    Private Sub lnkConfigureDataExport_Click(sender As Object, e As EventArgs) Handles lnkConfigureDataExport.Click
        Using frm As New frmConfigureDataExport
            frm.ShowDialog(Me)
        End Using
    End Sub
    Private Sub lnkResetAllInmatePins_Click(sender As Object, e As EventArgs) Handles lnkResetAllInmatePins.Click
        Using frm As New frmResetPINs
            frm.ShowDialog(Me)
        End Using
    End Sub
    Private Sub lblPositivePay_Click(sender As Object, e As EventArgs) Handles lblPositivePay.Click
        Using frm As New frmCheckExport
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>Runs the daily events now, as F4 on the main window does, and shows what they did.</summary>
    Private Sub cmdDailyEvents_Click(sender As Object, e As EventArgs) Handles cmdDailyEvents.Click
        ' An empty or null result is replaced by a fixed message, so the user always gets a reply.
        Dim Results As String = New DailyMaintence().Start(False)
        MsgBox(If(String.IsNullOrEmpty(Results), "The daily events have run for today.", Results))
    End Sub

    ''' <summary>Moves the debt export from TRIP to SDC; the SDC settings open with it and Save stores it.</summary>
    Private Sub lblTripToSDC_Click(sender As Object, e As EventArgs) Handles lblTripToSDC.Click
        ' Every item is compared by its integer value, and the one equal to SDC becomes the
        ' selection. If none matches, the selection stays as it was.
        For Each item As Infragistics.Win.ValueListItem In cmbDebtTransferFormat.Items
            If CInt(item.DataValue) = DebtExportFormat.SDC Then cmbDebtTransferFormat.SelectedItem = item
        Next
    End Sub

    ''' <summary>Closes the options, as the check designer button does, and opens a screen of the main window.</summary>
    Private Sub CloseAndOpen(ScreenName As String, Open As Action(Of Form1))
        ' Only Yes goes on. Any other answer leaves the options window open with its edits.
        If MsgBox("This will close the options window and open the " & ScreenName & " screen.  Any changes to the options will be lost." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then Return
        ' The main window's screen is opened before this form closes, so the action runs while the
        ' options form still exists.
        Open(TFGlobals.MainForm)
        CloseForm()
    End Sub

    ''' <summary>Receipts are voided on the Fix Mistakes screen, opened on money receipts as the receive screen's fix link does.</summary>
    Private Sub cmdVoidReceipt_Click(sender As Object, e As EventArgs) Handles cmdVoidReceipt.Click
        ' The fix screen is opened with the Add transaction type.
        CloseAndOpen("Fix Mistakes", Sub(Main) Main.ShowFixScreen(Transaction.TransactionType.Add))
    End Sub

    ''' <summary>Commissary tax is refunded with the order credit, which credits an order's items with their taxes: opened as Credit Orders opens it, on the resident picked.</summary>
    Private Sub cmdTaxRefund_Click(sender As Object, e As EventArgs) Handles cmdTaxRefund.Click
        ' The main window opens its order credit screen with no arguments.
        CloseAndOpen("order credit", Sub(Main) Main.ShowOrderCreditScreen())
    End Sub

    ''' <summary>Posts an accounting adjustment between two accounts (managers only), asked for as the fee fix asks.</summary>
    Private Sub cmdAccountAdjust_Click(sender As Object, e As EventArgs) Handles cmdAccountAdjust.Click
        Try
            Dim Answers As New List(Of Object)
            ' The answers are asked for in a fixed order, and their positions are used below: 0 is
            ' the debit ID, 1 the credit ID, 2 the amount and 3 the comment. Only the amount
            ' prompt uses the Money type.
            For Each Prompt As Object() In {New Object() {"Enter the account ID to debit.", frmGetInfo.DataType.Text}, New Object() {"Enter the account ID to credit.", frmGetInfo.DataType.Text}, New Object() {"Enter the amount.", frmGetInfo.DataType.Money}, New Object() {"Enter the comment.", frmGetInfo.DataType.Text}}
                Dim GetInfoForm As New frmGetInfo
                ' A new dialog is made for each prompt, with its text and data type taken from the
                ' prompt array.
                GetInfoForm.ShowDialog(CStr(Prompt(0)), "Account Adjustment", CType(Prompt(1), frmGetInfo.DataType))
                ' A cancel at any prompt returns before any account is looked up or changed.
                If GetInfoForm.DialogResult <> DialogResult.OK Then Return
                Answers.Add(GetInfoForm.UserInput)
            Next
            ' Accounts(0) is the account to debit and Accounts(1) the account to credit, matching
            ' the first two answers.
            Dim Accounts(1) As Account
            For i As Integer = 0 To 1
                Dim List As New AccountList
                ' The typed ID is converted with CLng. A non-numeric ID throws, and the Catch
                ' below shows the error.
                List.DBFind(True, AccountList.DBFindEnum.AccountID, CLng(Answers(i)))
                ' If either account is not found, nothing is posted.
                If List.Count = 0 Then MsgBox("Account " & CStr(Answers(i)) & " was not found.") : Return
                Accounts(i) = List.Item(0)
            Next
            ' The debit account makes the adjustment against the credit account. The amount goes
            ' through CLng, and Now is passed for both date arguments.
            Accounts(0).DBAdjust(GlobalSettings.Database, Nothing, Accounts(1), CLng(Answers(2)), CStr(Answers(3)), Now, Now)
            MsgBox("Complete")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>No form edits the automatic holds, so the link asks for each receipt type's hold days (0 for none), as the fee fix asks.</summary>
    Private Sub lblConfigureAutoHolds_Click(sender As Object, e As EventArgs) Handles lblConfigureAutoHolds.Click
        Dim Kinds As String() = {"cash", "check", "money order"}
        ' The current values seed the array, so each prompt can show the days now set.
        Dim Days As Integer() = {GlobalSettings.UserOptions.AutoHoldDaysCash, GlobalSettings.UserOptions.AutoHoldDaysCheck, GlobalSettings.UserOptions.AutoHoldDaysMoneyOrder}
        For i As Integer = 0 To 2
            Dim GetInfoForm As New frmGetInfo
            GetInfoForm.ShowDialog("Enter the days " & Kinds(i) & " receipts are held (0 for none).  Now " & Days(i) & ".", "Automatic Holds")
            If GetInfoForm.DialogResult <> DialogResult.OK Then Return
            ' IsNumeric allows decimals and signs, and CInt then rounds. For example, 2.6 becomes
            ' 3 days and -1 is stored with the hold turned off. A non-number stops before anything
            ' is written.
            If Not IsNumeric(GetInfoForm.UserInput) Then MsgBox("That is not a number of days.") : Return
            Days(i) = CInt(GetInfoForm.UserInput)
        Next
        ' Values are written only after all three answers are in, so a cancel part way leaves
        ' every setting unchanged. They go straight to the global options and not to form
        ' controls.
        With GlobalSettings.UserOptions
            ' Each hold is turned on only for more than 0 days, so 0 stores the days and disables
            ' that hold.
            .AutoHoldDaysCash = Days(0) : .EnableAutoHoldCash = Days(0) > 0
            .AutoHoldDaysCheck = Days(1) : .EnableAutoHoldCheck = Days(1) > 0
            .AutoHoldDaysMoneyOrder = Days(2) : .EnableAutoHoldMoneyOrder = Days(2) > 0
        End With
    End Sub

    ''' <summary>Voids every bond of the resident picked (bonds entered on the wrong resident), after a confirmation.</summary>
    Private Sub lblVoidBondsForResident_Click(sender As Object, e As EventArgs) Handles lblVoidBondsForResident.Click
        Dim GetInfoForm As New frmGetInfo
        GetInfoForm.ShowDialog("Select the resident whose bonds are to be voided.", "Void Bonds", frmGetInfo.DataType.Resident)
        If GetInfoForm.DialogResult <> DialogResult.OK Then Return
        ' The resident dialog's answer is taken as the resident entity.
        Dim Resident As FinancialEntity = GetInfoForm.UserInput
        Dim Bonds As New TransactionList
        Bonds.DBFind(True, TransactionList.DBFindEnum.BondsByEntityID, Resident.EntityID)
        ' Only bonds that are not already voided are counted, confirmed and voided.
        Dim Open As List(Of Transaction) = Bonds.Cast(Of Transaction).Where(Function(b) Not b.IsVoided).ToList()
        ' With nothing open, the user is told and no confirmation is asked.
        If Open.Count = 0 Then MsgBox("The resident has no bonds to void.") : Return
        If MsgBox("This will void " & Open.Count & " bond(s) of " & Resident.DisplayName & ".  Are you sure?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then Return
        For Each Bond As Transaction In Open
            ' Each bond is voided one by one with the same reason text. No transaction object is
            ' passed, so a failure part way leaves the earlier voids in place.
            Bond.Void(Nothing, "Bonds voided for resident")
        Next
        MsgBox("Complete")
    End Sub

    ''' <summary>Each Edit link unlocks the field it names; Save stores the dates only when unlocked.</summary>
    Private Sub EditLink_Click(sender As Object, e As EventArgs) Handles lblEditCCFee.Click, lblEditInvoiceReference.Click, lblEditReleaseVerbiage.Click, lblLastRemittanceDateEdit.Click, lblRemitCutOffDateEdit.Click, lblPreferredDaysInMonthEdit.Click, lnkEditWebCommCCCode.Click, lnkPhoneSipTransferEdit.Click
        ' The sender is mapped to its fields by EditedBy, and each field is enabled. Nothing locks
        ' them again here.
        For Each c As Control In EditedBy(DirectCast(sender, Control))
            c.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Shared by EditLink_Click and LockEditedFields, so a link and its fields are listed in one
    ''' place. It matches on control name.
    ''' </summary>
    Private Function EditedBy(Link As Control) As Control()
        Select Case Link.Name
            Case lblEditCCFee.Name : Return {txtCCFeePercent, nmCCFeeMin}
            Case lblEditInvoiceReference.Name : Return {nmInvoiceReference}
            Case lblEditReleaseVerbiage.Name : Return {txtReleaseVerbiage}
            Case lblLastRemittanceDateEdit.Name : Return {dtLastRemittanceDate}
            Case lblRemitCutOffDateEdit.Name : Return {dtRemittCutOffDate}
            Case lblPreferredDaysInMonthEdit.Name : Return {nmPreferredDaysInMonth}
            Case lnkEditWebCommCCCode.Name : Return {txtWebCommissaryCCCode}
            ' Any name not listed, which covers lnkPhoneSipTransferEdit, returns the SIP user and
            ' host. A new link therefore needs its own Case, or it would unlock the SIP fields.
            Case Else : Return {txtPhoneSipTransferUser, txtPhoneSipTransferHost}
        End Select
    End Function

    ''' <summary>The fields behind the Edit links start locked.</summary>
    Private Sub LockEditedFields()
        ' The same eight links as EditLink_Click. Each link's fields are disabled through
        ' EditedBy, so locking and unlocking stay in step.
        For Each link As Control In New Control() {lblEditCCFee, lblEditInvoiceReference, lblEditReleaseVerbiage, lblLastRemittanceDateEdit, lblRemitCutOffDateEdit, lblPreferredDaysInMonthEdit, lnkEditWebCommCCCode, lnkPhoneSipTransferEdit}
            For Each c As Control In EditedBy(link)
                c.Enabled = False
            Next
        Next
    End Sub
#End Region

#Region "Search and history"
    ''' <summary>Finds the next check box or label whose text holds the search text, shows its tab and marks it.</summary>
    Private Sub cmdSearch_Click(sender As Object, e As EventArgs) Handles cmdSearch.Click
        ' The previous hit's color is cleared first, even when the search text is empty.
        If HighlightedControl IsNot Nothing Then HighlightedControl.BackColor = Color.Transparent
        If txtSearch.Text.Length = 0 Then Return
        ' Tabs are walked in order, and only the controls placed directly on each tab page are
        ' checked; controls inside panels on a page are not.
        For Each tab As Infragistics.Win.UltraWinTabControl.UltraTab In UltraTabControl1.Tabs
            For Each c As Control In tab.TabPage.Controls
                ' LastControls holds the hits already shown, so each click moves to the next
                ' match. The text is compared without regard to case.
                If (TypeOf c Is UltraCheckEditor OrElse TypeOf c Is Infragistics.Win.Misc.UltraLabel) AndAlso Not LastControls.Contains(c) AndAlso c.Text.IndexOf(txtSearch.Text, StringComparison.OrdinalIgnoreCase) >= 0 Then
                    LastControls.Add(c)
                    ' The hit's tab is brought up before the hit is marked yellow, and the search
                    ' stops at the first new match.
                    UltraTabControl1.SelectedTab = tab
                    c.BackColor = Color.Yellow
                    HighlightedControl = c
                    Return
                End If
            Next
        Next
        ' Once no new match is left, the list is emptied so the next click starts again from the
        ' first. Example: with three matches, clicks one to three mark each in turn, the fourth
        ' reports no more, and the fifth marks the first again.
        LastControls.Clear()
        MsgBox("No more matches for """ & txtSearch.Text & """.")
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Any change to the search text restarts the cycle from the first match.
        LastControls.Clear()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the same search as the button. The handler does not read its arguments, so
        ' Nothing is passed for both.
        If e.KeyChar = ChrW(Keys.Enter) Then cmdSearch_Click(Nothing, Nothing)
    End Sub

    ''' <summary>Shows (or hides) a history icon beside each option; clicking one opens that option's history.</summary>
    Private Sub lblHistory_Click(sender As Object, e As EventArgs) Handles lblHistory.Click
        ' A second click on the link hides the icons and ends history mode.
        If _HistoryActive Then
            DeactivateHistoryIcons()
            Return
        End If
        _HistoryActive = True
        ' History mode and priority mode are not shown together, so the priority icons are removed
        ' first.
        If _InPriorityMode Then DeactivatePriorityIcons()
        ' The icons are built only on the first use and then reused each time they are shown.
        If _HistoryControls.Count = 0 Then
            For Each tab As Infragistics.Win.UltraWinTabControl.UltraTab In UltraTabControl1.Tabs
                ' ToList takes a copy because AddHistoryControl adds icons to the same page's
                ' Controls while it is being walked. Only controls of a priority edit type whose
                ' names are not ignored get an icon.
                For Each c As Control In tab.TabPage.Controls.Cast(Of Control)().ToList()
                    If _PriorityEditTypes.Contains(c.GetType()) AndAlso Not _ControlsToIgnore.Contains(c.Name) Then AddHistoryControl(c, tab.TabPage)
                Next
            Next
        End If
        For Each pic As ucPictureBox In _HistoryControls
            ' Each icon is shown only when the option it stands for is visible.
            pic.Visible = DirectCast(pic.DataValue, Control).Visible
        Next
    End Sub

    Private Sub DeactivateHistoryIcons()
        ' The icons are hidden but kept, so the next activation reuses them.
        _HistoryActive = False
        For Each pic As ucPictureBox In _HistoryControls
            pic.Visible = False
        Next
    End Sub

    Private Sub AddHistoryControl(Control As Control, Parent As Control)
        ' DataValue keeps the option control so its visibility can be read later. The icon takes
        ' its size from picPriorityFacilityMaster.
        Dim pbx As New ucPictureBox With {.Name = "picHistory" & Control.Name, .Size = picPriorityFacilityMaster.Size, .DataValue = Control, .Image = My.Resources.Resources.calendar16}
        ' The icon sits inside the control's right edge, moved left by the priority edit offset,
        ' and is centered vertically. Example: a control with Top 100 and Height 20 and an icon 16
        ' high gives 100 + 10 - 8 = 102.
        pbx.Location = New Point(Control.Right - pbx.Width - GetPriorityEditOffset(Control), CInt(Control.Top + Control.Height / 2 - pbx.Height / 2))
        AddHandler pbx.Click, Sub(s, a)
                                  ' The captured control's name is looked up in ControlHash at the
                                  ' moment of the click, and the history dialog opens for that
                                  ' entry.
                                  Using frm As New frmOptionHistory(GlobalSettings.UserOptions.ControlHash(Control.Name))
                                      frm.ShowDialog(Me)
                                  End Using
                              End Sub
        _HistoryControls.Add(pbx)
        ' The icon is added to the option's tab page and brought to the front, so the option
        ' control does not cover it.
        Parent.Controls.Add(pbx)
        pbx.BringToFront()
    End Sub

    Private Sub DeleteService(ServiceName As String, PathToExe As String)
        ' The call goes to frmAdminOptions.DeleteService with the same two arguments.
        frmAdminOptions.DeleteService(ServiceName, PathToExe)
    End Sub
#End Region

End Class
