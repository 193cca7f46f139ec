Partial Class ucInmate
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblSensitiveSearchIDValue = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSensitiveSearchID = New Infragistics.Win.Misc.UltraLabel()
        Me.txtBillingCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblBillingCode = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbEMType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbDistrict = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbJurisdiction = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbEMOfficer = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.txtEMType = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtDistrict = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtJurisdiction = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtEMOfficer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblEMOfficer = New Infragistics.Win.Misc.UltraLabel()
        Me.lblJurisdiction = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDistrict = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEMType = New Infragistics.Win.Misc.UltraLabel()
        Me.lblActivePlan = New Infragistics.Win.Misc.UltraLabel()
        Me.picBookingIDEdit = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.txtBookingID = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtDOCNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtOPUSID = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblOPUSID = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPhoneBalanceValue = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBookingIDDisplay = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBookingID = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPopoutNotes = New Infragistics.Win.Misc.UltraLabel()
        Me.txtReleaseDisposition = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblReleaseDisposition = New Infragistics.Win.Misc.UltraLabel()
        Me.txtHeldFor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblHeldFor = New Infragistics.Win.Misc.UltraLabel()
        Me.dtScheduledRelease = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.lblScheduledRelease = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSecondAdmitKit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblCysaRiaExport = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDOCNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.txtFederalID = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblFederalID = New Infragistics.Win.Misc.UltraLabel()
        Me.picResident = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblSavings = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdContacts = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtDriversLicense = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblDriversLicense = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSocialSecurity = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.lblSocialSecurity = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.txtNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbLocation4 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbLocation3 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbLocation2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbLocation1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblPayForStay = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPayForStay = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblIDDisplay = New Infragistics.Win.Misc.UltraLabel()
        Me.nmID = New appLockdown.ucIntegerEdit()
        Me.txtID = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.meBookIn = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.lblBookIn = New Infragistics.Win.Misc.UltraLabel()
        Me.picPerDiemEdit = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.chkSavings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtZIP = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtState = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtCity = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblAddress = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAddress = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.meBirthdate = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.lblEthnic = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbEthnic = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.nmPrivilegeLevel = New appLockdown.ucIntegerEdit()
        Me.lblPrivilegeLevel = New Infragistics.Win.Misc.UltraLabel()
        Me.chkAdmitKit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblBirthdate = New Infragistics.Win.Misc.UltraLabel()
        Me.lblID = New Infragistics.Win.Misc.UltraLabel()
        Me.nmIntakeAmount = New appLockdown.ucIntegerEdit()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.txtIntakeComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblIntakeComment = New Infragistics.Win.Misc.UltraLabel()
        Me.lblIntakeMoney = New Infragistics.Win.Misc.UltraLabel()
        Me.txtGender = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblGender = New Infragistics.Win.Misc.UltraLabel()
        Me.UcAccountFind1 = New appLockdown.ucAccountFind()
        Me.lblSSN = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLocation1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSurname = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtLastName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtMiddleName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblFirstName = New Infragistics.Win.Misc.UltraLabel()
        Me.txtFirstName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.picEditID = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblAddNewInmate = New Infragistics.Win.Misc.UltraLabel()
        Me.lblResetPhonePassword = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNewAutoID = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHide = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPhoneBalance = New Infragistics.Win.Misc.UltraLabel()
        UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UcTransactionList1 = New appLockdown.ucTransactionList()
        UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblCreateTrip = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDebtExport = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridDebt = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UnpaidBills = New libLockdown.TransactionList()
        UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblBondAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.picUnpaid = New System.Windows.Forms.PictureBox()
        Me.cmdShowAllBonds = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdNewBond = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridBonds = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Bonds = New libLockdown.TransactionList()
        UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraGrid1 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.picInactive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picActive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblDoubleClick = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdDisablePayment = New Infragistics.Win.Misc.UltraButton()
        Me.cmdNewPayment = New Infragistics.Win.Misc.UltraButton()
        Me.gridPayments = New Infragistics.Win.UltraWinGrid.UltraGrid()
        UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UcOrderList1 = New appLockdown.ucOrderList()
        UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cmdNewHold = New Infragistics.Win.Misc.UltraButton()
        Me.gridHolds = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Holds = New libLockdown.TransactionList()
        UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnPropertyKits = New Infragistics.Win.Misc.UltraButton()
        Me.picSignature = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.btnReturnProperty = New Infragistics.Win.Misc.UltraButton()
        Me.btnAssignProperty = New Infragistics.Win.Misc.UltraButton()
        Me.cmbLoc3 = New System.Windows.Forms.ComboBox()
        Me.cmbLoc2 = New System.Windows.Forms.ComboBox()
        Me.cmbLoc1 = New System.Windows.Forms.ComboBox()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblView = New Infragistics.Win.Misc.UltraLabel()
        Me.picViewTriangle = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.gridProperty = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnNewProperty = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.dtRestrictionRemove = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.lblRestrictionRemoveOn = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmManualAssignDays = New appLockdown.ucIntegerEdit()
        Me.lblRestrictionRemoveAfter = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbRestrictions = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdAssignRestriction = New Infragistics.Win.Misc.UltraButton()
        Me.cmdDeleteRestriction = New Infragistics.Win.Misc.UltraButton()
        Me.gridRestrictions = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.RestrictionAssignments = New libLockdown.RestrictionAssignmentList()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblJobShowAll = New Infragistics.Win.Misc.UltraLabel()
        Me.lblJobEdit = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdNewJobAssignment = New Infragistics.Win.Misc.UltraButton()
        Me.gridJobs = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.JobAssignments = New libLockdown.JobAssignmentsList()
        UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.nmMonthsOfPrisonerAccount = New appLockdown.ucIntegerEdit()
        Me.lblMonthly = New Infragistics.Win.Misc.UltraLabel()
        Me.chkCertificateOfAccount = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAverageBalanceUseDates = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentAvgBalance = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRestrictionHistory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllTripsDebt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblDebtLetterMode = New Infragistics.Win.Misc.UltraLabel()
        Me.chkRetiredProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkReturnedProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTripDebtReport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPinHistory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblDebtLetterPeriod = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSimpleMainBalanceDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSimpleBalanceDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDebitCardReleases = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBalanceDetailsSavings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.picBankAccount6 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.chkMoneyReceiptsWithGiftCard = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.picBankAccount5 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picBankAccount4 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picBankAccount3 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picBankAccount2 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.chkWorkSignOuts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPropertyIntake = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkReleasedProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPropertyLocation = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkIndividualProperty = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblAllDebtByFund = New Infragistics.Win.Misc.UltraLabel()
        Me.chkMainBalanceDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDebtWriteoff = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDebtLetter = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkIDHistory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkHousingHistory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductSales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRestrictions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMoneyReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkChecks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkUnpaidDebt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllDebt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBalanceDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.chkBalance = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMainBalance = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.picBankAccount = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblAllDates = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ucInmate_Fill_Panel = New System.Windows.Forms.Panel()
        Me.ucDuplicateList = New appLockdown.ucResidentList()
        Me.UcInmateStatus1 = New appLockdown.ucInmateStatus()
        Me.picClose = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.timBondUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.timLoadPicture = New System.Windows.Forms.Timer(Me.components)
        Me.UltraExplorerBar2 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.EPError = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.EPWarning = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.DsResidentProperty1 = New clDatabase.dsResidentProperty()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.txtBillingCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEMType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDistrict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbJurisdiction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEMOfficer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEMType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDistrict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJurisdiction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEMOfficer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBookingID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDOCNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOPUSID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReleaseDisposition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeldFor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSecondAdmitKit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFederalID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDriversLicense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLocation4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLocation3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLocation2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLocation1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayForStay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEthnic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPrivilegeLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAdmitKit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmIntakeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIntakeComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSurname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        UltraTabPageControl3.SuspendLayout()
        UltraTabPageControl4.SuspendLayout()
        CType(Me.gridDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        UltraTabPageControl8.SuspendLayout()
        CType(Me.picUnpaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridBonds, System.ComponentModel.ISupportInitialize).BeginInit()
        UltraTabPageControl12.SuspendLayout()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        UltraTabPageControl7.SuspendLayout()
        CType(Me.gridPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        UltraTabPageControl5.SuspendLayout()
        UltraTabPageControl11.SuspendLayout()
        CType(Me.gridHolds, System.ComponentModel.ISupportInitialize).BeginInit()
        UltraTabPageControl9.SuspendLayout()
        CType(Me.gridProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        UltraTabPageControl1.SuspendLayout()
        CType(Me.dtRestrictionRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmManualAssignDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        UltraTabPageControl10.SuspendLayout()
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        UltraTabPageControl6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nmMonthsOfPrisonerAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCertificateOfAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAverageBalanceUseDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentAvgBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRestrictionHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllTripsDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRetiredProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReturnedProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTripDebtReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPinHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSimpleMainBalanceDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSimpleBalanceDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebitCardReleases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalanceDetailsSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMoneyReceiptsWithGiftCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkSignOuts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPropertyIntake, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReleasedProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPropertyLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIndividualProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMainBalanceDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebtWriteoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebtLetter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIDHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHousingHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMoneyReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnpaidDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalanceDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMainBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.ucInmate_Fill_Panel.SuspendLayout()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraExplorerBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EPError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EPWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsResidentProperty1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        UltraTabPageControl2.Controls.Add(Me.lblSensitiveSearchIDValue)
        UltraTabPageControl2.Controls.Add(Me.lblSensitiveSearchID)
        UltraTabPageControl2.Controls.Add(Me.txtBillingCode)
        UltraTabPageControl2.Controls.Add(Me.lblBillingCode)
        UltraTabPageControl2.Controls.Add(Me.cmbEMType)
        UltraTabPageControl2.Controls.Add(Me.cmbDistrict)
        UltraTabPageControl2.Controls.Add(Me.cmbJurisdiction)
        UltraTabPageControl2.Controls.Add(Me.cmbEMOfficer)
        UltraTabPageControl2.Controls.Add(Me.txtEMType)
        UltraTabPageControl2.Controls.Add(Me.txtDistrict)
        UltraTabPageControl2.Controls.Add(Me.txtJurisdiction)
        UltraTabPageControl2.Controls.Add(Me.txtEMOfficer)
        UltraTabPageControl2.Controls.Add(Me.lblEMOfficer)
        UltraTabPageControl2.Controls.Add(Me.lblJurisdiction)
        UltraTabPageControl2.Controls.Add(Me.lblDistrict)
        UltraTabPageControl2.Controls.Add(Me.lblEMType)
        UltraTabPageControl2.Controls.Add(Me.lblActivePlan)
        UltraTabPageControl2.Controls.Add(Me.picBookingIDEdit)
        UltraTabPageControl2.Controls.Add(Me.txtBookingID)
        UltraTabPageControl2.Controls.Add(Me.txtDOCNumber)
        UltraTabPageControl2.Controls.Add(Me.txtOPUSID)
        UltraTabPageControl2.Controls.Add(Me.lblOPUSID)
        UltraTabPageControl2.Controls.Add(Me.lblPhoneBalanceValue)
        UltraTabPageControl2.Controls.Add(Me.lblBookingIDDisplay)
        UltraTabPageControl2.Controls.Add(Me.lblBookingID)
        UltraTabPageControl2.Controls.Add(Me.lblPopoutNotes)
        UltraTabPageControl2.Controls.Add(Me.txtReleaseDisposition)
        UltraTabPageControl2.Controls.Add(Me.lblReleaseDisposition)
        UltraTabPageControl2.Controls.Add(Me.txtHeldFor)
        UltraTabPageControl2.Controls.Add(Me.lblHeldFor)
        UltraTabPageControl2.Controls.Add(Me.dtScheduledRelease)
        UltraTabPageControl2.Controls.Add(Me.lblScheduledRelease)
        UltraTabPageControl2.Controls.Add(Me.chkSecondAdmitKit)
        UltraTabPageControl2.Controls.Add(Me.lblCysaRiaExport)
        UltraTabPageControl2.Controls.Add(Me.lblDOCNumber)
        UltraTabPageControl2.Controls.Add(Me.txtFederalID)
        UltraTabPageControl2.Controls.Add(Me.lblFederalID)
        UltraTabPageControl2.Controls.Add(Me.picResident)
        UltraTabPageControl2.Controls.Add(Me.lblSavings)
        UltraTabPageControl2.Controls.Add(Me.cmdContacts)
        UltraTabPageControl2.Controls.Add(Me.txtComment)
        UltraTabPageControl2.Controls.Add(Me.txtDriversLicense)
        UltraTabPageControl2.Controls.Add(Me.lblDriversLicense)
        UltraTabPageControl2.Controls.Add(Me.txtSocialSecurity)
        UltraTabPageControl2.Controls.Add(Me.lblSocialSecurity)
        UltraTabPageControl2.Controls.Add(Me.lblNumber)
        UltraTabPageControl2.Controls.Add(Me.txtNumber)
        UltraTabPageControl2.Controls.Add(Me.cmbLocation4)
        UltraTabPageControl2.Controls.Add(Me.cmbLocation3)
        UltraTabPageControl2.Controls.Add(Me.cmbLocation2)
        UltraTabPageControl2.Controls.Add(Me.cmbLocation1)
        UltraTabPageControl2.Controls.Add(Me.cmbType)
        UltraTabPageControl2.Controls.Add(Me.lblPayForStay)
        UltraTabPageControl2.Controls.Add(Me.cmbPayForStay)
        UltraTabPageControl2.Controls.Add(Me.lblIDDisplay)
        UltraTabPageControl2.Controls.Add(Me.nmID)
        UltraTabPageControl2.Controls.Add(Me.txtID)
        UltraTabPageControl2.Controls.Add(Me.meBookIn)
        UltraTabPageControl2.Controls.Add(Me.lblBookIn)
        UltraTabPageControl2.Controls.Add(Me.picPerDiemEdit)
        UltraTabPageControl2.Controls.Add(Me.chkSavings)
        UltraTabPageControl2.Controls.Add(Me.txtZIP)
        UltraTabPageControl2.Controls.Add(Me.txtState)
        UltraTabPageControl2.Controls.Add(Me.txtCity)
        UltraTabPageControl2.Controls.Add(Me.lblAddress)
        UltraTabPageControl2.Controls.Add(Me.txtAddress)
        UltraTabPageControl2.Controls.Add(Me.picSearch)
        UltraTabPageControl2.Controls.Add(Me.meBirthdate)
        UltraTabPageControl2.Controls.Add(Me.lblEthnic)
        UltraTabPageControl2.Controls.Add(Me.cmbEthnic)
        UltraTabPageControl2.Controls.Add(Me.nmPrivilegeLevel)
        UltraTabPageControl2.Controls.Add(Me.lblPrivilegeLevel)
        UltraTabPageControl2.Controls.Add(Me.chkAdmitKit)
        UltraTabPageControl2.Controls.Add(Me.lblBirthdate)
        UltraTabPageControl2.Controls.Add(Me.lblID)
        UltraTabPageControl2.Controls.Add(Me.nmIntakeAmount)
        UltraTabPageControl2.Controls.Add(Me.lblComment)
        UltraTabPageControl2.Controls.Add(Me.txtIntakeComment)
        UltraTabPageControl2.Controls.Add(Me.lblIntakeComment)
        UltraTabPageControl2.Controls.Add(Me.lblIntakeMoney)
        UltraTabPageControl2.Controls.Add(Me.txtGender)
        UltraTabPageControl2.Controls.Add(Me.lblGender)
        UltraTabPageControl2.Controls.Add(Me.UcAccountFind1)
        UltraTabPageControl2.Controls.Add(Me.lblSSN)
        UltraTabPageControl2.Controls.Add(Me.lblLocation1)
        UltraTabPageControl2.Controls.Add(Me.txtSurname)
        UltraTabPageControl2.Controls.Add(Me.txtLastName)
        UltraTabPageControl2.Controls.Add(Me.txtMiddleName)
        UltraTabPageControl2.Controls.Add(Me.lblFirstName)
        UltraTabPageControl2.Controls.Add(Me.txtFirstName)
        UltraTabPageControl2.Controls.Add(Me.CmdClose)
        UltraTabPageControl2.Controls.Add(Me.cmdHelp)
        UltraTabPageControl2.Controls.Add(Me.cmdSave)
        UltraTabPageControl2.Controls.Add(Me.picEditID)
        UltraTabPageControl2.Controls.Add(Me.lblAddNewInmate)
        UltraTabPageControl2.Controls.Add(Me.lblResetPhonePassword)
        UltraTabPageControl2.Controls.Add(Me.lblNewAutoID)
        UltraTabPageControl2.Controls.Add(Me.lblHide)
        UltraTabPageControl2.Controls.Add(Me.lblPhoneBalance)
        UltraTabPageControl2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraTabPageControl2.Location = New System.Drawing.Point(1, 1)
        UltraTabPageControl2.Name = "UltraTabPageControl2"
        UltraTabPageControl2.Size = New System.Drawing.Size(894, 479)
        '
        'lblSensitiveSearchIDValue
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Me.lblSensitiveSearchIDValue.Appearance = Appearance1
        Me.lblSensitiveSearchIDValue.AutoSize = True
        Me.lblSensitiveSearchIDValue.BackColorInternal = System.Drawing.Color.White
        Me.lblSensitiveSearchIDValue.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensitiveSearchIDValue.Location = New System.Drawing.Point(720, 171)
        Me.lblSensitiveSearchIDValue.Name = "lblSensitiveSearchIDValue"
        Me.lblSensitiveSearchIDValue.Size = New System.Drawing.Size(105, 17)
        Me.lblSensitiveSearchIDValue.TabIndex = 356
        Me.lblSensitiveSearchIDValue.Text = "A123456789SMI"
        Me.lblSensitiveSearchIDValue.Visible = False
        '
        'lblSensitiveSearchID
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.lblSensitiveSearchID.Appearance = Appearance2
        Me.lblSensitiveSearchID.BackColorInternal = System.Drawing.Color.White
        Me.lblSensitiveSearchID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensitiveSearchID.Location = New System.Drawing.Point(616, 171)
        Me.lblSensitiveSearchID.Name = "lblSensitiveSearchID"
        Me.lblSensitiveSearchID.Size = New System.Drawing.Size(88, 21)
        Me.lblSensitiveSearchID.TabIndex = 355
        Me.lblSensitiveSearchID.Text = "Sensitive ID:"
        Me.lblSensitiveSearchID.Visible = False
        '
        'txtBillingCode
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBillingCode.Appearance = Appearance3
        Me.txtBillingCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBillingCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingCode.Location = New System.Drawing.Point(704, 216)
        Me.txtBillingCode.MaxLength = 100
        Me.txtBillingCode.Name = "txtBillingCode"
        Me.txtBillingCode.Nullable = False
        Me.txtBillingCode.Size = New System.Drawing.Size(64, 22)
        Me.txtBillingCode.TabIndex = 353
        Me.txtBillingCode.Tag = ""
        Me.txtBillingCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtBillingCode.Visible = False
        '
        'lblBillingCode
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Appearance4.TextHAlignAsString = "Left"
        Me.lblBillingCode.Appearance = Appearance4
        Me.lblBillingCode.BackColorInternal = System.Drawing.Color.White
        Me.lblBillingCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBillingCode.Location = New System.Drawing.Point(616, 216)
        Me.lblBillingCode.Name = "lblBillingCode"
        Me.lblBillingCode.Size = New System.Drawing.Size(88, 21)
        Me.lblBillingCode.TabIndex = 354
        Me.lblBillingCode.Text = "Billing Code:"
        Me.lblBillingCode.Visible = False
        '
        'cmbEMType
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbEMType.Appearance = Appearance8
        Me.cmbEMType.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cmbEMType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbEMType.Location = New System.Drawing.Point(704, 311)
        Me.cmbEMType.Name = "cmbEMType"
        Me.cmbEMType.Size = New System.Drawing.Size(168, 22)
        Me.cmbEMType.TabIndex = 352
        Me.cmbEMType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbEMType.Visible = False
        '
        'cmbDistrict
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbDistrict.Appearance = Appearance10
        Me.cmbDistrict.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cmbDistrict.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbDistrict.Location = New System.Drawing.Point(704, 287)
        Me.cmbDistrict.Name = "cmbDistrict"
        Me.cmbDistrict.Size = New System.Drawing.Size(168, 22)
        Me.cmbDistrict.TabIndex = 351
        Me.cmbDistrict.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbDistrict.Visible = False
        '
        'cmbJurisdiction
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbJurisdiction.Appearance = Appearance16
        Me.cmbJurisdiction.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cmbJurisdiction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbJurisdiction.Location = New System.Drawing.Point(704, 263)
        Me.cmbJurisdiction.Name = "cmbJurisdiction"
        Me.cmbJurisdiction.Size = New System.Drawing.Size(168, 22)
        Me.cmbJurisdiction.TabIndex = 350
        Me.cmbJurisdiction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbJurisdiction.Visible = False
        '
        'cmbEMOfficer
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbEMOfficer.Appearance = Appearance17
        Me.cmbEMOfficer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbEMOfficer.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbEMOfficer.Location = New System.Drawing.Point(704, 239)
        Me.cmbEMOfficer.Name = "cmbEMOfficer"
        Me.cmbEMOfficer.Size = New System.Drawing.Size(168, 22)
        Me.cmbEMOfficer.TabIndex = 349
        Me.cmbEMOfficer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbEMOfficer.Visible = False
        '
        'txtEMType
        '
        Appearance18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEMType.Appearance = Appearance18
        Me.txtEMType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEMType.Enabled = False
        Me.txtEMType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMType.Location = New System.Drawing.Point(704, 311)
        Me.txtEMType.MaxLength = 50
        Me.txtEMType.Name = "txtEMType"
        Me.txtEMType.Nullable = False
        Me.txtEMType.Size = New System.Drawing.Size(168, 22)
        Me.txtEMType.TabIndex = 348
        Me.txtEMType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtEMType.Visible = False
        '
        'txtDistrict
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDistrict.Appearance = Appearance19
        Me.txtDistrict.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDistrict.Enabled = False
        Me.txtDistrict.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistrict.Location = New System.Drawing.Point(704, 287)
        Me.txtDistrict.MaxLength = 50
        Me.txtDistrict.Name = "txtDistrict"
        Me.txtDistrict.Nullable = False
        Me.txtDistrict.Size = New System.Drawing.Size(168, 22)
        Me.txtDistrict.TabIndex = 347
        Me.txtDistrict.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtDistrict.Visible = False
        '
        'txtJurisdiction
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtJurisdiction.Appearance = Appearance20
        Me.txtJurisdiction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtJurisdiction.Enabled = False
        Me.txtJurisdiction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJurisdiction.Location = New System.Drawing.Point(704, 263)
        Me.txtJurisdiction.MaxLength = 50
        Me.txtJurisdiction.Name = "txtJurisdiction"
        Me.txtJurisdiction.Nullable = False
        Me.txtJurisdiction.Size = New System.Drawing.Size(168, 22)
        Me.txtJurisdiction.TabIndex = 346
        Me.txtJurisdiction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtJurisdiction.Visible = False
        '
        'txtEMOfficer
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEMOfficer.Appearance = Appearance21
        Me.txtEMOfficer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEMOfficer.Enabled = False
        Me.txtEMOfficer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMOfficer.Location = New System.Drawing.Point(704, 239)
        Me.txtEMOfficer.MaxLength = 50
        Me.txtEMOfficer.Name = "txtEMOfficer"
        Me.txtEMOfficer.Nullable = False
        Me.txtEMOfficer.Size = New System.Drawing.Size(168, 22)
        Me.txtEMOfficer.TabIndex = 345
        Me.txtEMOfficer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtEMOfficer.Visible = False
        '
        'lblEMOfficer
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance22.ForeColor = System.Drawing.Color.DimGray
        Me.lblEMOfficer.Appearance = Appearance22
        Me.lblEMOfficer.BackColorInternal = System.Drawing.Color.White
        Me.lblEMOfficer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEMOfficer.Location = New System.Drawing.Point(616, 240)
        Me.lblEMOfficer.Name = "lblEMOfficer"
        Me.lblEMOfficer.Size = New System.Drawing.Size(112, 21)
        Me.lblEMOfficer.TabIndex = 344
        Me.lblEMOfficer.Text = "Officer:"
        Me.lblEMOfficer.Visible = False
        '
        'lblJurisdiction
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.lblJurisdiction.Appearance = Appearance23
        Me.lblJurisdiction.BackColorInternal = System.Drawing.Color.White
        Me.lblJurisdiction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJurisdiction.Location = New System.Drawing.Point(616, 264)
        Me.lblJurisdiction.Name = "lblJurisdiction"
        Me.lblJurisdiction.Size = New System.Drawing.Size(112, 21)
        Me.lblJurisdiction.TabIndex = 343
        Me.lblJurisdiction.Text = "Jurisdiction:"
        Me.lblJurisdiction.Visible = False
        '
        'lblDistrict
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance24.ForeColor = System.Drawing.Color.DimGray
        Me.lblDistrict.Appearance = Appearance24
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
    End Sub

End Class
