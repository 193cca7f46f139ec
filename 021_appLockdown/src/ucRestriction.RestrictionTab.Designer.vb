Partial Class ucRestriction
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblPriorityLvl = New System.Windows.Forms.Label()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkApplyVendingOnly = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRemoveOnRelease = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTransactionalRestriction = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOnlyPostItemsWithin = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkIsOverridable = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblSiteCustomer = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbSiteCustomer = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblPricelist = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPricelist = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkPretax = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPeriodType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblDelete = New Infragistics.Win.Misc.UltraLabel()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkScanReject = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkManualAssign = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAutoAssign = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmManualAssignDays = New appLockdown.ucIntegerEdit()
        Me.chkActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblName = New Infragistics.Win.Misc.UltraLabel()
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbRestrictions = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmdCreateNewRestriction = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAddNewRestriction = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSSN = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHide = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblImportProductLimits = New Infragistics.Win.Misc.UltraLabel()
        Me.gridProducts = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridGroups = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridTotals = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.udsTotals = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cmdNewRule = New Infragistics.Win.Misc.UltraButton()
        Me.txtRuleFieldHelp = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdDeleteRule = New Infragistics.Win.Misc.UltraButton()
        Me.gridRules = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.RestrictionRules = New libLockdown.RestrictionRuleList()
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridPropertyGroups = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.gridPropertyTotals = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.udsPropertyTotals = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkEnableAlternatePostingTime = New System.Windows.Forms.CheckBox()
        Me.tmAutoOrderPostTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFacility = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbFacility = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkAutoPost = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAPSunday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAPSaturday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAPFriday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAPThursday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAPWednesday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAPTuesday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAPMonday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSunday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSaturday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFriday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkThursday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWednesday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTuesday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkMonday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.chkRPTAssignments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridRestrictionFunds = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.FinancialEntityList1 = New libLockdown.FinancialEntityList()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cmbIndigentEmailStatus = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkNoVideoCommunication = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkNoVending = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkNoWebOrders = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblIndigentEmailStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbAutobillingFrequency = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblAutoBillingRate = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAutoBillingRate = New appLockdown.ucIntegerEdit()
        Me.txtAutoBillingComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblAutoBillingFrequency = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAutoBillingFund = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbAutoBillingFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkNoEmailCommunication = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbSavingsAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblBankAccount = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkNoMoneyReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.war = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.timStart = New System.Windows.Forms.Timer(Me.components)
        Me.timRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Timers.Timer()
        Me.RestrictionLimits = New libLockdown.RestrictionLimitList()
        Me.chkExcludeFromKioskMenuCheck = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.chkApplyVendingOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRemoveOnRelease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTransactionalRestriction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnlyPostItemsWithin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsOverridable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSiteCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPricelist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPretax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPeriodType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkScanReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkManualAssign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoAssign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmManualAssignDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.gridProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.gridGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.gridTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udsTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.txtRuleFieldHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridRules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.gridPropertyGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPropertyTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udsPropertyTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.cmbFacility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoPost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAPSunday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAPSaturday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAPFriday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAPThursday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAPWednesday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAPTuesday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAPMonday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSunday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSaturday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFriday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkThursday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWednesday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTuesday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMonday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.chkRPTAssignments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.gridRestrictionFunds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.cmbIndigentEmailStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoVideoCommunication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoVending, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoWebOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAutobillingFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAutoBillingRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAutoBillingComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAutoBillingFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoEmailCommunication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSavingsAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoMoneyReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.war, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.war.SuspendLayout()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExcludeFromKioskMenuCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.chkExcludeFromKioskMenuCheck)
        Me.UltraTabPageControl2.Controls.Add(Me.lblPriorityLvl)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel14)
        Me.UltraTabPageControl2.Controls.Add(Me.chkApplyVendingOnly)
        Me.UltraTabPageControl2.Controls.Add(Me.chkRemoveOnRelease)
        Me.UltraTabPageControl2.Controls.Add(Me.chkTransactionalRestriction)
        Me.UltraTabPageControl2.Controls.Add(Me.chkOnlyPostItemsWithin)
        Me.UltraTabPageControl2.Controls.Add(Me.chkIsOverridable)
        Me.UltraTabPageControl2.Controls.Add(Me.txtComment)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdSave)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdHelp)
        Me.UltraTabPageControl2.Controls.Add(Me.CmdClose)
        Me.UltraTabPageControl2.Controls.Add(Me.lblSiteCustomer)
        Me.UltraTabPageControl2.Controls.Add(Me.cmbSiteCustomer)
        Me.UltraTabPageControl2.Controls.Add(Me.lblPricelist)
        Me.UltraTabPageControl2.Controls.Add(Me.cmbPricelist)
        Me.UltraTabPageControl2.Controls.Add(Me.chkPretax)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl2.Controls.Add(Me.cmbPeriodType)
        Me.UltraTabPageControl2.Controls.Add(Me.lblDelete)
        Me.UltraTabPageControl2.Controls.Add(Me.lblComment)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl2.Controls.Add(Me.chkScanReject)
        Me.UltraTabPageControl2.Controls.Add(Me.chkManualAssign)
        Me.UltraTabPageControl2.Controls.Add(Me.chkAutoAssign)
        Me.UltraTabPageControl2.Controls.Add(Me.nmManualAssignDays)
        Me.UltraTabPageControl2.Controls.Add(Me.chkActive)
        Me.UltraTabPageControl2.Controls.Add(Me.lblName)
        Me.UltraTabPageControl2.Controls.Add(Me.txtName)
        Me.UltraTabPageControl2.Controls.Add(Me.cmbRestrictions)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdCreateNewRestriction)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl2.Controls.Add(Me.lblAddNewRestriction)
        Me.UltraTabPageControl2.Controls.Add(Me.lblSSN)
        Me.UltraTabPageControl2.Controls.Add(Me.lblHide)
        Me.UltraTabPageControl2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(1, 1)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(606, 530)
        '
        'lblPriorityLvl
        '
        Me.lblPriorityLvl.AutoSize = True
        Me.lblPriorityLvl.BackColor = System.Drawing.Color.Transparent
        Me.lblPriorityLvl.Location = New System.Drawing.Point(296, 347)
        Me.lblPriorityLvl.Name = "lblPriorityLvl"
        Me.lblPriorityLvl.Size = New System.Drawing.Size(46, 16)
        Me.lblPriorityLvl.TabIndex = 246
        Me.lblPriorityLvl.Text = "Label1"
        '
        'UltraLabel14
        '
        Appearance86.BackColor = System.Drawing.Color.White
        Appearance86.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance86.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance86.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance86.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel14.Appearance = Appearance86
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(152, 347)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(82, 21)
        Me.UltraLabel14.TabIndex = 243
        Me.UltraLabel14.Text = "Priority Lvl:"
        '
        'chkApplyVendingOnly
        '
        Appearance87.FontData.BoldAsString = "True"
        Appearance87.FontData.Name = "Arial"
        Appearance87.FontData.SizeInPoints = 10.0!
        Appearance87.ForeColor = System.Drawing.Color.DimGray
        Me.chkApplyVendingOnly.Appearance = Appearance87
        Me.chkApplyVendingOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkApplyVendingOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkApplyVendingOnly.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkApplyVendingOnly.Location = New System.Drawing.Point(408, 245)
        Me.chkApplyVendingOnly.Name = "chkApplyVendingOnly"
        Me.chkApplyVendingOnly.Size = New System.Drawing.Size(176, 16)
        Me.chkApplyVendingOnly.TabIndex = 242
        Me.chkApplyVendingOnly.Text = "Apply to Vending Only:"
        '
        'chkRemoveOnRelease
        '
        Appearance91.FontData.BoldAsString = "True"
        Appearance91.FontData.Name = "Arial"
        Appearance91.FontData.SizeInPoints = 10.0!
        Appearance91.ForeColor = System.Drawing.Color.DimGray
        Me.chkRemoveOnRelease.Appearance = Appearance91
        Me.chkRemoveOnRelease.BackColor = System.Drawing.Color.Transparent
        Me.chkRemoveOnRelease.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRemoveOnRelease.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRemoveOnRelease.Location = New System.Drawing.Point(368, 226)
        Me.chkRemoveOnRelease.Name = "chkRemoveOnRelease"
        Me.chkRemoveOnRelease.Size = New System.Drawing.Size(216, 16)
        Me.chkRemoveOnRelease.TabIndex = 242
        Me.chkRemoveOnRelease.Text = "Remove Manual On Release: "
        '
        'chkTransactionalRestriction
        '
        Appearance93.FontData.BoldAsString = "True"
        Appearance93.FontData.Name = "Arial"
        Appearance93.FontData.SizeInPoints = 10.0!
        Appearance93.ForeColor = System.Drawing.Color.DimGray
        Me.chkTransactionalRestriction.Appearance = Appearance93
        Me.chkTransactionalRestriction.BackColor = System.Drawing.Color.Transparent
        Me.chkTransactionalRestriction.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkTransactionalRestriction.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTransactionalRestriction.Location = New System.Drawing.Point(384, 206)
        Me.chkTransactionalRestriction.Name = "chkTransactionalRestriction"
        Me.chkTransactionalRestriction.Size = New System.Drawing.Size(200, 16)
        Me.chkTransactionalRestriction.TabIndex = 239
        Me.chkTransactionalRestriction.Text = "Appear On Group Screens:"
        '
        'chkOnlyPostItemsWithin
        '
        Appearance94.FontData.BoldAsString = "True"
        Appearance94.FontData.Name = "Arial"
        Appearance94.FontData.SizeInPoints = 10.0!
        Appearance94.ForeColor = System.Drawing.Color.DimGray
        Me.chkOnlyPostItemsWithin.Appearance = Appearance94
        Me.chkOnlyPostItemsWithin.BackColor = System.Drawing.Color.Transparent
        Me.chkOnlyPostItemsWithin.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkOnlyPostItemsWithin.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOnlyPostItemsWithin.Location = New System.Drawing.Point(408, 184)
        Me.chkOnlyPostItemsWithin.Name = "chkOnlyPostItemsWithin"
        Me.chkOnlyPostItemsWithin.Size = New System.Drawing.Size(176, 20)
        Me.chkOnlyPostItemsWithin.TabIndex = 241
        Me.chkOnlyPostItemsWithin.Text = "Only Post Items Within:"
        '
        'chkIsOverridable
        '
        Appearance99.FontData.BoldAsString = "True"
        Appearance99.FontData.Name = "Arial"
        Appearance99.FontData.SizeInPoints = 10.0!
        Appearance99.ForeColor = System.Drawing.Color.DimGray
        Me.chkIsOverridable.Appearance = Appearance99
        Me.chkIsOverridable.BackColor = System.Drawing.Color.Transparent
        Me.chkIsOverridable.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIsOverridable.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsOverridable.Location = New System.Drawing.Point(480, 288)
        Me.chkIsOverridable.Name = "chkIsOverridable"
        Me.chkIsOverridable.Size = New System.Drawing.Size(104, 20)
        Me.chkIsOverridable.TabIndex = 240
        Me.chkIsOverridable.Text = "Overridable"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Appearance105.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtComment.Appearance = Appearance105
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(152, 395)
        Me.txtComment.MaxLength = 1000
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Nullable = False
        Me.txtComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(424, 64)
        Me.txtComment.TabIndex = 9
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance97.BackColor = System.Drawing.Color.White
        Appearance97.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance97.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance97.Image = My.Resources.Resources.check24
        Appearance97.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance97
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(83, 479)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 10
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance98.BackColor = System.Drawing.Color.White
        Appearance98.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance98.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance98.Image = My.Resources.Resources.help2_24
        Appearance98.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance98
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(255, 479)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 130
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance90.BackColor = System.Drawing.Color.White
        Appearance90.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance90.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance90.Image = My.Resources.Resources.delete24
        Appearance90.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance90
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(427, 479)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 11
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSiteCustomer
        '
        Appearance92.BackColor = System.Drawing.Color.White
        Appearance92.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance92.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance92.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance92.ForeColor = System.Drawing.Color.DimGray
        Me.lblSiteCustomer.Appearance = Appearance92
        Me.lblSiteCustomer.BackColorInternal = System.Drawing.Color.White
        Me.lblSiteCustomer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteCustomer.Location = New System.Drawing.Point(150, 320)
        Me.lblSiteCustomer.Name = "lblSiteCustomer"
        Me.lblSiteCustomer.Size = New System.Drawing.Size(136, 21)
        Me.lblSiteCustomer.TabIndex = 238
        Me.lblSiteCustomer.Text = "Site Customer:"
        '
        'cmbSiteCustomer
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSiteCustomer.Appearance = Appearance7
        Me.cmbSiteCustomer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.SystemColors.Control
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSiteCustomer.ButtonAppearance = Appearance8
        Me.cmbSiteCustomer.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbSiteCustomer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSiteCustomer.Location = New System.Drawing.Point(294, 320)
        Me.cmbSiteCustomer.Name = "cmbSiteCustomer"
        Me.cmbSiteCustomer.Size = New System.Drawing.Size(282, 22)
        Me.cmbSiteCustomer.TabIndex = 237
        Me.cmbSiteCustomer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPricelist
        '
        Appearance89.BackColor = System.Drawing.Color.White
        Appearance89.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance89.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance89.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance89.ForeColor = System.Drawing.Color.DimGray
        Me.lblPricelist.Appearance = Appearance89
        Me.lblPricelist.BackColorInternal = System.Drawing.Color.White
        Me.lblPricelist.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPricelist.Location = New System.Drawing.Point(200, 376)
        Me.lblPricelist.Name = "lblPricelist"
        Me.lblPricelist.Size = New System.Drawing.Size(136, 16)
        Me.lblPricelist.TabIndex = 236
        Me.lblPricelist.Text = "Handheld Pricelist:"
        '
        'cmbPricelist
        '
        Appearance96.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPricelist.Appearance = Appearance96
        Me.cmbPricelist.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance88.BackColor = System.Drawing.Color.White
        Appearance88.BackColor2 = System.Drawing.SystemColors.Control
        Appearance88.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPricelist.ButtonAppearance = Appearance88
        Me.cmbPricelist.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPricelist.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPricelist.Location = New System.Drawing.Point(376, 376)
        Me.cmbPricelist.Name = "cmbPricelist"
        Me.cmbPricelist.Size = New System.Drawing.Size(168, 22)
        Me.cmbPricelist.TabIndex = 235
        Me.cmbPricelist.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkPretax
        '
        Appearance95.FontData.BoldAsString = "True"
        Appearance95.FontData.Name = "Arial"
        Appearance95.FontData.SizeInPoints = 10.0!
        Appearance95.ForeColor = System.Drawing.Color.DimGray
        Me.chkPretax.Appearance = Appearance95
        Me.chkPretax.BackColor = System.Drawing.Color.Transparent
        Me.chkPretax.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPretax.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPretax.Location = New System.Drawing.Point(150, 244)
        Me.chkPretax.Name = "chkPretax"
        Me.chkPretax.Size = New System.Drawing.Size(157, 20)
        Me.chkPretax.TabIndex = 6
        Me.chkPretax.Text = "Pre-tax Amounts:"
        '
        'UltraLabel2
        '
        Appearance83.BackColor = System.Drawing.Color.White
        Appearance83.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance83.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance83.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance83.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance83
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(150, 293)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(120, 21)
        Me.UltraLabel2.TabIndex = 234
        Me.UltraLabel2.Text = "Time Span Units:"
        '
        'cmbPeriodType
        '
        Appearance84.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPeriodType.Appearance = Appearance84
        Me.cmbPeriodType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance85.BackColor = System.Drawing.Color.White
        Appearance85.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance85.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance85.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPeriodType.ButtonAppearance = Appearance85
        Me.cmbPeriodType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPeriodType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPeriodType.Location = New System.Drawing.Point(294, 292)
        Me.cmbPeriodType.Name = "cmbPeriodType"
        Me.cmbPeriodType.Size = New System.Drawing.Size(165, 22)
        Me.cmbPeriodType.TabIndex = 8
        Me.cmbPeriodType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblDelete
        '
        Me.lblDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance82.BackColor = System.Drawing.Color.White
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance82.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance82.TextVAlignAsString = "Middle"
        Me.lblDelete.Appearance = Appearance82
        Me.lblDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblDelete.HotTrackAppearance = Appearance81
        Me.lblDelete.Location = New System.Drawing.Point(448, 454)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(128, 24)
        Me.lblDelete.TabIndex = 232
        Me.lblDelete.Text = "Delete this Restriction"
        Me.lblDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblComment
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.lblComment.Appearance = Appearance3
        Me.lblComment.BackColorInternal = System.Drawing.Color.White
        Me.lblComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment.Location = New System.Drawing.Point(64, 419)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(64, 21)
        Me.lblComment.TabIndex = 230
        Me.lblComment.Text = "Notes:"
        '
        'UltraLabel7
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = Appearance4
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(344, 264)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(40, 21)
        Me.UltraLabel7.TabIndex = 228
        Me.UltraLabel7.Text = "days"
        '
        'UltraLabel6
        '
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance47.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance47
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(150, 264)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(144, 21)
        Me.UltraLabel6.TabIndex = 226
        Me.UltraLabel6.Text = "Auto Remove after:"
        '
        'chkScanReject
        '
        Appearance48.FontData.BoldAsString = "True"
        Appearance48.FontData.Name = "Arial"
        Appearance48.FontData.SizeInPoints = 10.0!
        Appearance48.ForeColor = System.Drawing.Color.DimGray
        Me.chkScanReject.Appearance = Appearance48
        Me.chkScanReject.BackColor = System.Drawing.Color.Transparent
        Me.chkScanReject.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkScanReject.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkScanReject.Location = New System.Drawing.Point(456, 264)
        Me.chkScanReject.Name = "chkScanReject"
        Me.chkScanReject.Size = New System.Drawing.Size(128, 20)
        Me.chkScanReject.TabIndex = 6
        Me.chkScanReject.Text = "Scan Rejection:"
        Me.chkScanReject.Visible = False
        '
        'chkManualAssign
        '
        Appearance43.FontData.BoldAsString = "True"
        Appearance43.FontData.Name = "Arial"
        Appearance43.FontData.SizeInPoints = 10.0!
        Appearance43.ForeColor = System.Drawing.Color.DimGray
        Me.chkManualAssign.Appearance = Appearance43
        Me.chkManualAssign.BackColor = System.Drawing.Color.Transparent
        Me.chkManualAssign.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkManualAssign.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkManualAssign.Location = New System.Drawing.Point(150, 224)
        Me.chkManualAssign.Name = "chkManualAssign"
        Me.chkManualAssign.Size = New System.Drawing.Size(157, 20)
        Me.chkManualAssign.TabIndex = 5
        Me.chkManualAssign.Text = "Manual Assign:"
        '
        'chkAutoAssign
        '
        Appearance44.FontData.BoldAsString = "True"
        Appearance44.FontData.Name = "Arial"
        Appearance44.FontData.SizeInPoints = 10.0!
        Appearance44.ForeColor = System.Drawing.Color.DimGray
        Me.chkAutoAssign.Appearance = Appearance44
        Me.chkAutoAssign.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoAssign.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAutoAssign.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoAssign.Location = New System.Drawing.Point(150, 204)
        Me.chkAutoAssign.Name = "chkAutoAssign"
        Me.chkAutoAssign.Size = New System.Drawing.Size(157, 20)
        Me.chkAutoAssign.TabIndex = 4
        Me.chkAutoAssign.Text = "Auto Assign:"
        '
        'nmManualAssignDays
        '
        Appearance45.ForeColor = System.Drawing.Color.Black
        Appearance45.TextHAlignAsString = "Right"
        Me.nmManualAssignDays.Appearance = Appearance45
        Me.nmManualAssignDays.CurrencyDisplay = False
        Me.nmManualAssignDays.DisplayZero = False
        Me.nmManualAssignDays.ForeColor = System.Drawing.Color.Black
        Me.nmManualAssignDays.Location = New System.Drawing.Point(294, 264)
        Me.nmManualAssignDays.MaxValue = 10000.0R
        Me.nmManualAssignDays.MinValue = 0.0R
        Me.nmManualAssignDays.Name = "nmManualAssignDays"
        Me.nmManualAssignDays.Size = New System.Drawing.Size(48, 24)
        Me.nmManualAssignDays.TabIndex = 7
        Me.nmManualAssignDays.Value = CType(0, Long)
        '
        'chkActive
        '
        Appearance46.FontData.BoldAsString = "True"
        Appearance46.FontData.Name = "Arial"
        Appearance46.FontData.SizeInPoints = 10.0!
        Appearance46.ForeColor = System.Drawing.Color.DimGray
        Me.chkActive.Appearance = Appearance46
        Me.chkActive.BackColor = System.Drawing.Color.Transparent
        Me.chkActive.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkActive.Location = New System.Drawing.Point(150, 184)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(157, 20)
        Me.chkActive.TabIndex = 3
        Me.chkActive.Text = "Active:"
        '
        'lblName
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance33.ForeColor = System.Drawing.Color.DimGray
        Me.lblName.Appearance = Appearance33
        Me.lblName.BackColorInternal = System.Drawing.Color.White
        Me.lblName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(64, 136)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(72, 21)
        Me.lblName.TabIndex = 220
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Appearance34.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtName.Appearance = Appearance34
        Me.txtName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(152, 136)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Nullable = False
        Me.txtName.Size = New System.Drawing.Size(264, 22)
        Me.txtName.TabIndex = 2
        Me.txtName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
