Partial Class frmFundEdit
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
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFundEdit))
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblNewFund = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCreateNewUser = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtFundName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCollectPercent = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFundName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCheckPayTo = New Infragistics.Win.Misc.UltraLabel()
        Me.txtCheckPayTo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkCashOnlySales = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblCollectPriority = New Infragistics.Win.Misc.UltraLabel()
        Me.txtNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHide = New Infragistics.Win.Misc.UltraLabel()
        Me.chkActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkCollectTax = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblTaxRate = New Infragistics.Win.Misc.UltraLabel()
        Me.chkTaxInPrice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtTaxRate = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBillingReceipts = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkDebtWriteOffDays = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbTaxCollectionFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel50 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblBankAccount = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbUsers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkNegativeBalance = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblInventory = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbInventory = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblSite = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbSite = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblPayrollCollectionPercent = New Infragistics.Win.Misc.UltraLabel()
        Me.chkIgnoreNSF = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkAvgBalancePayrollCollection = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAutoTransactionWriteOff = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllowMedSavingsCollections = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCollectOnlyWhileClosed = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllowNegativeDisbursements = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOldDebtWriteOff = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbTax2CollectionFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbTax3CollectionFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbTax4CollectionFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkAutoWriteOffDebtAtRelease = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBaseCollectiononBillAmnt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCollectOnRelease = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblResidentDepositThreshold = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdContacts = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.nmMonthlyDepositThreshold = New appLockdown.ucIntegerEdit()
        Me.nmInitialBalanceAvgDays = New appLockdown.ucIntegerEdit()
        Me.nmPayrollCollectionPercent = New appLockdown.ucIntegerEdit()
        Me.nmMinDiscretionaryBalance = New appLockdown.ucIntegerEdit()
        Me.nmCollectPercentInitial = New appLockdown.ucIntegerEdit()
        Me.nmCollectPriority = New appLockdown.ucIntegerEdit()
        Me.nmCollectPercent = New appLockdown.ucIntegerEdit()
        Me.nmDebtWriteOffDays = New appLockdown.ucIntegerEdit()
        Me.UcAccountFind1 = New appLockdown.ucAccountFind()
        Me.lblFundGroup = New Infragistics.Win.Misc.UltraLabel()
        Me.ddlFundGroup = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkOnsiteCommissaryFund = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.txtFundName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCheckPayTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashOnlySales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkCollectTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTaxInPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBillingReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebtWriteOffDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTaxCollectionFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNegativeBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIgnoreNSF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAvgBalancePayrollCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoTransactionWriteOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllowMedSavingsCollections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCollectOnlyWhileClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllowNegativeDisbursements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOldDebtWriteOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTax2CollectionFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTax3CollectionFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTax4CollectionFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoWriteOffDebtAtRelease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBaseCollectiononBillAmnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCollectOnRelease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMonthlyDepositThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmInitialBalanceAvgDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPayrollCollectionPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMinDiscretionaryBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCollectPercentInitial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCollectPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCollectPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDebtWriteOffDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlFundGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnsiteCommissaryFund, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNewFund
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Appearance1.TextHAlignAsString = "Center"
        Me.lblNewFund.Appearance = Appearance1
        Me.lblNewFund.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNewFund.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewFund.Location = New System.Drawing.Point(264, 72)
        Me.lblNewFund.Name = "lblNewFund"
        Me.lblNewFund.Size = New System.Drawing.Size(264, 24)
        Me.lblNewFund.TabIndex = 189
        Me.lblNewFund.Text = "Adding New Fund"
        Me.lblNewFund.Visible = False
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance2.Image = Global.appLockdown.My.Resources.Resources.help2_24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance2
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(328, 566)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 25
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance3.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance3
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(624, 566)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 26
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance4.Image = Global.appLockdown.My.Resources.Resources.check24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance4
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(32, 566)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 24
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdCreateNewUser
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance5.Image = Global.appLockdown.My.Resources.Resources.currency_dollar24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdCreateNewUser.Appearance = Appearance5
        Me.cmdCreateNewUser.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdCreateNewUser.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreateNewUser.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdCreateNewUser.Location = New System.Drawing.Point(472, 24)
        Me.cmdCreateNewUser.Name = "cmdCreateNewUser"
        Me.cmdCreateNewUser.Size = New System.Drawing.Size(264, 40)
        Me.cmdCreateNewUser.TabIndex = 1
        Me.cmdCreateNewUser.TabStop = False
        Me.cmdCreateNewUser.Text = "Create a New Fund"
        Me.cmdCreateNewUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Appearance6.TextHAlignAsString = "Center"
        Me.UltraLabel3.Appearance = Appearance6
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(394, 32)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel3.TabIndex = 187
        Me.UltraLabel3.Text = "OR"
        '
        'UltraLabel2
        '
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance7
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 31)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel2.TabIndex = 186
        Me.UltraLabel2.Text = "Pick a Fund:"
        '
        'txtFundName
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtFundName.Appearance = Appearance8
        Me.txtFundName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFundName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFundName.Location = New System.Drawing.Point(152, 104)
        Me.txtFundName.Name = "txtFundName"
        Me.txtFundName.Size = New System.Drawing.Size(264, 22)
        Me.txtFundName.TabIndex = 2
        Me.txtFundName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCollectPercent
        '
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Me.lblCollectPercent.Appearance = Appearance9
        Me.lblCollectPercent.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCollectPercent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollectPercent.Location = New System.Drawing.Point(432, 106)
        Me.lblCollectPercent.Name = "lblCollectPercent"
        Me.lblCollectPercent.Size = New System.Drawing.Size(104, 24)
        Me.lblCollectPercent.TabIndex = 184
        Me.lblCollectPercent.Text = "Collection %:"
        '
        'lblFundName
        '
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.lblFundName.Appearance = Appearance10
        Me.lblFundName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFundName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFundName.Location = New System.Drawing.Point(32, 104)
        Me.lblFundName.Name = "lblFundName"
        Me.lblFundName.Size = New System.Drawing.Size(104, 24)
        Me.lblFundName.TabIndex = 183
        Me.lblFundName.Text = "Fund Name:"
        '
        'lblCheckPayTo
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.lblCheckPayTo.Appearance = Appearance11
        Me.lblCheckPayTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCheckPayTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckPayTo.Location = New System.Drawing.Point(32, 128)
        Me.lblCheckPayTo.Name = "lblCheckPayTo"
        Me.lblCheckPayTo.Size = New System.Drawing.Size(112, 24)
        Me.lblCheckPayTo.TabIndex = 182
        Me.lblCheckPayTo.Text = "Checks Paid To:"
        '
        'txtCheckPayTo
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCheckPayTo.Appearance = Appearance12
        Me.txtCheckPayTo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCheckPayTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckPayTo.Location = New System.Drawing.Point(152, 128)
        Me.txtCheckPayTo.Name = "txtCheckPayTo"
        Me.txtCheckPayTo.Size = New System.Drawing.Size(264, 22)
        Me.txtCheckPayTo.TabIndex = 3
        Me.txtCheckPayTo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance13
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(792, 619)
        Me.UltraLabel1.TabIndex = 173
        '
        'chkCashOnlySales
        '
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.chkCashOnlySales.Appearance = Appearance14
        Me.chkCashOnlySales.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkCashOnlySales.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkCashOnlySales.Location = New System.Drawing.Point(241, 152)
        Me.chkCashOnlySales.Name = "chkCashOnlySales"
        Me.chkCashOnlySales.Size = New System.Drawing.Size(144, 20)
        Me.chkCashOnlySales.TabIndex = 5
        Me.chkCashOnlySales.Text = "Cash Only Sales"
        '
        'lblCollectPriority
        '
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Me.lblCollectPriority.Appearance = Appearance15
        Me.lblCollectPriority.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCollectPriority.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollectPriority.Location = New System.Drawing.Point(432, 130)
        Me.lblCollectPriority.Name = "lblCollectPriority"
        Me.lblCollectPriority.Size = New System.Drawing.Size(112, 24)
        Me.lblCollectPriority.TabIndex = 194
        Me.lblCollectPriority.Text = "Collect Priority:"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtNotes.Appearance = Appearance16
        Me.txtNotes.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(152, 474)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(264, 80)
        Me.txtNotes.TabIndex = 23
        Me.txtNotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance17
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(32, 501)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(112, 24)
        Me.UltraLabel4.TabIndex = 197
        Me.UltraLabel4.Text = "Notes:"
        '
        'lblHide
        '
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblHide.Appearance = Appearance18
        Me.lblHide.Location = New System.Drawing.Point(24, 104)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(736, 450)
        Me.lblHide.TabIndex = 198
        '
        'chkActive
        '
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 10.0!
        Appearance19.ForeColor = System.Drawing.Color.DimGray
        Me.chkActive.Appearance = Appearance19
        Me.chkActive.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkActive.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkActive.Location = New System.Drawing.Point(51, 152)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(88, 20)
        Me.chkActive.TabIndex = 4
        Me.chkActive.Text = "Active"
        '
        'ChkCollectTax
        '
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 10.0!
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.ChkCollectTax.Appearance = Appearance20
        Me.ChkCollectTax.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkCollectTax.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.ChkCollectTax.Location = New System.Drawing.Point(440, 296)
        Me.ChkCollectTax.Name = "ChkCollectTax"
        Me.ChkCollectTax.Size = New System.Drawing.Size(144, 20)
        Me.ChkCollectTax.TabIndex = 18
        Me.ChkCollectTax.Text = "Collect Sales Tax"
        '
        'lblTaxRate
        '
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Me.lblTaxRate.Appearance = Appearance21
        Me.lblTaxRate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTaxRate.Enabled = False
        Me.lblTaxRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxRate.Location = New System.Drawing.Point(456, 320)
        Me.lblTaxRate.Name = "lblTaxRate"
        Me.lblTaxRate.Size = New System.Drawing.Size(48, 24)
        Me.lblTaxRate.TabIndex = 202
        Me.lblTaxRate.Text = "Tax %:"
        '
        'chkTaxInPrice
        '
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 10.0!
        Appearance22.ForeColor = System.Drawing.Color.DimGray
        Me.chkTaxInPrice.Appearance = Appearance22
        Me.chkTaxInPrice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkTaxInPrice.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkTaxInPrice.Enabled = False
        Me.chkTaxInPrice.Location = New System.Drawing.Point(464, 344)
        Me.chkTaxInPrice.Name = "chkTaxInPrice"
        Me.chkTaxInPrice.Size = New System.Drawing.Size(168, 16)
        Me.chkTaxInPrice.TabIndex = 21
        Me.chkTaxInPrice.Text = "Tax Included in Price"
        '
        'txtTaxRate
        '
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance23.TextHAlignAsString = "Right"
        Me.txtTaxRate.Appearance = Appearance23
        Me.txtTaxRate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTaxRate.Enabled = False
        Me.txtTaxRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRate.Location = New System.Drawing.Point(528, 320)
        Me.txtTaxRate.MaxLength = 50
        Me.txtTaxRate.Name = "txtTaxRate"
        Me.txtTaxRate.Nullable = False
        Me.txtTaxRate.Size = New System.Drawing.Size(72, 22)
        Me.txtTaxRate.TabIndex = 19
        Me.txtTaxRate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Appearance24.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance24.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel5.Appearance = Appearance24
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(528, 106)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(48, 24)
        Me.UltraLabel5.TabIndex = 206
        Me.UltraLabel5.Text = "Initial:"
        '
        'UltraLabel6
        '
        Appearance25.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance25.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance25
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(624, 106)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel6.TabIndex = 207
        Me.UltraLabel6.Text = "Over time:"
        '
        'cmbBillingReceipts
        '
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBillingReceipts.Appearance = Appearance26
        Me.cmbBillingReceipts.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBillingReceipts.ButtonAppearance = Appearance27
        Me.cmbBillingReceipts.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbBillingReceipts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBillingReceipts.Location = New System.Drawing.Point(152, 327)
        Me.cmbBillingReceipts.Name = "cmbBillingReceipts"
        Me.cmbBillingReceipts.Size = New System.Drawing.Size(112, 22)
        Me.cmbBillingReceipts.TabIndex = 9
        Me.cmbBillingReceipts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel7
        '
        Appearance28.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = Appearance28
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(32, 327)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(112, 24)
        Me.UltraLabel7.TabIndex = 254
        Me.UltraLabel7.Text = "Billing Receipts:"
        '
        'chkDebtWriteOffDays
        '
        Appearance29.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 10.0!
        Appearance29.ForeColor = System.Drawing.Color.DimGray
        Me.chkDebtWriteOffDays.Appearance = Appearance29
        Me.chkDebtWriteOffDays.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkDebtWriteOffDays.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkDebtWriteOffDays.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDebtWriteOffDays.Location = New System.Drawing.Point(32, 255)
        Me.chkDebtWriteOffDays.Name = "chkDebtWriteOffDays"
        Me.chkDebtWriteOffDays.Size = New System.Drawing.Size(132, 32)
        Me.chkDebtWriteOffDays.TabIndex = 7
        Me.chkDebtWriteOffDays.Text = "Automatic Debt Write Off:"
        '
        'UltraLabel8
        '
        Appearance30.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel8.Appearance = Appearance30
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(214, 263)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(40, 16)
        Me.UltraLabel8.TabIndex = 258
        Me.UltraLabel8.Text = "Days"
        '
        'UltraLabel9
        '
        Appearance31.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance31.ForeColor = System.Drawing.Color.DimGray
        Appearance31.TextHAlignAsString = "Right"
        Me.UltraLabel9.Appearance = Appearance31
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(432, 368)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(96, 32)
        Me.UltraLabel9.TabIndex = 259
        Me.UltraLabel9.Text = "Tax Collection Fund:"
        '
        'cmbTaxCollectionFund
        '
        Appearance32.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbTaxCollectionFund.Appearance = Appearance32
        Me.cmbTaxCollectionFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbTaxCollectionFund.ButtonAppearance = Appearance33
        Me.cmbTaxCollectionFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbTaxCollectionFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTaxCollectionFund.Location = New System.Drawing.Point(536, 376)
        Me.cmbTaxCollectionFund.Name = "cmbTaxCollectionFund"
        Me.cmbTaxCollectionFund.Size = New System.Drawing.Size(208, 22)
        Me.cmbTaxCollectionFund.TabIndex = 22
        Me.cmbTaxCollectionFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel50
        '
        Appearance34.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel50.Appearance = Appearance34
        Me.UltraLabel50.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel50.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel50.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel50.Location = New System.Drawing.Point(424, 104)
        Me.UltraLabel50.Name = "UltraLabel50"
        Me.UltraLabel50.Size = New System.Drawing.Size(336, 428)
        Me.UltraLabel50.TabIndex = 261
        '
        'cmbBankAccount
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBankAccount.Appearance = Appearance35
        Me.cmbBankAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBankAccount.ButtonAppearance = Appearance36
        Me.cmbBankAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(152, 377)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbBankAccount.TabIndex = 10
        Me.cmbBankAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblBankAccount
        '
        Appearance37.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance37.ForeColor = System.Drawing.Color.DimGray
        Me.lblBankAccount.Appearance = Appearance37
        Me.lblBankAccount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankAccount.Location = New System.Drawing.Point(32, 377)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(112, 24)
        Me.lblBankAccount.TabIndex = 263
        Me.lblBankAccount.Text = "Bank Account:"
        '
        'UltraLabel11
        '
        Appearance38.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance38.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel11.Appearance = Appearance38
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(608, 272)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(144, 24)
        Me.UltraLabel11.TabIndex = 284
        Me.UltraLabel11.Text = "In Resident accounts."
        '
        'UltraLabel10
        '
        Appearance39.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance39.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel10.Appearance = Appearance39
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(432, 272)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(96, 24)
        Me.UltraLabel10.TabIndex = 283
        Me.UltraLabel10.Text = "Leave at least"
        '
        'UltraLabel12
        '
        Appearance40.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance40.ForeColor = System.Drawing.Color.DimGray
        Appearance40.TextHAlignAsString = "Left"
        Me.UltraLabel12.Appearance = Appearance40
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(32, 449)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(96, 32)
        Me.UltraLabel12.TabIndex = 288
        Me.UltraLabel12.Text = "Allow Access To:"
        '
        'cmbUsers
        '
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbUsers.Appearance = Appearance41
        Me.cmbUsers.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbUsers.ButtonAppearance = Appearance42
        Me.cmbUsers.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUsers.Location = New System.Drawing.Point(152, 449)
        Me.cmbUsers.Name = "cmbUsers"
        Me.cmbUsers.Size = New System.Drawing.Size(216, 22)
        Me.cmbUsers.TabIndex = 17
        Me.cmbUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkNegativeBalance
        '
        Appearance43.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance43.FontData.BoldAsString = "True"
        Appearance43.FontData.Name = "Arial"
        Appearance43.FontData.SizeInPoints = 10.0!
        Appearance43.ForeColor = System.Drawing.Color.DimGray
        Me.chkNegativeBalance.Appearance = Appearance43
        Me.chkNegativeBalance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkNegativeBalance.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkNegativeBalance.Location = New System.Drawing.Point(51, 173)
        Me.chkNegativeBalance.Name = "chkNegativeBalance"
        Me.chkNegativeBalance.Size = New System.Drawing.Size(176, 20)
        Me.chkNegativeBalance.TabIndex = 6
        Me.chkNegativeBalance.Text = "Allow Negative Balance"
        '
        'lblInventory
        '
        Appearance44.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance44.ForeColor = System.Drawing.Color.DimGray
        Me.lblInventory.Appearance = Appearance44
        Me.lblInventory.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInventory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventory.Location = New System.Drawing.Point(32, 401)
        Me.lblInventory.Name = "lblInventory"
        Me.lblInventory.Size = New System.Drawing.Size(112, 24)
        Me.lblInventory.TabIndex = 291
        Me.lblInventory.Text = "Inventory:"
        '
        'cmbInventory
        '
        Appearance45.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInventory.Appearance = Appearance45
        Me.cmbInventory.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance46.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInventory.ButtonAppearance = Appearance46
        Me.cmbInventory.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbInventory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInventory.Location = New System.Drawing.Point(152, 401)
        Me.cmbInventory.Name = "cmbInventory"
        Me.cmbInventory.Size = New System.Drawing.Size(216, 22)
        Me.cmbInventory.TabIndex = 11
        Me.cmbInventory.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSite
        '
        Appearance47.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance47.ForeColor = System.Drawing.Color.DimGray
        Me.lblSite.Appearance = Appearance47
        Me.lblSite.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSite.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSite.Location = New System.Drawing.Point(32, 425)
        Me.lblSite.Name = "lblSite"
        Me.lblSite.Size = New System.Drawing.Size(112, 24)
        Me.lblSite.TabIndex = 293
        Me.lblSite.Text = "Site:"
        '
        'cmbSite
        '
        Appearance48.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSite.Appearance = Appearance48
        Me.cmbSite.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance49.BackColor = System.Drawing.Color.White
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSite.ButtonAppearance = Appearance49
        Me.cmbSite.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbSite.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSite.Location = New System.Drawing.Point(152, 425)
        Me.cmbSite.Name = "cmbSite"
        Me.cmbSite.Size = New System.Drawing.Size(216, 22)
        Me.cmbSite.TabIndex = 12
        Me.cmbSite.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPayrollCollectionPercent
        '
        Appearance50.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance50.ForeColor = System.Drawing.Color.DimGray
        Me.lblPayrollCollectionPercent.Appearance = Appearance50
        Me.lblPayrollCollectionPercent.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPayrollCollectionPercent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayrollCollectionPercent.Location = New System.Drawing.Point(611, 312)
        Me.lblPayrollCollectionPercent.Name = "lblPayrollCollectionPercent"
        Me.lblPayrollCollectionPercent.Size = New System.Drawing.Size(96, 32)
        Me.lblPayrollCollectionPercent.TabIndex = 295
        Me.lblPayrollCollectionPercent.Text = "Payroll Collection %:"
        '
        'chkIgnoreNSF
        '
        Appearance51.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance51.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance51.FontData.BoldAsString = "True"
        Appearance51.FontData.Name = "Arial"
        Appearance51.FontData.SizeInPoints = 10.0!
        Appearance51.ForeColor = System.Drawing.Color.DimGray
        Me.chkIgnoreNSF.Appearance = Appearance51
        Me.chkIgnoreNSF.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkIgnoreNSF.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkIgnoreNSF.Location = New System.Drawing.Point(51, 192)
        Me.chkIgnoreNSF.Name = "chkIgnoreNSF"
        Me.chkIgnoreNSF.Size = New System.Drawing.Size(176, 20)
        Me.chkIgnoreNSF.TabIndex = 296
        Me.chkIgnoreNSF.Text = "Ignore NSF for Checks"
        '
        'UltraLabel13
        '
        Appearance52.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance52.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance52.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance52.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel13.Appearance = Appearance52
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(432, 232)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(224, 24)
        Me.UltraLabel13.TabIndex = 297
        Me.UltraLabel13.Text = "Initial Percent Balance Over Last"
        '
        'UltraLabel14
        '
        Appearance53.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance53.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance53.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance53.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel14.Appearance = Appearance53
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(688, 232)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(40, 16)
        Me.UltraLabel14.TabIndex = 299
        Me.UltraLabel14.Text = "Days"
        '
        'chkAvgBalancePayrollCollection
        '
        Appearance54.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance54.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance54.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance54.FontData.BoldAsString = "True"
        Appearance54.FontData.Name = "Arial"
        Appearance54.FontData.SizeInPoints = 10.0!
        Appearance54.ForeColor = System.Drawing.Color.DimGray
        Me.chkAvgBalancePayrollCollection.Appearance = Appearance54
        Me.chkAvgBalancePayrollCollection.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkAvgBalancePayrollCollection.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkAvgBalancePayrollCollection.Location = New System.Drawing.Point(440, 248)
        Me.chkAvgBalancePayrollCollection.Name = "chkAvgBalancePayrollCollection"
        Me.chkAvgBalancePayrollCollection.Size = New System.Drawing.Size(244, 20)
        Me.chkAvgBalancePayrollCollection.TabIndex = 300
        Me.chkAvgBalancePayrollCollection.Text = "Avg Balance Payroll Collection"
        '
        'chkAutoTransactionWriteOff
        '
        Appearance55.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance55.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance55.FontData.BoldAsString = "True"
        Appearance55.FontData.Name = "Arial"
        Appearance55.FontData.SizeInPoints = 10.0!
        Appearance55.ForeColor = System.Drawing.Color.DimGray
        Me.chkAutoTransactionWriteOff.Appearance = Appearance55
        Me.chkAutoTransactionWriteOff.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkAutoTransactionWriteOff.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkAutoTransactionWriteOff.Location = New System.Drawing.Point(272, 255)
        Me.chkAutoTransactionWriteOff.Name = "chkAutoTransactionWriteOff"
        Me.chkAutoTransactionWriteOff.Size = New System.Drawing.Size(136, 32)
        Me.chkAutoTransactionWriteOff.TabIndex = 301
        Me.chkAutoTransactionWriteOff.Text = "Auto Transaction Write-Off"
        '
        'chkAllowMedSavingsCollections
        '
        Appearance56.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance56.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance56.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance56.FontData.BoldAsString = "True"
        Appearance56.FontData.Name = "Arial"
        Appearance56.FontData.SizeInPoints = 10.0!
        Appearance56.ForeColor = System.Drawing.Color.DimGray
        Me.chkAllowMedSavingsCollections.Appearance = Appearance56
        Me.chkAllowMedSavingsCollections.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkAllowMedSavingsCollections.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkAllowMedSavingsCollections.Location = New System.Drawing.Point(440, 488)
        Me.chkAllowMedSavingsCollections.Name = "chkAllowMedSavingsCollections"
        Me.chkAllowMedSavingsCollections.Size = New System.Drawing.Size(248, 20)
        Me.chkAllowMedSavingsCollections.TabIndex = 302
        Me.chkAllowMedSavingsCollections.Text = "Allow Med Savings Collections"
        '
        'chkCollectOnlyWhileClosed
        '
        Appearance57.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance57.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance57.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance57.FontData.BoldAsString = "True"
        Appearance57.FontData.Name = "Arial"
        Appearance57.FontData.SizeInPoints = 10.0!
        Appearance57.ForeColor = System.Drawing.Color.DimGray
        Me.chkCollectOnlyWhileClosed.Appearance = Appearance57
        Me.chkCollectOnlyWhileClosed.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkCollectOnlyWhileClosed.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkCollectOnlyWhileClosed.Location = New System.Drawing.Point(440, 208)
        Me.chkCollectOnlyWhileClosed.Name = "chkCollectOnlyWhileClosed"
        Me.chkCollectOnlyWhileClosed.Size = New System.Drawing.Size(256, 20)
        Me.chkCollectOnlyWhileClosed.TabIndex = 303
        Me.chkCollectOnlyWhileClosed.Text = "Collect only from Closed Residents"
        '
        'chkAllowNegativeDisbursements
        '
        Appearance58.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance58.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance58.FontData.BoldAsString = "True"
        Appearance58.FontData.Name = "Arial"
        Appearance58.FontData.SizeInPoints = 10.0!
        Appearance58.ForeColor = System.Drawing.Color.DimGray
        Me.chkAllowNegativeDisbursements.Appearance = Appearance58
        Me.chkAllowNegativeDisbursements.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkAllowNegativeDisbursements.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkAllowNegativeDisbursements.Location = New System.Drawing.Point(241, 178)
        Me.chkAllowNegativeDisbursements.Name = "chkAllowNegativeDisbursements"
        Me.chkAllowNegativeDisbursements.Size = New System.Drawing.Size(160, 32)
        Me.chkAllowNegativeDisbursements.TabIndex = 304
        Me.chkAllowNegativeDisbursements.Text = "Allow Negative Disbursements"
        '
        'chkOldDebtWriteOff
        '
        Appearance59.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance59.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance59.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance59.FontData.BoldAsString = "True"
        Appearance59.FontData.Name = "Arial"
        Appearance59.FontData.SizeInPoints = 10.0!
        Appearance59.ForeColor = System.Drawing.Color.DimGray
        Me.chkOldDebtWriteOff.Appearance = Appearance59
        Me.chkOldDebtWriteOff.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkOldDebtWriteOff.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkOldDebtWriteOff.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOldDebtWriteOff.Location = New System.Drawing.Point(32, 287)
        Me.chkOldDebtWriteOff.Name = "chkOldDebtWriteOff"
        Me.chkOldDebtWriteOff.Size = New System.Drawing.Size(132, 32)
        Me.chkOldDebtWriteOff.TabIndex = 305
        Me.chkOldDebtWriteOff.Text = "Enable Old Debt Writeoff"
        '
        'cmbTax2CollectionFund
        '
        Appearance60.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbTax2CollectionFund.Appearance = Appearance60
        Me.cmbTax2CollectionFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance61.BackColor = System.Drawing.Color.White
        Appearance61.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance61.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbTax2CollectionFund.ButtonAppearance = Appearance61
        Me.cmbTax2CollectionFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbTax2CollectionFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTax2CollectionFund.Location = New System.Drawing.Point(536, 400)
        Me.cmbTax2CollectionFund.Name = "cmbTax2CollectionFund"
        Me.cmbTax2CollectionFund.Size = New System.Drawing.Size(208, 22)
        Me.cmbTax2CollectionFund.TabIndex = 305
        Me.cmbTax2CollectionFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbTax3CollectionFund
        '
        Appearance62.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbTax3CollectionFund.Appearance = Appearance62
        Me.cmbTax3CollectionFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance63.BackColor = System.Drawing.Color.White
        Appearance63.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance63.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbTax3CollectionFund.ButtonAppearance = Appearance63
        Me.cmbTax3CollectionFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbTax3CollectionFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTax3CollectionFund.Location = New System.Drawing.Point(536, 424)
        Me.cmbTax3CollectionFund.Name = "cmbTax3CollectionFund"
        Me.cmbTax3CollectionFund.Size = New System.Drawing.Size(208, 22)
        Me.cmbTax3CollectionFund.TabIndex = 306
        Me.cmbTax3CollectionFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbTax4CollectionFund
        '
        Appearance64.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbTax4CollectionFund.Appearance = Appearance64
        Me.cmbTax4CollectionFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance65.BackColor = System.Drawing.Color.White
        Appearance65.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance65.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbTax4CollectionFund.ButtonAppearance = Appearance65
        Me.cmbTax4CollectionFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbTax4CollectionFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTax4CollectionFund.Location = New System.Drawing.Point(536, 448)
        Me.cmbTax4CollectionFund.Name = "cmbTax4CollectionFund"
        Me.cmbTax4CollectionFund.Size = New System.Drawing.Size(208, 22)
        Me.cmbTax4CollectionFund.TabIndex = 307
        Me.cmbTax4CollectionFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkAutoWriteOffDebtAtRelease
        '
        Appearance66.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance66.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance66.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance66.FontData.BoldAsString = "True"
        Appearance66.FontData.Name = "Arial"
        Appearance66.FontData.SizeInPoints = 10.0!
        Appearance66.ForeColor = System.Drawing.Color.DimGray
        Me.chkAutoWriteOffDebtAtRelease.Appearance = Appearance66
        Me.chkAutoWriteOffDebtAtRelease.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkAutoWriteOffDebtAtRelease.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkAutoWriteOffDebtAtRelease.Location = New System.Drawing.Point(272, 287)
        Me.chkAutoWriteOffDebtAtRelease.Name = "chkAutoWriteOffDebtAtRelease"
        Me.chkAutoWriteOffDebtAtRelease.Size = New System.Drawing.Size(136, 32)
        Me.chkAutoWriteOffDebtAtRelease.TabIndex = 308
        Me.chkAutoWriteOffDebtAtRelease.Text = "Auto WriteOff Debt at Release"
        '
        'chkBaseCollectiononBillAmnt
        '
        Appearance67.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance67.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance67.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance67.FontData.BoldAsString = "True"
        Appearance67.FontData.Name = "Arial"
        Appearance67.FontData.SizeInPoints = 10.0!
        Appearance67.ForeColor = System.Drawing.Color.DimGray
        Me.chkBaseCollectiononBillAmnt.Appearance = Appearance67
        Me.chkBaseCollectiononBillAmnt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkBaseCollectiononBillAmnt.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkBaseCollectiononBillAmnt.Location = New System.Drawing.Point(440, 184)
        Me.chkBaseCollectiononBillAmnt.Name = "chkBaseCollectiononBillAmnt"
        Me.chkBaseCollectiononBillAmnt.Size = New System.Drawing.Size(285, 20)
        Me.chkBaseCollectiononBillAmnt.TabIndex = 309
        Me.chkBaseCollectiononBillAmnt.Text = "Base Initial Collection on Bill Amount:"
        '
        'chkCollectOnRelease
        '
        Appearance68.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance68.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance68.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance68.FontData.BoldAsString = "True"
        Appearance68.FontData.Name = "Arial"
        Appearance68.FontData.SizeInPoints = 10.0!
        Appearance68.ForeColor = System.Drawing.Color.DimGray
        Me.chkCollectOnRelease.Appearance = Appearance68
        Me.chkCollectOnRelease.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkCollectOnRelease.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkCollectOnRelease.Location = New System.Drawing.Point(51, 212)
        Me.chkCollectOnRelease.Name = "chkCollectOnRelease"
        Me.chkCollectOnRelease.Size = New System.Drawing.Size(192, 20)
        Me.chkCollectOnRelease.TabIndex = 310
        Me.chkCollectOnRelease.Text = "Collect on Inmate Release"
        '
        'lblResidentDepositThreshold
        '
        Appearance69.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance69.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance69.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance69.ForeColor = System.Drawing.Color.DimGray
        Me.lblResidentDepositThreshold.Appearance = Appearance69
        Me.lblResidentDepositThreshold.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResidentDepositThreshold.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidentDepositThreshold.Location = New System.Drawing.Point(432, 152)
        Me.lblResidentDepositThreshold.Name = "lblResidentDepositThreshold"
        Me.lblResidentDepositThreshold.Size = New System.Drawing.Size(128, 32)
        Me.lblResidentDepositThreshold.TabIndex = 333
        Me.lblResidentDepositThreshold.Text = "Collect Monthly Income Threshold:"
        '
        'cmdContacts
        '
        Appearance70.BackColor = System.Drawing.Color.White
        Appearance70.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance70.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.cmdContacts.Appearance = Appearance70
        Me.cmdContacts.BorderShadowColor = System.Drawing.Color.Empty
        Me.cmdContacts.Image = CType(resources.GetObject("cmdContacts.Image"), Object)
        Me.cmdContacts.Location = New System.Drawing.Point(248, 215)
        Me.cmdContacts.Name = "cmdContacts"
        Me.cmdContacts.Size = New System.Drawing.Size(16, 16)
        Me.cmdContacts.TabIndex = 334
        '
        'nmMonthlyDepositThreshold
        '
        Appearance71.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance71.ForeColor = System.Drawing.Color.Black
        Appearance71.TextHAlignAsString = "Right"
        Me.nmMonthlyDepositThreshold.Appearance = Appearance71
        Me.nmMonthlyDepositThreshold.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMonthlyDepositThreshold.CurrencyDisplay = True
        Me.nmMonthlyDepositThreshold.DisplayZero = False
        Me.nmMonthlyDepositThreshold.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmMonthlyDepositThreshold.ForeColor = System.Drawing.Color.Black
        Me.nmMonthlyDepositThreshold.Location = New System.Drawing.Point(576, 154)
        Me.nmMonthlyDepositThreshold.MaxValue = 9999.0R
        Me.nmMonthlyDepositThreshold.MinValue = 0.0R
        Me.nmMonthlyDepositThreshold.Name = "nmMonthlyDepositThreshold"
        Me.nmMonthlyDepositThreshold.Size = New System.Drawing.Size(120, 22)
        Me.nmMonthlyDepositThreshold.TabIndex = 332
        Me.nmMonthlyDepositThreshold.Text = "$0.00"
        Me.nmMonthlyDepositThreshold.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMonthlyDepositThreshold.Value = 0
        '
        'nmInitialBalanceAvgDays
        '
        Appearance72.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance72.ForeColor = System.Drawing.Color.Black
        Appearance72.TextHAlignAsString = "Right"
        Me.nmInitialBalanceAvgDays.Appearance = Appearance72
        Me.nmInitialBalanceAvgDays.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmInitialBalanceAvgDays.CurrencyDisplay = False
        Me.nmInitialBalanceAvgDays.DisplayZero = False
        Me.nmInitialBalanceAvgDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmInitialBalanceAvgDays.ForeColor = System.Drawing.Color.Black
        Me.nmInitialBalanceAvgDays.Location = New System.Drawing.Point(648, 232)
        Me.nmInitialBalanceAvgDays.MaxValue = 9999.0R
        Me.nmInitialBalanceAvgDays.MinValue = 0.0R
        Me.nmInitialBalanceAvgDays.Name = "nmInitialBalanceAvgDays"
        Me.nmInitialBalanceAvgDays.Size = New System.Drawing.Size(32, 22)
        Me.nmInitialBalanceAvgDays.TabIndex = 298
        Me.nmInitialBalanceAvgDays.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmInitialBalanceAvgDays.Value = 0
        '
        'nmPayrollCollectionPercent
        '
        Appearance73.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance73.ForeColor = System.Drawing.Color.Black
        Appearance73.TextHAlignAsString = "Right"
        Me.nmPayrollCollectionPercent.Appearance = Appearance73
        Me.nmPayrollCollectionPercent.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPayrollCollectionPercent.CurrencyDisplay = False
        Me.nmPayrollCollectionPercent.DisplayZero = False
        Me.nmPayrollCollectionPercent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPayrollCollectionPercent.ForeColor = System.Drawing.Color.Black
        Me.nmPayrollCollectionPercent.Location = New System.Drawing.Point(699, 320)
        Me.nmPayrollCollectionPercent.MaxValue = 100.0R
        Me.nmPayrollCollectionPercent.MinValue = 0.0R
        Me.nmPayrollCollectionPercent.Name = "nmPayrollCollectionPercent"
        Me.nmPayrollCollectionPercent.Size = New System.Drawing.Size(48, 22)
        Me.nmPayrollCollectionPercent.TabIndex = 20
        Me.nmPayrollCollectionPercent.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPayrollCollectionPercent.Value = 0
        '
        'nmMinDiscretionaryBalance
        '
        Appearance74.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance74.ForeColor = System.Drawing.Color.Black
        Appearance74.TextHAlignAsString = "Right"
        Me.nmMinDiscretionaryBalance.Appearance = Appearance74
        Me.nmMinDiscretionaryBalance.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMinDiscretionaryBalance.CurrencyDisplay = True
        Me.nmMinDiscretionaryBalance.DisplayZero = False
        Me.nmMinDiscretionaryBalance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmMinDiscretionaryBalance.ForeColor = System.Drawing.Color.Black
        Me.nmMinDiscretionaryBalance.Location = New System.Drawing.Point(528, 272)
        Me.nmMinDiscretionaryBalance.MaxValue = 1000000.0R
        Me.nmMinDiscretionaryBalance.MinValue = 0.0R
        Me.nmMinDiscretionaryBalance.Name = "nmMinDiscretionaryBalance"
        Me.nmMinDiscretionaryBalance.Size = New System.Drawing.Size(72, 22)
        Me.nmMinDiscretionaryBalance.TabIndex = 16
        Me.nmMinDiscretionaryBalance.Text = "$0.00"
        Me.nmMinDiscretionaryBalance.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMinDiscretionaryBalance.Value = 0
        '
        'nmCollectPercentInitial
        '
        Appearance75.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance75.ForeColor = System.Drawing.Color.Black
        Appearance75.TextHAlignAsString = "Right"
        Me.nmCollectPercentInitial.Appearance = Appearance75
        Me.nmCollectPercentInitial.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmCollectPercentInitial.CurrencyDisplay = False
        Me.nmCollectPercentInitial.DisplayZero = False
        Me.nmCollectPercentInitial.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmCollectPercentInitial.ForeColor = System.Drawing.Color.Black
        Me.nmCollectPercentInitial.Location = New System.Drawing.Point(576, 106)
        Me.nmCollectPercentInitial.MaxValue = 100.0R
        Me.nmCollectPercentInitial.MinValue = 0.0R
        Me.nmCollectPercentInitial.Name = "nmCollectPercentInitial"
        Me.nmCollectPercentInitial.Size = New System.Drawing.Size(48, 22)
        Me.nmCollectPercentInitial.TabIndex = 13
        Me.nmCollectPercentInitial.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmCollectPercentInitial.Value = 0
        '
        'nmCollectPriority
        '
        Appearance76.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance76.ForeColor = System.Drawing.Color.Black
        Appearance76.TextHAlignAsString = "Right"
        Me.nmCollectPriority.Appearance = Appearance76
        Me.nmCollectPriority.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmCollectPriority.CurrencyDisplay = False
        Me.nmCollectPriority.DisplayZero = False
        Me.nmCollectPriority.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmCollectPriority.ForeColor = System.Drawing.Color.Black
        Me.nmCollectPriority.Location = New System.Drawing.Point(576, 130)
        Me.nmCollectPriority.MaxValue = 100.0R
        Me.nmCollectPriority.MinValue = 0.0R
        Me.nmCollectPriority.Name = "nmCollectPriority"
        Me.nmCollectPriority.Size = New System.Drawing.Size(168, 22)
        Me.nmCollectPriority.TabIndex = 15
        Me.nmCollectPriority.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmCollectPriority.Value = 0
        '
        'nmCollectPercent
        '
        Appearance77.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance77.ForeColor = System.Drawing.Color.Black
        Appearance77.TextHAlignAsString = "Right"
        Me.nmCollectPercent.Appearance = Appearance77
        Me.nmCollectPercent.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmCollectPercent.CurrencyDisplay = False
        Me.nmCollectPercent.DisplayZero = False
        Me.nmCollectPercent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmCollectPercent.ForeColor = System.Drawing.Color.Black
        Me.nmCollectPercent.Location = New System.Drawing.Point(696, 106)
        Me.nmCollectPercent.MaxValue = 100.0R
        Me.nmCollectPercent.MinValue = 0.0R
        Me.nmCollectPercent.Name = "nmCollectPercent"
        Me.nmCollectPercent.Size = New System.Drawing.Size(48, 22)
        Me.nmCollectPercent.TabIndex = 14
        Me.nmCollectPercent.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmCollectPercent.Value = 0
        '
        'nmDebtWriteOffDays
        '
        Appearance78.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance78.ForeColor = System.Drawing.Color.Black
        Appearance78.TextHAlignAsString = "Right"
        Me.nmDebtWriteOffDays.Appearance = Appearance78
        Me.nmDebtWriteOffDays.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmDebtWriteOffDays.CurrencyDisplay = False
        Me.nmDebtWriteOffDays.DisplayZero = False
        Me.nmDebtWriteOffDays.Enabled = False
        Me.nmDebtWriteOffDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmDebtWriteOffDays.ForeColor = System.Drawing.Color.Black
        Me.nmDebtWriteOffDays.Location = New System.Drawing.Point(176, 263)
        Me.nmDebtWriteOffDays.MaxValue = 9999.0R
        Me.nmDebtWriteOffDays.MinValue = 0.0R
        Me.nmDebtWriteOffDays.Name = "nmDebtWriteOffDays"
        Me.nmDebtWriteOffDays.Size = New System.Drawing.Size(32, 22)
        Me.nmDebtWriteOffDays.TabIndex = 8
        Me.nmDebtWriteOffDays.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmDebtWriteOffDays.Value = 0
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        Appearance79.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcAccountFind1.Appearance = Appearance79
        Me.UcAccountFind1.AutoSelectNextControl = True
        Me.UcAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance80.BackColor = System.Drawing.Color.White
        Appearance80.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance80.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcAccountFind1.ButtonAppearance = Appearance80
        Me.UcAccountFind1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UcAccountFind1.ContextMenuDisabled = False
        Me.UcAccountFind1.DisplayInactive = True
        Me.UcAccountFind1.DisplayMerged = False
        Me.UcAccountFind1.ExcludeGiftCardFund = False
        Me.UcAccountFind1.ExcludeMergedAccounts = False
        Me.UcAccountFind1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAccountFind1.FuzzySearch = False
        Me.UcAccountFind1.Location = New System.Drawing.Point(152, 32)
        Me.UcAccountFind1.Name = "UcAccountFind1"
        Me.UcAccountFind1.ShowAccountForfeitureSiteFunds = True
        Me.UcAccountFind1.ShowBondSiteFunds = False
        Me.UcAccountFind1.ShowBondsmen = False
        Me.UcAccountFind1.ShowDebitFunds = False
        Me.UcAccountFind1.ShowEmployers = False
        Me.UcAccountFind1.ShowFullMenu = True
        Me.UcAccountFind1.ShowResidents = False
        Me.UcAccountFind1.ShowSiteFunds = True
        Me.UcAccountFind1.Size = New System.Drawing.Size(224, 22)
        Me.UcAccountFind1.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.UcAccountFind1.TabIndex = 0
        Me.UcAccountFind1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblFundGroup
        '
        Appearance81.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance81.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance81.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance81.ForeColor = System.Drawing.Color.DimGray
        Me.lblFundGroup.Appearance = Appearance81
        Me.lblFundGroup.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFundGroup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFundGroup.Location = New System.Drawing.Point(32, 352)
        Me.lblFundGroup.Name = "lblFundGroup"
        Me.lblFundGroup.Size = New System.Drawing.Size(112, 24)
        Me.lblFundGroup.TabIndex = 335
        Me.lblFundGroup.Text = "Group:"
        '
        'ddlFundGroup
        '
        Appearance82.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.ddlFundGroup.Appearance = Appearance82
        Me.ddlFundGroup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance83.BackColor = System.Drawing.Color.White
        Appearance83.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance83.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance83.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ddlFundGroup.ButtonAppearance = Appearance83
        Me.ddlFundGroup.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.ddlFundGroup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddlFundGroup.Location = New System.Drawing.Point(152, 352)
        Me.ddlFundGroup.Name = "ddlFundGroup"
        Me.ddlFundGroup.Size = New System.Drawing.Size(216, 22)
        Me.ddlFundGroup.TabIndex = 336
        Me.ddlFundGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkOnsiteCommissaryFund
        '
        Appearance84.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance84.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance84.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance84.FontData.BoldAsString = "True"
        Appearance84.FontData.Name = "Arial"
        Appearance84.FontData.SizeInPoints = 10.0!
        Appearance84.ForeColor = System.Drawing.Color.DimGray
        Me.chkOnsiteCommissaryFund.Appearance = Appearance84
        Me.chkOnsiteCommissaryFund.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkOnsiteCommissaryFund.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkOnsiteCommissaryFund.Location = New System.Drawing.Point(51, 232)
        Me.chkOnsiteCommissaryFund.Name = "chkOnsiteCommissaryFund"
        Me.chkOnsiteCommissaryFund.Size = New System.Drawing.Size(235, 20)
        Me.chkOnsiteCommissaryFund.TabIndex = 337
        Me.chkOnsiteCommissaryFund.Text = "Onsite Commissary Fund"
        '
        'frmFundEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(792, 619)
        Me.Controls.Add(Me.chkOnsiteCommissaryFund)
        Me.Controls.Add(Me.ddlFundGroup)
        Me.Controls.Add(Me.lblFundGroup)
        Me.Controls.Add(Me.cmdContacts)
        Me.Controls.Add(Me.lblResidentDepositThreshold)
        Me.Controls.Add(Me.nmMonthlyDepositThreshold)
        Me.Controls.Add(Me.chkCollectOnRelease)
        Me.Controls.Add(Me.chkBaseCollectiononBillAmnt)
        Me.Controls.Add(Me.chkAutoWriteOffDebtAtRelease)
        Me.Controls.Add(Me.chkOldDebtWriteOff)
        Me.Controls.Add(Me.cmbTax4CollectionFund)
        Me.Controls.Add(Me.cmbTax3CollectionFund)
        Me.Controls.Add(Me.cmbTax2CollectionFund)
        Me.Controls.Add(Me.chkAllowNegativeDisbursements)
        Me.Controls.Add(Me.chkCollectOnlyWhileClosed)
        Me.Controls.Add(Me.chkAllowMedSavingsCollections)
        Me.Controls.Add(Me.chkAutoTransactionWriteOff)
        Me.Controls.Add(Me.nmInitialBalanceAvgDays)
        Me.Controls.Add(Me.chkAvgBalancePayrollCollection)
        Me.Controls.Add(Me.UltraLabel14)
        Me.Controls.Add(Me.UltraLabel13)
        Me.Controls.Add(Me.chkIgnoreNSF)
        Me.Controls.Add(Me.nmPayrollCollectionPercent)
        Me.Controls.Add(Me.lblPayrollCollectionPercent)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.cmbSite)
        Me.Controls.Add(Me.lblInventory)
        Me.Controls.Add(Me.cmbInventory)
        Me.Controls.Add(Me.chkNegativeBalance)
        Me.Controls.Add(Me.UltraLabel12)
        Me.Controls.Add(Me.cmbUsers)
        Me.Controls.Add(Me.UltraLabel11)
        Me.Controls.Add(Me.UltraLabel10)
        Me.Controls.Add(Me.nmMinDiscretionaryBalance)
        Me.Controls.Add(Me.lblBankAccount)
        Me.Controls.Add(Me.cmbBankAccount)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.nmCollectPercentInitial)
        Me.Controls.Add(Me.nmCollectPriority)
        Me.Controls.Add(Me.lblCollectPriority)
        Me.Controls.Add(Me.nmCollectPercent)
        Me.Controls.Add(Me.lblCollectPercent)
        Me.Controls.Add(Me.cmbTaxCollectionFund)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.txtTaxRate)
        Me.Controls.Add(Me.chkTaxInPrice)
        Me.Controls.Add(Me.lblTaxRate)
        Me.Controls.Add(Me.ChkCollectTax)
        Me.Controls.Add(Me.UltraLabel50)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.nmDebtWriteOffDays)
        Me.Controls.Add(Me.chkDebtWriteOffDays)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.cmbBillingReceipts)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.UcAccountFind1)
        Me.Controls.Add(Me.chkCashOnlySales)
        Me.Controls.Add(Me.lblNewFund)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCreateNewUser)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.txtFundName)
        Me.Controls.Add(Me.lblFundName)
        Me.Controls.Add(Me.lblCheckPayTo)
        Me.Controls.Add(Me.txtCheckPayTo)
        Me.Controls.Add(Me.lblHide)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmFundEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Site Funds"
        CType(Me.txtFundName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCheckPayTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashOnlySales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkCollectTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTaxInPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBillingReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebtWriteOffDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTaxCollectionFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNegativeBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIgnoreNSF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAvgBalancePayrollCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoTransactionWriteOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllowMedSavingsCollections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCollectOnlyWhileClosed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllowNegativeDisbursements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOldDebtWriteOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTax2CollectionFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTax3CollectionFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTax4CollectionFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoWriteOffDebtAtRelease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBaseCollectiononBillAmnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCollectOnRelease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMonthlyDepositThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmInitialBalanceAvgDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPayrollCollectionPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMinDiscretionaryBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCollectPercentInitial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCollectPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCollectPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDebtWriteOffDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlFundGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnsiteCommissaryFund, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
