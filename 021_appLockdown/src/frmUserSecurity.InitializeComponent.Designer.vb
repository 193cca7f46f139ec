Partial Class frmUserSecurity
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkViewClosedAccounts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMassCommissaryCredit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCollectionAgencyDebtTransfer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAbandonedAccountForfeitures = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkUnstashTransactions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkStashTransactions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOffsiteWebCreditPosting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWorkRelease = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPropertyOverrides = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkManagePropertyKits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel31 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel30 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkOffsiteOrderEntry = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOffsiteOrderPosting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOnsiteCreditEntry = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOnsiteCreditPosting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResIDEdit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentToResidentBilling = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDebitCards = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkACHMoneyReceipt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkViewCheckbook = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPayrollJobEdit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkChangeCheckNumber = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPayrollPay = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPayrollEdit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSavingsTransfers = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkATMMoneyCount = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkScheduledPayments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDebtWriteOff = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkReleaseChecks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFundReceiveMoney = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbAccessLevel = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkAdmin = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkUserEdit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProgramOptions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkImportExport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRestrictions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCashDrawer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOnsiteOrderEntry = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOnsiteOrderPosting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOffsiteCreditEntry = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOffsiteCreditPosting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFixAnyTransaction = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkResidentView = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkATMManagement = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkCreditCards = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkChecks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkFundBilling = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkReceiveMoney = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCashDisburse = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFundCashDisburse = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRelease = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSiteFunds = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFundSweep = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCheckReconcile = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFixMyTransactions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDeposits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentEdit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMoneyCount = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFundChecks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBilling = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel32 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkBondRefund = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBondRemoval = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBondViewing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBondAgencyEditing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel26 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkBondEditing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBondPayments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel23 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkPickerTracking = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvCreateProducts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInventoryReorderPoints = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkINVCustomerPricesImport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVerifyOrders = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvVendors = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvCustomerInvoiceReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvCustomerPricesUI = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvCustomerOrderUI = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvSalesReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvTransactionReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvInventoryAdjustments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvPurchaseOrders = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvInventoryReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkInvCustomerEditUI = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkInvProductEditingUI = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSiteInventory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel22 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.picWatermark = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraLabel25 = New Infragistics.Win.Misc.UltraLabel()
        Me.clbGroups = New System.Windows.Forms.CheckedListBox()
        Me.UltraLabel24 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkAuthenticationAuditReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel38 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkEditVendingMachines = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEditVendingLocations = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel37 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkPreBookingDisburse = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPreBookingVoid = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPreBooking = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel36 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel35 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSettlements = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRemoveHolds = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCreateHolds = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel33 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel34 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkEditWRDeductionRules = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkGiftCardVoid = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEnableHelpMenu = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAutoTransWaivers = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEditElectronicMonitoring = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEditAssignedInmateUsers = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkViewElectronicMonitoringReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTagTransactions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPhonePinReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkResidentReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOrderReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFinancialReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTransactionReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkBookingIDEditing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResetPhonePIN = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTagEdit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkChangeOwnPassword = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkPerDiem = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkModifyInmatesOnVisits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisitSignInOverride = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisitSignOut = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVoidedVisitReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisitingReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisitorReports = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisitVoid = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisitEditing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisitView = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisitorEditing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel29 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel28 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkVisitorView = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel27 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraLabel39 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkWRDebitCards = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.chkViewClosedAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMassCommissaryCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCollectionAgencyDebtTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAbandonedAccountForfeitures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnstashTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStashTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOffsiteWebCreditPosting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkRelease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPropertyOverrides, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkManagePropertyKits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOffsiteOrderEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOffsiteOrderPosting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnsiteCreditEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnsiteCreditPosting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResIDEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentToResidentBilling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebitCards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkACHMoneyReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkViewCheckbook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayrollJobEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChangeCheckNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayrollPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayrollEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSavingsTransfers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkATMMoneyCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkScheduledPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebtWriteOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReleaseChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFundReceiveMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAccessLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAdmin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProgramOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkImportExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashDrawer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnsiteOrderEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnsiteOrderPosting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOffsiteCreditEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOffsiteCreditPosting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFixAnyTransaction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkATMManagement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCreditCards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFundBilling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReceiveMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashDisburse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFundCashDisburse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRelease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSiteFunds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFundSweep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCheckReconcile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFixMyTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMoneyCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFundChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBilling, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.chkBondRefund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBondRemoval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBondViewing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBondAgencyEditing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBondEditing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBondPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.chkPickerTracking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvCreateProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInventoryReorderPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkINVCustomerPricesImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVerifyOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvCustomerInvoiceReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvCustomerPricesUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvCustomerOrderUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvSalesReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvTransactionReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvInventoryAdjustments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvPurchaseOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvInventoryReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvCustomerEditUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvProductEditingUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSiteInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.chkAuthenticationAuditReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEditVendingMachines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEditVendingLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPreBookingDisburse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPreBookingVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPreBooking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSettlements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRemoveHolds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCreateHolds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEditWRDeductionRules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGiftCardVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEnableHelpMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoTransWaivers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEditElectronicMonitoring, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEditAssignedInmateUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkViewElectronicMonitoringReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTagTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPhonePinReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOrderReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFinancialReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTransactionReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBookingIDEditing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResetPhonePIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTagEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChangeOwnPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPerDiem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.chkModifyInmatesOnVisits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitSignInOverride, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitSignOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVoidedVisitReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitingReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitorReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitEditing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitorEditing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitorView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.chkWRDebitCards, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.chkWRDebitCards)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel39)
        Me.UltraTabPageControl10.Controls.Add(Me.chkViewClosedAccounts)
        Me.UltraTabPageControl10.Controls.Add(Me.chkMassCommissaryCredit)
        Me.UltraTabPageControl10.Controls.Add(Me.chkCollectionAgencyDebtTransfer)
        Me.UltraTabPageControl10.Controls.Add(Me.chkAbandonedAccountForfeitures)
        Me.UltraTabPageControl10.Controls.Add(Me.chkUnstashTransactions)
        Me.UltraTabPageControl10.Controls.Add(Me.chkStashTransactions)
        Me.UltraTabPageControl10.Controls.Add(Me.chkOffsiteWebCreditPosting)
        Me.UltraTabPageControl10.Controls.Add(Me.chkWorkRelease)
        Me.UltraTabPageControl10.Controls.Add(Me.chkPropertyOverrides)
        Me.UltraTabPageControl10.Controls.Add(Me.chkManagePropertyKits)
        Me.UltraTabPageControl10.Controls.Add(Me.chkProperty)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel31)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel30)
        Me.UltraTabPageControl10.Controls.Add(Me.chkOffsiteOrderEntry)
        Me.UltraTabPageControl10.Controls.Add(Me.chkOffsiteOrderPosting)
        Me.UltraTabPageControl10.Controls.Add(Me.chkOnsiteCreditEntry)
        Me.UltraTabPageControl10.Controls.Add(Me.chkOnsiteCreditPosting)
        Me.UltraTabPageControl10.Controls.Add(Me.chkResIDEdit)
        Me.UltraTabPageControl10.Controls.Add(Me.chkResidentToResidentBilling)
        Me.UltraTabPageControl10.Controls.Add(Me.chkDebitCards)
        Me.UltraTabPageControl10.Controls.Add(Me.chkACHMoneyReceipt)
        Me.UltraTabPageControl10.Controls.Add(Me.chkViewCheckbook)
        Me.UltraTabPageControl10.Controls.Add(Me.chkPayrollJobEdit)
        Me.UltraTabPageControl10.Controls.Add(Me.chkChangeCheckNumber)
        Me.UltraTabPageControl10.Controls.Add(Me.chkPayrollPay)
        Me.UltraTabPageControl10.Controls.Add(Me.chkPayrollEdit)
        Me.UltraTabPageControl10.Controls.Add(Me.chkSavingsTransfers)
        Me.UltraTabPageControl10.Controls.Add(Me.chkATMMoneyCount)
        Me.UltraTabPageControl10.Controls.Add(Me.chkScheduledPayments)
        Me.UltraTabPageControl10.Controls.Add(Me.chkDebtWriteOff)
        Me.UltraTabPageControl10.Controls.Add(Me.chkReleaseChecks)
        Me.UltraTabPageControl10.Controls.Add(Me.chkFundReceiveMoney)
        Me.UltraTabPageControl10.Controls.Add(Me.cmbAccessLevel)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl10.Controls.Add(Me.chkAdmin)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl10.Controls.Add(Me.chkUserEdit)
        Me.UltraTabPageControl10.Controls.Add(Me.chkProgramOptions)
        Me.UltraTabPageControl10.Controls.Add(Me.chkImportExport)
        Me.UltraTabPageControl10.Controls.Add(Me.chkRestrictions)
        Me.UltraTabPageControl10.Controls.Add(Me.chkCashDrawer)
        Me.UltraTabPageControl10.Controls.Add(Me.chkOnsiteOrderEntry)
        Me.UltraTabPageControl10.Controls.Add(Me.chkOnsiteOrderPosting)
        Me.UltraTabPageControl10.Controls.Add(Me.chkOffsiteCreditEntry)
        Me.UltraTabPageControl10.Controls.Add(Me.chkOffsiteCreditPosting)
        Me.UltraTabPageControl10.Controls.Add(Me.chkFixAnyTransaction)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl10.Controls.Add(Me.chkResidentView)
        Me.UltraTabPageControl10.Controls.Add(Me.chkATMManagement)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl10.Controls.Add(Me.chkCreditCards)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel15)
        Me.UltraTabPageControl10.Controls.Add(Me.chkChecks)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel16)
        Me.UltraTabPageControl10.Controls.Add(Me.chkFundBilling)
        Me.UltraTabPageControl10.Controls.Add(Me.chkReceiveMoney)
        Me.UltraTabPageControl10.Controls.Add(Me.chkCashDisburse)
        Me.UltraTabPageControl10.Controls.Add(Me.chkFundCashDisburse)
        Me.UltraTabPageControl10.Controls.Add(Me.chkRelease)
        Me.UltraTabPageControl10.Controls.Add(Me.chkSiteFunds)
        Me.UltraTabPageControl10.Controls.Add(Me.chkFundSweep)
        Me.UltraTabPageControl10.Controls.Add(Me.chkCheckReconcile)
        Me.UltraTabPageControl10.Controls.Add(Me.chkFixMyTransactions)
        Me.UltraTabPageControl10.Controls.Add(Me.chkDeposits)
        Me.UltraTabPageControl10.Controls.Add(Me.chkResidentEdit)
        Me.UltraTabPageControl10.Controls.Add(Me.chkMoneyCount)
        Me.UltraTabPageControl10.Controls.Add(Me.chkFundChecks)
        Me.UltraTabPageControl10.Controls.Add(Me.chkBilling)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel32)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(1, 24)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(776, 498)
        '
        'chkViewClosedAccounts
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 11.0!
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkViewClosedAccounts.Appearance = Appearance1
        Me.chkViewClosedAccounts.BackColor = System.Drawing.Color.White
        Me.chkViewClosedAccounts.BackColorInternal = System.Drawing.Color.White
        Me.chkViewClosedAccounts.Location = New System.Drawing.Point(288, 217)
        Me.chkViewClosedAccounts.Name = "chkViewClosedAccounts"
        Me.chkViewClosedAccounts.Size = New System.Drawing.Size(192, 20)
        Me.chkViewClosedAccounts.TabIndex = 345
        Me.chkViewClosedAccounts.Text = "View Closed Accounts"
        '
        'chkMassCommissaryCredit
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 11.0!
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkMassCommissaryCredit.Appearance = Appearance2
        Me.chkMassCommissaryCredit.BackColor = System.Drawing.Color.White
        Me.chkMassCommissaryCredit.BackColorInternal = System.Drawing.Color.White
        Me.chkMassCommissaryCredit.Location = New System.Drawing.Point(32, 448)
        Me.chkMassCommissaryCredit.Name = "chkMassCommissaryCredit"
        Me.chkMassCommissaryCredit.Size = New System.Drawing.Size(216, 20)
        Me.chkMassCommissaryCredit.TabIndex = 317
        Me.chkMassCommissaryCredit.Text = "Mass Commissary Credit"
        '
        'chkCollectionAgencyDebtTransfer
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Arial"
        Appearance3.FontData.SizeInPoints = 10.3!
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCollectionAgencyDebtTransfer.Appearance = Appearance3
        Me.chkCollectionAgencyDebtTransfer.BackColor = System.Drawing.Color.White
        Me.chkCollectionAgencyDebtTransfer.BackColorInternal = System.Drawing.Color.White
        Me.chkCollectionAgencyDebtTransfer.Location = New System.Drawing.Point(288, 452)
        Me.chkCollectionAgencyDebtTransfer.Name = "chkCollectionAgencyDebtTransfer"
        Me.chkCollectionAgencyDebtTransfer.Size = New System.Drawing.Size(222, 32)
        Me.chkCollectionAgencyDebtTransfer.TabIndex = 316
        Me.chkCollectionAgencyDebtTransfer.Text = "Collection Agency Debt Transfer"
        '
        'chkAbandonedAccountForfeitures
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Arial"
        Appearance4.FontData.SizeInPoints = 10.3!
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAbandonedAccountForfeitures.Appearance = Appearance4
        Me.chkAbandonedAccountForfeitures.BackColor = System.Drawing.Color.White
        Me.chkAbandonedAccountForfeitures.BackColorInternal = System.Drawing.Color.White
        Me.chkAbandonedAccountForfeitures.Location = New System.Drawing.Point(288, 412)
        Me.chkAbandonedAccountForfeitures.Name = "chkAbandonedAccountForfeitures"
        Me.chkAbandonedAccountForfeitures.Size = New System.Drawing.Size(222, 40)
        Me.chkAbandonedAccountForfeitures.TabIndex = 315
        Me.chkAbandonedAccountForfeitures.Text = "Abandoned Account Forfeitures"
        '
        'chkUnstashTransactions
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 11.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkUnstashTransactions.Appearance = Appearance5
        Me.chkUnstashTransactions.BackColor = System.Drawing.Color.White
        Me.chkUnstashTransactions.BackColorInternal = System.Drawing.Color.White
        Me.chkUnstashTransactions.Location = New System.Drawing.Point(544, 261)
        Me.chkUnstashTransactions.Name = "chkUnstashTransactions"
        Me.chkUnstashTransactions.Size = New System.Drawing.Size(192, 20)
        Me.chkUnstashTransactions.TabIndex = 313
        Me.chkUnstashTransactions.Text = "Unstash Transactions"
        '
        'chkStashTransactions
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 11.0!
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkStashTransactions.Appearance = Appearance6
        Me.chkStashTransactions.BackColor = System.Drawing.Color.White
        Me.chkStashTransactions.BackColorInternal = System.Drawing.Color.White
        Me.chkStashTransactions.Location = New System.Drawing.Point(544, 241)
        Me.chkStashTransactions.Name = "chkStashTransactions"
        Me.chkStashTransactions.Size = New System.Drawing.Size(192, 20)
        Me.chkStashTransactions.TabIndex = 312
        Me.chkStashTransactions.Text = "Stash Transactions"
        '
        'chkOffsiteWebCreditPosting
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 11.0!
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOffsiteWebCreditPosting.Appearance = Appearance7
        Me.chkOffsiteWebCreditPosting.BackColor = System.Drawing.Color.White
        Me.chkOffsiteWebCreditPosting.BackColorInternal = System.Drawing.Color.White
        Me.chkOffsiteWebCreditPosting.Location = New System.Drawing.Point(32, 429)
        Me.chkOffsiteWebCreditPosting.Name = "chkOffsiteWebCreditPosting"
        Me.chkOffsiteWebCreditPosting.Size = New System.Drawing.Size(216, 20)
        Me.chkOffsiteWebCreditPosting.TabIndex = 311
        Me.chkOffsiteWebCreditPosting.Text = "Offsite Web Credit Posting"
        '
        'chkWorkRelease
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Arial"
        Appearance8.FontData.SizeInPoints = 11.0!
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkWorkRelease.Appearance = Appearance8
        Me.chkWorkRelease.BackColor = System.Drawing.Color.White
        Me.chkWorkRelease.BackColorInternal = System.Drawing.Color.White
        Me.chkWorkRelease.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkWorkRelease.Location = New System.Drawing.Point(288, 396)
        Me.chkWorkRelease.Name = "chkWorkRelease"
        Me.chkWorkRelease.Size = New System.Drawing.Size(192, 20)
        Me.chkWorkRelease.TabIndex = 288
        Me.chkWorkRelease.Text = "Work Release"
        '
        'chkPropertyOverrides
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Arial"
        Appearance9.FontData.SizeInPoints = 11.0!
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPropertyOverrides.Appearance = Appearance9
        Me.chkPropertyOverrides.BackColor = System.Drawing.Color.White
        Me.chkPropertyOverrides.BackColorInternal = System.Drawing.Color.White
        Me.chkPropertyOverrides.Location = New System.Drawing.Point(544, 365)
        Me.chkPropertyOverrides.Name = "chkPropertyOverrides"
        Me.chkPropertyOverrides.Size = New System.Drawing.Size(192, 20)
        Me.chkPropertyOverrides.TabIndex = 310
        Me.chkPropertyOverrides.Text = "Property Overrides"
        '
        'chkManagePropertyKits
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 11.0!
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkManagePropertyKits.Appearance = Appearance10
        Me.chkManagePropertyKits.BackColor = System.Drawing.Color.White
        Me.chkManagePropertyKits.BackColorInternal = System.Drawing.Color.White
        Me.chkManagePropertyKits.Location = New System.Drawing.Point(544, 346)
        Me.chkManagePropertyKits.Name = "chkManagePropertyKits"
        Me.chkManagePropertyKits.Size = New System.Drawing.Size(192, 20)
        Me.chkManagePropertyKits.TabIndex = 309
        Me.chkManagePropertyKits.Text = "Manage Property Kits"
        '
        'chkProperty
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 11.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProperty.Appearance = Appearance11
        Me.chkProperty.BackColor = System.Drawing.Color.White
        Me.chkProperty.BackColorInternal = System.Drawing.Color.White
        Me.chkProperty.Location = New System.Drawing.Point(544, 327)
        Me.chkProperty.Name = "chkProperty"
        Me.chkProperty.Size = New System.Drawing.Size(192, 20)
        Me.chkProperty.TabIndex = 287
        Me.chkProperty.Text = "Property"
        '
        'UltraLabel31
        '
        Appearance12.BackColor = System.Drawing.Color.GhostWhite
        Appearance12.BackColor2 = System.Drawing.Color.Lavender
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance12.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel31.Appearance = Appearance12
        Me.UltraLabel31.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel31.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel31.Location = New System.Drawing.Point(544, 321)
        Me.UltraLabel31.Name = "UltraLabel31"
        Me.UltraLabel31.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel31.TabIndex = 308
        '
        'UltraLabel30
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance13.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance13.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance13.TextHAlignAsString = "Center"
        Me.UltraLabel30.Appearance = Appearance13
        Me.UltraLabel30.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel30.Location = New System.Drawing.Point(520, 302)
        Me.UltraLabel30.Name = "UltraLabel30"
        Me.UltraLabel30.Size = New System.Drawing.Size(248, 95)
        Me.UltraLabel30.TabIndex = 307
        Me.UltraLabel30.Text = "Property"
        '
        'chkOffsiteOrderEntry
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 11.0!
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOffsiteOrderEntry.Appearance = Appearance14
        Me.chkOffsiteOrderEntry.BackColor = System.Drawing.Color.White
        Me.chkOffsiteOrderEntry.BackColorInternal = System.Drawing.Color.White
        Me.chkOffsiteOrderEntry.Location = New System.Drawing.Point(32, 309)
        Me.chkOffsiteOrderEntry.Name = "chkOffsiteOrderEntry"
        Me.chkOffsiteOrderEntry.Size = New System.Drawing.Size(200, 20)
        Me.chkOffsiteOrderEntry.TabIndex = 303
        Me.chkOffsiteOrderEntry.Text = "Offsite Order Entry"
        '
        'chkOffsiteOrderPosting
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 11.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOffsiteOrderPosting.Appearance = Appearance15
        Me.chkOffsiteOrderPosting.BackColor = System.Drawing.Color.White
        Me.chkOffsiteOrderPosting.BackColorInternal = System.Drawing.Color.White
        Me.chkOffsiteOrderPosting.Location = New System.Drawing.Point(32, 328)
        Me.chkOffsiteOrderPosting.Name = "chkOffsiteOrderPosting"
        Me.chkOffsiteOrderPosting.Size = New System.Drawing.Size(216, 21)
        Me.chkOffsiteOrderPosting.TabIndex = 304
        Me.chkOffsiteOrderPosting.Text = "Offsite Order Posting"
        '
        'chkOnsiteCreditEntry
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 11.0!
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOnsiteCreditEntry.Appearance = Appearance16
        Me.chkOnsiteCreditEntry.BackColor = System.Drawing.Color.White
        Me.chkOnsiteCreditEntry.BackColorInternal = System.Drawing.Color.White
        Me.chkOnsiteCreditEntry.Location = New System.Drawing.Point(32, 354)
        Me.chkOnsiteCreditEntry.Name = "chkOnsiteCreditEntry"
        Me.chkOnsiteCreditEntry.Size = New System.Drawing.Size(216, 19)
        Me.chkOnsiteCreditEntry.TabIndex = 305
        Me.chkOnsiteCreditEntry.Text = "Onsite Credit Entry"
        '
        'chkOnsiteCreditPosting
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 11.0!
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOnsiteCreditPosting.Appearance = Appearance17
        Me.chkOnsiteCreditPosting.BackColor = System.Drawing.Color.White
        Me.chkOnsiteCreditPosting.BackColorInternal = System.Drawing.Color.White
        Me.chkOnsiteCreditPosting.Location = New System.Drawing.Point(32, 373)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
