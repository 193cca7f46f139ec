Partial Class ucAuditPrinting
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("CashDrawerList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankingFeeFundID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LedgerReference")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinAmtForBankingFee")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsKiosk")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PettyCashDrawer")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastUncountedReceiptPrint")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecondBankingFee")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BookingKioskStatus")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AllowedUserID")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 254901126, 1, 0)
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecondBankingFeeFundID")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KioskFolder")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankingFee")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KioskCode")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KioskLastTransaction")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Include", 0, Nothing, 254901126, 0, 0)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("CashDrawers", 254901126)
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkBankAnalysis = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBankAnalysisDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTrialBalance = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblTrialBalancePeriod = New Infragistics.Win.Misc.UltraLabel()
        Me.chkTrialBalanceSub = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblTrialBalanceSubPeriod = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSimpleTrialBalance = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSimpleTrialBalanceSub = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBalanceSheet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBalanceSheetSub = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProfitLoss = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkGeneralLedger = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmLedgerAccount = New appLockdown.ucIntegerEdit()
        Me.chkGeneralLedgerSubAcct = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkExpenseReport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDeposits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkMoneyReceiptsWithBillCounts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMoneyReceiptsACHDeposits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCashDrawerTotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblSortReceiptType = New Infragistics.Win.Misc.UltraLabel()
        Me.chkReceiptByType = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.gridCashDrawers = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.chkCashDrawerTrans = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCashDisbursements = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMoneyReceiptAdd = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMoneyReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.optSort = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.chkAllMoneyReceiptsGiftCards = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMoneyCounts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDailyMoneyReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblVoidedCheckListingSelect = New Infragistics.Win.Misc.UltraLabel()
        Me.lblVoidedCheckListingExport = New Infragistics.Win.Misc.UltraLabel()
        Me.chkVoidedCheckListing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblCheckListingSelect = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCheckListingExport = New Infragistics.Win.Misc.UltraLabel()
        Me.chkCheckListing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCurrentOutstandingChecksWithAddresses = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOutstandingDeposits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOutstandingChecksandACHs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblBalanceDetailsSort = New Infragistics.Win.Misc.UltraLabel()
        Me.chkCurrentOutstandingChecks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCheckPostings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkChecksVoided = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFundChecks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCheckRegister = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkUnclearedCheckVoids = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResBalanceDetailswithSavings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkChecks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblDepositorInfoSwitch = New Infragistics.Win.Misc.UltraLabel()
        Me.chkFundSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDebtWriteoff = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkGiftCardTrans = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkUnprintedGiftCards = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkATMFeeReport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnTransactionByCategoryReport = New Infragistics.Win.Misc.UltraButton()
        Me.lblResidentDetailedBalancesIDSelect = New Infragistics.Win.Misc.UltraLabel()
        Me.lblResidentDetailedBalancesExport = New Infragistics.Win.Misc.UltraLabel()
        Me.chkResidentDetailedBalances = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblDebtLetterMode = New Infragistics.Win.Misc.UltraLabel()
        Me.chkReprintDebtLetters = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmTotalResidentReceipts = New appLockdown.ucIntegerEdit()
        Me.chkResidentReceiptTotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblIncludeFacilityResidentReceiptTotals = New Infragistics.Win.Misc.UltraLabel()
        Me.chkResBalanceForDate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResBalanceDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMainResidentBalanceDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblHousingSort = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHousingSortMainResidentBalanceDetails = New Infragistics.Win.Misc.UltraLabel()
        Me.chkResBalancesSavings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkInventoryValueAvgCost = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInventoryEndValue = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInventoryValueLastCost = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvoiceProfit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInvoiceSalesByLocation = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cmbTransactionTypes = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkTransactionVoids = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPhoneUsage = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInterfaceTransactions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTrialBalanceCP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCashProof = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTrialBalanceSubCP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.tmTo = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.tmFrom = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.listInventoryLocations = New System.Windows.Forms.CheckedListBox()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.CashDrawerList1 = New libLockdown.CashDrawerList()
        Me.chkWRDDTransactions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.chkBankAnalysis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBankAnalysisDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTrialBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTrialBalanceSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSimpleTrialBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSimpleTrialBalanceSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalanceSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalanceSheetSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProfitLoss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGeneralLedger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmLedgerAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGeneralLedgerSubAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExpenseReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.chkMoneyReceiptsWithBillCounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMoneyReceiptsACHDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashDrawerTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReceiptByType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridCashDrawers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashDrawerTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashDisbursements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMoneyReceiptAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMoneyReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllMoneyReceiptsGiftCards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMoneyCounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDailyMoneyReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.chkVoidedCheckListing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCheckListing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCurrentOutstandingChecksWithAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOutstandingDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOutstandingChecksandACHs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCurrentOutstandingChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCheckPostings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChecksVoided, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFundChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCheckRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnclearedCheckVoids, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResBalanceDetailswithSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.chkFundSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebtWriteoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGiftCardTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnprintedGiftCards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkATMFeeReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.chkResidentDetailedBalances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReprintDebtLetters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmTotalResidentReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentReceiptTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResBalanceForDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResBalanceDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMainResidentBalanceDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResBalancesSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.chkInventoryValueAvgCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInventoryEndValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInventoryValueLastCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvoiceProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvoiceSalesByLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.cmbTransactionTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTransactionVoids, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPhoneUsage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInterfaceTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTrialBalanceCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashProof, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTrialBalanceSubCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWRDDTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.chkBankAnalysis)
        Me.UltraTabPageControl5.Controls.Add(Me.chkBankAnalysisDetails)
        Me.UltraTabPageControl5.Controls.Add(Me.chkTrialBalance)
        Me.UltraTabPageControl5.Controls.Add(Me.lblTrialBalancePeriod)
        Me.UltraTabPageControl5.Controls.Add(Me.chkTrialBalanceSub)
        Me.UltraTabPageControl5.Controls.Add(Me.lblTrialBalanceSubPeriod)
        Me.UltraTabPageControl5.Controls.Add(Me.chkSimpleTrialBalance)
        Me.UltraTabPageControl5.Controls.Add(Me.chkSimpleTrialBalanceSub)
        Me.UltraTabPageControl5.Controls.Add(Me.chkBalanceSheet)
        Me.UltraTabPageControl5.Controls.Add(Me.chkBalanceSheetSub)
        Me.UltraTabPageControl5.Controls.Add(Me.chkProfitLoss)
        Me.UltraTabPageControl5.Controls.Add(Me.chkGeneralLedger)
        Me.UltraTabPageControl5.Controls.Add(Me.nmLedgerAccount)
        Me.UltraTabPageControl5.Controls.Add(Me.chkGeneralLedgerSubAcct)
        Me.UltraTabPageControl5.Controls.Add(Me.chkExpenseReport)
        Me.UltraTabPageControl5.Controls.Add(Me.chkDeposits)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(580, 333)
        '
        'chkBankAnalysis
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 11.0!
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBankAnalysis.Appearance = Appearance1
        Me.chkBankAnalysis.BackColor = System.Drawing.Color.White
        Me.chkBankAnalysis.BackColorInternal = System.Drawing.Color.White
        Me.chkBankAnalysis.Location = New System.Drawing.Point(16, 280)
        Me.chkBankAnalysis.Name = "chkBankAnalysis"
        Me.chkBankAnalysis.Size = New System.Drawing.Size(264, 20)
        Me.chkBankAnalysis.TabIndex = 1027
        Me.chkBankAnalysis.Text = "Bank Analysis Summary"
        '
        'chkBankAnalysisDetails
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 11.0!
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBankAnalysisDetails.Appearance = Appearance2
        Me.chkBankAnalysisDetails.BackColor = System.Drawing.Color.White
        Me.chkBankAnalysisDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkBankAnalysisDetails.Location = New System.Drawing.Point(304, 280)
        Me.chkBankAnalysisDetails.Name = "chkBankAnalysisDetails"
        Me.chkBankAnalysisDetails.Size = New System.Drawing.Size(264, 20)
        Me.chkBankAnalysisDetails.TabIndex = 1026
        Me.chkBankAnalysisDetails.Text = "Bank Analysis Details"
        '
        'chkTrialBalance
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Arial"
        Appearance3.FontData.SizeInPoints = 11.0!
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkTrialBalance.Appearance = Appearance3
        Me.chkTrialBalance.BackColor = System.Drawing.Color.White
        Me.chkTrialBalance.BackColorInternal = System.Drawing.Color.White
        Me.chkTrialBalance.Location = New System.Drawing.Point(16, 16)
        Me.chkTrialBalance.Name = "chkTrialBalance"
        Me.chkTrialBalance.Size = New System.Drawing.Size(248, 20)
        Me.chkTrialBalance.TabIndex = 2
        Me.chkTrialBalance.Text = "Trial Balance"
        '
        'lblTrialBalancePeriod
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance10.TextHAlignAsString = "Right"
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblTrialBalancePeriod.Appearance = Appearance10
        Me.lblTrialBalancePeriod.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblTrialBalancePeriod.HotTrackAppearance = Appearance11
        Me.lblTrialBalancePeriod.Location = New System.Drawing.Point(270, 16)
        Me.lblTrialBalancePeriod.Name = "lblTrialBalancePeriod"
        Me.lblTrialBalancePeriod.Size = New System.Drawing.Size(80, 16)
        Me.lblTrialBalancePeriod.TabIndex = 1021
        Me.lblTrialBalancePeriod.Text = "Normal"
        Me.lblTrialBalancePeriod.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkTrialBalanceSub
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 11.0!
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkTrialBalanceSub.Appearance = Appearance12
        Me.chkTrialBalanceSub.BackColor = System.Drawing.Color.White
        Me.chkTrialBalanceSub.BackColorInternal = System.Drawing.Color.White
        Me.chkTrialBalanceSub.Location = New System.Drawing.Point(16, 40)
        Me.chkTrialBalanceSub.Name = "chkTrialBalanceSub"
        Me.chkTrialBalanceSub.Size = New System.Drawing.Size(256, 20)
        Me.chkTrialBalanceSub.TabIndex = 3
        Me.chkTrialBalanceSub.Text = "Trial Balance with SubAccounts"
        '
        'lblTrialBalanceSubPeriod
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance13.TextHAlignAsString = "Right"
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblTrialBalanceSubPeriod.Appearance = Appearance13
        Me.lblTrialBalanceSubPeriod.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblTrialBalanceSubPeriod.HotTrackAppearance = Appearance14
        Me.lblTrialBalanceSubPeriod.Location = New System.Drawing.Point(270, 42)
        Me.lblTrialBalanceSubPeriod.Name = "lblTrialBalanceSubPeriod"
        Me.lblTrialBalanceSubPeriod.Size = New System.Drawing.Size(80, 16)
        Me.lblTrialBalanceSubPeriod.TabIndex = 1022
        Me.lblTrialBalanceSubPeriod.Text = "Normal"
        Me.lblTrialBalanceSubPeriod.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkSimpleTrialBalance
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 11.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSimpleTrialBalance.Appearance = Appearance15
        Me.chkSimpleTrialBalance.BackColor = System.Drawing.Color.White
        Me.chkSimpleTrialBalance.BackColorInternal = System.Drawing.Color.White
        Me.chkSimpleTrialBalance.Location = New System.Drawing.Point(16, 64)
        Me.chkSimpleTrialBalance.Name = "chkSimpleTrialBalance"
        Me.chkSimpleTrialBalance.Size = New System.Drawing.Size(248, 20)
        Me.chkSimpleTrialBalance.TabIndex = 4
        Me.chkSimpleTrialBalance.Text = "Simple Trial Balance"
        '
        'chkSimpleTrialBalanceSub
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 11.0!
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSimpleTrialBalanceSub.Appearance = Appearance16
        Me.chkSimpleTrialBalanceSub.BackColor = System.Drawing.Color.White
        Me.chkSimpleTrialBalanceSub.BackColorInternal = System.Drawing.Color.White
        Me.chkSimpleTrialBalanceSub.Location = New System.Drawing.Point(16, 88)
        Me.chkSimpleTrialBalanceSub.Name = "chkSimpleTrialBalanceSub"
        Me.chkSimpleTrialBalanceSub.Size = New System.Drawing.Size(264, 20)
        Me.chkSimpleTrialBalanceSub.TabIndex = 5
        Me.chkSimpleTrialBalanceSub.Text = "Simple Trial Balance w/Sub"
        '
        'chkBalanceSheet
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 11.0!
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBalanceSheet.Appearance = Appearance17
        Me.chkBalanceSheet.BackColor = System.Drawing.Color.White
        Me.chkBalanceSheet.BackColorInternal = System.Drawing.Color.White
        Me.chkBalanceSheet.Location = New System.Drawing.Point(16, 112)
        Me.chkBalanceSheet.Name = "chkBalanceSheet"
        Me.chkBalanceSheet.Size = New System.Drawing.Size(264, 20)
        Me.chkBalanceSheet.TabIndex = 7
        Me.chkBalanceSheet.Text = "Balance Sheet"
        '
        'chkBalanceSheetSub
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 11.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBalanceSheetSub.Appearance = Appearance18
        Me.chkBalanceSheetSub.BackColor = System.Drawing.Color.White
        Me.chkBalanceSheetSub.BackColorInternal = System.Drawing.Color.White
        Me.chkBalanceSheetSub.Location = New System.Drawing.Point(16, 136)
        Me.chkBalanceSheetSub.Name = "chkBalanceSheetSub"
        Me.chkBalanceSheetSub.Size = New System.Drawing.Size(264, 20)
        Me.chkBalanceSheetSub.TabIndex = 8
        Me.chkBalanceSheetSub.Text = "Balance Sheet with SubAccounts"
        '
        'chkProfitLoss
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 11.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProfitLoss.Appearance = Appearance19
        Me.chkProfitLoss.BackColor = System.Drawing.Color.White
        Me.chkProfitLoss.BackColorInternal = System.Drawing.Color.White
        Me.chkProfitLoss.Location = New System.Drawing.Point(16, 208)
        Me.chkProfitLoss.Name = "chkProfitLoss"
        Me.chkProfitLoss.Size = New System.Drawing.Size(264, 20)
        Me.chkProfitLoss.TabIndex = 275
        Me.chkProfitLoss.Text = "Profit and Loss"
        '
        'chkGeneralLedger
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 11.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkGeneralLedger.Appearance = Appearance20
        Me.chkGeneralLedger.BackColor = System.Drawing.Color.White
        Me.chkGeneralLedger.BackColorInternal = System.Drawing.Color.White
        Me.chkGeneralLedger.Location = New System.Drawing.Point(16, 160)
        Me.chkGeneralLedger.Name = "chkGeneralLedger"
        Me.chkGeneralLedger.Size = New System.Drawing.Size(264, 20)
        Me.chkGeneralLedger.TabIndex = 276
        Me.chkGeneralLedger.Text = "General Ledger"
        '
        'nmLedgerAccount
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance21.ForeColor = System.Drawing.Color.Black
        Appearance21.TextHAlignAsString = "Center"
        Me.nmLedgerAccount.Appearance = Appearance21
        Me.nmLedgerAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmLedgerAccount.CurrencyDisplay = False
        Me.nmLedgerAccount.DisplayZero = False
        Me.nmLedgerAccount.Enabled = False
        Me.nmLedgerAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmLedgerAccount.ForeColor = System.Drawing.Color.Black
        Me.nmLedgerAccount.Location = New System.Drawing.Point(184, 184)
        Me.nmLedgerAccount.MaxValue = 9999.0R
        Me.nmLedgerAccount.MinValue = 0.0R
        Me.nmLedgerAccount.Name = "nmLedgerAccount"
        Me.nmLedgerAccount.Size = New System.Drawing.Size(64, 22)
        Me.nmLedgerAccount.TabIndex = 1025
        Me.nmLedgerAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmLedgerAccount.Value = 0L
        '
        'chkGeneralLedgerSubAcct
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 11.0!
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkGeneralLedgerSubAcct.Appearance = Appearance22
        Me.chkGeneralLedgerSubAcct.BackColor = System.Drawing.Color.White
        Me.chkGeneralLedgerSubAcct.BackColorInternal = System.Drawing.Color.White
        Me.chkGeneralLedgerSubAcct.Location = New System.Drawing.Point(16, 184)
        Me.chkGeneralLedgerSubAcct.Name = "chkGeneralLedgerSubAcct"
        Me.chkGeneralLedgerSubAcct.Size = New System.Drawing.Size(176, 20)
        Me.chkGeneralLedgerSubAcct.TabIndex = 1024
        Me.chkGeneralLedgerSubAcct.Text = "General Ledger Acct"
        '
        'chkExpenseReport
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 11.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkExpenseReport.Appearance = Appearance23
        Me.chkExpenseReport.BackColor = System.Drawing.Color.White
        Me.chkExpenseReport.BackColorInternal = System.Drawing.Color.White
        Me.chkExpenseReport.Location = New System.Drawing.Point(16, 232)
        Me.chkExpenseReport.Name = "chkExpenseReport"
        Me.chkExpenseReport.Size = New System.Drawing.Size(264, 20)
        Me.chkExpenseReport.TabIndex = 1023
        Me.chkExpenseReport.Text = "Expense Report"
        '
        'chkDeposits
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 11.0!
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDeposits.Appearance = Appearance24
        Me.chkDeposits.BackColor = System.Drawing.Color.White
        Me.chkDeposits.BackColorInternal = System.Drawing.Color.White
        Me.chkDeposits.Location = New System.Drawing.Point(16, 256)
        Me.chkDeposits.Name = "chkDeposits"
        Me.chkDeposits.Size = New System.Drawing.Size(264, 20)
        Me.chkDeposits.TabIndex = 11
        Me.chkDeposits.Text = "Deposits"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.chkMoneyReceiptsWithBillCounts)
        Me.UltraTabPageControl1.Controls.Add(Me.chkMoneyReceiptsACHDeposits)
        Me.UltraTabPageControl1.Controls.Add(Me.chkCashDrawerTotals)
        Me.UltraTabPageControl1.Controls.Add(Me.lblSortReceiptType)
        Me.UltraTabPageControl1.Controls.Add(Me.chkReceiptByType)
        Me.UltraTabPageControl1.Controls.Add(Me.gridCashDrawers)
        Me.UltraTabPageControl1.Controls.Add(Me.chkCashDrawerTrans)
        Me.UltraTabPageControl1.Controls.Add(Me.chkCashDisbursements)
        Me.UltraTabPageControl1.Controls.Add(Me.chkMoneyReceiptAdd)
        Me.UltraTabPageControl1.Controls.Add(Me.chkMoneyReceipts)
        Me.UltraTabPageControl1.Controls.Add(Me.optSort)
        Me.UltraTabPageControl1.Controls.Add(Me.chkAllMoneyReceiptsGiftCards)
        Me.UltraTabPageControl1.Controls.Add(Me.chkMoneyCounts)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDailyMoneyReceipts)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(580, 333)
        '
        'chkMoneyReceiptsWithBillCounts
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 11.0!
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkMoneyReceiptsWithBillCounts.Appearance = Appearance25
        Me.chkMoneyReceiptsWithBillCounts.BackColor = System.Drawing.Color.White
        Me.chkMoneyReceiptsWithBillCounts.BackColorInternal = System.Drawing.Color.White
        Me.chkMoneyReceiptsWithBillCounts.Location = New System.Drawing.Point(16, 208)
        Me.chkMoneyReceiptsWithBillCounts.Name = "chkMoneyReceiptsWithBillCounts"
        Me.chkMoneyReceiptsWithBillCounts.Size = New System.Drawing.Size(328, 20)
        Me.chkMoneyReceiptsWithBillCounts.TabIndex = 1032
        Me.chkMoneyReceiptsWithBillCounts.Text = "Money Receipts w/Denomination Counts"
        '
        'chkMoneyReceiptsACHDeposits
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 11.0!
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkMoneyReceiptsACHDeposits.Appearance = Appearance26
        Me.chkMoneyReceiptsACHDeposits.BackColor = System.Drawing.Color.White
        Me.chkMoneyReceiptsACHDeposits.BackColorInternal = System.Drawing.Color.White
        Me.chkMoneyReceiptsACHDeposits.Location = New System.Drawing.Point(16, 184)
        Me.chkMoneyReceiptsACHDeposits.Name = "chkMoneyReceiptsACHDeposits"
        Me.chkMoneyReceiptsACHDeposits.Size = New System.Drawing.Size(272, 20)
        Me.chkMoneyReceiptsACHDeposits.TabIndex = 1031
        Me.chkMoneyReceiptsACHDeposits.Text = "Money Receipts ACH Deposits"
        '
        'chkCashDrawerTotals
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Arial"
        Appearance28.FontData.SizeInPoints = 11.0!
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCashDrawerTotals.Appearance = Appearance28
        Me.chkCashDrawerTotals.BackColor = System.Drawing.Color.White
        Me.chkCashDrawerTotals.BackColorInternal = System.Drawing.Color.White
        Me.chkCashDrawerTotals.Location = New System.Drawing.Point(16, 256)
        Me.chkCashDrawerTotals.Name = "chkCashDrawerTotals"
        Me.chkCashDrawerTotals.Size = New System.Drawing.Size(240, 20)
        Me.chkCashDrawerTotals.TabIndex = 1030
        Me.chkCashDrawerTotals.Text = "Cash Drawer Totals"
        '
        'lblSortReceiptType
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance29.TextHAlignAsString = "Right"
        Appearance29.TextVAlignAsString = "Middle"
        Me.lblSortReceiptType.Appearance = Appearance29
        Me.lblSortReceiptType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblSortReceiptType.HotTrackAppearance = Appearance30
        Me.lblSortReceiptType.Location = New System.Drawing.Point(192, 232)
        Me.lblSortReceiptType.Name = "lblSortReceiptType"
        Me.lblSortReceiptType.Size = New System.Drawing.Size(80, 16)
        Me.lblSortReceiptType.TabIndex = 1029
        Me.lblSortReceiptType.Text = "Money Order"
        Me.lblSortReceiptType.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkReceiptByType
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 11.0!
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkReceiptByType.Appearance = Appearance31
        Me.chkReceiptByType.BackColor = System.Drawing.Color.White
        Me.chkReceiptByType.BackColorInternal = System.Drawing.Color.White
        Me.chkReceiptByType.Location = New System.Drawing.Point(16, 232)
        Me.chkReceiptByType.Name = "chkReceiptByType"
        Me.chkReceiptByType.Size = New System.Drawing.Size(264, 20)
        Me.chkReceiptByType.TabIndex = 1028
        Me.chkReceiptByType.Text = "Receipt by Type"
        '
        'gridCashDrawers
        '
        Me.gridCashDrawers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridCashDrawers.Cursor = System.Windows.Forms.Cursors.Default
        Appearance32.BackColor = System.Drawing.Color.White
        Me.gridCashDrawers.DisplayLayout.Appearance = Appearance32
        Me.gridCashDrawers.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Hidden = True
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Hidden = True
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Hidden = True
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.Hidden = True
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.Hidden = True
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridColumn12.Hidden = True
        UltraGridColumn13.Header.VisiblePosition = 12
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.Header.VisiblePosition = 13
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.Header.VisiblePosition = 14
        UltraGridColumn15.Hidden = True
        UltraGridColumn16.Header.VisiblePosition = 15
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn17.Width = 218
        UltraGridColumn18.Header.VisiblePosition = 17
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.Header.VisiblePosition = 18
        UltraGridColumn19.Hidden = True
        UltraGridColumn20.Header.VisiblePosition = 19
        UltraGridColumn20.Hidden = True
        UltraGridColumn21.Header.VisiblePosition = 20
        UltraGridColumn21.Hidden = True
        UltraGridColumn22.Header.VisiblePosition = 21
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.Header.VisiblePosition = 22
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.Header.Caption = ""
        UltraGridColumn24.MaxWidth = 20
        UltraGridColumn24.MinWidth = 20
        UltraGridColumn24.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn24.Width = 20
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24})
        UltraGridBand1.Expandable = False
        UltraGridGroup1.Header.Caption = "Select Cash Drawers"
        UltraGridGroup1.Key = "CashDrawers"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        UltraGridBand1.Override.ExpansionIndicator = Infragistics.Win.UltraWinGrid.ShowExpansionIndicator.Never
        Me.gridCashDrawers.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
