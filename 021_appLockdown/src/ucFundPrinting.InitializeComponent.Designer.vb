Partial Class ucFundPrinting
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucFundPrinting))
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.lblInvoiceDetail = New Infragistics.Win.Misc.UltraLabel
        Me.chkMoneyReceiptsGC = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkACHCollections = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResDebtLetters = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResDebtBilling = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkDOCMoneyReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkDebtCollection = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkProductSalesTax = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkDebtWriteoff = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkBillingReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCheckPostings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAccountInvoices = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCashDisbursements = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkMoneyReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkProfitSweptIn = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkProfitSweptOut = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUnpaidBilling = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkProductSales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkChecksWritten = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkFundTransactionDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkFundTransactions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pnlFundSpecificWithFilter = New System.Windows.Forms.Panel
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.cmbTags = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.chkResidentBilling = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAllBilling = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.lblCollectionsDetail = New Infragistics.Win.Misc.UltraLabel
        Me.chkResidentCredits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAllCredits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResidentCollections = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.tglBillingComments = New Infragistics.Win.Misc.UltraLabel
        Me.chkAllCollections = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkDebitTimeSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkReceiptsResidentCollections = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.chkNetCollections = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResidentCollectionSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResidentCollectionSummaryBills = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pnlAllFunds = New System.Windows.Forms.Panel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.tglDebtPaymentActiveUsers = New Infragistics.Win.Misc.UltraLabel
        Me.chkDebtPayments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAccountDetail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkItemSales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.dtReportsUntil = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.chkResidentDebtBalance = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblNameSort = New Infragistics.Win.Misc.UltraLabel
        Me.chkFormerResidentDebt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAllResidentDebt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCurrentResidentDebt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.chkFundSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblCombinedDebt = New Infragistics.Win.Misc.UltraLabel
        Me.cmdMultiReport = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.chkTRIPDebtSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAccountForfeituresNotDisbursed = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkResidentForfeitures = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAllFundsSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAllRepeatBillsSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.cmdView = New Infragistics.Win.Misc.UltraButton
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Fill_Panel = New System.Windows.Forms.Panel
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.lblFundSpecific = New Infragistics.Win.Misc.UltraLabel
        Me.lblGroupOperation = New Infragistics.Win.Misc.UltraLabel
        Me.lblGroups = New Infragistics.Win.Misc.UltraLabel
        Me.clbGroups = New System.Windows.Forms.CheckedListBox
        Me.lblBankAccounts = New Infragistics.Win.Misc.UltraLabel
        Me.tmEndTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.tmStartTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.picTime = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblTo = New Infragistics.Win.Misc.UltraLabel
        Me.lblPeriodReports = New Infragistics.Win.Misc.UltraLabel
        Me.tooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.nmCode = New appLockdown.ucIntegerEdit
        Me.UcAccountFind1 = New appLockdown.ucAccountFind
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.chkMoneyReceiptsGC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkACHCollections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResDebtLetters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResDebtBilling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDOCMoneyReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebtCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebtWriteoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBillingReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCheckPostings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAccountInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashDisbursements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMoneyReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProfitSweptIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProfitSweptOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnpaidBilling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChecksWritten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFundTransactionDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFundTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.pnlFundSpecificWithFilter.SuspendLayout()
        CType(Me.cmbTags, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentBilling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllBilling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentCollections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllCollections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebitTimeSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReceiptsResidentCollections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNetCollections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentCollectionSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentCollectionSummaryBills, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.pnlAllFunds.SuspendLayout()
        CType(Me.chkDebtPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAccountDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkItemSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.dtReportsUntil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentDebtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFormerResidentDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllResidentDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCurrentResidentDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.chkFundSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTRIPDebtSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAccountForfeituresNotDisbursed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentForfeitures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllFundsSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllRepeatBillsSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl1.Controls.Add(Me.lblInvoiceDetail)
        Me.UltraTabPageControl1.Controls.Add(Me.chkMoneyReceiptsGC)
        Me.UltraTabPageControl1.Controls.Add(Me.chkACHCollections)
        Me.UltraTabPageControl1.Controls.Add(Me.chkResDebtLetters)
        Me.UltraTabPageControl1.Controls.Add(Me.chkResDebtBilling)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDOCMoneyReceipts)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDebtCollection)
        Me.UltraTabPageControl1.Controls.Add(Me.chkProductSalesTax)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDebtWriteoff)
        Me.UltraTabPageControl1.Controls.Add(Me.chkBillingReceipts)
        Me.UltraTabPageControl1.Controls.Add(Me.chkCheckPostings)
        Me.UltraTabPageControl1.Controls.Add(Me.chkAccountInvoices)
        Me.UltraTabPageControl1.Controls.Add(Me.chkCashDisbursements)
        Me.UltraTabPageControl1.Controls.Add(Me.chkMoneyReceipts)
        Me.UltraTabPageControl1.Controls.Add(Me.chkProfitSweptIn)
        Me.UltraTabPageControl1.Controls.Add(Me.chkProfitSweptOut)
        Me.UltraTabPageControl1.Controls.Add(Me.chkUnpaidBilling)
        Me.UltraTabPageControl1.Controls.Add(Me.chkProductSales)
        Me.UltraTabPageControl1.Controls.Add(Me.chkChecksWritten)
        Me.UltraTabPageControl1.Controls.Add(Me.chkFundTransactionDetails)
        Me.UltraTabPageControl1.Controls.Add(Me.chkFundTransactions)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel15)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(684, 306)
        '
        'UltraLabel11
        '
        Me.UltraLabel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance1.TextHAlignAsString = "Left"
        Me.UltraLabel11.Appearance = Appearance1
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel11.Location = New System.Drawing.Point(16, 3)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(256, 24)
        Me.UltraLabel11.TabIndex = 1055
        Me.UltraLabel11.Text = "Fund Specific"
        '
        'lblInvoiceDetail
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblInvoiceDetail.Appearance = Appearance2
        Me.lblInvoiceDetail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblInvoiceDetail.HotTrackAppearance = Appearance3
        Me.lblInvoiceDetail.Location = New System.Drawing.Point(176, 87)
        Me.lblInvoiceDetail.Name = "lblInvoiceDetail"
        Me.lblInvoiceDetail.Size = New System.Drawing.Size(48, 16)
        Me.lblInvoiceDetail.TabIndex = 393
        Me.lblInvoiceDetail.Text = "All"
        Me.lblInvoiceDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkMoneyReceiptsGC
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Arial"
        Appearance4.FontData.SizeInPoints = 11.0!
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkMoneyReceiptsGC.Appearance = Appearance4
        Me.chkMoneyReceiptsGC.BackColor = System.Drawing.Color.White
        Me.chkMoneyReceiptsGC.BackColorInternal = System.Drawing.Color.White
        Me.chkMoneyReceiptsGC.Location = New System.Drawing.Point(345, 59)
        Me.chkMoneyReceiptsGC.Name = "chkMoneyReceiptsGC"
        Me.chkMoneyReceiptsGC.Size = New System.Drawing.Size(248, 20)
        Me.chkMoneyReceiptsGC.TabIndex = 392
        Me.chkMoneyReceiptsGC.Text = "Money Receipts w/ GC"
        '
        'chkACHCollections
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 11.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkACHCollections.Appearance = Appearance5
        Me.chkACHCollections.BackColor = System.Drawing.Color.White
        Me.chkACHCollections.BackColorInternal = System.Drawing.Color.White
        Me.chkACHCollections.Location = New System.Drawing.Point(16, 137)
        Me.chkACHCollections.Name = "chkACHCollections"
        Me.chkACHCollections.Size = New System.Drawing.Size(248, 20)
        Me.chkACHCollections.TabIndex = 391
        Me.chkACHCollections.Text = "ACH Collections"
        '
        'chkResDebtLetters
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 11.0!
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResDebtLetters.Appearance = Appearance6
        Me.chkResDebtLetters.BackColor = System.Drawing.Color.White
        Me.chkResDebtLetters.BackColorInternal = System.Drawing.Color.White
        Me.chkResDebtLetters.Location = New System.Drawing.Point(345, 241)
        Me.chkResDebtLetters.Name = "chkResDebtLetters"
        Me.chkResDebtLetters.Size = New System.Drawing.Size(240, 20)
        Me.chkResDebtLetters.TabIndex = 390
        Me.chkResDebtLetters.Text = "Resident Debt Letters"
        '
        'chkResDebtBilling
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 11.0!
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResDebtBilling.Appearance = Appearance7
        Me.chkResDebtBilling.BackColor = System.Drawing.Color.White
        Me.chkResDebtBilling.BackColorInternal = System.Drawing.Color.White
        Me.chkResDebtBilling.Location = New System.Drawing.Point(345, 189)
        Me.chkResDebtBilling.Name = "chkResDebtBilling"
        Me.chkResDebtBilling.Size = New System.Drawing.Size(256, 20)
        Me.chkResDebtBilling.TabIndex = 389
        Me.chkResDebtBilling.Text = "Resident Debt Billing"
        '
        'chkDOCMoneyReceipts
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Arial"
        Appearance8.FontData.SizeInPoints = 11.0!
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDOCMoneyReceipts.Appearance = Appearance8
        Me.chkDOCMoneyReceipts.BackColor = System.Drawing.Color.White
        Me.chkDOCMoneyReceipts.BackColorInternal = System.Drawing.Color.White
        Me.chkDOCMoneyReceipts.Location = New System.Drawing.Point(345, 33)
        Me.chkDOCMoneyReceipts.Name = "chkDOCMoneyReceipts"
        Me.chkDOCMoneyReceipts.Size = New System.Drawing.Size(248, 20)
        Me.chkDOCMoneyReceipts.TabIndex = 388
        Me.chkDOCMoneyReceipts.Text = "DOC Money Receipts w/ GC"
        '
        'chkDebtCollection
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Arial"
        Appearance9.FontData.SizeInPoints = 11.0!
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDebtCollection.Appearance = Appearance9
        Me.chkDebtCollection.BackColor = System.Drawing.Color.White
        Me.chkDebtCollection.BackColorInternal = System.Drawing.Color.White
        Me.chkDebtCollection.Location = New System.Drawing.Point(345, 215)
        Me.chkDebtCollection.Name = "chkDebtCollection"
        Me.chkDebtCollection.Size = New System.Drawing.Size(248, 20)
        Me.chkDebtCollection.TabIndex = 387
        Me.chkDebtCollection.Text = "Resident Debt Collection"
        '
        'chkProductSalesTax
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 11.0!
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductSalesTax.Appearance = Appearance10
        Me.chkProductSalesTax.BackColor = System.Drawing.Color.White
        Me.chkProductSalesTax.BackColorInternal = System.Drawing.Color.White
        Me.chkProductSalesTax.Location = New System.Drawing.Point(345, 111)
        Me.chkProductSalesTax.Name = "chkProductSalesTax"
        Me.chkProductSalesTax.Size = New System.Drawing.Size(224, 20)
        Me.chkProductSalesTax.TabIndex = 386
        Me.chkProductSalesTax.Text = "Product Sales Tax"
        '
        'chkDebtWriteoff
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 11.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDebtWriteoff.Appearance = Appearance11
        Me.chkDebtWriteoff.BackColor = System.Drawing.Color.White
        Me.chkDebtWriteoff.BackColorInternal = System.Drawing.Color.White
        Me.chkDebtWriteoff.Location = New System.Drawing.Point(16, 267)
        Me.chkDebtWriteoff.Name = "chkDebtWriteoff"
        Me.chkDebtWriteoff.Size = New System.Drawing.Size(248, 20)
        Me.chkDebtWriteoff.TabIndex = 384
        Me.chkDebtWriteoff.Text = "Debt Write-offs"
        '
        'chkBillingReceipts
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 11.0!
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBillingReceipts.Appearance = Appearance12
        Me.chkBillingReceipts.BackColor = System.Drawing.Color.White
        Me.chkBillingReceipts.BackColorInternal = System.Drawing.Color.White
        Me.chkBillingReceipts.Location = New System.Drawing.Point(16, 163)
        Me.chkBillingReceipts.Name = "chkBillingReceipts"
        Me.chkBillingReceipts.Size = New System.Drawing.Size(248, 20)
        Me.chkBillingReceipts.TabIndex = 382
        Me.chkBillingReceipts.Text = "Billing Receipts"
        '
        'chkCheckPostings
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 11.0!
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCheckPostings.Appearance = Appearance13
        Me.chkCheckPostings.BackColor = System.Drawing.Color.White
        Me.chkCheckPostings.BackColorInternal = System.Drawing.Color.White
        Me.chkCheckPostings.Location = New System.Drawing.Point(16, 215)
        Me.chkCheckPostings.Name = "chkCheckPostings"
        Me.chkCheckPostings.Size = New System.Drawing.Size(248, 20)
        Me.chkCheckPostings.TabIndex = 374
        Me.chkCheckPostings.Text = "Check Postings"
        '
        'chkAccountInvoices
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 11.0!
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAccountInvoices.Appearance = Appearance14
        Me.chkAccountInvoices.BackColor = System.Drawing.Color.White
        Me.chkAccountInvoices.BackColorInternal = System.Drawing.Color.White
        Me.chkAccountInvoices.Location = New System.Drawing.Point(16, 85)
        Me.chkAccountInvoices.Name = "chkAccountInvoices"
        Me.chkAccountInvoices.Size = New System.Drawing.Size(152, 20)
        Me.chkAccountInvoices.TabIndex = 385
        Me.chkAccountInvoices.Text = "Account Invoices"
        '
        'chkCashDisbursements
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 11.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCashDisbursements.Appearance = Appearance15
        Me.chkCashDisbursements.BackColor = System.Drawing.Color.White
        Me.chkCashDisbursements.BackColorInternal = System.Drawing.Color.White
        Me.chkCashDisbursements.Location = New System.Drawing.Point(16, 189)
        Me.chkCashDisbursements.Name = "chkCashDisbursements"
        Me.chkCashDisbursements.Size = New System.Drawing.Size(248, 20)
        Me.chkCashDisbursements.TabIndex = 383
        Me.chkCashDisbursements.Text = "Cash Disbursements"
        '
        'chkMoneyReceipts
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 11.0!
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkMoneyReceipts.Appearance = Appearance16
        Me.chkMoneyReceipts.BackColor = System.Drawing.Color.White
        Me.chkMoneyReceipts.BackColorInternal = System.Drawing.Color.White
        Me.chkMoneyReceipts.Location = New System.Drawing.Point(16, 111)
        Me.chkMoneyReceipts.Name = "chkMoneyReceipts"
        Me.chkMoneyReceipts.Size = New System.Drawing.Size(248, 20)
        Me.chkMoneyReceipts.TabIndex = 379
        Me.chkMoneyReceipts.Text = "Account Money Receipts" & Global.Microsoft.VisualBasic.ChrW(9)
        '
        'chkProfitSweptIn
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 11.0!
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProfitSweptIn.Appearance = Appearance17
        Me.chkProfitSweptIn.BackColor = System.Drawing.Color.White
        Me.chkProfitSweptIn.BackColorInternal = System.Drawing.Color.White
        Me.chkProfitSweptIn.Location = New System.Drawing.Point(345, 137)
        Me.chkProfitSweptIn.Name = "chkProfitSweptIn"
        Me.chkProfitSweptIn.Size = New System.Drawing.Size(248, 20)
        Me.chkProfitSweptIn.TabIndex = 381
        Me.chkProfitSweptIn.Text = "Profit Swept In"
        '
        'chkProfitSweptOut
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 11.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProfitSweptOut.Appearance = Appearance18
        Me.chkProfitSweptOut.BackColor = System.Drawing.Color.White
        Me.chkProfitSweptOut.BackColorInternal = System.Drawing.Color.White
        Me.chkProfitSweptOut.Location = New System.Drawing.Point(345, 163)
        Me.chkProfitSweptOut.Name = "chkProfitSweptOut"
        Me.chkProfitSweptOut.Size = New System.Drawing.Size(248, 20)
        Me.chkProfitSweptOut.TabIndex = 380
        Me.chkProfitSweptOut.Text = "Profit Swept Out"
        '
        'chkUnpaidBilling
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 11.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkUnpaidBilling.Appearance = Appearance19
        Me.chkUnpaidBilling.BackColor = System.Drawing.Color.White
        Me.chkUnpaidBilling.BackColorInternal = System.Drawing.Color.White
        Me.chkUnpaidBilling.Location = New System.Drawing.Point(345, 267)
        Me.chkUnpaidBilling.Name = "chkUnpaidBilling"
        Me.chkUnpaidBilling.Size = New System.Drawing.Size(248, 20)
        Me.chkUnpaidBilling.TabIndex = 377
        Me.chkUnpaidBilling.Text = "Unpaid Billing"
        '
        'chkProductSales
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 11.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProductSales.Appearance = Appearance20
        Me.chkProductSales.BackColor = System.Drawing.Color.White
        Me.chkProductSales.BackColorInternal = System.Drawing.Color.White
        Me.chkProductSales.Location = New System.Drawing.Point(345, 85)
        Me.chkProductSales.Name = "chkProductSales"
        Me.chkProductSales.Size = New System.Drawing.Size(248, 20)
        Me.chkProductSales.TabIndex = 376
        Me.chkProductSales.Text = "Product Sales"
        '
        'chkChecksWritten
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 11.0!
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkChecksWritten.Appearance = Appearance21
        Me.chkChecksWritten.BackColor = System.Drawing.Color.White
        Me.chkChecksWritten.BackColorInternal = System.Drawing.Color.White
        Me.chkChecksWritten.Location = New System.Drawing.Point(16, 241)
        Me.chkChecksWritten.Name = "chkChecksWritten"
        Me.chkChecksWritten.Size = New System.Drawing.Size(248, 20)
        Me.chkChecksWritten.TabIndex = 375
        Me.chkChecksWritten.Text = "Checks Written"
        '
        'chkFundTransactionDetails
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 11.0!
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkFundTransactionDetails.Appearance = Appearance22
        Me.chkFundTransactionDetails.BackColor = System.Drawing.Color.White
        Me.chkFundTransactionDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkFundTransactionDetails.Location = New System.Drawing.Point(16, 59)
        Me.chkFundTransactionDetails.Name = "chkFundTransactionDetails"
        Me.chkFundTransactionDetails.Size = New System.Drawing.Size(248, 20)
        Me.chkFundTransactionDetails.TabIndex = 373
        Me.chkFundTransactionDetails.Text = "Fund Transaction Details"
        '
        'chkFundTransactions
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 11.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkFundTransactions.Appearance = Appearance23
        Me.chkFundTransactions.BackColor = System.Drawing.Color.White
        Me.chkFundTransactions.BackColorInternal = System.Drawing.Color.White
        Me.chkFundTransactions.Location = New System.Drawing.Point(16, 33)
        Me.chkFundTransactions.Name = "chkFundTransactions"
        Me.chkFundTransactions.Size = New System.Drawing.Size(248, 20)
        Me.chkFundTransactions.TabIndex = 372
        Me.chkFundTransactions.Text = "Fund Transactions"
        '
        'UltraLabel15
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel15.Appearance = Appearance24
        Me.UltraLabel15.AutoEllipsis = False
        Me.UltraLabel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel15.Enabled = False
        Me.UltraLabel15.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(684, 306)
        Me.UltraLabel15.TabIndex = 378
        Me.UltraLabel15.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.pnlFundSpecificWithFilter)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(684, 306)
        '
        'pnlFundSpecificWithFilter
        '
        Me.pnlFundSpecificWithFilter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.UltraLabel12)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.cmbTags)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.chkResidentBilling)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.chkAllBilling)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.UltraLabel6)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.lblCollectionsDetail)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.chkResidentCredits)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.chkAllCredits)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.chkResidentCollections)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.tglBillingComments)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.chkAllCollections)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.chkDebitTimeSummary)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.chkReceiptsResidentCollections)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.UltraLabel9)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.UltraLabel7)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.chkNetCollections)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.chkResidentCollectionSummary)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.chkResidentCollectionSummaryBills)
        Me.pnlFundSpecificWithFilter.Controls.Add(Me.UltraLabel4)
        Me.pnlFundSpecificWithFilter.Location = New System.Drawing.Point(9, 3)
        Me.pnlFundSpecificWithFilter.Name = "pnlFundSpecificWithFilter"
        Me.pnlFundSpecificWithFilter.Size = New System.Drawing.Size(672, 197)
        Me.pnlFundSpecificWithFilter.TabIndex = 1055
        '
        'UltraLabel12
        '
        Me.UltraLabel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance25.TextHAlignAsString = "Left"
        Me.UltraLabel12.Appearance = Appearance25
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel12.Location = New System.Drawing.Point(0, 3)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(256, 24)
        Me.UltraLabel12.TabIndex = 1054
        Me.UltraLabel12.Text = "Fund Specific With Tag Filter"
        '
        'cmbTags
        '
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbTags.Appearance = Appearance26
        Me.cmbTags.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbTags.ButtonAppearance = Appearance27
        Me.cmbTags.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbTags.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.cmbTags.Location = New System.Drawing.Point(272, 5)
        Me.cmbTags.Name = "cmbTags"
        Me.cmbTags.Size = New System.Drawing.Size(176, 22)
        Me.cmbTags.TabIndex = 313
        Me.cmbTags.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkResidentBilling
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Arial"
        Appearance28.FontData.SizeInPoints = 11.0!
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentBilling.Appearance = Appearance28
        Me.chkResidentBilling.BackColor = System.Drawing.Color.White
        Me.chkResidentBilling.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentBilling.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkResidentBilling.Location = New System.Drawing.Point(129, 33)
        Me.chkResidentBilling.Name = "chkResidentBilling"
        Me.chkResidentBilling.Size = New System.Drawing.Size(96, 20)
        Me.chkResidentBilling.TabIndex = 14
        Me.chkResidentBilling.Text = "Resident"
        '
        'chkAllBilling
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 11.0!
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllBilling.Appearance = Appearance29
        Me.chkAllBilling.BackColor = System.Drawing.Color.White
        Me.chkAllBilling.BackColorInternal = System.Drawing.Color.White
        Me.chkAllBilling.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAllBilling.Location = New System.Drawing.Point(241, 33)
        Me.chkAllBilling.Name = "chkAllBilling"
        Me.chkAllBilling.Size = New System.Drawing.Size(48, 20)
        Me.chkAllBilling.TabIndex = 15
        Me.chkAllBilling.Text = "All"
        '
        'UltraLabel6
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.FontData.Name = "Arial"
        Appearance30.FontData.SizeInPoints = 11.0!
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.UltraLabel6.Appearance = Appearance30
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(24, 33)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(68, 21)
        Me.UltraLabel6.TabIndex = 281
        Me.UltraLabel6.Text = "Billing:"
        '
        'lblCollectionsDetail
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance31.TextHAlignAsString = "Right"
        Appearance31.TextVAlignAsString = "Middle"
        Me.lblCollectionsDetail.Appearance = Appearance31
        Me.lblCollectionsDetail.AutoSize = True
        Me.lblCollectionsDetail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblCollectionsDetail.HotTrackAppearance = Appearance32
        Me.lblCollectionsDetail.Location = New System.Drawing.Point(312, 61)
        Me.lblCollectionsDetail.Name = "lblCollectionsDetail"
        Me.lblCollectionsDetail.Size = New System.Drawing.Size(42, 15)
        Me.lblCollectionsDetail.TabIndex = 352
        Me.lblCollectionsDetail.Text = "Details"
        Me.lblCollectionsDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkResidentCredits
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.FontData.Name = "Arial"
        Appearance33.FontData.SizeInPoints = 11.0!
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentCredits.Appearance = Appearance33
        Me.chkResidentCredits.BackColor = System.Drawing.Color.White
        Me.chkResidentCredits.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentCredits.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkResidentCredits.Location = New System.Drawing.Point(129, 85)
        Me.chkResidentCredits.Name = "chkResidentCredits"
        Me.chkResidentCredits.Size = New System.Drawing.Size(96, 20)
        Me.chkResidentCredits.TabIndex = 18
        Me.chkResidentCredits.Text = "Resident"
        '
        'chkAllCredits
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.FontData.Name = "Arial"
        Appearance34.FontData.SizeInPoints = 11.0!
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllCredits.Appearance = Appearance34
        Me.chkAllCredits.BackColor = System.Drawing.Color.White
        Me.chkAllCredits.BackColorInternal = System.Drawing.Color.White
        Me.chkAllCredits.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAllCredits.Location = New System.Drawing.Point(241, 87)
        Me.chkAllCredits.Name = "chkAllCredits"
        Me.chkAllCredits.Size = New System.Drawing.Size(48, 20)
        Me.chkAllCredits.TabIndex = 19
        Me.chkAllCredits.Text = "All"
        '
        'chkResidentCollections
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.FontData.Name = "Arial"
        Appearance35.FontData.SizeInPoints = 11.0!
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentCollections.Appearance = Appearance35
        Me.chkResidentCollections.BackColor = System.Drawing.Color.White
        Me.chkResidentCollections.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentCollections.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkResidentCollections.Location = New System.Drawing.Point(129, 59)
        Me.chkResidentCollections.Name = "chkResidentCollections"
        Me.chkResidentCollections.Size = New System.Drawing.Size(96, 20)
        Me.chkResidentCollections.TabIndex = 16
        Me.chkResidentCollections.Text = "Resident"
        '
        'tglBillingComments
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance36.TextHAlignAsString = "Left"
        Appearance36.TextVAlignAsString = "Middle"
        Me.tglBillingComments.Appearance = Appearance36
        Me.tglBillingComments.AutoSize = True
        Me.tglBillingComments.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.tglBillingComments.HotTrackAppearance = Appearance37
        Me.tglBillingComments.Location = New System.Drawing.Point(312, 88)
        Me.tglBillingComments.Name = "tglBillingComments"
        Me.tglBillingComments.Size = New System.Drawing.Size(129, 15)
        Me.tglBillingComments.TabIndex = 1042
        Me.tglBillingComments.Text = "Comment Row Hidden"
        Me.tglBillingComments.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkAllCollections
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance38.FontData.BoldAsString = "True"
        Appearance38.FontData.Name = "Arial"
        Appearance38.FontData.SizeInPoints = 11.0!
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllCollections.Appearance = Appearance38
        Me.chkAllCollections.BackColor = System.Drawing.Color.White
        Me.chkAllCollections.BackColorInternal = System.Drawing.Color.White
        Me.chkAllCollections.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAllCollections.Location = New System.Drawing.Point(241, 59)
        Me.chkAllCollections.Name = "chkAllCollections"
        Me.chkAllCollections.Size = New System.Drawing.Size(48, 20)
        Me.chkAllCollections.TabIndex = 17
        Me.chkAllCollections.Text = "All"
        '
        'chkDebitTimeSummary
        '
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.FontData.Name = "Arial"
        Appearance39.FontData.SizeInPoints = 11.0!
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDebitTimeSummary.Appearance = Appearance39
        Me.chkDebitTimeSummary.BackColor = System.Drawing.Color.White
        Me.chkDebitTimeSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkDebitTimeSummary.Location = New System.Drawing.Point(24, 114)
        Me.chkDebitTimeSummary.Name = "chkDebitTimeSummary"
        Me.chkDebitTimeSummary.Size = New System.Drawing.Size(248, 20)
        Me.chkDebitTimeSummary.TabIndex = 368
        Me.chkDebitTimeSummary.Text = "Debit Time Summary"
        Me.chkDebitTimeSummary.Visible = False
        '
        'chkReceiptsResidentCollections
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance40.FontData.BoldAsString = "True"
        Appearance40.FontData.Name = "Arial"
        Appearance40.FontData.SizeInPoints = 11.0!
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkReceiptsResidentCollections.Appearance = Appearance40
        Me.chkReceiptsResidentCollections.BackColor = System.Drawing.Color.White
        Me.chkReceiptsResidentCollections.BackColorInternal = System.Drawing.Color.White
        Me.chkReceiptsResidentCollections.Location = New System.Drawing.Point(24, 166)
        Me.chkReceiptsResidentCollections.Name = "chkReceiptsResidentCollections"
        Me.chkReceiptsResidentCollections.Size = New System.Drawing.Size(270, 20)
        Me.chkReceiptsResidentCollections.TabIndex = 366
        Me.chkReceiptsResidentCollections.Text = "Receipts and Resident Collections"
        '
        'UltraLabel9
        '
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance41.FontData.BoldAsString = "True"
        Appearance41.FontData.Name = "Arial"
        Appearance41.FontData.SizeInPoints = 11.0!
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.UltraLabel9.Appearance = Appearance41
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(24, 87)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(68, 21)
        Me.UltraLabel9.TabIndex = 280
        Me.UltraLabel9.Text = "Credits:"
        '
        'UltraLabel7
        '
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance42.FontData.BoldAsString = "True"
        Appearance42.FontData.Name = "Arial"
        Appearance42.FontData.SizeInPoints = 11.0!
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.UltraLabel7.Appearance = Appearance42
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(24, 59)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(96, 21)
        Me.UltraLabel7.TabIndex = 282
        Me.UltraLabel7.Text = "Collections:"
        '
        'chkNetCollections
        '
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance43.FontData.BoldAsString = "True"
        Appearance43.FontData.Name = "Arial"
        Appearance43.FontData.SizeInPoints = 11.0!
        Appearance43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkNetCollections.Appearance = Appearance43
        Me.chkNetCollections.BackColor = System.Drawing.Color.White
        Me.chkNetCollections.BackColorInternal = System.Drawing.Color.White
        Me.chkNetCollections.Location = New System.Drawing.Point(24, 140)
        Me.chkNetCollections.Name = "chkNetCollections"
        Me.chkNetCollections.Size = New System.Drawing.Size(256, 20)
        Me.chkNetCollections.TabIndex = 355
        Me.chkNetCollections.Text = "Net Collections"
        '
        'chkResidentCollectionSummary
        '
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance44.FontData.BoldAsString = "True"
        Appearance44.FontData.Name = "Arial"
        Appearance44.FontData.SizeInPoints = 11.0!
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentCollectionSummary.Appearance = Appearance44
        Me.chkResidentCollectionSummary.BackColor = System.Drawing.Color.White
        Me.chkResidentCollectionSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentCollectionSummary.Location = New System.Drawing.Point(353, 114)
        Me.chkResidentCollectionSummary.Name = "chkResidentCollectionSummary"
        Me.chkResidentCollectionSummary.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentCollectionSummary.TabIndex = 357
        Me.chkResidentCollectionSummary.Text = "Resident Collections Summary"
        '
        'chkResidentCollectionSummaryBills
        '
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance45.FontData.BoldAsString = "True"
        Appearance45.FontData.Name = "Arial"
        Appearance45.FontData.SizeInPoints = 11.0!
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentCollectionSummaryBills.Appearance = Appearance45
        Me.chkResidentCollectionSummaryBills.BackColor = System.Drawing.Color.White
        Me.chkResidentCollectionSummaryBills.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentCollectionSummaryBills.Location = New System.Drawing.Point(353, 140)
        Me.chkResidentCollectionSummaryBills.Name = "chkResidentCollectionSummaryBills"
        Me.chkResidentCollectionSummaryBills.Size = New System.Drawing.Size(308, 20)
        Me.chkResidentCollectionSummaryBills.TabIndex = 359
        Me.chkResidentCollectionSummaryBills.Text = "Resident Collections Summary w/ Bills"
        '
        'UltraLabel4
        '
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance46.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance46
        Me.UltraLabel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel4.Enabled = False
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(672, 197)
        Me.UltraLabel4.TabIndex = 1055
        Me.UltraLabel4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.pnlAllFunds)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(684, 306)
        '
        'pnlAllFunds
        '
        Me.pnlAllFunds.BackColor = System.Drawing.Color.Transparent
        Me.pnlAllFunds.Controls.Add(Me.nmCode)
        Me.pnlAllFunds.Controls.Add(Me.UltraLabel8)
        Me.pnlAllFunds.Controls.Add(Me.tglDebtPaymentActiveUsers)
        Me.pnlAllFunds.Controls.Add(Me.chkDebtPayments)
        Me.pnlAllFunds.Controls.Add(Me.chkAccountDetail)
        Me.pnlAllFunds.Controls.Add(Me.chkItemSales)
        Me.pnlAllFunds.Controls.Add(Me.UltraLabel13)
        Me.pnlAllFunds.Location = New System.Drawing.Point(11, 3)
        Me.pnlAllFunds.Name = "pnlAllFunds"
        Me.pnlAllFunds.Size = New System.Drawing.Size(672, 79)
        Me.pnlAllFunds.TabIndex = 1056
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance47.TextHAlignAsString = "Left"
        Me.UltraLabel8.Appearance = Appearance47
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel8.Location = New System.Drawing.Point(0, 3)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(499, 24)
        Me.UltraLabel8.TabIndex = 1058
        Me.UltraLabel8.Text = "All Funds"
        '
        'tglDebtPaymentActiveUsers
        '
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance48.TextHAlignAsString = "Right"
        Appearance48.TextVAlignAsString = "Middle"
        Me.tglDebtPaymentActiveUsers.Appearance = Appearance48
        Me.tglDebtPaymentActiveUsers.AutoSize = True
        Me.tglDebtPaymentActiveUsers.Enabled = False
        Me.tglDebtPaymentActiveUsers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.tglDebtPaymentActiveUsers.HotTrackAppearance = Appearance49
        Me.tglDebtPaymentActiveUsers.Location = New System.Drawing.Point(289, 55)
        Me.tglDebtPaymentActiveUsers.Name = "tglDebtPaymentActiveUsers"
        Me.tglDebtPaymentActiveUsers.Size = New System.Drawing.Size(38, 15)
        Me.tglDebtPaymentActiveUsers.TabIndex = 1057
        Me.tglDebtPaymentActiveUsers.Text = "Active"
        Me.tglDebtPaymentActiveUsers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkDebtPayments
        '
        Appearance50.BackColor = System.Drawing.Color.White
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance50.FontData.BoldAsString = "True"
        Appearance50.FontData.Name = "Arial"
        Appearance50.FontData.SizeInPoints = 11.0!
        Appearance50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDebtPayments.Appearance = Appearance50
        Me.chkDebtPayments.BackColor = System.Drawing.Color.White
        Me.chkDebtPayments.BackColorInternal = System.Drawing.Color.White
        Me.chkDebtPayments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDebtPayments.Location = New System.Drawing.Point(24, 53)
        Me.chkDebtPayments.Name = "chkDebtPayments"
        Me.chkDebtPayments.Size = New System.Drawing.Size(303, 20)
        Me.chkDebtPayments.TabIndex = 1056
        Me.chkDebtPayments.Text = "Debt Payments and Adjustments"
        '
        'chkAccountDetail
        '
        Appearance51.BackColor = System.Drawing.Color.White
        Appearance51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance51.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance51.FontData.BoldAsString = "True"
        Appearance51.FontData.Name = "Arial"
        Appearance51.FontData.SizeInPoints = 11.0!
        Appearance51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAccountDetail.Appearance = Appearance51
        Me.chkAccountDetail.BackColor = System.Drawing.Color.White
        Me.chkAccountDetail.BackColorInternal = System.Drawing.Color.White
        Me.chkAccountDetail.Location = New System.Drawing.Point(24, 27)
        Me.chkAccountDetail.Name = "chkAccountDetail"
        Me.chkAccountDetail.Size = New System.Drawing.Size(216, 20)
        Me.chkAccountDetail.TabIndex = 1055
        Me.chkAccountDetail.Text = "Account Detail"
        Me.tooltip.SetToolTip(Me.chkAccountDetail, "Account detail for all funds in the selected date range")
        '
        'chkItemSales
        '
        Appearance52.BackColor = System.Drawing.Color.White
        Appearance52.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance52.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance52.FontData.BoldAsString = "True"
        Appearance52.FontData.Name = "Arial"
        Appearance52.FontData.SizeInPoints = 11.0!
        Appearance52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkItemSales.Appearance = Appearance52
        Me.chkItemSales.BackColor = System.Drawing.Color.White
        Me.chkItemSales.BackColorInternal = System.Drawing.Color.White
        Me.chkItemSales.Location = New System.Drawing.Point(353, 27)
        Me.chkItemSales.Name = "chkItemSales"
        Me.chkItemSales.Size = New System.Drawing.Size(152, 20)
        Me.chkItemSales.TabIndex = 1053
        Me.chkItemSales.Text = "Item Sales of"
        '
        'UltraLabel13
        '
        Appearance53.BackColor = System.Drawing.Color.White
        Appearance53.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance53.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel13.Appearance = Appearance53
        Me.UltraLabel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel13.Enabled = False
        Me.UltraLabel13.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(672, 79)
        Me.UltraLabel13.TabIndex = 1059
        Me.UltraLabel13.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl5.Controls.Add(Me.dtReportsUntil)
        Me.UltraTabPageControl5.Controls.Add(Me.chkResidentDebtBalance)
        Me.UltraTabPageControl5.Controls.Add(Me.lblNameSort)
        Me.UltraTabPageControl5.Controls.Add(Me.chkFormerResidentDebt)
        Me.UltraTabPageControl5.Controls.Add(Me.chkAllResidentDebt)
        Me.UltraTabPageControl5.Controls.Add(Me.chkCurrentResidentDebt)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(684, 306)
        '
        'UltraLabel10
        '
        Me.UltraLabel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance54.BackColor = System.Drawing.Color.White
        Appearance54.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance54.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance54.TextHAlignAsString = "Left"
        Me.UltraLabel10.Appearance = Appearance54
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(7, 3)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(248, 24)
        Me.UltraLabel10.TabIndex = 1058
        Me.UltraLabel10.Text = "Period Reports Until"
        '
        'dtReportsUntil
        '
        Me.dtReportsUntil.AllowNull = False
        Appearance55.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtReportsUntil.Appearance = Appearance55
        Me.dtReportsUntil.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtReportsUntil.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.SystemColors.Control
        Appearance56.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtReportsUntil.DateButtonAppearance = Appearance56
        Me.dtReportsUntil.DateButtons.Add(DateButton1)
        Appearance57.BackColor = System.Drawing.Color.White
        Me.dtReportsUntil.DropDownAppearance = Appearance57
        Me.dtReportsUntil.Format = "MM/dd/yyyy"
        Me.dtReportsUntil.Location = New System.Drawing.Point(257, 6)
        Me.dtReportsUntil.Name = "dtReportsUntil"
        Me.dtReportsUntil.NonAutoSizeHeight = 23
        Me.dtReportsUntil.Size = New System.Drawing.Size(104, 21)
        Me.dtReportsUntil.TabIndex = 1057
        Me.dtReportsUntil.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtReportsUntil.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'chkResidentDebtBalance
        '
        Appearance58.BackColor = System.Drawing.Color.White
        Appearance58.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance58.FontData.BoldAsString = "True"
        Appearance58.FontData.Name = "Arial"
        Appearance58.FontData.SizeInPoints = 11.0!
        Appearance58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentDebtBalance.Appearance = Appearance58
        Me.chkResidentDebtBalance.BackColor = System.Drawing.Color.White
        Me.chkResidentDebtBalance.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentDebtBalance.Location = New System.Drawing.Point(336, 30)
        Me.chkResidentDebtBalance.Name = "chkResidentDebtBalance"
        Me.chkResidentDebtBalance.Size = New System.Drawing.Size(281, 20)
        Me.chkResidentDebtBalance.TabIndex = 1056
        Me.chkResidentDebtBalance.Text = "Resident Debt And Balances"
        '
        'lblNameSort
        '
        Appearance59.BackColor = System.Drawing.Color.White
        Appearance59.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance59.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance59.TextHAlignAsString = "Right"
        Appearance59.TextVAlignAsString = "Middle"
        Me.lblNameSort.Appearance = Appearance59
        Me.lblNameSort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblNameSort.HotTrackAppearance = Appearance60
        Me.lblNameSort.Location = New System.Drawing.Point(167, 32)
        Me.lblNameSort.Name = "lblNameSort"
        Me.lblNameSort.Size = New System.Drawing.Size(80, 16)
        Me.lblNameSort.TabIndex = 1055
        Me.lblNameSort.Text = "ID Sort"
        Me.lblNameSort.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkFormerResidentDebt
        '
        Appearance61.BackColor = System.Drawing.Color.White
        Appearance61.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance61.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance61.FontData.BoldAsString = "True"
        Appearance61.FontData.Name = "Arial"
        Appearance61.FontData.SizeInPoints = 11.0!
        Appearance61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkFormerResidentDebt.Appearance = Appearance61
        Me.chkFormerResidentDebt.BackColor = System.Drawing.Color.White
        Me.chkFormerResidentDebt.BackColorInternal = System.Drawing.Color.White
        Me.chkFormerResidentDebt.Location = New System.Drawing.Point(7, 82)
        Me.chkFormerResidentDebt.Name = "chkFormerResidentDebt"
        Me.chkFormerResidentDebt.Size = New System.Drawing.Size(248, 20)
        Me.chkFormerResidentDebt.TabIndex = 1054
        Me.chkFormerResidentDebt.Text = "Former Resident Debt"
        '
        'chkAllResidentDebt
        '
        Appearance62.BackColor = System.Drawing.Color.White
        Appearance62.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance62.FontData.BoldAsString = "True"
        Appearance62.FontData.Name = "Arial"
        Appearance62.FontData.SizeInPoints = 11.0!
        Appearance62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllResidentDebt.Appearance = Appearance62
        Me.chkAllResidentDebt.BackColor = System.Drawing.Color.White
        Me.chkAllResidentDebt.BackColorInternal = System.Drawing.Color.White
        Me.chkAllResidentDebt.Location = New System.Drawing.Point(7, 30)
        Me.chkAllResidentDebt.Name = "chkAllResidentDebt"
        Me.chkAllResidentDebt.Size = New System.Drawing.Size(248, 20)
        Me.chkAllResidentDebt.TabIndex = 1052
        Me.chkAllResidentDebt.Text = "All Resident Debt"
        '
        'chkCurrentResidentDebt
        '
        Appearance63.BackColor = System.Drawing.Color.White
        Appearance63.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance63.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance63.FontData.BoldAsString = "True"
        Appearance63.FontData.Name = "Arial"
        Appearance63.FontData.SizeInPoints = 11.0!
        Appearance63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCurrentResidentDebt.Appearance = Appearance63
        Me.chkCurrentResidentDebt.BackColor = System.Drawing.Color.White
        Me.chkCurrentResidentDebt.BackColorInternal = System.Drawing.Color.White
        Me.chkCurrentResidentDebt.Location = New System.Drawing.Point(7, 56)
        Me.chkCurrentResidentDebt.Name = "chkCurrentResidentDebt"
        Me.chkCurrentResidentDebt.Size = New System.Drawing.Size(248, 20)
        Me.chkCurrentResidentDebt.TabIndex = 1053
        Me.chkCurrentResidentDebt.Text = "Current Resident Debt"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl4.Controls.Add(Me.chkFundSummary)
        Me.UltraTabPageControl4.Controls.Add(Me.lblCombinedDebt)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdMultiReport)
        Me.UltraTabPageControl4.Controls.Add(Me.chkTRIPDebtSummary)
        Me.UltraTabPageControl4.Controls.Add(Me.chkAccountForfeituresNotDisbursed)
        Me.UltraTabPageControl4.Controls.Add(Me.chkResidentForfeitures)
        Me.UltraTabPageControl4.Controls.Add(Me.chkAllFundsSummary)
        Me.UltraTabPageControl4.Controls.Add(Me.chkAllRepeatBillsSummary)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(2, 25)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(684, 306)
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance64.BackColor = System.Drawing.Color.White
        Appearance64.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance64.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance64.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance64
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(22, 5)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(443, 24)
        Me.UltraLabel2.TabIndex = 1046
        Me.UltraLabel2.Text = "Other Reports"
        '
        'chkFundSummary
        '
        Appearance65.BackColor = System.Drawing.Color.White
        Appearance65.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance65.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance65.FontData.BoldAsString = "True"
        Appearance65.FontData.Name = "Arial"
        Appearance65.FontData.SizeInPoints = 11.0!
        Appearance65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkFundSummary.Appearance = Appearance65
        Me.chkFundSummary.BackColor = System.Drawing.Color.White
        Me.chkFundSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkFundSummary.Location = New System.Drawing.Point(22, 109)
        Me.chkFundSummary.Name = "chkFundSummary"
        Me.chkFundSummary.Size = New System.Drawing.Size(216, 20)
        Me.chkFundSummary.TabIndex = 28
        Me.chkFundSummary.Text = "Fund Summary"
        Me.tooltip.SetToolTip(Me.chkFundSummary, "Current balance for all funds")
        '
        'lblCombinedDebt
        '
        Appearance66.BackColor = System.Drawing.Color.White
        Appearance66.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance66.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance66.FontData.BoldAsString = "True"
        Appearance66.FontData.SizeInPoints = 11.0!
        Appearance66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblCombinedDebt.Appearance = Appearance66
        Me.lblCombinedDebt.Location = New System.Drawing.Point(36, 86)
        Me.lblCombinedDebt.Name = "lblCombinedDebt"
        Me.lblCombinedDebt.Size = New System.Drawing.Size(168, 16)
        Me.lblCombinedDebt.TabIndex = 308
        Me.lblCombinedDebt.Text = "Combined Debt..."
        Me.tooltip.SetToolTip(Me.lblCombinedDebt, "Opens a form to view reports for multiple funds at once")
        '
        'cmdMultiReport
        '
        Appearance67.BackColor = System.Drawing.Color.White
        Appearance67.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance67.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.cmdMultiReport.Appearance = Appearance67
        Me.cmdMultiReport.BorderShadowColor = System.Drawing.Color.Empty
        Me.cmdMultiReport.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.cmdMultiReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMultiReport.Image = CType(resources.GetObject("cmdMultiReport.Image"), Object)
        Me.cmdMultiReport.Location = New System.Drawing.Point(20, 86)
        Me.cmdMultiReport.Name = "cmdMultiReport"
        Me.cmdMultiReport.Size = New System.Drawing.Size(18, 18)
        Me.cmdMultiReport.TabIndex = 307
        Me.tooltip.SetToolTip(Me.cmdMultiReport, "Opens a form to view reports for multiple funds at once")
        '
        'chkTRIPDebtSummary
        '
        Appearance68.BackColor = System.Drawing.Color.White
        Appearance68.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance68.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance68.FontData.BoldAsString = "True"
        Appearance68.FontData.Name = "Arial"
        Appearance68.FontData.SizeInPoints = 11.0!
        Appearance68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkTRIPDebtSummary.Appearance = Appearance68
        Me.chkTRIPDebtSummary.BackColor = System.Drawing.Color.White
        Me.chkTRIPDebtSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkTRIPDebtSummary.Location = New System.Drawing.Point(351, 60)
        Me.chkTRIPDebtSummary.Name = "chkTRIPDebtSummary"
        Me.chkTRIPDebtSummary.Size = New System.Drawing.Size(248, 20)
        Me.chkTRIPDebtSummary.TabIndex = 354
        Me.chkTRIPDebtSummary.Text = "TRIP Debt Summary"
        Me.tooltip.SetToolTip(Me.chkTRIPDebtSummary, "Summary of debt for the specified time range")
        Me.chkTRIPDebtSummary.Visible = False
        '
        'chkAccountForfeituresNotDisbursed
        '
        Appearance69.BackColor = System.Drawing.Color.White
        Appearance69.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance69.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance69.FontData.BoldAsString = "True"
        Appearance69.FontData.Name = "Arial"
        Appearance69.FontData.SizeInPoints = 11.0!
        Appearance69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAccountForfeituresNotDisbursed.Appearance = Appearance69
        Me.chkAccountForfeituresNotDisbursed.BackColor = System.Drawing.Color.White
        Me.chkAccountForfeituresNotDisbursed.BackColorInternal = System.Drawing.Color.White
        Me.chkAccountForfeituresNotDisbursed.Location = New System.Drawing.Point(351, 86)
        Me.chkAccountForfeituresNotDisbursed.Name = "chkAccountForfeituresNotDisbursed"
        Me.chkAccountForfeituresNotDisbursed.Size = New System.Drawing.Size(281, 43)
        Me.chkAccountForfeituresNotDisbursed.TabIndex = 1045
        Me.chkAccountForfeituresNotDisbursed.Text = "Active Residents w/ Forfeiture Not Disbursed"
        '
        'chkResidentForfeitures
        '
        Appearance70.BackColor = System.Drawing.Color.White
        Appearance70.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance70.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance70.FontData.BoldAsString = "True"
        Appearance70.FontData.Name = "Arial"
        Appearance70.FontData.SizeInPoints = 11.0!
        Appearance70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentForfeitures.Appearance = Appearance70
        Me.chkResidentForfeitures.BackColor = System.Drawing.Color.White
        Me.chkResidentForfeitures.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentForfeitures.Location = New System.Drawing.Point(351, 35)
        Me.chkResidentForfeitures.Name = "chkResidentForfeitures"
        Me.chkResidentForfeitures.Size = New System.Drawing.Size(248, 20)
        Me.chkResidentForfeitures.TabIndex = 1045
        Me.chkResidentForfeitures.Text = "Resident Forfeitures"
        Me.tooltip.SetToolTip(Me.chkResidentForfeitures, "Forfeitures in the selected date range. Responds to tags.")
        '
        'chkAllFundsSummary
        '
        Appearance71.BackColor = System.Drawing.Color.White
        Appearance71.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance71.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance71.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance71.FontData.BoldAsString = "True"
        Appearance71.FontData.Name = "Arial"
        Appearance71.FontData.SizeInPoints = 11.0!
        Appearance71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllFundsSummary.Appearance = Appearance71
        Me.chkAllFundsSummary.BackColor = System.Drawing.Color.White
        Me.chkAllFundsSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkAllFundsSummary.Location = New System.Drawing.Point(22, 35)
        Me.chkAllFundsSummary.Name = "chkAllFundsSummary"
        Me.chkAllFundsSummary.Size = New System.Drawing.Size(248, 20)
        Me.chkAllFundsSummary.TabIndex = 1043
        Me.chkAllFundsSummary.Text = "All Funds Summary"
        Me.tooltip.SetToolTip(Me.chkAllFundsSummary, "Opens a collection settings summary for all funds")
        '
        'chkAllRepeatBillsSummary
        '
        Appearance72.BackColor = System.Drawing.Color.White
        Appearance72.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance72.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance72.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance72.FontData.BoldAsString = "True"
        Appearance72.FontData.Name = "Arial"
        Appearance72.FontData.SizeInPoints = 11.0!
        Appearance72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllRepeatBillsSummary.Appearance = Appearance72
        Me.chkAllRepeatBillsSummary.BackColor = System.Drawing.Color.White
        Me.chkAllRepeatBillsSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkAllRepeatBillsSummary.Location = New System.Drawing.Point(22, 60)
        Me.chkAllRepeatBillsSummary.Name = "chkAllRepeatBillsSummary"
        Me.chkAllRepeatBillsSummary.Size = New System.Drawing.Size(216, 20)
        Me.chkAllRepeatBillsSummary.TabIndex = 1044
        Me.chkAllRepeatBillsSummary.Text = "All Repeat Bills Summary"
        Me.tooltip.SetToolTip(Me.chkAllRepeatBillsSummary, "Opens a summary of all repeat bills")
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance73.BackColor = System.Drawing.Color.White
        Appearance73.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance73.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance73.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance73
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(40, 2)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(579, 24)
        Me.UltraLabel5.TabIndex = 222
        Me.UltraLabel5.Text = "Select the Site Fund"
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance74.BackColor = System.Drawing.Color.White
        Appearance74.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance74.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance74.Image = My.Resources.Resources.monitor24
        Appearance74.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdView.Appearance = Appearance74
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(56, 1066)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 29
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance75.BackColor = System.Drawing.Color.White
        Appearance75.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance75.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance75.Image = My.Resources.Resources.help2_24
        Appearance75.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdHelp.Appearance = Appearance75
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(328, 1066)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 219
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance76.BackColor = System.Drawing.Color.White
        Appearance76.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance76.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance76.Image = My.Resources.Resources.delete24
        Appearance76.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.CmdClose.Appearance = Appearance76
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(456, 1066)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 31
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance77.BackColor = System.Drawing.Color.White
        Appearance77.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance77.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance77.Image = My.Resources.Resources.printer24
        Appearance77.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdPrint.Appearance = Appearance77
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(192, 1066)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 30
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance78.BackColor = System.Drawing.Color.White
        Appearance78.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance78.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance78
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Enabled = False
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(811, 1113)
        Me.UltraLabel1.TabIndex = 9
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.lblFundSpecific)
        Me.Fill_Panel.Controls.Add(Me.lblGroupOperation)
        Me.Fill_Panel.Controls.Add(Me.lblGroups)
        Me.Fill_Panel.Controls.Add(Me.clbGroups)
        Me.Fill_Panel.Controls.Add(Me.lblBankAccounts)
        Me.Fill_Panel.Controls.Add(Me.tmEndTime)
        Me.Fill_Panel.Controls.Add(Me.tmStartTime)
        Me.Fill_Panel.Controls.Add(Me.picTime)
        Me.Fill_Panel.Controls.Add(Me.dtEndDate)
        Me.Fill_Panel.Controls.Add(Me.dtStartDate)
        Me.Fill_Panel.Controls.Add(Me.lblTo)
        Me.Fill_Panel.Controls.Add(Me.lblPeriodReports)
        Me.Fill_Panel.Controls.Add(Me.UcAccountFind1)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.cmdView)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdPrint)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(811, 1113)
        Me.Fill_Panel.TabIndex = 229
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Location = New System.Drawing.Point(40, 94)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(688, 333)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Flat
        Appearance79.BackColor = System.Drawing.Color.White
        Appearance79.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance79.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance79.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraTabControl1.TabHeaderAreaAppearance = Appearance79
        Me.UltraTabControl1.TabIndex = 1057
        Me.UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowSizeToFit
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        Appearance80.BackColor = System.Drawing.Color.White
        Appearance80.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance80.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance80.FontData.BoldAsString = "True"
        UltraTab1.ActiveAppearance = Appearance80
        Appearance81.BackColor = System.Drawing.Color.White
        Appearance81.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance81.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab1.Appearance = Appearance81
        Appearance82.BackColor = System.Drawing.Color.White
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance82.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab1.ClientAreaAppearance = Appearance82
        Appearance83.BackColor = System.Drawing.Color.White
        Appearance83.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance83.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance83.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab1.HotTrackAppearance = Appearance83
        UltraTab1.Key = "Fund Specific"
        Appearance84.BackColor = System.Drawing.Color.White
        Appearance84.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab1.SelectedAppearance = Appearance84
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Fund Specific"
        Appearance85.BackColor = System.Drawing.Color.White
        Appearance85.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance85.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance85.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance85.FontData.BoldAsString = "True"
        UltraTab2.ActiveAppearance = Appearance85
        Appearance86.BackColor = System.Drawing.Color.White
        Appearance86.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance86.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance86.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab2.Appearance = Appearance86
        Appearance87.BackColor = System.Drawing.Color.White
        Appearance87.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance87.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance87.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab2.ClientAreaAppearance = Appearance87
        Appearance88.BackColor = System.Drawing.Color.White
        Appearance88.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance88.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab2.HotTrackAppearance = Appearance88
        UltraTab2.Key = "With Tag Filter"
        Appearance89.BackColor = System.Drawing.Color.White
        Appearance89.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance89.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab2.SelectedAppearance = Appearance89
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "With Tag Filter"
        Appearance90.BackColor = System.Drawing.Color.White
        Appearance90.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance90.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance90.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance90.FontData.BoldAsString = "True"
        UltraTab3.ActiveAppearance = Appearance90
        Appearance91.BackColor = System.Drawing.Color.White
        Appearance91.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance91.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance91.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab3.Appearance = Appearance91
        Appearance92.BackColor = System.Drawing.Color.White
        Appearance92.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance92.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance92.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab3.ClientAreaAppearance = Appearance92
        Appearance93.BackColor = System.Drawing.Color.White
        Appearance93.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance93.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance93.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab3.HotTrackAppearance = Appearance93
        UltraTab3.Key = "All Funds"
        Appearance94.BackColor = System.Drawing.Color.White
        Appearance94.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance94.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab3.SelectedAppearance = Appearance94
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "All Funds"
        Appearance95.BackColor = System.Drawing.Color.White
        Appearance95.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance95.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance95.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance95.FontData.BoldAsString = "True"
        UltraTab4.ActiveAppearance = Appearance95
        Appearance96.BackColor = System.Drawing.Color.White
        Appearance96.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance96.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance96.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab4.Appearance = Appearance96
        Appearance97.BackColor = System.Drawing.Color.White
        Appearance97.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance97.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance97.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab4.ClientAreaAppearance = Appearance97
        Appearance98.BackColor = System.Drawing.Color.White
        Appearance98.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance98.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance98.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab4.HotTrackAppearance = Appearance98
        UltraTab4.Key = "Period Reports Until"
        Appearance99.BackColor = System.Drawing.Color.White
        Appearance99.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance99.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab4.SelectedAppearance = Appearance99
        UltraTab4.TabPage = Me.UltraTabPageControl5
        UltraTab4.Text = "Period Reports Until"
        Appearance100.BackColor = System.Drawing.Color.White
        Appearance100.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance100.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance100.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance100.FontData.BoldAsString = "True"
        UltraTab5.ActiveAppearance = Appearance100
        Appearance101.BackColor = System.Drawing.Color.White
        Appearance101.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance101.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance101.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab5.Appearance = Appearance101
        Appearance102.BackColor = System.Drawing.Color.White
        Appearance102.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance102.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance102.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab5.ClientAreaAppearance = Appearance102
        Appearance103.BackColor = System.Drawing.Color.White
        Appearance103.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance103.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance103.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab5.HotTrackAppearance = Appearance103
        UltraTab5.Key = "Other"
        Appearance104.BackColor = System.Drawing.Color.White
        Appearance104.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance104.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab5.SelectedAppearance = Appearance104
        UltraTab5.TabPage = Me.UltraTabPageControl4
        UltraTab5.Text = "Other"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.UltraTabControl1.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        Me.UltraTabControl1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(684, 306)
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance105.BackColor = System.Drawing.Color.Transparent
        Appearance105.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance105.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance105.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance105.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance105
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel3.Location = New System.Drawing.Point(56, 380)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(0, 24)
        Me.UltraLabel3.TabIndex = 1047
        Me.UltraLabel3.Text = "All Funds"
        '
        'lblFundSpecific
        '
        Me.lblFundSpecific.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance106.BackColor = System.Drawing.Color.Transparent
        Appearance106.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance106.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance106.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance106.TextHAlignAsString = "Left"
        Me.lblFundSpecific.Appearance = Appearance106
        Me.lblFundSpecific.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFundSpecific.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.lblFundSpecific.Location = New System.Drawing.Point(56, 92)
        Me.lblFundSpecific.Name = "lblFundSpecific"
        Me.lblFundSpecific.Size = New System.Drawing.Size(0, 24)
        Me.lblFundSpecific.TabIndex = 1046
        Me.lblFundSpecific.Text = "Fund Specific"
        '
        'lblGroupOperation
        '
        Appearance107.BackColor = System.Drawing.Color.White
        Appearance107.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance107.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance107.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance107.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance107.TextHAlignAsString = "Left"
        Appearance107.TextVAlignAsString = "Middle"
        Me.lblGroupOperation.Appearance = Appearance107
        Me.lblGroupOperation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance108.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblGroupOperation.HotTrackAppearance = Appearance108
        Me.lblGroupOperation.Location = New System.Drawing.Point(536, 16)
        Me.lblGroupOperation.Name = "lblGroupOperation"
        Me.lblGroupOperation.Size = New System.Drawing.Size(66, 24)
        Me.lblGroupOperation.TabIndex = 365
        Me.lblGroupOperation.Text = "Any Group"
        Me.lblGroupOperation.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblGroupOperation.Visible = False
        '
        'lblGroups
        '
        Appearance109.BackColor = System.Drawing.Color.White
        Appearance109.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance109.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance109.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance109.TextHAlignAsString = "Left"
        Appearance109.TextVAlignAsString = "Middle"
        Me.lblGroups.Appearance = Appearance109
        Me.lblGroups.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblGroups.HotTrackAppearance = Appearance110
        Me.lblGroups.Location = New System.Drawing.Point(552, 40)
        Me.lblGroups.Name = "lblGroups"
        Me.lblGroups.Size = New System.Drawing.Size(48, 24)
        Me.lblGroups.TabIndex = 364
        Me.lblGroups.Text = "Groups"
        Me.lblGroups.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'clbGroups
        '
        Me.clbGroups.CheckOnClick = True
        Me.clbGroups.Location = New System.Drawing.Point(608, 16)
        Me.clbGroups.Name = "clbGroups"
        Me.clbGroups.Size = New System.Drawing.Size(176, 72)
        Me.clbGroups.TabIndex = 363
        Me.clbGroups.ThreeDCheckBoxes = True
        Me.clbGroups.Visible = False
        '
        'lblBankAccounts
        '
        Appearance111.BackColor = System.Drawing.Color.White
        Appearance111.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance111.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance111.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance111.TextHAlignAsString = "Right"
        Appearance111.TextVAlignAsString = "Middle"
        Me.lblBankAccounts.Appearance = Appearance111
        Me.lblBankAccounts.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance112.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblBankAccounts.HotTrackAppearance = Appearance112
        Me.lblBankAccounts.Location = New System.Drawing.Point(440, 32)
        Me.lblBankAccounts.Name = "lblBankAccounts"
        Me.lblBankAccounts.Size = New System.Drawing.Size(88, 16)
        Me.lblBankAccounts.TabIndex = 312
        Me.lblBankAccounts.Text = "Bank Accounts"
        Me.lblBankAccounts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'tmEndTime
        '
        Me.tmEndTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmEndTime.InputMask = "{LOC}hh:mm tt"
        Me.tmEndTime.Location = New System.Drawing.Point(368, 64)
        Me.tmEndTime.Name = "tmEndTime"
        Me.tmEndTime.NonAutoSizeHeight = 20
        Me.tmEndTime.Size = New System.Drawing.Size(80, 22)
        Me.tmEndTime.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmEndTime.TabIndex = 311
        Me.tmEndTime.Text = "11:59 PM"
        Me.tmEndTime.Visible = False
        '
        'tmStartTime
        '
        Me.tmStartTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmStartTime.InputMask = "{LOC}hh:mm tt"
        Me.tmStartTime.Location = New System.Drawing.Point(224, 64)
        Me.tmStartTime.Name = "tmStartTime"
        Me.tmStartTime.NonAutoSizeHeight = 20
        Me.tmStartTime.Size = New System.Drawing.Size(80, 22)
        Me.tmStartTime.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmStartTime.TabIndex = 310
        Me.tmStartTime.Text = "12:00 AM"
        Me.tmStartTime.Visible = False
        '
        'picTime
        '
        Appearance113.BackColor = System.Drawing.Color.White
        Appearance113.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance113.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance113.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picTime.Appearance = Appearance113
        Me.picTime.BorderShadowColor = System.Drawing.Color.Empty
        Me.picTime.Image = CType(resources.GetObject("picTime.Image"), Object)
        Me.picTime.Location = New System.Drawing.Point(465, 64)
        Me.picTime.Name = "picTime"
        Me.picTime.Size = New System.Drawing.Size(16, 16)
        Me.picTime.TabIndex = 309
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance114.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance114
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance115.BackColor = System.Drawing.Color.White
        Appearance115.BackColor2 = System.Drawing.SystemColors.Control
        Appearance115.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance115.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance115
        Me.dtEndDate.DateButtons.Add(DateButton2)
        Appearance116.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance116
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(352, 64)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 2
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance117.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance117
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance118.BackColor = System.Drawing.Color.White
        Appearance118.BackColor2 = System.Drawing.SystemColors.Control
        Appearance118.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance118.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance118
        Me.dtStartDate.DateButtons.Add(DateButton3)
        Appearance119.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance119
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(208, 64)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 1
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'lblTo
        '
        Me.lblTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance120.BackColor = System.Drawing.Color.White
        Appearance120.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance120.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance120.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance120.TextHAlignAsString = "Left"
        Me.lblTo.Appearance = Appearance120
        Me.lblTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(320, 64)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(239, 24)
        Me.lblTo.TabIndex = 231
        Me.lblTo.Text = "to"
        '
        'lblPeriodReports
        '
        Me.lblPeriodReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance121.BackColor = System.Drawing.Color.White
        Appearance121.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance121.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance121.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance121.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance121.TextHAlignAsString = "Left"
        Me.lblPeriodReports.Appearance = Appearance121
        Me.lblPeriodReports.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPeriodReports.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodReports.Location = New System.Drawing.Point(40, 64)
        Me.lblPeriodReports.Name = "lblPeriodReports"
        Me.lblPeriodReports.Size = New System.Drawing.Size(499, 24)
        Me.lblPeriodReports.TabIndex = 230
        Me.lblPeriodReports.Text = "Period Reports"
        '
        'nmCode
        '
        Appearance122.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance122.ForeColor = System.Drawing.Color.Black
        Appearance122.TextHAlignAsString = "Center"
        Me.nmCode.Appearance = Appearance122
        Me.nmCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmCode.CurrencyDisplay = False
        Me.nmCode.DisplayZero = False
        Me.nmCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmCode.ForeColor = System.Drawing.Color.Black
        Me.nmCode.Location = New System.Drawing.Point(482, 25)
        Me.nmCode.MaxValue = 9999.0R
        Me.nmCode.MinValue = 0.0R
        Me.nmCode.Name = "nmCode"
        Me.nmCode.Size = New System.Drawing.Size(64, 22)
        Me.nmCode.TabIndex = 1054
        Me.nmCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmCode.Value = 0L
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        Appearance123.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcAccountFind1.Appearance = Appearance123
        Me.UcAccountFind1.AutoSelectNextControl = True
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance124.BackColor = System.Drawing.Color.White
        Appearance124.BackColor2 = System.Drawing.SystemColors.Control
        Appearance124.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance124.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcAccountFind1.ButtonAppearance = Appearance124
        Me.UcAccountFind1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.UcAccountFind1.ContextMenuDisabled = False
        Me.UcAccountFind1.DisplayInactive = False
        Me.UcAccountFind1.DisplayMerged = False
        Me.UcAccountFind1.ExcludeGiftCardFund = False
        Me.UcAccountFind1.ExcludeMergedAccounts = False
        Me.UcAccountFind1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAccountFind1.FuzzySearch = False
        Me.UcAccountFind1.Location = New System.Drawing.Point(80, 32)
        Me.UcAccountFind1.Name = "UcAccountFind1"
        Me.UcAccountFind1.ShowBondSiteFunds = False
        Me.UcAccountFind1.ShowBondsmen = False
        Me.UcAccountFind1.ShowDebitFunds = True
        Me.UcAccountFind1.ShowEmployers = False
        Me.UcAccountFind1.ShowFullMenu = True
        Me.UcAccountFind1.ShowResidents = False
        Me.UcAccountFind1.ShowSiteFunds = True
        Me.UcAccountFind1.Size = New System.Drawing.Size(360, 22)
        Me.UcAccountFind1.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.UcAccountFind1.TabIndex = 0
        Me.UcAccountFind1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ucFundPrinting
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucFundPrinting"
        Me.Size = New System.Drawing.Size(811, 1113)
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.chkMoneyReceiptsGC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkACHCollections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResDebtLetters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResDebtBilling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDOCMoneyReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebtCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebtWriteoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBillingReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCheckPostings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAccountInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashDisbursements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProfitSweptIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProfitSweptOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnpaidBilling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChecksWritten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFundTransactionDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFundTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.pnlFundSpecificWithFilter.ResumeLayout(False)
        Me.pnlFundSpecificWithFilter.PerformLayout()
        CType(Me.cmbTags, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentBilling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllBilling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentCollections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllCollections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebitTimeSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReceiptsResidentCollections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNetCollections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentCollectionSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentCollectionSummaryBills, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.pnlAllFunds.ResumeLayout(False)
        Me.pnlAllFunds.PerformLayout()
        CType(Me.chkDebtPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAccountDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkItemSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        CType(Me.dtReportsUntil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentDebtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFormerResidentDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllResidentDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCurrentResidentDebt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.chkFundSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTRIPDebtSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAccountForfeituresNotDisbursed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentForfeitures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllFundsSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllRepeatBillsSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
