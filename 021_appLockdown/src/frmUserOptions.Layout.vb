' Builds the options form at run time. InitializeComponent makes a control for each WithEvents
' field typed as a Control and registers it by name in _layoutControls. It then passes row text to
' Place, which looks each name up in that map, so every control must exist before any Place call.
' Place stacks the rows into columns and hands each control to SizeFor, which sets size and text
' by type and uses Humanize to turn names into captions. Groups are placed before the pages that
' hold them, so the size Place gave them is kept when their page lays them out.
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Infragistics.Win.UltraWinTabControl

''' <summary>
''' The designer code of the options form: it creates every declared control, names it after its
''' field and lays the controls out in rows on their tab page (the designer's own list is not part
''' of the files). Each line of a Place call is one row, left to right; the labels that lead a row
''' caption its main control.
''' </summary>
Partial Public Class frmUserOptions

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Name-to-control map read by Place; the case-insensitive comparer lets row names match
    ''' regardless of case.
    ''' </summary>
    Private ReadOnly _layoutControls As New Dictionary(Of String, Control)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Main controls that have already taken their caption from an unnamed numbered label, so a
    ''' later such label in the row stays blank.
    ''' </summary>
    Private ReadOnly _captioned As New HashSet(Of Control)

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        ' Each WithEvents control field gets a new control of its declared type; assigning it
        ' through the field's property joins the Handles clauses.
        For Each f As FieldInfo In GetType(frmUserOptions).GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            Dim prop As System.Runtime.CompilerServices.AccessedThroughPropertyAttribute = f.GetCustomAttribute(Of System.Runtime.CompilerServices.AccessedThroughPropertyAttribute)()
            If prop Is Nothing OrElse Not GetType(Control).IsAssignableFrom(f.FieldType) Then Continue For
            Dim c As Control = CType(Activator.CreateInstance(f.FieldType), Control)
            c.Name = prop.PropertyName
            GetType(frmUserOptions).GetProperty(prop.PropertyName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(Me, c)
            _layoutControls(c.Name) = c
        Next
        _layoutControls(chkTALSALIADebitTimeEnabled.Name) = chkTALSALIADebitTimeEnabled
        ' The designer's list of the number of tax rates (UserOptions has four), which Load selects from.
        For n As Integer = 1 To 4
            cmbNumTaxRates.Items.Add(n, n.ToString)
        Next

        SuspendLayout()
        Text = "Options"
        Font = New Font("Arial", 8.25!)
        ClientSize = New Size(1140, 720)
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        ShowInTaskbar = False
        UltraTabControl1.Location = New Point(4, 4)
        UltraTabControl1.Size = New Size(1132, 670)
        UltraTabControl1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        UltraTabControl1.Controls.Add(UltraTabSharedControlsPage1)
        Controls.Add(UltraTabControl1)

        ' The groups are filled first, so their size is known on their page.
        Place(grpBillingReceiptSettings, Nothing, Nothing, "
Label1 txtSignatureLine1
Label2 txtSignatureLine2
Label3 txtSignatureLine3
Label4 txtSignatureVerbiage")
        ' The template's check button stands on a row of its own, captioned, apart from its browse button.
        Place(pnlPosPayTemplate, Nothing, Nothing, "
UltraLabel13 txtPositivePayTemplate cmdPosPayTempPath
btnValidatePosPay")
        Place(UltraTabPageControl1, "General", "General", "
cmdDiagnose
chkDisplayTransactionFade
nmVoidRes
nmOpenRes
chkVoidRes
chkOpenRes
chkPrivilegeLevelTrack
chkEthnicTrack
chkRJPrivilege
nmSavingsPercent
UltraLabel58 UltraLabel59 nmSavingsAmount
nmNextPONumber
UltraLabel65 chkDisplayTransTopMost
chkDuplicateAddWarnings
chkSavingsDefault
UltraLabel78 chkBookInTrack
UltraLabel96 picStationOnly1
picStationOnly3
picStationOnly4
picStationOnly5
picStationOnly6
picStationOnly7
picStationOnly8
picStationOnly9
picStationOnly10
picStationOnly11
picStationOnly12
picStationOnly13
picStationOnly14
picStationOnly15
picStationOnly16
UltraLabel102 txtSpendingLimitRcptError
chkRJNotProcessed
UltraLabel112 txtAuthorizeStatement
cmbDefaultInvAdjust
picStationOnly19
UltraLabel123 UltraLabel124 UltraLabel125 UltraLabel126 UltraLabel127 UltraLabel128 UltraLabel129 Panel1
UltraLabel144 picStationOnly21
chkDriversLicenseTracking
UltraLabel151 chkDOCNumberTracking
UltraLabel154 picStationOnly22
chkUpgrade
UltraLabel169 UltraLabel170 UltraLabel173 chkAccept1
chkAccept100
chkAccept50
chkAccept20
chkAccept10
chkAccept5
UltraPictureBox1
picStationOnly24
Panel2
txtNotificationSendTo
chkReopenPromptEnabled
UltraLabel205 chkAutoDriveMapping
UltraLabel25 chkEnableHolds
chkVoluntarySavings
nmSavingXFERRes
chkSavingXFERRes
chkFullName
chkAccept2
UltraPictureBox3
chkSinglePersonCounting
UltraLabel248 chkDebitDemoMode
chkScheduledPaymentRefundEnabled
nmDefaultPrivilegeLevel
chkSigSerial
chkEnableTransactionTagging
txtDebitCode
lblDefaultTransactionGridSpan cmbDefaultTransactionGridSpan
lblPPAreaCode txtPPAreaCode
chkPreFillCCAgreement
nmMedSavingsAmount
UltraLabel286 UltraLabel287 UltraLabel288 nmMedSavingsPercent
chkEnableMedicalSavings
chkFirstCallFree
UltraLabel348 Panel4
UltraLabel356 cmbDefaultScheduledPayment
UltraLabel357 chkPagePerPayGrade
chkReversePaygrades
chkPinDisclaimer2
chkPinDisclaimer1
txtPinDisclaimer1
txtPinDisclaimer2
UltraLabel377 UltraLabel378 txtStateRevenueDepartment
chkShowSubmitLineOnAuthForms
UltraLabel412 chkEditSchedulePaymentTotalAmount
UltraLabel419 UltraLabel420 UltraLabel421 txtInfinityDebitEndpoint
Panel5
UltraLabel15 txtGTLVACIEndpoint
chkRequireAdditionalInfo
chkShowDebitResponsibility
chkBRISANEX
chkStripCharactersAfterHyphen
chkIncludeHoldReasons
chkShowSavingsSplit
chkMonthlyFixedRatesEnabled
chkAutoPostOnlyItemsWithin
UltraPictureBox2
lblGolbalSecuity
chkReplaceVolWithMedSavings
chkSubheaderOnPage2
UltraLabel46 lblConfigureAutoHolds")
        Place(UltraTabPageControl2, "Checks", "Checks", "
UltraLabel6 UltraLabel18 cmbCheckPrinter
chkCheckPrintPrompt
cmdCheckDesign
nmCheckFund
nmCheckRes
chkCheckRes
chkCheckFund
chkCheckComment
txtCheckComment
txtCheckReceiptComment
chkCheckReceiptComment
chkCheckAcctInfo
chkCheckDebtOverride
UltraLabel138 lblEditBankAccounts
cmbTrustBankAccount
chkPhoneCheckRestrictions
chkCheckPrintAddress
chkPrintDuplicateCheck
UltraLabel166 txtCheckSignaturePath cmdCheckSignatureBrowse
lblPositivePay
chkSkipRestrictionCheckOnScan
chkCommissaryShowSignature
lblCheckGroups
timPositivePayExport
UltraLabel48 ChkSignaturePad
chkPrintCheckByDefault
chkPrintCheckNumber
UltraLabel246 cmbSavingsCheckPrinter
chkUnclearedChecks
chkReleaseCheckDebtOverride
chkImportACHReimbursements
chkPGPEncryptFile
lblPGPKey txtPGPKey btnPGPAppDataSelector
lblPGPAppData
txtPGPAddData
UltraLabel258 lblTestSignature picStationOnly25
lblSettlementSavings
lblSettlementCash
cmbSettlementSavingsCashDrawers
cmbSettlementCashDrawers
chkPrintReceiptswithBondCheck
chkPrintIndividualBondPaymentReportsWithBondCheck
chkPrintWindowReceiptWithCheck
chkAdvancedBondsDefaultChecked
lblRBCPositivePayHeader
txtRBCPositivePayHeader
lblMinBalanceForCheckRelease nmMinBalanceForCheckRelease
chkSettlementCommentOverride
chkSaveCheckComment
chkSaveCheckNumber
txtCheckLogoImagePath cmdCheckLogoImagePath
UltraLabel364 chkCheckForCountsOnCredit
chkRequireSignatureForProperty
lblACHImportFolder txtACHImportFolder cmdACHImportFolder
chkResidentSignatureLine
chkEnableSecondPropertySignature
chkUseAchSettlements
UltraLabel38 cmbACHSettlementFund
ddlACHPhoneTimeFund
chkCheckMemoCanGrow
lblCheckMemoHeight txtCheckMemoHeight
UltraCheckEditor1
chkHideCheckReceiptCheckNumber
lblWELSALIXBankID txtWELSALIXBankID
chkCalculatePropertyOnRestrictionChecks
pnlPosPayTemplate
chkWebServiceImportACHReimbursements
lblAutoACHSettlementMinutesDelay
chkCheckAddressEntry
cmbPositivePay
chkCheckInsertPayToInfo
nmAutoACHSettlementsMinutesDelay
chkAutomaticACHSettlements
chkPositivePayManualExport
chkUsePositivePayExportFrequency
txtPositivePayExportFrequency")
        Place(UltraTabPageControl3, "Phone", "Phone", "
chkPhoneProductList
chkPhoneInterface
tmMonPhoneStart
tmTuePhoneStart
tmWedPhoneStart
tmThuPhoneStart
tmFriPhoneStart
tmSatPhoneStart
tmMonPhoneStop
tmTuePhoneStop
tmWedPhoneStop
tmThuPhoneStop
tmSatPhoneStop
tmFriPhoneStop
tmSunPhoneStop
tmSunPhoneStart
chkPhoneLogging
lblPhoneLogErase
txtPhoneSiteCode
UltraLabel187 UltraLabel188 txtPhoneServerAddress
UltraLabel189 cmdInstallPhoneService
UltraLabel195 nmPhoneServerPort
chkEnablePhoneTimePurchasing
chkICSPhoneTimeInterface
ddlPhoneFund
UltraLabel190 lblPhoneCardImport
cmbPhoneCardGroups
UltraLabel185 UltraLabel239 txtICSPhoneTimeFolder cmdICSPhoneTimeFolder
txtICSPhoneTimeFTPPassword
txtICSPhoneTimeFTPUser
UltraLabel240 UltraLabel241 UltraLabel242 txtICSPhoneTimeFTPServer
chkICSExportPINs
chkCalbemexDebitCards
lblCalbemexProductFilter txtCalbemexProductFilter
lblGenerateCalbemexPINs
chkSortPhoneCardsByBatch
chkEnablePhoneTimeRefunds
UltraLabel275 UltraLabel276 UltraLabel278 chkCysariaWSInterface
txtCysariaWSEndpoint
txtCysariaUserID
txtCysariaUserKey
chkUsePhoneOrderID
chkEncryptPhoneConnector
chkCysariaXMLEnabled
chkAssignRandomPIN
chkPhoneCreditCardAllowed
chkLatticeDebitTimeEnabled
cmbLatticeExportID
UltraLabel296 cmbLatticeLockdownID
UltraLabel297 txtLatticeSenderID
lblCysariaLOPRestriction
cmbCysariaLOPRestriction
chkInfinityDebitTimeEnabled
chkLatticeCPCPINs
chkPrintPhonePinReportOnAccountOpenReopen
chkGTLICMUseSecurityPINs
UltraLabel349 chkPhoneDepositDemoMode
cmbPhoneDepositProviderFeeFund
UltraLabel272 nmPhoneDepositFee
UltraLabel271 cmbPhoneDepositFeeFund
UltraLabel270 cmbPhoneDepositFund
UltraLabel269 chkPhoneCommissaryOrderingEnabled
chkRequireSecurePasscodes
nmMinimumPasscode
nmDebitTimeTransAmount
UltraLabel31 chkDebitTimeTransactionMaximum
nmDebitTimePeriodLength
UltraLabel33 chkDebitTimePeriodMaximum
nmDebitTimePeriodAmount
chkLatticeDOBSSNPins
UltraLabel1 txtRelianceDebitTimeEndpoint
UltraLabel5 txtRelianceDebitTimeVendorID
chkTALSALIAExcludeBirthdate
chkLatticeUseFinancialInterfaceID
chkLatticeDebitTimeRefund
UltraLabel98 txtLatticeEndPoint
UltraLabel81 chkPhoneFeesSeparate
chkLatticeUseRealtimeInterface
UltraLabel82 txtCalbemexEndPoint
chkCalbemexWebInterface
UltraLabel28 txtPhoneInterfaceEndpoint
chkPhoneAllowInmateCharges
chkTALSALIAExportLocations
chkLatticeCPCDOBandResID
chkLatticeDOBSSNPinsV2
chkPhoneSipTransferEnabled
txtPhoneSipTransferUser
UltraLabel200 txtPhoneSipTransferHost
UltraLabel201 lnkPhoneSipTransferEdit
chkPhoneBasicInformationMenu
chkPhoneListResidentDebt
chkPhoneOnlyBondsOnTransList
chkEnableRenmerenPhoneTimeInterface
chkLatticeSSNAPIN
chkCysariaSendPhotoName
chkPhoneCalbemexPINResetOption
chkEnableFreePhoneTimeFeeByDay
cmbFreePhoneTimeFeeDay
UltraLabel279 chkEnableFreePhoneTimeFeePeriod
UltraLabel9 nmMaxLatticeTransactionID
chkPhoneAllowResidentChangePasscode
chkLatticeNeverSendPIN
chkCSGDebitTimeEnabled
txtIVRResidentCreditCardAddress
UltraLabel39 chkSyvedexDebitTimeEnabled
chkEncryptPhoneConnectorTrafficV2
UltraLabel222 chkCalbemexExport
UltraLabel230 chkPhoneHangup
chkCysariaPhotoIntegrationEnabled
chkLatticeCombineIDPIN
chkLatticeDOCIDExport
chkCalbemexAppendPhoneOrderID
chkCCPhoneBonding
chkCCPhoneDeposits
chkPhoneBondCCAgree
chkCysariaWSAppendPINToPhoneOrderID
chkCysariaDebitTimeFee
nmCysariaDebitTimeFeeAmount
UltraLabel308 nmPhoneOverrideDebtAmount
UltraLabel309 chkEnablePhoneDebtOverrideThreshold
chkGenerateRandomPINOnlyAtBookin
chkGenerateBirthdatePIN
chkBirthdatePINOnReset
cmbCysariaWSPINExport
UltraLabel331 UltraLabel332 txtCTIPhoneInterfacePass
txtCTIPhoneInterfaceUser
chkCTIPhoneInterfaceEnabled
chkCalbemexSCPAppendLocations
chkEnableEdovoDebitInterface
chkEnableDigitalPhoneCards
nmPasscodeLength
UltraLabel42 chkEdovoAlternateRefund
lblEditSyvedexBatchQty
nmSyvedexBatchQty
chkSendCreateUpdateToCalbemex
lblTALSALIADebitTimeWSInterface
UltraLabel80 tmPhoneRosterSyncTime
chkRandomPINOnReset
chkTALSALIADebitTimeEnabled")
        Place(UltraTabPageControl5, "Bonding", "Bonding", "
chkBondingEnable
cmbBondAgencyDefault
chkBondPaymentsPerPage
lblImportBond
lblExportBond
ucBondFee
UltraLabel196 lblBondFeeFund
chkBondFee
UltraLabel198 cmbBondFeeFund
nmBondRes
chkBondRes
nmBondFund
chkBondFund
chkUseBookingKioskWithBonding
UltraLabel281 cmbBondCashDrawer
chkWisconsinBondingCR203
chkIncludeSavingsOnBondPayoff
chkEnableBondSweepReport
chkFaxBondOutNotification
chkAllowZeroDollarNonResidentBonds
chkAllowReleasingWithActiveBonds
UltraLabel52 chkFlexibleAdvancedBonding
chkAllowBondsOnClosedResidents
chkCauseNumberBondPayments
chkFillBondAddress
chkCloseBondsOnRelease
chkBondClosedBeforePay
UltraLabel228 txtBondTemplate cmdBondTemplatePath
chkShowCancelledBondsOnReports
lblVoidBondsForResident
chkCancelledBondsOnBondOutDropdown
UltraLabel325 ucSecondBondFeeAmount
UltraLabel327 UltraLabel328 chkSecondBondFee
chkBondFee1Comment
txtBondFee1Comment
chkBondFee2Comment
txtBondFee2Comment
cmbSecondBondFeeFund")
        Place(UltraTabPageControl6, "Comments", "Comments", "
UltraLabel32 chkDepositComment
chkMoneyCountComment
chkReleaseComment
chkBillingComment
txtBillingComment
txtReleaseComment
txtMoneyCountComment
txtDepositComment
chkCashComment
txtCashDisbComment
chkCashDisbComment
txtFixComment
chkFixComment
txtCashComment
txtMOReceiptComment
chkMOReceiptComment
UltraLabel24 txtSweepComment
chkSweepComment
txtCCComment
chkCCComment picStationOnly20
chkInvoiceComment
txtInvoiceComment picStationOnly17
chkSaveMoneyOrderComment
chkCommentColumnOnRestrictions
chkShowCommentCollections
chkEditScheduledPaymentComments
UltraLabel34 chkRequireManualRestrictionComments
txtReleaseVerbiage
chkEnableReleaseVerbiage
lblEditReleaseVerbiage")
        Place(UltraTabPageControl7, "Receipts", "Receipts", "
cmbReceiptPrinter
nmMoneyCountReceipt
chkMoneyCountReceipt
nmDepositReceipt
chkDepositReceipt
nmMoneyReceiptFund
nmMoneyReceiptRes
chkMoneyReceiptRes
chkMoneyReceiptFund
UltraLabel7 chkWindowReceipt
UltraLabel47 chkReceiptCurrentBalance
nmMaxReceiptBalance
cmdVoidReceipt
chkEasyPickReceipts
chkKioskReceiptPrint
UltraLabel73 cmbReceiptPrintFormat
cmbInventoryReceiptFormat
UltraLabel97 chkINVReceiptGroups
chkINVReceiptPicked
UltraLabel114 chkGroupReleaseIndividualReceipts
UltraLabel116 UltraLabel119 nmIndigentMaxReceipts
chkAutoFillPOReceiptPrices
chkInventoryReceiptCollate
chkPrintPOReceipts
chkPrintPOImportReceipt
chkPrintReceiptAfterATMUnload
UltraLabel20 nmOnsiteCommReceipts
chkOnsiteCommReceipts
chkIndigentIncludeFundReceipts
chkReceiptShowReprint
chkShowZeroIntakeReceipt
chkPrintZeroBalanceReleaseReceipts
chkPrintResidentReopenReceipt
chkPropertyReleaseReceipts
chkMoneyReceiptPrimaryAcctOnly
chkShowInventoryReceiptsEndPage
nmWindowReceiptCount
chkResidentPayrollReceipt
chkEnableMaxReceiptBalance
txtReceiptDisclaimer
chkImmediatelyPrintOffsiteCommissaryReceipts
UltraLabel413 cmbGroupReceiptFund
UltraLabel429 chkShowValueOnPropertyReceipts
chkAllowMultilineProductsOnInvReceipts
chkPrintReceiptOnVerifiedOrder
chkCreditWithWarehouseReceipt
chkUseReceiptPrinterImmediateOnsitePrinting
chkCustomBillingReceipt
grpBillingReceiptSettings
UltraLabel11 txtReceiptPrinterLDN
chkIncludeFailuresOnAllReceiptsReport
chkBlindReceiptHousingLocations
chkEmailNotificationReceiptInfo
UltraLabel17 UltraLabel35 txtMaxOrderVerifyReceiptAge
chkMoneyReceiptsDebtOverride")
        Place(UltraTabPageControl8, "Debt", "Debt && Billing", "
nmBillFund
nmBillRes
chkBillRes
chkBillFund
chkDuplicateBillWarnings
UltraLabel71 UltraLabel72 txtDebtLetterHeader cmdDebtLetterHeader
txtDebtLetterFooter cmdDebtLetterFooter
chkDebtLetterTransactions
chkDebtLetterAtRelease
chkCashDebtOverride
UltraLabel91 chkDebtWriteoff
UltraLabel92 UltraLabel93 UltraLabel90 UltraLabel94 UltraLabel95 nmDebtWriteoffBillDays
nmDebtWriteoffReleaseDays
UltraLabel66 chkIndIgnoreDebtPayments
UltraLabel140 cmbDebtCollectionAgencyFund
chkEnableDebtCollectionExport
UltraLabel145 cmbDebtTransferFormat
UltraLabel146 txtDebtExportFolder cmdDebtExportPath
cmbATMCollectionRestriction
UltraLabel150 cmbATMCollectionFund
UltraLabel171 cmbBillAcceptorPort
UltraLabel172 chkBillAcceptorEnable
chkBillLadingAlphabetize
lblFixFees
chkBillofLadingPageBreaks
UltraLabel212 cmbNoFeeATMFund
chkMandatorySavingsReleaseDebt
chkVoluntarySavingsReleaseDebt
lblFixImportedDebt
chkFullCashDrawerFeeCollection
chkShowSSNBilling
lblMinimumDebt
ucMinDebt
lblPortageDebtExportDaysSinceRelease
lblTRIPDebtExportDays
lblTripToSDC
chkTRIPDebtLetter
cmdTRIPDebtLetter
txtTRIPDebtLetter
chkMonthlyFeeReports
chkEnableFeeIncluded
chkStripLettersFromIDSearch
nmDebtLetterMinDebt
UltraLabel284 chkDebtLetterAddressOnly
chkAutoDebtWriteoffAtRelease
chkMedicalSavingsPayDebtOnRelease
chkDOCOnResidentCollections
lblTRIPDebtOlderThan nmTRIPDebtOlderThan
chkExtraFieldsOnAgingDebtReport
UltraLabel376 chkEnablePaymentPlans
txtPaymentPlanHeaderFile
UltraLabel384 cmbFeeAchFund
UltraLabel385 UltraLabel388 UltraLabel389 UltraLabel390 UltraLabel391 UltraLabel392 UltraLabel393 UltraLabel394 UltraLabel395 UltraLabel396 UltraLabel397 UltraLabel398 UltraLabel399 UltraLabel400 UltraLabel401 txtSecondDebtLetterHeader
chkEnableSecondDebtLetter
nmSecondDebtLetterMinimum
txtThirdDebtLetterFooter cmdThirdDebtLetterFooterFile
txtThirdDebtLetterHeader cmdThirdDebtLetterHeaderFile
chkEnableThirdDebtLetter
txtSecondDebtLetterFooter cmdSecondDebtLetterFooterFile
cmdSecondDebtLetterHeaderFile
nmThirdDebtLetterMinimum
nmThirdDebtLetterCutoff
nmSecondDebtLetterCutoff
chkNewPaymentPlanOnNewDebt
txtAdditionalDebtLetterFTR cmdAdditionalDebtLetterFooterFile
txtAdditionalDebtLetterHDR cmdAdditionalDebtLetterHeaderFile
txtMissingPaymentFooter cmdMissingPaymentFooterFile
txtMissingPaymentHeader cmdMissingPaymentHeaderFile
UltraLabel409 UltraLabel410 UltraLabel411 dtLastRemittanceDate
lblLastRemittanceDateEdit
lblLastRemittanceDate
dtStartOfFirstQuarter
chkShowLocationCollectionReport
chkEnableElectronicMonitoring
UltraLabel422 cmbElectronicMonitoringFund
UltraLabel426 txtElectronicMonitoringLetterFTR
UltraLabel423 txtElectronicMonitoringLetterHDR
UltraLabel424 cmdElectronicMonitoringLetterFooterFile
cmdElectronicMonitoringLetterHeaderFile
cmbSupervisionFund
UltraLabel273 nmProviderFee
chkPaymentPlanUseRTFReport
lblDebtsNewerThanDate
dtTRIPDebtOlderThan
chkTagRemittanceDates
UltraLabel19 cmbNoFeeATMFund2
lblDebtResidentRestriction
cmbDebtExcludeResidentsByRestriction
lblRemitCutOffDateEdit
UltraLabel43 dtRemittCutOffDate
txtSupervisionLetterFTR
UltraLabel83 txtSupervisionLetterHDR cmdSupervisionLetterHeaderFile
UltraLabel84 UltraLabel85 cmdSupervisionLetterFooterFile
UltraLabel86 chkAllowMultipleRemittances
chkDebtLetterOnAutoClose
cmbAutoDebtLetterPrinter
UltraLabel87 chkCollectCommissary
chkPMJExportNewDebt
chkWorkReleasePayDebt
chkEnableReceiveAndBill
cmbFeePaymentFund
UltraLabel256 lblNumberOfFreeFeeDaysPeriod
nmNumberOfFreeFeeDaysPeriod
UltraLabel277 nmNumberOfFreeFeeChargesByDay
UltraLabel274 nmNumberOfFreeFeeChargesPeriod
chkEnableRemitCredits
chkThirdDebtLetterReprinting
chkSecondDebtLetterReprinting
chkEnableDebtCollectionVoids
cmbWorkReleaseFeeFund
nmWRMaxFeePercent
cmbPerDiemFeeFund
txtUnclaimedFundsLetterTemplate cmdUnclaimedFundsLetterTemplate
UltraLabel231 chkTripDebtAttachment
chkATMDisplayAdmitKitDebt
UltraLabel320 UltraLabel321 nmCCFeeMin
lblEditCCFee
txtCCFeePercent
chkEnableDebtPayoffAtForfeiture")
        Place(UltraTabPageControl9, "Commissary", "Commissary", "
chkScanOrderByGroup
chkTaxTransfer
chkSiteInventory
chkInvoiceAccountCache
chkAutoExportOrders
txtProductExportFilename
UltraLabel64 nmNextCustomerInvoice
UltraLabel70 cmdProductGroups
chkAllowZeroOrders
nmProductCodeMax
chkInvoicePrintAfterPost
chkIsWarehouse
cmdTaxRefund
cmbIndigentSalesFund
chkEnableProductFileExport
chkOnsiteProductsOnly
chkPostOnsiteOfsiteSeparate
chkImmediateOnsitePost
lblOnsiteCustomer
cmbOnsiteCustomer
chkCustomerOrderOutOfStockWarning
lblPOContactID
cmbPOContact
UltraLabel191 cmbAutoOrderPost
cmbAutoOrderPostDay
UltraLabel192 tmAutoOrderPostTime
chkOutOfStockReport
chkScheduledOrderPosting
chkCommissaryPostingPrompt
chkAlternatePullSheet
chkDisableBackorderFills
UltraLabel236 chkEnableCraftSales
UltraLabel237 cmbCraftSales
cmdAdmitKits
chkProductSalesByDetails
chkVendorProductUpdatePrice
chkSaveMoneyOrderNumber
chkImmediatelyPrintOnSiteCommissary
chkWarnInvoiceReprint
UltraLabel254 chkPreorderRestrictionOverride
chkAllowZeroDollarOrders
chkFinalizeAfterImmediateOnsitePost
chkTaxAdmitKits
chkHousingGridPreordersOnly
chkUpdateTrackFlagOnVendorProductImport
nmInvoiceReference
UltraLabel367 lblCommissary1CustomerCode
lblEditInvoiceReference
txtCommissary1CustomerCode
txtInvoiceExportFolder btnInvoiceExportFolder
lblInvoiceExportDirectory
nmPullSheetLocationFilter
chkEnableCommissaryInvoiceEmails
txtCommissaryInvoiceSendTo
UltraLabel402 cmbCommissaryInvoiceEmailDay
chkTFOrderIOPad4DigitItemCodes
chkEnableInventoryCountReasons
UltraLabel21 chkPostForOnsiteCustomerOnly
chkAutoImportCustomerOrders
chkPlayBalanceOnMainMenu
chkPostOnlyRestrictionOnInvoices
chkVerifyOrdersOldFunctionality
UltraLabel29 txtExportVendorCode
chkResidentTaxBySubtotal
cmbTimedProductFund
chkShowBinLocInPlaceOfStockLoc
chkSendOnsiteProductsToKiosk
UltraLabel210 chkUseCustomTaxHeader
txtCustomTaxHeader
UltraLabel224 nmMinimumOrderRequirement
chkDeletePreordersCustomerChange
chkCustomerInvoiceIncludesCredits
UltraLabel302 txtInvoiceLogoPath cmdAddLogo
chkAllowSitePriceOnWebEnabled
lblConfigureCashlessProductImport
chkDisableOnsiteIndigentPosting
chkKioskMenuRestrictions
cmbWebVendPricelistAutocalcMethod
UltraLabel36 txtProductCacheSize
chkOutofStockonMenu
cmbSaleFund
nmNonCommissaryBalance
chkStockLocationsOnPOReport
UltraLabel339 cmbNumTaxRates
chkEstimateTaxOnCommissionsReports
txtWebCommissaryCCCode
UltraLabel49 tmVendingPostTime
UltraLabel50 UltraLabel57 nmProductCacheDuration")
        Place(UltraTabPageControl10, "Kiosk", "Kiosk && Devices", "
cmbScanPort
UltraLabel44 cmbCashDrawers
lblCashDrawerEdit
UltraLabel121 cmbPettyCashDrawer
UltraLabel122 cmbCashDisbursementDrawer
chkCashDrawerSaveWarning
chkCloseCashDrawersDaily
chkOldATMUnload
chkCoinAcceptorEnable
UltraLabel180 chkBookingKioskEnable
chkCoinAcceptorReverse
UltraLabel186 cmbKioskCashDrawer
chkDefaultDepositCashDrawerAll
cmdInstallBookingService
chkKioskProcessWithService
cmbSavingsCashDrawer
txtPortageExportIDNumber
lblPortageExportID
cmbATMAccountFlagRestriction
ucPortageExportDaysSinceRelease
UltraLabel262 nmKioskPort
chkAutoCloseBookingKioskDrawers
chkDisplayBookingID
UltraLabel295 cmbWorkReleaseCashDrawer
chkCashDrawerPrevTransSeperate
chkCashDrawerTransCount
UltraLabel351 UltraLabel352 txtDRABEVOWebPortalSubID
chkDRABEVOWebPortalInterface
UltraLabel371 txtGTLICMPinPortalSystemID
chkGTLICMPinPortalInterface
lblSmartCardOptions
chkAutoCloseATMCashDrawers
chkEnableCashDrawerStashes
chkSavingsDrawerSameAsUserDrawer
cmbPreBookingFund
UltraLabel10 chkCashOnlyPreBooking
chkPreBookingEnabled
chkEnableBookingIdOnResidentSearch
cmbCoinAcceptorPort
lblCoinPort
cmbCoinType
chkCashDrawerDepositBreakdown
chkRequireBookingID
chkATMTransactionPictureWS
UltraLabel45 RemoteBookingKioskID
EnableRemoteBooking")
        Place(UltraTabPageControl11, "Scanning", "Scanning", "
UltraLabel26 nmScanApp
chkScanSelectStacker
chkScanEnabled
UltraLabel27 cmdScanConfigure
chkAdvScanSearch
chkScanDiagnostics
UltraLabel103 chkScanToFile
UltraLabel104 txtScanPath cmdScanPath
chkScanFromFile
cmbScanFormat
chkDebitCardBarcodeScanner")
        Place(UltraTabPageControl12, "Release", "Release && Work", "
nmReleaseFund
nmReleaseRes
chkReleaseRes
chkReleaseFund
UltraLabel56 UltraLabel55 chkRJIndigent
nmRJIndigentBalance
nmIndigentBalance
UltraLabel67 UltraLabel68 UltraLabel69 nmIndigentDays
chkPerDiemEnable
UltraLabel74 UltraLabel75 UltraLabel76 nmIndigentCommDays
UltraLabel77 nmIndigentBookInDays
nmIndigentNMEndDay
nmIndigentNMStartDay
UltraLabel111 chkIndigentItemPurchases
UltraLabel113 cmbGroupReleaseFund
chkCloseResidentsDaily
UltraLabel120 cmdMassClose
chkAlternateIndigentReport picStationOnly18
UltraLabel139 chkPerDiemUseEndDate
UltraLabel141 chkEnforceMinBalRelease
UltraLabel203 UltraLabel204 cmbPayrollMethod
UltraLabel53 cmbPayrollDeduction
chkSavingsPayrollOnly
chkIndigentBalanceMandatorySavings
chkIndigentIncludeVoluntarySavings
chkScheduledRelease
UltraLabel249 chkScheduledPaymentRefundIncludeReleaseDate
UltraLabel250 UltraLabel252 nmMaxDebitRelease
chkPropertyReleaseWarning
chkShowUnpaidPayrollSavings
UltraLabel257 cmbDefaultReleaseType
chkEnableReleaseDisposition
chkWorkSignoutGrossAmount
chkWorkSignouts24HourTime
nmIndigentMaxBalanceDays
nmAltIndigentMaxBalanceDays
UltraLabel346 UltraLabel347 nmAltIndigentBalanceMaxPeriod
chkRequirePayrollBeforeRelease
chkDisableTransactionsClosedAccounts
chkWriteOffTaggedTransOnRelease
lblLessthanMinBalanceRelease cmbLessthanMinBalanceRelease
UltraLabel405 UltraLabel408 nmAlternateIndigentBookinDays
chkRemoveRestrictionsOnRelease
chkICSWebServiceReattemptFailedReleases
chkEnableBarcodePayrollAssignment
UltraLabel197 lblBarcodePayrollConfig
chkWorkReleaseDeductionsEnabled
chkWorkReleaseSimplePaychecks
UltraLabel303 cmbIndigentRestriction
chkUseOnlyIndigentRestriction
chkEnablePaychecksClosedResidents
UltraLabel213 UltraLabel214 UltraLabel215 nmWRPerDiemRate
UltraLabel218 nmMinReleaseBalance
UltraLabel219 nmPerDiemSelfRate
lblResidentWorkerFund cmbResidentWorkerFund
chkRemoveSSNDOBFromPerDiemReport
nmAltIndigentBalance
UltraLabel341 UltraLabel342 UltraLabel343 UltraLabel344 UltraLabel345 nmIndigentMaxBalancePeriod
chkPMJAutoAtRelease")
        Place(UltraTabPageControl13, "Funds", "Funds", "
nmVoidFund
nmOpenFund
chkVoidFund
UltraLabel8 chkOpenFund
cmbSweepFund
chkRJRestrictions
chkRJLowBalance
chkRestrictionIncludeCredits
chkCreditCardEnable
chkAutoExportCredits
cmdAccountAdjust
chkSavingsAccounts
cmbGiftCardFund
txtLowBalanceRcptError
cmbForfeitureFund
chkOneClickDeposit
UltraLabel167 chkDepositBreakdown
chkCCReaderPresent
UltraLabel168 txtCreditCardSiteCode
chkCreditCardDemoMode
chkPlayActualBalance
cmbGeneralFund
UltraLabel232 cmbOverShortFund
cmbWeeklyRestriction
lblDebitFund cmbDebitFund
lblDebitFundEdit
chkDebitCardsEnabled
chkEnableAgencyTracking
chkManualPostingByRestriction
chkPostingRestrictionOverride
chkPrintAccountForfeiture
chkAccountForfeitureVisible
chkRestrictionRemoveAssignByDate
chkCreditCardReaderEncrypted
chkSelfAgency
UltraLabel285 cmbCCStorageGroup
chkPayoffIgnoresMinBalance
chkDisplaySpendableBalanceonResidentBalanceDetails
chkTelmateWSDebitTransfersEnabled
UltraLabel403 cmbAltIndRestriction
txtMaxCardsAllowed
chkEnableFundSweepbyDate
chkEnablePaymentsOverrideFundThreshold
cmdCreditReasons
chkUseCreditReasons
UltraLabel255 cmbCallingRestriction
chkIncludeFundsInInstitution
chkWVWithholdingsOnDepositsEnabled
chkEnableCertificateOfAccount
chkHomeWAVWSDebitTransferEnabled
UltraLabel181 UltraLabel223 chkManualMoneyInput
chkShowBalance
chkMoneyAddInterface
lblPrimaryResidentRestriction cmbPrimaryResidentRestriction
chkAgencySelect
UltraLabel307 cmbCommissionFund
UltraLabel340 cmbAltIndBalPaymentFund
cmbPMJAutoTransferFromFund
tmAutoCreditPostTime
UltraLabel54 cmbAutoCreditPostDay
UltraLabel51 cmbAutoCreditPost")
        Place(UltraTabPageControl16, "Interfaces", "Interfaces", "
cmbExportFormat
UltraLabel63 txtCustImportFolder cmdCustImportFolder
UltraLabel115 chkPromptResidentImports
chkImportStatement
UltraLabel193 UltraLabel194 chkEmailNotification
txtResidentPhotoFolder cmdResidentPhotoFolder
txtAutoDriveMappingPath
chkTelerusInterface
chkCysaRiaInterface
chkICSExportLocations
chkEnableRentanexInterface
chkLANVAVIOWSInterface
chkNCICWSInterfaceEnabled
chkGTLVACIInterface
chkGTLVACIExportInmates
chkGTLVACIImportPins
UltraLabel358 UltraLabel359 txtTelmateWSDebitPass
UltraLabel360 txtTelmateWSDebitUserName
UltraLabel361 txtTelmateWSDebitEndpoint
chkFirstCitizensPreventWeekendExport
lblTelerusExportFrequency nmTelerusExportfrequency
UltraLabel16 txtICSExternalSiteID
chkEnableRelianceDebitInterface
UltraLabel79 lblPPExportFolder
txtPPExportFolder cmdPPExportPath
chkEnableLegacyInmateService
chkICSWebServiceExportSSNAsPin
chkICSWebServiceExportPins
chkEnableICSWebServiceInterface
chkICSWebServiceExportLocations
UltraLabel101 txtPartnerSupportEmail
chkEnableAutoExport
txtTransactionPicturePath cmdTransactionPicturePath
chkICSSyncEnabled
chkRenmerenUseFinancialInterfaceID
chkTurnkeyWSDebitInterfaceEnabled
chkComAppWSDebitInterfaceEnabled
lnkConfigureDataExport
chkCSGDebitInterfaceSyncResidentsEnabled
UltraLabel216 UltraLabel217 txtICSExportFolder cmdICSExportFolder
UltraLabel220 UltraLabel221 nmICSEnforcerIDLength
chkICSEnforcer
UltraLabel229 txtExportSiteCode
chkICSExportSSN
chkUserImportToUpdateRecords
chkAllowSharedFolders
lblExportFrequency
UltraLabel41 chkAutoPostOnlyWithinSkipWeb
lnkEditWebCommCCCode
chkEnforceFullBatchImport")
        Place(UltraTabPageControl18, "Security", "Security", "
UltraLabel130 txtWindowsUser
txtWindowsDomain
txtWindowsPassword
UltraLabel134 UltraLabel135 UltraLabel136 lblWindowsLogonTest
chkDebugLog
UltraLabel233 txtAutoDriveMappingPassword
txtAutoDriveMappingUser
txtActiveDirectoryDomain
UltraLabel293 UltraLabel294 cmbLoginTypes
lblRALSAVIAUserID
lblRALSAVIAPassword
txtRALSAVIAPassword
txtRALSAVIAUsername
txtInfinityDebitPassword
txtInfinityDebitUserID
chkEnableUserAssignedEntities
UltraLabel22 chkDRABEVOAddSecurityPins
txtLogDirectory cmdLogDirectory
chkPermissionPrinting
chkEnableVisitationLog")
        Place(UltraTabPageControl19, "Printing", "Printing && Reports", "
UltraLabel30 txtMainImageFilename cmdMainImageSelect
chkhasTransportPrinter
txtReportFooter
UltraLabel142 txtReportFooterSize
cmbDefaultPrinter
nmLogoffMinutes
chkAltHousingReport
txtCustomHeaderImage cmdCustomHeaderImage
chkPrintWithPDF
chkShowPrinterToggle
chkISBAReporting
chkMicrPrinting
chkPrintResidentIDOnPinReport
chkIncludeSeparatePicklistReports
chkUsePrintingLock
lblLogoError
chkPrintLogging
nmEpsonPrintDelay
UltraLabel12 chkEnableVarianceReports
chkPrintSummaryReport")
        Place(UltraTabPageControl20, "Residents", "Residents", "
UltraLabel2 nmResIDDigits
UltraLabel3 nmResIDMinDigits
nmLocationFields
UltraLabel4 chkGenderTrack
UltraLabel23 cmbResIDFormat
chkAdvEntrySearch
chkBirthdayTrack
chkResInactiveSearch
chkAddressTrack
chkNonnumericResidentIDs
UltraLabel109 cmbResSearchFormat
chkResidentAutoID
UltraLabel143 chkPredefinedLocations
lnkEditLocations
chkAlternateAddressEntry
chkResidentSSNTracking
UltraLabel202 chkEnableResidentPhotos
chkRes2Location
chkFederalIDTracking
cmbLocation1
UltraLabel245 txtLocation1
chkRestitutionWriteOff
chkShowFedID
chkBalByLocation
UltraLabel290 txtDRABEVOSystemID
chkTrackOPUSID
chkTrackMiscIDUsingDOCNumber
UltraLabel353 txtGTLVACISystemID
UltraLabel354 txtGTLVACIDepReason
nmMaxJobsPerInmate
chkReverseAdvancedSearchOnEntry
UltraLabel379 chkGTLICMUseEnforcerIDLength
UltraLabel431 txtPropertyDisclaimer2
chkPropertyDisclaimer2Enabled
chkPropertyDisclaimer1Enabled
txtPropertyDisclaimer1
nmProviderIDOverride
UltraLabel14 UcGTLVACIIDLength
chkGTLVACIResidentIDPaddingEnabled
lblPMJFacilityID txtPMJFacilityID
chkPMJIncludeFacilityID
cmbResidentWristbandIDType
chkInmateVisitationInformation
chkSetFocusToResidentFindAfterTransaction
chkUseDOBAndNewDOCIDFields
UltraLabel40 lnkResetAllInmatePins")
        Place(UltraTabPageControl22, "Site", "Site", "
chkRJSiteSpending
UltraLabel60 cmdDailyEvents
UltraLabel61 UltraLabel62 ucSiteContacts
chkIndUseCalendarDays
chkEnableEntityHistory
chkOffenseDateMandatory
txtPastDueDays cmdPaymentPlanHeaderFile
chkDisableEventViewer
chkScheduledPaymentDates
UltraLabel174 UltraLabel175 txtExcludedSiteCodes
chkPMJAllowMissingContactInfo
UltraLabel289 nmPreferredDaysInMonth
lblPreferredDaysInMonthEdit
chkForceAutomaticSiteCodes
chkEnableAutomaticSiteCodes")

        ' The search, history, priority and facility links, and the form's buttons.
        Dim x As Integer = 8
        For Each c As Control In New Control() {txtSearch, cmdSearch, lblHistory, cmdEditPriorities, lblFacilityName, lblFacilityEdit}
            SizeFor(c, c, False)
            c.Width = If(c Is cmdSearch, 26, If(c Is txtSearch, 180, 140))
            c.Location = New Point(x, 686)
            c.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
            Controls.Add(c)
            x += c.Width + 6
        Next
        cmdSearch.Text = ""
        x = 1132
        For Each c As Control In New Control() {CmdClose, cmdSave, cmdHelp}
            c.Text = Humanize(c.Name)
            c.Size = New Size(100, 28)
            x -= 108
            c.Location = New Point(x, 686)
            c.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
            Controls.Add(c)
        Next
        ' Master images of the priority, station-only and search markers: never shown themselves.
        For Each c As Control In New Control() {picPriorityGlobalMaster, picPriorityFacilityMaster, picPriorityStationMaster, picPriorityUserMaster, picPriorityNoneMaster, picStationOnlyMaster, picSearch}
            c.Size = New Size(16, 16)
            c.Visible = False
            Controls.Add(c)
        Next
        LockEditedFields()
        ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Puts the rows on Page (two columns on a tab page, one in a group) and, for a tab page, adds
    ''' its tab under Key. A row's main control is its first one that is not a label; the labels
    ''' before it are its caption (a plain label is made when an input has none).
    ''' </summary>
    Private Sub Place(Page As Control, Key As String, Caption As String, Rows As String)
        ' Splitting on both CR and LF and dropping empties removes the leading newline and CRLF
        ' pairs, so "\r\nA B\r\nC" gives {"A B", "C"}.
        Dim lines As String() = Rows.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        ' A page splits its rows over two columns: 5 rows gives Ceiling(2.5) = 3, so rows 0–2 go
        ' left and 3–4 go right. The Max keeps the divisor at least 1 when there are no rows.
        Dim perColumn As Integer = Math.Max(1, CInt(Math.Ceiling(lines.Length / If(Key Is Nothing, 1, 2))))
        Dim top As Integer = If(Key Is Nothing, 20, 8)
        Dim y As Integer = top
        Dim bottom As Integer = top
        For i As Integer = 0 To lines.Length - 1
            If i Mod perColumn = 0 Then y = top
            ' Any name that is not a key in _layoutControls throws KeyNotFoundException.
            Dim row As List(Of Control) = lines(i).Split(" "c).Select(Function(n) _layoutControls(n)).ToList()
            ' In "UltraLabel58 UltraLabel59 nmSavingsAmount" the main control is nmSavingsAmount
            ' and captions is 2. If a row holds only labels, its last label is the main control.
            Dim main As Control = If(row.FirstOrDefault(Function(c) Not IsLabel(c)), row.Last())
            Dim captions As Integer = row.IndexOf(main)
            If captions = 0 AndAlso IsInput(main) Then
                row.Insert(0, New Label With {.Text = Humanize(main.Name) & ":", .Size = New Size(200, 20)})
                captions = 1
            End If
            ' The second column starts at x = 558.
            Dim x As Integer = 8 + (i \ perColumn) * 550
            Dim height As Integer = 0
            For Each c As Control In row
                SizeFor(c, main, row.IndexOf(c) < captions)
                c.Location = New Point(x, y)
                Page.Controls.Add(c)
                ' A caption with zero width takes no space, so the next control starts at the same
                ' x.
                If c.Width > 0 Then x += c.Width + 4
                height = Math.Max(height, c.Height)
            Next
            y += height + 6
            bottom = Math.Max(bottom, y)
        Next
        If Key Is Nothing Then
            ' A group is sized to its content. SizeFor never resizes a GroupBox or a filled Panel,
            ' so this size holds when the page places it.
            Page.Size = New Size(530, bottom + 4)
        Else
            Dim tab As New UltraTab(Key) With {.Text = Caption}
            UltraTabControl1.Tabs.AddRange({tab})
            tab.TabPage = CType(Page, UltraTabPageControl)
            ' Pages scroll when their rows run past the tab height.
            CType(Page, ScrollableControl).AutoScroll = True
        End If
    End Sub

    Private Shared Function IsLabel(c As Control) As Boolean
        Return TypeOf c Is Infragistics.Win.Misc.UltraLabel OrElse TypeOf c Is Label
    End Function

    Private Shared Function IsInput(c As Control) As Boolean
        Return TypeOf c Is Infragistics.Win.UltraWinEditors.UltraTextEditor OrElse TypeOf c Is Infragistics.Win.UltraWinEditors.UltraComboEditor OrElse TypeOf c Is Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit OrElse TypeOf c Is Infragistics.Win.UltraWinSchedule.UltraCalendarCombo OrElse TypeOf c Is TextBox
    End Function

    ''' <summary>Size and text of a control by its type; a row's first unnamed caption names its main control.</summary>
    Private Sub SizeFor(c As Control, main As Control, Caption As Boolean)
        ' The first true case wins, so caption labels are never sized as ordinary labels.
        Select Case True
            Case Caption
                ' A named label captions itself: "lblPPAreaCode" gives "PP Area Code:". Only the
                ' first blank numbered label for an input main takes the main's name.
                If c.Text = "" AndAlso Not Regex.IsMatch(c.Name, "^(UltraLabel|Label)\d+$") Then
                    c.Text = Humanize(c.Name) & ":"
                ElseIf c.Text = "" AndAlso (IsInput(main) OrElse TypeOf main Is ucIntegerEdit) AndAlso _captioned.Add(main) Then
                    c.Text = Humanize(main.Name) & ":"
                End If
                ' Blank captions get zero width.
                c.Size = New Size(If(c.Text = "", 0, 200), 20)
            Case IsLabel(c)
                c.Text = Humanize(c.Name)
                c.Size = New Size(300, 20)
                If c.Name.StartsWith("lnk") OrElse c.Name.EndsWith("Edit") Then c.ForeColor = Color.Blue : c.Cursor = Cursors.Hand
            Case TypeOf c Is Infragistics.Win.UltraWinEditors.UltraCheckEditor
                c.Text = Humanize(c.Name)
                ' A check editor that is not the main control is narrow.
                c.Size = New Size(If(c Is main, 360, 24), 20)
            Case TypeOf c Is Infragistics.Win.Misc.UltraButton
                ' A button after the main control becomes a "..." browse button, as in
                ' "txtScanPath cmdScanPath".
                c.Text = If(c Is main, Humanize(c.Name), "...")
                c.Size = New Size(If(c Is main, 200, 26), 22)
            Case TypeOf c Is Infragistics.Win.UltraWinEditors.UltraComboEditor
                c.Size = New Size(220, 22)
            Case TypeOf c Is ucIntegerEdit, TypeOf c Is Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
                c.Size = New Size(90, 22)
            Case TypeOf c Is Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
                c.Size = New Size(130, 22)
            Case TypeOf c Is Infragistics.Win.UltraWinEditors.UltraPictureBox
                c.Size = New Size(16, 16)
            Case TypeOf c Is ucContactList
                c.Size = New Size(530, 220)
            Case TypeOf c Is GroupBox
                c.Text = Humanize(c.Name)
            Case TypeOf c Is Panel
                ' An empty panel becomes a 2-pixel separator line.
                If c.Controls.Count = 0 Then c.Size = New Size(530, 2) : c.BackColor = SystemColors.ControlDark
            Case Else
                c.Size = New Size(260, 22)
        End Select
    End Sub

    ''' <summary>"chkEnableHolds" gives "Enable Holds".</summary>
    Private Shared Function Humanize(Name As String) As String
        ' IgnoreCase also lets the lookahead accept lowercase, so "chkhasTransportPrinter" gives
        ' "has Transport Printer".
        Dim s As String = Regex.Replace(Name, "^(chk|cmb|cmd|btn|txt|nm|lbl|lnk|tm|tim|dt|ddl|pic|grp|pnl|uc)(?=[A-Z0-9])", "", RegexOptions.IgnoreCase)
        ' Spaces go before an upper-case letter that follows a lower-case letter or digit, and
        ' inside capital runs: "PPAreaCode" becomes "PP Area Code".
        Return Regex.Replace(s, "(?<=[a-z0-9])(?=[A-Z])|(?<=[A-Z])(?=[A-Z][a-z])", " ")
    End Function

    Private Sub CloseForm()
        Me.Close()
    End Sub

End Class
