Partial Class ucResBalancePrinting
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton6 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton5 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton7 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton8 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton9 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton10 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucResBalancePrinting))
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton13 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblMerge = New Infragistics.Win.Misc.UltraLabel()
        Me.chkDuplicateName = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblInmateID = New Infragistics.Win.Misc.UltraLabel()
        Me.chkDuplicateBirthday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDuplicateSSN = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDuplicateReport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDetailedHeldFunds = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtAvgBalanceEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtAvgBalanceStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkAvgBalanceDates = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtBalancesHistoric = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkResBalanceHistoric = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentAvgBalanceStatement = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtScheduledStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtReleaseEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtReleaseStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.picIndigentDate = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.dtIndigentDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSPFuture = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtScheduledEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkDebt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentReleases = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkScheduledPayments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmMinBalance = New appLockdown.ucIntegerEdit()
        Me.nmMaxBalance = New appLockdown.ucIntegerEdit()
        Me.chkSavings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkUseBalanceLimits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkHousingReportWLevels = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkUseDebtLimits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmMaxDebt = New appLockdown.ucIntegerEdit()
        Me.nmMinDebt = New appLockdown.ucIntegerEdit()
        Me.chkDebtLetters = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkIndigents = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBalanceHousing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBalanceRoster = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.picBalanceDate = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.dtBalanceEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkResidentListID = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblDebtLetterMode = New Infragistics.Win.Misc.UltraLabel()
        Me.chkBalanceByID = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentLocations = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDebtSSN = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkHeldFunds = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMassPhonePinReport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkSensitiveSearchIDs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtResidentEmailChoicesEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtResidentEmailChoicesStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkResidentEmailChoices = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentLevels = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentListJobs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOutstandingDebt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkUseAgingDebtDays = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmAgingDebtDays = New appLockdown.ucIntegerEdit()
        Me.dtUnpaidStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkUnpaidSignouts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtWorkEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtWorkStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkWorkSignouts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbManualRestrictions = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.dtRestrictionAssignsEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtRestrictionAssignsStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkRestrictionAssigns = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentsWithoutSSNorAddress = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllTRIPDebts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkScheduledPaymentsSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtDetailListEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtDetailListStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkBalanceDetailList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTotalAmountScheduledPaymentHistory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtOldResidentDebtEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtOldResidentDebtStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkOldResidentDebtCollection = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblBookingIDTo = New Infragistics.Win.Misc.UltraLabel()
        Me.dtBookingIDEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtBookingIDStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkBookingIDChanges = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtUnpaidEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbListType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.grpAccountForfeitures = New System.Windows.Forms.GroupBox()
        Me.btnShortExportForfeitures = New Infragistics.Win.Misc.UltraButton()
        Me.lblAbandonedAccountForfeituresIDSelect = New Infragistics.Win.Misc.UltraLabel()
        Me.dtAccountForfeitureCutoff = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.nmAccountForfeitureCutoff = New appLockdown.ucIntegerEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdExportForfeitures = New Infragistics.Win.Misc.UltraButton()
        Me.lblOther = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.lblGroupOperation = New Infragistics.Win.Misc.UltraLabel()
        Me.lblGroups = New Infragistics.Win.Misc.UltraLabel()
        Me.clbGroups = New System.Windows.Forms.CheckedListBox()
        Me.cmbQuickDates = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblTo = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblOpenStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.optSort = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.timGroupExpand = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.chkDuplicateName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDuplicateBirthday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDuplicateSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDuplicateReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDetailedHeldFunds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtAvgBalanceEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtAvgBalanceStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAvgBalanceDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBalancesHistoric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResBalanceHistoric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentAvgBalanceStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScheduledStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtReleaseEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtReleaseStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtIndigentDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSPFuture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScheduledEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentReleases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkScheduledPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMinBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMaxBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseBalanceLimits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHousingReportWLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseDebtLimits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMaxDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMinDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebtLetters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIndigents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalanceHousing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalanceRoster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBalanceEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentListID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalanceByID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebtSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHeldFunds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMassPhonePinReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.chkSensitiveSearchIDs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtResidentEmailChoicesEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtResidentEmailChoicesStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentEmailChoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentListJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOutstandingDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseAgingDebtDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAgingDebtDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtUnpaidStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnpaidSignouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtWorkEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtWorkStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkSignouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbManualRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtRestrictionAssignsEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtRestrictionAssignsStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRestrictionAssigns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentsWithoutSSNorAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllTRIPDebts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkScheduledPaymentsSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDetailListEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDetailListStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalanceDetailList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTotalAmountScheduledPaymentHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtOldResidentDebtEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtOldResidentDebtStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOldResidentDebtCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBookingIDEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBookingIDStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBookingIDChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtUnpaidEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbListType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        Me.grpAccountForfeitures.SuspendLayout()
        CType(Me.dtAccountForfeitureCutoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAccountForfeitureCutoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblMerge)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDuplicateName)
        Me.UltraTabPageControl1.Controls.Add(Me.lblInmateID)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDuplicateBirthday)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDuplicateSSN)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDuplicateReport)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDetailedHeldFunds)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel17)
        Me.UltraTabPageControl1.Controls.Add(Me.dtAvgBalanceEnd)
        Me.UltraTabPageControl1.Controls.Add(Me.dtAvgBalanceStart)
        Me.UltraTabPageControl1.Controls.Add(Me.chkAvgBalanceDates)
        Me.UltraTabPageControl1.Controls.Add(Me.dtBalancesHistoric)
        Me.UltraTabPageControl1.Controls.Add(Me.chkResBalanceHistoric)
        Me.UltraTabPageControl1.Controls.Add(Me.chkResidentAvgBalanceStatement)
        Me.UltraTabPageControl1.Controls.Add(Me.dtScheduledStart)
        Me.UltraTabPageControl1.Controls.Add(Me.dtReleaseEnd)
        Me.UltraTabPageControl1.Controls.Add(Me.dtReleaseStart)
        Me.UltraTabPageControl1.Controls.Add(Me.picIndigentDate)
        Me.UltraTabPageControl1.Controls.Add(Me.dtIndigentDate)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl1.Controls.Add(Me.chkSPFuture)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl1.Controls.Add(Me.dtScheduledEnd)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDebt)
        Me.UltraTabPageControl1.Controls.Add(Me.chkResidentReleases)
        Me.UltraTabPageControl1.Controls.Add(Me.chkScheduledPayments)
        Me.UltraTabPageControl1.Controls.Add(Me.nmMinBalance)
        Me.UltraTabPageControl1.Controls.Add(Me.nmMaxBalance)
        Me.UltraTabPageControl1.Controls.Add(Me.chkSavings)
        Me.UltraTabPageControl1.Controls.Add(Me.chkUseBalanceLimits)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.chkHousingReportWLevels)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl1.Controls.Add(Me.chkUseDebtLimits)
        Me.UltraTabPageControl1.Controls.Add(Me.nmMaxDebt)
        Me.UltraTabPageControl1.Controls.Add(Me.nmMinDebt)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDebtLetters)
        Me.UltraTabPageControl1.Controls.Add(Me.chkIndigents)
        Me.UltraTabPageControl1.Controls.Add(Me.chkBalanceHousing)
        Me.UltraTabPageControl1.Controls.Add(Me.chkBalanceRoster)
        Me.UltraTabPageControl1.Controls.Add(Me.picBalanceDate)
        Me.UltraTabPageControl1.Controls.Add(Me.dtBalanceEnd)
        Me.UltraTabPageControl1.Controls.Add(Me.chkResidentListID)
        Me.UltraTabPageControl1.Controls.Add(Me.lblDebtLetterMode)
        Me.UltraTabPageControl1.Controls.Add(Me.chkBalanceByID)
        Me.UltraTabPageControl1.Controls.Add(Me.chkResidentLocations)
        Me.UltraTabPageControl1.Controls.Add(Me.chkDebtSSN)
        Me.UltraTabPageControl1.Controls.Add(Me.chkHeldFunds)
        Me.UltraTabPageControl1.Controls.Add(Me.chkMassPhonePinReport)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 25)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(785, 373)
        '
        'lblMerge
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance32.TextHAlignAsString = "Right"
        Appearance32.TextVAlignAsString = "Middle"
        Me.lblMerge.Appearance = Appearance32
        Me.lblMerge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblMerge.HotTrackAppearance = Appearance23
        Me.lblMerge.Location = New System.Drawing.Point(701, 345)
        Me.lblMerge.Name = "lblMerge"
        Me.lblMerge.Size = New System.Drawing.Size(86, 20)
        Me.lblMerge.TabIndex = 1043
        Me.lblMerge.Text = "Show Merged"
        Me.lblMerge.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkDuplicateName
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 11.0!
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDuplicateName.Appearance = Appearance25
        Me.chkDuplicateName.BackColor = System.Drawing.Color.White
        Me.chkDuplicateName.BackColorInternal = System.Drawing.Color.White
        Me.chkDuplicateName.Location = New System.Drawing.Point(328, 345)
        Me.chkDuplicateName.Name = "chkDuplicateName"
        Me.chkDuplicateName.Size = New System.Drawing.Size(96, 20)
        Me.chkDuplicateName.TabIndex = 1040
        Me.chkDuplicateName.Tag = "DuplicateFlags"
        Me.chkDuplicateName.Text = "Name"
        '
        'lblInmateID
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance37.TextHAlignAsString = "Right"
        Appearance37.TextVAlignAsString = "Middle"
        Me.lblInmateID.Appearance = Appearance37
        Me.lblInmateID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblInmateID.HotTrackAppearance = Appearance31
        Me.lblInmateID.Location = New System.Drawing.Point(614, 345)
        Me.lblInmateID.Name = "lblInmateID"
        Me.lblInmateID.Size = New System.Drawing.Size(81, 20)
        Me.lblInmateID.TabIndex = 1042
        Me.lblInmateID.Text = "Resident ID"
        Me.lblInmateID.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkDuplicateBirthday
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.FontData.Name = "Arial"
        Appearance34.FontData.SizeInPoints = 11.0!
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDuplicateBirthday.Appearance = Appearance34
        Me.chkDuplicateBirthday.BackColor = System.Drawing.Color.White
        Me.chkDuplicateBirthday.BackColorInternal = System.Drawing.Color.White
        Me.chkDuplicateBirthday.Checked = True
        Me.chkDuplicateBirthday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDuplicateBirthday.Location = New System.Drawing.Point(430, 345)
        Me.chkDuplicateBirthday.Name = "chkDuplicateBirthday"
        Me.chkDuplicateBirthday.Size = New System.Drawing.Size(96, 20)
        Me.chkDuplicateBirthday.TabIndex = 1039
        Me.chkDuplicateBirthday.Tag = "DuplicateFlags"
        Me.chkDuplicateBirthday.Text = "Birthday"
        '
        'chkDuplicateSSN
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.FontData.Name = "Arial"
        Appearance35.FontData.SizeInPoints = 11.0!
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDuplicateSSN.Appearance = Appearance35
        Me.chkDuplicateSSN.BackColor = System.Drawing.Color.White
        Me.chkDuplicateSSN.BackColorInternal = System.Drawing.Color.White
        Me.chkDuplicateSSN.Checked = True
        Me.chkDuplicateSSN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDuplicateSSN.Location = New System.Drawing.Point(543, 345)
        Me.chkDuplicateSSN.Name = "chkDuplicateSSN"
        Me.chkDuplicateSSN.Size = New System.Drawing.Size(96, 20)
        Me.chkDuplicateSSN.TabIndex = 1038
        Me.chkDuplicateSSN.Tag = "DuplicateFlags"
        Me.chkDuplicateSSN.Text = "SSN"
        '
        'chkDuplicateReport
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance36.FontData.BoldAsString = "True"
        Appearance36.FontData.Name = "Arial"
        Appearance36.FontData.SizeInPoints = 11.0!
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDuplicateReport.Appearance = Appearance36
        Me.chkDuplicateReport.BackColor = System.Drawing.Color.White
        Me.chkDuplicateReport.BackColorInternal = System.Drawing.Color.White
        Me.chkDuplicateReport.Location = New System.Drawing.Point(32, 345)
        Me.chkDuplicateReport.Name = "chkDuplicateReport"
        Me.chkDuplicateReport.Size = New System.Drawing.Size(246, 20)
        Me.chkDuplicateReport.TabIndex = 1037
        Me.chkDuplicateReport.Text = "Potential Duplicate Residents"
        '
        'chkDetailedHeldFunds
        '
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.FontData.Name = "Arial"
        Appearance39.FontData.SizeInPoints = 11.0!
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDetailedHeldFunds.Appearance = Appearance39
        Me.chkDetailedHeldFunds.BackColor = System.Drawing.Color.White
        Me.chkDetailedHeldFunds.BackColorInternal = System.Drawing.Color.White
        Me.chkDetailedHeldFunds.Location = New System.Drawing.Point(328, 200)
        Me.chkDetailedHeldFunds.Name = "chkDetailedHeldFunds"
        Me.chkDetailedHeldFunds.Size = New System.Drawing.Size(168, 20)
        Me.chkDetailedHeldFunds.TabIndex = 1036
        Me.chkDetailedHeldFunds.Text = "Detailed Held Funds"
        '
        'UltraLabel17
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance24.TextHAlignAsString = "Left"
        Me.UltraLabel17.Appearance = Appearance24
        Me.UltraLabel17.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel17.Location = New System.Drawing.Point(456, 296)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel17.TabIndex = 1035
        Me.UltraLabel17.Text = "to"
        '
        'dtAvgBalanceEnd
        '
        Me.dtAvgBalanceEnd.AllowNull = False
        Appearance40.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtAvgBalanceEnd.Appearance = Appearance40
        Me.dtAvgBalanceEnd.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtAvgBalanceEnd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtAvgBalanceEnd.DateButtonAppearance = Appearance17
        Me.dtAvgBalanceEnd.DateButtons.Add(DateButton6)
        Appearance19.BackColor = System.Drawing.Color.White
        Me.dtAvgBalanceEnd.DropDownAppearance = Appearance19
        Me.dtAvgBalanceEnd.Enabled = False
        Me.dtAvgBalanceEnd.Format = "MM/dd/yyyy"
        Me.dtAvgBalanceEnd.Location = New System.Drawing.Point(488, 296)
        Me.dtAvgBalanceEnd.Name = "dtAvgBalanceEnd"
        Me.dtAvgBalanceEnd.NonAutoSizeHeight = 23
        Me.dtAvgBalanceEnd.Size = New System.Drawing.Size(104, 21)
        Me.dtAvgBalanceEnd.TabIndex = 1034
        Me.dtAvgBalanceEnd.TabStop = False
        Me.dtAvgBalanceEnd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtAvgBalanceEnd.Value = New Date(2017, 8, 3, 0, 0, 0, 0)
        '
        'dtAvgBalanceStart
        '
        Me.dtAvgBalanceStart.AllowNull = False
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtAvgBalanceStart.Appearance = Appearance41
        Me.dtAvgBalanceStart.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtAvgBalanceStart.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.SystemColors.Control
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtAvgBalanceStart.DateButtonAppearance = Appearance42
        Me.dtAvgBalanceStart.DateButtons.Add(DateButton5)
        Appearance78.BackColor = System.Drawing.Color.White
        Me.dtAvgBalanceStart.DropDownAppearance = Appearance78
        Me.dtAvgBalanceStart.Enabled = False
        Me.dtAvgBalanceStart.Format = "MM/dd/yyyy"
        Me.dtAvgBalanceStart.Location = New System.Drawing.Point(352, 296)
        Me.dtAvgBalanceStart.Name = "dtAvgBalanceStart"
        Me.dtAvgBalanceStart.NonAutoSizeHeight = 23
        Me.dtAvgBalanceStart.Size = New System.Drawing.Size(104, 21)
        Me.dtAvgBalanceStart.TabIndex = 1033
        Me.dtAvgBalanceStart.TabStop = False
        Me.dtAvgBalanceStart.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtAvgBalanceStart.Value = New Date(2017, 8, 3, 0, 0, 0, 0)
        '
        'chkAvgBalanceDates
        '
        Appearance79.BackColor = System.Drawing.Color.White
        Appearance79.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance79.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance79.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance79.FontData.BoldAsString = "True"
        Appearance79.FontData.Name = "Arial"
        Appearance79.FontData.SizeInPoints = 11.0!
        Appearance79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAvgBalanceDates.Appearance = Appearance79
        Me.chkAvgBalanceDates.BackColor = System.Drawing.Color.White
        Me.chkAvgBalanceDates.BackColorInternal = System.Drawing.Color.White
        Me.chkAvgBalanceDates.Location = New System.Drawing.Point(328, 296)
        Me.chkAvgBalanceDates.Name = "chkAvgBalanceDates"
        Me.chkAvgBalanceDates.Size = New System.Drawing.Size(16, 20)
        Me.chkAvgBalanceDates.TabIndex = 1032
        '
        'dtBalancesHistoric
        '
        Me.dtBalancesHistoric.AllowNull = False
        Appearance80.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtBalancesHistoric.Appearance = Appearance80
        Me.dtBalancesHistoric.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtBalancesHistoric.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.SystemColors.Control
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtBalancesHistoric.DateButtonAppearance = Appearance8
        Me.dtBalancesHistoric.DateButtons.Add(DateButton7)
        Appearance9.BackColor = System.Drawing.Color.White
        Me.dtBalancesHistoric.DropDownAppearance = Appearance9
        Me.dtBalancesHistoric.Enabled = False
        Me.dtBalancesHistoric.Format = "MM/dd/yyyy"
        Me.dtBalancesHistoric.Location = New System.Drawing.Point(256, 320)
        Me.dtBalancesHistoric.Name = "dtBalancesHistoric"
        Me.dtBalancesHistoric.NonAutoSizeHeight = 23
        Me.dtBalancesHistoric.Size = New System.Drawing.Size(104, 21)
        Me.dtBalancesHistoric.TabIndex = 1031
        Me.dtBalancesHistoric.TabStop = False
        Me.dtBalancesHistoric.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtBalancesHistoric.Value = New Date(2017, 8, 3, 0, 0, 0, 0)
        '
        'chkResBalanceHistoric
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 11.0!
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResBalanceHistoric.Appearance = Appearance10
        Me.chkResBalanceHistoric.BackColor = System.Drawing.Color.White
        Me.chkResBalanceHistoric.BackColorInternal = System.Drawing.Color.White
        Me.chkResBalanceHistoric.Location = New System.Drawing.Point(32, 320)
        Me.chkResBalanceHistoric.Name = "chkResBalanceHistoric"
        Me.chkResBalanceHistoric.Size = New System.Drawing.Size(224, 20)
        Me.chkResBalanceHistoric.TabIndex = 1030
        Me.chkResBalanceHistoric.Text = "Resident Balances Historic"
        '
        'chkResidentAvgBalanceStatement
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 11.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentAvgBalanceStatement.Appearance = Appearance11
        Me.chkResidentAvgBalanceStatement.BackColor = System.Drawing.Color.White
        Me.chkResidentAvgBalanceStatement.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentAvgBalanceStatement.Location = New System.Drawing.Point(32, 296)
        Me.chkResidentAvgBalanceStatement.Name = "chkResidentAvgBalanceStatement"
        Me.chkResidentAvgBalanceStatement.Size = New System.Drawing.Size(328, 20)
        Me.chkResidentAvgBalanceStatement.TabIndex = 387
        Me.chkResidentAvgBalanceStatement.Text = "Average Resident Balance Statement"
        '
        'dtScheduledStart
        '
        Me.dtScheduledStart.AllowNull = False
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtScheduledStart.Appearance = Appearance12
        Me.dtScheduledStart.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtScheduledStart.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.SystemColors.Control
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtScheduledStart.DateButtonAppearance = Appearance13
        Me.dtScheduledStart.DateButtons.Add(DateButton8)
        Appearance14.BackColor = System.Drawing.Color.White
        Me.dtScheduledStart.DropDownAppearance = Appearance14
        Me.dtScheduledStart.Enabled = False
        Me.dtScheduledStart.Format = "MM/dd/yyyy"
        Me.dtScheduledStart.Location = New System.Drawing.Point(256, 224)
        Me.dtScheduledStart.Name = "dtScheduledStart"
        Me.dtScheduledStart.NonAutoSizeHeight = 23
        Me.dtScheduledStart.Size = New System.Drawing.Size(104, 21)
        Me.dtScheduledStart.TabIndex = 25
        Me.dtScheduledStart.TabStop = False
        Me.dtScheduledStart.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtScheduledStart.Value = New Date(2017, 8, 3, 0, 0, 0, 0)
        '
        'dtReleaseEnd
        '
        Me.dtReleaseEnd.AllowNull = False
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtReleaseEnd.Appearance = Appearance15
        Me.dtReleaseEnd.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtReleaseEnd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.SystemColors.Control
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtReleaseEnd.DateButtonAppearance = Appearance43
        Me.dtReleaseEnd.DateButtons.Add(DateButton9)
        Appearance16.BackColor = System.Drawing.Color.White
        Me.dtReleaseEnd.DropDownAppearance = Appearance16
        Me.dtReleaseEnd.Enabled = False
        Me.dtReleaseEnd.Format = "MM/dd/yyyy"
        Me.dtReleaseEnd.Location = New System.Drawing.Point(400, 248)
        Me.dtReleaseEnd.Name = "dtReleaseEnd"
        Me.dtReleaseEnd.NonAutoSizeHeight = 23
        Me.dtReleaseEnd.Size = New System.Drawing.Size(104, 21)
        Me.dtReleaseEnd.TabIndex = 29
        Me.dtReleaseEnd.TabStop = False
        Me.dtReleaseEnd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtReleaseEnd.Value = New Date(2017, 8, 3, 0, 0, 0, 0)
        '
        'dtReleaseStart
        '
        Me.dtReleaseStart.AllowNull = False
        Appearance44.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtReleaseStart.Appearance = Appearance44
        Me.dtReleaseStart.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtReleaseStart.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.SystemColors.Control
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtReleaseStart.DateButtonAppearance = Appearance45
        Me.dtReleaseStart.DateButtons.Add(DateButton10)
        Appearance18.BackColor = System.Drawing.Color.White
        Me.dtReleaseStart.DropDownAppearance = Appearance18
        Me.dtReleaseStart.Enabled = False
        Me.dtReleaseStart.Format = "MM/dd/yyyy"
        Me.dtReleaseStart.Location = New System.Drawing.Point(256, 248)
        Me.dtReleaseStart.Name = "dtReleaseStart"
        Me.dtReleaseStart.NonAutoSizeHeight = 23
        Me.dtReleaseStart.Size = New System.Drawing.Size(104, 21)
        Me.dtReleaseStart.TabIndex = 28
        Me.dtReleaseStart.TabStop = False
        Me.dtReleaseStart.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtReleaseStart.Value = New Date(2017, 8, 3, 0, 0, 0, 0)
        '
        'picIndigentDate
        '
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance46.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picIndigentDate.Appearance = Appearance46
        Me.picIndigentDate.BorderShadowColor = System.Drawing.Color.Empty
        Me.picIndigentDate.Image = resources.GetObject("picIndigentDate.Image")
        Me.picIndigentDate.Location = New System.Drawing.Point(120, 176)
        Me.picIndigentDate.Name = "picIndigentDate"
        Me.picIndigentDate.Size = New System.Drawing.Size(24, 24)
        Me.picIndigentDate.TabIndex = 20
        '
        'dtIndigentDate
        '
        Me.dtIndigentDate.AllowNull = False
        Appearance47.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtIndigentDate.Appearance = Appearance47
        Me.dtIndigentDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtIndigentDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.BackColor2 = System.Drawing.SystemColors.Control
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtIndigentDate.DateButtonAppearance = Appearance48
        Me.dtIndigentDate.DateButtons.Add(DateButton13)
        Appearance49.BackColor = System.Drawing.Color.White
        Me.dtIndigentDate.DropDownAppearance = Appearance49
        Me.dtIndigentDate.Format = "MM/dd/yyyy"
        Me.dtIndigentDate.Location = New System.Drawing.Point(256, 176)
        Me.dtIndigentDate.Name = "dtIndigentDate"
        Me.dtIndigentDate.NonAutoSizeHeight = 23
        Me.dtIndigentDate.Size = New System.Drawing.Size(104, 21)
        Me.dtIndigentDate.TabIndex = 21
        Me.dtIndigentDate.TabStop = False
        Me.dtIndigentDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtIndigentDate.Value = New Date(2017, 8, 3, 0, 0, 0, 0)
        Me.dtIndigentDate.Visible = False
        '
        'UltraLabel6
        '
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance56.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance56.TextHAlignAsString = "Left"
        Me.UltraLabel6.Appearance = Appearance56
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(368, 248)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel6.TabIndex = 302
        Me.UltraLabel6.Text = "to"
        '
        'chkSPFuture
        '
        Appearance50.BackColor = System.Drawing.Color.White
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance50.FontData.BoldAsString = "True"
        Appearance50.FontData.Name = "Arial"
        Appearance50.FontData.SizeInPoints = 11.0!
        Appearance50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSPFuture.Appearance = Appearance50
        Me.chkSPFuture.BackColor = System.Drawing.Color.White
        Me.chkSPFuture.BackColorInternal = System.Drawing.Color.White
        Me.chkSPFuture.Location = New System.Drawing.Point(224, 224)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
