Partial Class frmINVCustomerEdit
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
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmINVCustomerEdit))
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.txtCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtChecksPaidTo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblID = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLocation1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFirstName = New Infragistics.Win.Misc.UltraLabel()
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtShipMethod = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSalesRep = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPricelist = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbImportFormat = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkTaxOnInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtTaxRate = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTaxRatePercent = New Infragistics.Win.Misc.UltraLabel()
        Me.chkBalanceOnReceipts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblCommissionRatePercent = New Infragistics.Win.Misc.UltraLabel()
        Me.txtCommissionRate = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPerDiemLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.chkWholesaleOnInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTaxColumnOnInvoice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkForeignReceipt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbBulkPriceList = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.picInactive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblInactive = New Infragistics.Win.Misc.UltraLabel()
        Me.picActive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblActive = New Infragistics.Win.Misc.UltraLabel()
        Me.lblReportSettings = New Infragistics.Win.Misc.UltraLabel()
        Me.txtImportFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdImportFolderBrowse = New Infragistics.Win.Misc.UltraButton()
        Me.cmbRemitTo = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbUsers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblPerdiemType = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPerdiemType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblTax2Percent = New Infragistics.Win.Misc.UltraLabel()
        Me.txtTaxRate2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblTax3Percent = New Infragistics.Win.Misc.UltraLabel()
        Me.txtTaxRate3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblTax4Percent = New Infragistics.Win.Misc.UltraLabel()
        Me.txtTaxRate4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbImportInventory = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblImportInventoryLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.chkWebPackCustomer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblCreditReasons = New Infragistics.Win.Misc.UltraLabel()
        Me.txtWebPackEmailCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblWebPackEmailCode = New Infragistics.Win.Misc.UltraLabel()
        Me.lblVendingMachines = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbVendingMachineLocation = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblVendingMachineLocation = New Infragistics.Win.Misc.UltraLabel()
        Me.chkWebserviceFileTransfer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblWebTaxRate4Percent = New Infragistics.Win.Misc.UltraLabel()
        Me.txtWebTaxRate4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblWebTaxRate3Percent = New Infragistics.Win.Misc.UltraLabel()
        Me.txtWebTaxRate3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblWebTaxRate2Percent = New Infragistics.Win.Misc.UltraLabel()
        Me.txtWebTaxRate2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblWebTaxRatePercent = New Infragistics.Win.Misc.UltraLabel()
        Me.txtWebTaxRate = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPerDiemRate = New appLockdown.ucIntegerEdit()
        Me.UcContactList1 = New appLockdown.ucContactList()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChecksPaidTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalesRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPricelist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbImportFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTaxOnInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalanceOnReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommissionRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWholesaleOnInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTaxColumnOnInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkForeignReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBulkPriceList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRemitTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPerdiemType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxRate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxRate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxRate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbImportInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWebPackCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebPackEmailCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendingMachineLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWebserviceFileTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebTaxRate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebTaxRate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebTaxRate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebTaxRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPerDiemRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Appearance1.TextHAlignAsString = "Center"
        Me.UltraLabel3.Appearance = Appearance1
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(268, 449)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(232, 21)
        Me.UltraLabel3.TabIndex = 272
        Me.UltraLabel3.Text = "Contact Information:"
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.Resources.help2_24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdHelp.Appearance = Appearance2
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(335, 608)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 39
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
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.Image = My.Resources.Resources.delete24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance3
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(483, 608)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 40
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance4.Image = My.Resources.Resources.check24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance4
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(187, 608)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 38
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCode
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCode.Appearance = Appearance10
        Me.txtCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.Location = New System.Drawing.Point(136, 88)
        Me.txtCode.MaxLength = 50
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Nullable = False
        Me.txtCode.Size = New System.Drawing.Size(272, 22)
        Me.txtCode.TabIndex = 2
        Me.txtCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Appearance5.TextHAlignAsString = "Center"
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(540, 40)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(96, 21)
        Me.UltraLabel1.TabIndex = 269
        Me.UltraLabel1.Text = "Notes:"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtComment.Appearance = Appearance6
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(424, 64)
        Me.txtComment.MaxLength = 1000
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Nullable = False
        Me.txtComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(328, 120)
        Me.txtComment.TabIndex = 22
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtChecksPaidTo
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtChecksPaidTo.Appearance = Appearance20
        Me.txtChecksPaidTo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtChecksPaidTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChecksPaidTo.Location = New System.Drawing.Point(136, 64)
        Me.txtChecksPaidTo.MaxLength = 50
        Me.txtChecksPaidTo.Name = "txtChecksPaidTo"
        Me.txtChecksPaidTo.Nullable = False
        Me.txtChecksPaidTo.Size = New System.Drawing.Size(272, 22)
        Me.txtChecksPaidTo.TabIndex = 1
        Me.txtChecksPaidTo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance18.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance18
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(402, 24)
        Me.UltraLabel5.TabIndex = 268
        Me.UltraLabel5.Text = "Customer Site"
        '
        'lblID
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.lblID.Appearance = Appearance11
        Me.lblID.BackColorInternal = System.Drawing.Color.White
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(16, 40)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(112, 21)
        Me.lblID.TabIndex = 267
        Me.lblID.Text = "Customer Name:"
        '
        'lblLocation1
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.lblLocation1.Appearance = Appearance8
        Me.lblLocation1.BackColorInternal = System.Drawing.Color.White
        Me.lblLocation1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation1.Location = New System.Drawing.Point(16, 88)
        Me.lblLocation1.Name = "lblLocation1"
        Me.lblLocation1.Size = New System.Drawing.Size(120, 21)
        Me.lblLocation1.TabIndex = 266
        Me.lblLocation1.Text = "Account Code:"
        '
        'lblFirstName
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.lblFirstName.Appearance = Appearance16
        Me.lblFirstName.BackColorInternal = System.Drawing.Color.White
        Me.lblFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(16, 64)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(120, 21)
        Me.lblFirstName.TabIndex = 265
        Me.lblFirstName.Text = "Checks Paid To:"
        '
        'txtName
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtName.Appearance = Appearance12
        Me.txtName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(136, 40)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Nullable = False
        Me.txtName.Size = New System.Drawing.Size(272, 22)
        Me.txtName.TabIndex = 0
        Me.txtName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance17
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(768, 605)
        Me.UltraLabel2.TabIndex = 271
        '
        'txtShipMethod
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtShipMethod.Appearance = Appearance7
        Me.txtShipMethod.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtShipMethod.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShipMethod.Location = New System.Drawing.Point(136, 136)
        Me.txtShipMethod.MaxLength = 50
        Me.txtShipMethod.Name = "txtShipMethod"
        Me.txtShipMethod.Nullable = False
        Me.txtShipMethod.Size = New System.Drawing.Size(272, 22)
        Me.txtShipMethod.TabIndex = 4
        Me.txtShipMethod.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance22
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(16, 136)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(120, 21)
        Me.UltraLabel4.TabIndex = 274
        Me.UltraLabel4.Text = "Shipping Method:"
        '
        'txtSalesRep
        '
        Appearance114.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSalesRep.Appearance = Appearance114
        Me.txtSalesRep.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSalesRep.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalesRep.Location = New System.Drawing.Point(136, 160)
        Me.txtSalesRep.MaxLength = 50
        Me.txtSalesRep.Name = "txtSalesRep"
        Me.txtSalesRep.Nullable = False
        Me.txtSalesRep.Size = New System.Drawing.Size(272, 22)
        Me.txtSalesRep.TabIndex = 5
        Me.txtSalesRep.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel6
        '
        Appearance108.BackColor = System.Drawing.Color.White
        Appearance108.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance108.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance108.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance108.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance108
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(16, 160)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(120, 21)
        Me.UltraLabel6.TabIndex = 276
        Me.UltraLabel6.Text = "Sales Rep:"
        '
        'cmbPricelist
        '
        Appearance116.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPricelist.Appearance = Appearance116
        Me.cmbPricelist.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance117.BackColor = System.Drawing.Color.White
        Appearance117.BackColor2 = System.Drawing.SystemColors.Control
        Appearance117.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance117.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPricelist.ButtonAppearance = Appearance117
        Me.cmbPricelist.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbPricelist.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPricelist.Location = New System.Drawing.Point(136, 184)
        Me.cmbPricelist.Name = "cmbPricelist"
        Me.cmbPricelist.Size = New System.Drawing.Size(272, 22)
        Me.cmbPricelist.TabIndex = 6
        Me.cmbPricelist.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel7
        '
        Appearance118.BackColor = System.Drawing.Color.White
        Appearance118.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance118.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance118.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance118.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = Appearance118
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(16, 184)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel7.TabIndex = 283
        Me.UltraLabel7.Text = "Pricelist:"
        '
        'cmbImportFormat
        '
        Appearance109.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbImportFormat.Appearance = Appearance109
        Me.cmbImportFormat.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.SystemColors.Control
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbImportFormat.ButtonAppearance = Appearance14
        Me.cmbImportFormat.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbImportFormat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbImportFormat.Location = New System.Drawing.Point(136, 232)
        Me.cmbImportFormat.Name = "cmbImportFormat"
        Me.cmbImportFormat.Size = New System.Drawing.Size(272, 22)
        Me.cmbImportFormat.TabIndex = 8
        Me.cmbImportFormat.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel8
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel8.Appearance = Appearance29
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(16, 232)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel8.TabIndex = 285
        Me.UltraLabel8.Text = "Import Format:"
        '
        'chkTaxOnInvoice
        '
        Appearance112.BackColor = System.Drawing.Color.White
        Appearance112.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance112.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance112.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance112.FontData.BoldAsString = "True"
        Appearance112.FontData.Name = "Arial"
        Appearance112.FontData.SizeInPoints = 10.0!
        Appearance112.ForeColor = System.Drawing.Color.DimGray
        Me.chkTaxOnInvoice.Appearance = Appearance112
        Me.chkTaxOnInvoice.BackColor = System.Drawing.Color.White
        Me.chkTaxOnInvoice.BackColorInternal = System.Drawing.Color.White
        Me.chkTaxOnInvoice.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTaxOnInvoice.Location = New System.Drawing.Point(544, 224)
        Me.chkTaxOnInvoice.Name = "chkTaxOnInvoice"
        Me.chkTaxOnInvoice.Size = New System.Drawing.Size(200, 16)
        Me.chkTaxOnInvoice.TabIndex = 25
        Me.chkTaxOnInvoice.Text = "Tax Remit On Invoice:"
        '
        'txtTaxRate
        '
        Appearance119.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance119.TextHAlignAsString = "Right"
        Me.txtTaxRate.Appearance = Appearance119
        Me.txtTaxRate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTaxRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRate.Location = New System.Drawing.Point(136, 280)
        Me.txtTaxRate.MaxLength = 50
        Me.txtTaxRate.Name = "txtTaxRate"
        Me.txtTaxRate.Nullable = False
        Me.txtTaxRate.Size = New System.Drawing.Size(48, 22)
        Me.txtTaxRate.TabIndex = 10
        Me.txtTaxRate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Appearance110.BackColor = System.Drawing.Color.White
        Appearance110.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance110.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance110.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance110.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel9.Appearance = Appearance110
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(16, 280)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel9.TabIndex = 288
        Me.UltraLabel9.Text = "Tax Rate:"
        '
        'lblTaxRatePercent
        '
        Appearance111.BackColor = System.Drawing.Color.White
        Appearance111.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance111.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance111.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance111.ForeColor = System.Drawing.Color.DimGray
        Appearance111.TextVAlignAsString = "Bottom"
        Me.lblTaxRatePercent.Appearance = Appearance111
        Me.lblTaxRatePercent.BackColorInternal = System.Drawing.Color.White
        Me.lblTaxRatePercent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxRatePercent.Location = New System.Drawing.Point(184, 280)
        Me.lblTaxRatePercent.Name = "lblTaxRatePercent"
        Me.lblTaxRatePercent.Size = New System.Drawing.Size(16, 21)
        Me.lblTaxRatePercent.TabIndex = 289
        Me.lblTaxRatePercent.Text = "%"
        '
        'chkBalanceOnReceipts
        '
        Appearance127.BackColor = System.Drawing.Color.White
        Appearance127.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance127.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance127.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance127.FontData.BoldAsString = "True"
        Appearance127.FontData.Name = "Arial"
        Appearance127.FontData.SizeInPoints = 10.0!
        Appearance127.ForeColor = System.Drawing.Color.DimGray
        Me.chkBalanceOnReceipts.Appearance = Appearance127
        Me.chkBalanceOnReceipts.BackColor = System.Drawing.Color.White
        Me.chkBalanceOnReceipts.BackColorInternal = System.Drawing.Color.White
        Me.chkBalanceOnReceipts.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBalanceOnReceipts.Location = New System.Drawing.Point(544, 192)
        Me.chkBalanceOnReceipts.Name = "chkBalanceOnReceipts"
        Me.chkBalanceOnReceipts.Size = New System.Drawing.Size(200, 16)
        Me.chkBalanceOnReceipts.TabIndex = 23
        Me.chkBalanceOnReceipts.Text = "Balance on Receipts:"
        '
        'lblCommissionRatePercent
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Appearance15.TextVAlignAsString = "Bottom"
        Me.lblCommissionRatePercent.Appearance = Appearance15
        Me.lblCommissionRatePercent.BackColorInternal = System.Drawing.Color.White
        Me.lblCommissionRatePercent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommissionRatePercent.Location = New System.Drawing.Point(216, 329)
        Me.lblCommissionRatePercent.Name = "lblCommissionRatePercent"
        Me.lblCommissionRatePercent.Size = New System.Drawing.Size(16, 21)
        Me.lblCommissionRatePercent.TabIndex = 293
        Me.lblCommissionRatePercent.Text = "%"
        '
        'txtCommissionRate
        '
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance31.TextHAlignAsString = "Right"
        Me.txtCommissionRate.Appearance = Appearance31
        Me.txtCommissionRate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCommissionRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommissionRate.Location = New System.Drawing.Point(136, 329)
        Me.txtCommissionRate.MaxLength = 50
        Me.txtCommissionRate.Name = "txtCommissionRate"
        Me.txtCommissionRate.Nullable = False
        Me.txtCommissionRate.Size = New System.Drawing.Size(80, 22)
        Me.txtCommissionRate.TabIndex = 18
        Me.txtCommissionRate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel12
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance32.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel12.Appearance = Appearance32
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(16, 329)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(144, 21)
        Me.UltraLabel12.TabIndex = 292
        Me.UltraLabel12.Text = "Commission:"
        '
        'lblPerDiemLabel
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance33.ForeColor = System.Drawing.Color.DimGray
        Me.lblPerDiemLabel.Appearance = Appearance33
        Me.lblPerDiemLabel.BackColorInternal = System.Drawing.Color.White
        Me.lblPerDiemLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerDiemLabel.Location = New System.Drawing.Point(16, 353)
        Me.lblPerDiemLabel.Name = "lblPerDiemLabel"
        Me.lblPerDiemLabel.Size = New System.Drawing.Size(112, 21)
        Me.lblPerDiemLabel.TabIndex = 301
        Me.lblPerDiemLabel.Text = "Per Diem Rate:"
        Me.lblPerDiemLabel.Visible = False
        '
        'chkWholesaleOnInvoice
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.FontData.Name = "Arial"
        Appearance34.FontData.SizeInPoints = 10.0!
        Appearance34.ForeColor = System.Drawing.Color.DimGray
        Me.chkWholesaleOnInvoice.Appearance = Appearance34
        Me.chkWholesaleOnInvoice.BackColor = System.Drawing.Color.White
        Me.chkWholesaleOnInvoice.BackColorInternal = System.Drawing.Color.White
        Me.chkWholesaleOnInvoice.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWholesaleOnInvoice.Location = New System.Drawing.Point(544, 208)
        Me.chkWholesaleOnInvoice.Name = "chkWholesaleOnInvoice"
        Me.chkWholesaleOnInvoice.Size = New System.Drawing.Size(200, 16)
        Me.chkWholesaleOnInvoice.TabIndex = 24
        Me.chkWholesaleOnInvoice.Text = "Wholesale On Invoice:"
        '
        'chkTaxColumnOnInvoice
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.FontData.Name = "Arial"
        Appearance35.FontData.SizeInPoints = 10.0!
        Appearance35.ForeColor = System.Drawing.Color.DimGray
        Me.chkTaxColumnOnInvoice.Appearance = Appearance35
        Me.chkTaxColumnOnInvoice.BackColor = System.Drawing.Color.White
        Me.chkTaxColumnOnInvoice.BackColorInternal = System.Drawing.Color.White
        Me.chkTaxColumnOnInvoice.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTaxColumnOnInvoice.Location = New System.Drawing.Point(544, 240)
        Me.chkTaxColumnOnInvoice.Name = "chkTaxColumnOnInvoice"
        Me.chkTaxColumnOnInvoice.Size = New System.Drawing.Size(200, 16)
        Me.chkTaxColumnOnInvoice.TabIndex = 26
        Me.chkTaxColumnOnInvoice.Text = "Tax Column On Invoice:"
        '
        'chkForeignReceipt
        '
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance44.FontData.BoldAsString = "True"
        Appearance44.FontData.Name = "Arial"
        Appearance44.FontData.SizeInPoints = 10.0!
        Appearance44.ForeColor = System.Drawing.Color.DimGray
        Me.chkForeignReceipt.Appearance = Appearance44
        Me.chkForeignReceipt.BackColor = System.Drawing.Color.White
        Me.chkForeignReceipt.BackColorInternal = System.Drawing.Color.White
        Me.chkForeignReceipt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkForeignReceipt.Location = New System.Drawing.Point(544, 256)
        Me.chkForeignReceipt.Name = "chkForeignReceipt"
        Me.chkForeignReceipt.Size = New System.Drawing.Size(200, 16)
        Me.chkForeignReceipt.TabIndex = 27
        Me.chkForeignReceipt.Text = "Use Foreign Receipt Data:"
        '
        'cmbBulkPriceList
        '
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBulkPriceList.Appearance = Appearance38
        Me.cmbBulkPriceList.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.SystemColors.Control
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBulkPriceList.ButtonAppearance = Appearance45
        Me.cmbBulkPriceList.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbBulkPriceList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBulkPriceList.Location = New System.Drawing.Point(136, 208)
        Me.cmbBulkPriceList.Name = "cmbBulkPriceList"
        Me.cmbBulkPriceList.Size = New System.Drawing.Size(272, 22)
        Me.cmbBulkPriceList.TabIndex = 7
        Me.cmbBulkPriceList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel13
        '
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance47.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel13.Appearance = Appearance47
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(16, 208)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel13.TabIndex = 305
        Me.UltraLabel13.Text = "Bulk Pricelist:"
        '
        'picInactive
        '
        Me.picInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance128.BackColor = System.Drawing.Color.White
        Appearance128.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance128.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance128.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picInactive.Appearance = Appearance128
        Me.picInactive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picInactive.Image = CType(resources.GetObject("picInactive.Image"), Object)
        Me.picInactive.Location = New System.Drawing.Point(624, 8)
        Me.picInactive.Name = "picInactive"
        Me.picInactive.Size = New System.Drawing.Size(23, 23)
        Me.picInactive.TabIndex = 307
        '
        'lblInactive
        '
        Me.lblInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance13.TextHAlignAsString = "Left"
        Me.lblInactive.Appearance = Appearance13
        Me.lblInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInactive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInactive.Location = New System.Drawing.Point(648, 8)
        Me.lblInactive.Name = "lblInactive"
        Me.lblInactive.Size = New System.Drawing.Size(104, 32)
        Me.lblInactive.TabIndex = 306
        Me.lblInactive.Text = "Inactive"
        Me.lblInactive.Visible = False
        '
        'picActive
        '
        Me.picActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picActive.Appearance = Appearance23
        Me.picActive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picActive.Image = CType(resources.GetObject("picActive.Image"), Object)
        Me.picActive.Location = New System.Drawing.Point(624, 8)
        Me.picActive.Name = "picActive"
        Me.picActive.Size = New System.Drawing.Size(23, 23)
        Me.picActive.TabIndex = 308
        '
        'lblActive
        '
        Me.lblActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.BackColor = System.Drawing.Color.White
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance49.TextHAlignAsString = "Left"
        Me.lblActive.Appearance = Appearance49
        Me.lblActive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblActive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActive.Location = New System.Drawing.Point(648, 8)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(80, 32)
        Me.lblActive.TabIndex = 309
        Me.lblActive.Text = "Active"
        Me.lblActive.Visible = False
        '
        'lblReportSettings
        '
        Appearance50.BackColor = System.Drawing.Color.White
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance50.TextHAlignAsString = "Left"
        Appearance50.TextVAlignAsString = "Middle"
        Me.lblReportSettings.Appearance = Appearance50
        Me.lblReportSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblReportSettings.HotTrackAppearance = Appearance51
        Me.lblReportSettings.Location = New System.Drawing.Point(540, 302)
        Me.lblReportSettings.Name = "lblReportSettings"
        Me.lblReportSettings.Size = New System.Drawing.Size(112, 24)
        Me.lblReportSettings.TabIndex = 30
        Me.lblReportSettings.Text = "Report Settings"
        Me.lblReportSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtImportFolder
        '
        Appearance52.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtImportFolder.Appearance = Appearance52
        Me.txtImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImportFolder.Location = New System.Drawing.Point(464, 380)
        Me.txtImportFolder.MaxLength = 50
        Me.txtImportFolder.Name = "txtImportFolder"
        Me.txtImportFolder.Nullable = False
        Me.txtImportFolder.Size = New System.Drawing.Size(272, 22)
        Me.txtImportFolder.TabIndex = 34
        Me.txtImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel14
        '
        Appearance53.BackColor = System.Drawing.Color.White
        Appearance53.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance53.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance53.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel14.Appearance = Appearance53
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(320, 380)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(104, 21)
        Me.UltraLabel14.TabIndex = 312
        Me.UltraLabel14.Text = "Import Folder:"
        '
        'cmdImportFolderBrowse
        '
        Appearance54.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance54.Image = CType(resources.GetObject("Appearance120.Image"), Object)
        Me.cmdImportFolderBrowse.Appearance = Appearance54
        Me.cmdImportFolderBrowse.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdImportFolderBrowse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdImportFolderBrowse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImportFolderBrowse.Location = New System.Drawing.Point(737, 380)
        Me.cmdImportFolderBrowse.Name = "cmdImportFolderBrowse"
        Me.cmdImportFolderBrowse.ShowFocusRect = False
        Me.cmdImportFolderBrowse.ShowOutline = False
        Me.cmdImportFolderBrowse.Size = New System.Drawing.Size(19, 22)
        Me.cmdImportFolderBrowse.TabIndex = 35
        Me.cmdImportFolderBrowse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbRemitTo
        '
        Appearance40.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbRemitTo.Appearance = Appearance40
        Me.cmbRemitTo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.SystemColors.Control
        Appearance55.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbRemitTo.ButtonAppearance = Appearance55
        Me.cmbRemitTo.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbRemitTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRemitTo.Location = New System.Drawing.Point(136, 256)
        Me.cmbRemitTo.Name = "cmbRemitTo"
        Me.cmbRemitTo.Size = New System.Drawing.Size(272, 22)
        Me.cmbRemitTo.TabIndex = 9
        Me.cmbRemitTo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel15
        '
        Appearance57.BackColor = System.Drawing.Color.White
        Appearance57.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance57.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance57.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel15.Appearance = Appearance57
        Me.UltraLabel15.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel15.Location = New System.Drawing.Point(16, 256)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel15.TabIndex = 315
        Me.UltraLabel15.Text = "Remit To:"
        '
        'UltraLabel16
        '
        Appearance58.BackColor = System.Drawing.Color.White
        Appearance58.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance58.ForeColor = System.Drawing.Color.DimGray
        Appearance58.TextHAlignAsString = "Left"
        Me.UltraLabel16.Appearance = Appearance58
        Me.UltraLabel16.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel16.Location = New System.Drawing.Point(320, 356)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(120, 16)
        Me.UltraLabel16.TabIndex = 317
        Me.UltraLabel16.Text = "Allow Access To:"
        '
        'cmbUsers
        '
        Appearance59.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbUsers.Appearance = Appearance59
        Me.cmbUsers.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance60.BackColor = System.Drawing.Color.White
        Appearance60.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance60.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbUsers.ButtonAppearance = Appearance60
        Me.cmbUsers.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUsers.Location = New System.Drawing.Point(464, 356)
        Me.cmbUsers.Name = "cmbUsers"
        Me.cmbUsers.Size = New System.Drawing.Size(168, 22)
        Me.cmbUsers.TabIndex = 33
        Me.cmbUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPerdiemType
        '
        Appearance61.BackColor = System.Drawing.Color.White
        Appearance61.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance61.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance61.ForeColor = System.Drawing.Color.DimGray
        Me.lblPerdiemType.Appearance = Appearance61
        Me.lblPerdiemType.BackColorInternal = System.Drawing.Color.White
        Me.lblPerdiemType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerdiemType.Location = New System.Drawing.Point(16, 377)
        Me.lblPerdiemType.Name = "lblPerdiemType"
        Me.lblPerdiemType.Size = New System.Drawing.Size(112, 21)
        Me.lblPerdiemType.TabIndex = 318
        Me.lblPerdiemType.Text = "Per Diem Type:"
        Me.lblPerdiemType.Visible = False
        '
        'cmbPerdiemType
        '
        Appearance62.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPerdiemType.Appearance = Appearance62
        Me.cmbPerdiemType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance63.BackColor = System.Drawing.Color.White
        Appearance63.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance63.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPerdiemType.ButtonAppearance = Appearance63
        Me.cmbPerdiemType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbPerdiemType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPerdiemType.Location = New System.Drawing.Point(136, 377)
        Me.cmbPerdiemType.Name = "cmbPerdiemType"
        Me.cmbPerdiemType.Size = New System.Drawing.Size(160, 22)
        Me.cmbPerdiemType.TabIndex = 20
        Me.cmbPerdiemType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTax2Percent
        '
        Appearance64.BackColor = System.Drawing.Color.White
        Appearance64.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance64.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance64.ForeColor = System.Drawing.Color.DimGray
        Appearance64.TextVAlignAsString = "Bottom"
        Me.lblTax2Percent.Appearance = Appearance64
        Me.lblTax2Percent.BackColorInternal = System.Drawing.Color.White
        Me.lblTax2Percent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax2Percent.Location = New System.Drawing.Point(264, 280)
        Me.lblTax2Percent.Name = "lblTax2Percent"
        Me.lblTax2Percent.Size = New System.Drawing.Size(16, 21)
        Me.lblTax2Percent.TabIndex = 321
        Me.lblTax2Percent.Text = "%"
        Me.lblTax2Percent.Visible = False
        '
        'txtTaxRate2
        '
        Appearance65.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance65.TextHAlignAsString = "Right"
        Me.txtTaxRate2.Appearance = Appearance65
        Me.txtTaxRate2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTaxRate2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRate2.Location = New System.Drawing.Point(216, 280)
        Me.txtTaxRate2.MaxLength = 50
        Me.txtTaxRate2.Name = "txtTaxRate2"
        Me.txtTaxRate2.Nullable = False
        Me.txtTaxRate2.Size = New System.Drawing.Size(48, 22)
        Me.txtTaxRate2.TabIndex = 11
        Me.txtTaxRate2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtTaxRate2.Visible = False
        '
        'lblTax3Percent
        '
        Appearance66.BackColor = System.Drawing.Color.White
        Appearance66.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance66.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance66.ForeColor = System.Drawing.Color.DimGray
        Appearance66.TextVAlignAsString = "Bottom"
        Me.lblTax3Percent.Appearance = Appearance66
        Me.lblTax3Percent.BackColorInternal = System.Drawing.Color.White
        Me.lblTax3Percent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax3Percent.Location = New System.Drawing.Point(336, 280)
        Me.lblTax3Percent.Name = "lblTax3Percent"
        Me.lblTax3Percent.Size = New System.Drawing.Size(16, 21)
        Me.lblTax3Percent.TabIndex = 323
        Me.lblTax3Percent.Text = "%"
        Me.lblTax3Percent.Visible = False
        '
        'txtTaxRate3
        '
        Appearance67.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance67.TextHAlignAsString = "Right"
        Me.txtTaxRate3.Appearance = Appearance67
        Me.txtTaxRate3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTaxRate3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRate3.Location = New System.Drawing.Point(288, 280)
        Me.txtTaxRate3.MaxLength = 50
        Me.txtTaxRate3.Name = "txtTaxRate3"
        Me.txtTaxRate3.Nullable = False
        Me.txtTaxRate3.Size = New System.Drawing.Size(48, 22)
        Me.txtTaxRate3.TabIndex = 12
        Me.txtTaxRate3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtTaxRate3.Visible = False
        '
        'lblTax4Percent
        '
        Appearance68.BackColor = System.Drawing.Color.White
        Appearance68.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance68.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance68.ForeColor = System.Drawing.Color.DimGray
        Appearance68.TextVAlignAsString = "Bottom"
        Me.lblTax4Percent.Appearance = Appearance68
        Me.lblTax4Percent.BackColorInternal = System.Drawing.Color.White
        Me.lblTax4Percent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax4Percent.Location = New System.Drawing.Point(408, 280)
        Me.lblTax4Percent.Name = "lblTax4Percent"
        Me.lblTax4Percent.Size = New System.Drawing.Size(16, 21)
        Me.lblTax4Percent.TabIndex = 325
        Me.lblTax4Percent.Text = "%"
        Me.lblTax4Percent.Visible = False
        '
        'txtTaxRate4
        '
        Appearance69.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance69.TextHAlignAsString = "Right"
        Me.txtTaxRate4.Appearance = Appearance69
        Me.txtTaxRate4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTaxRate4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRate4.Location = New System.Drawing.Point(360, 280)
        Me.txtTaxRate4.MaxLength = 50
        Me.txtTaxRate4.Name = "txtTaxRate4"
        Me.txtTaxRate4.Nullable = False
        Me.txtTaxRate4.Size = New System.Drawing.Size(48, 22)
        Me.txtTaxRate4.TabIndex = 13
        Me.txtTaxRate4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtTaxRate4.Visible = False
        '
        'cmbImportInventory
        '
        Appearance70.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbImportInventory.Appearance = Appearance70
        Me.cmbImportInventory.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance71.BackColor = System.Drawing.Color.White
        Appearance71.BackColor2 = System.Drawing.SystemColors.Control
        Appearance71.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance71.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbImportInventory.ButtonAppearance = Appearance71
        Me.cmbImportInventory.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbImportInventory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbImportInventory.Location = New System.Drawing.Point(464, 404)
        Me.cmbImportInventory.Name = "cmbImportInventory"
        Me.cmbImportInventory.Size = New System.Drawing.Size(272, 22)
        Me.cmbImportInventory.TabIndex = 36
        Me.cmbImportInventory.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblImportInventoryLabel
        '
        Appearance72.BackColor = System.Drawing.Color.White
        Appearance72.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance72.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance72.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance72.ForeColor = System.Drawing.Color.DimGray
        Me.lblImportInventoryLabel.Appearance = Appearance72
        Me.lblImportInventoryLabel.BackColorInternal = System.Drawing.Color.White
        Me.lblImportInventoryLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportInventoryLabel.Location = New System.Drawing.Point(320, 405)
        Me.lblImportInventoryLabel.Name = "lblImportInventoryLabel"
        Me.lblImportInventoryLabel.Size = New System.Drawing.Size(120, 21)
        Me.lblImportInventoryLabel.TabIndex = 327
        Me.lblImportInventoryLabel.Text = "Import Inventory:"
        '
        'chkWebPackCustomer
        '
        Appearance73.BackColor = System.Drawing.Color.White
        Appearance73.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance73.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance73.FontData.BoldAsString = "True"
        Appearance73.FontData.Name = "Arial"
        Appearance73.FontData.SizeInPoints = 10.0!
        Appearance73.ForeColor = System.Drawing.Color.DimGray
        Me.chkWebPackCustomer.Appearance = Appearance73
        Me.chkWebPackCustomer.BackColor = System.Drawing.Color.White
        Me.chkWebPackCustomer.BackColorInternal = System.Drawing.Color.White
        Me.chkWebPackCustomer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWebPackCustomer.Location = New System.Drawing.Point(544, 272)
        Me.chkWebPackCustomer.Name = "chkWebPackCustomer"
        Me.chkWebPackCustomer.Size = New System.Drawing.Size(200, 16)
        Me.chkWebPackCustomer.TabIndex = 28
        Me.chkWebPackCustomer.Text = "Web Pack Customer:"
        '
        'lblCreditReasons
        '
        Appearance74.BackColor = System.Drawing.Color.White
        Appearance74.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance74.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance74.TextHAlignAsString = "Left"
        Appearance74.TextVAlignAsString = "Middle"
        Me.lblCreditReasons.Appearance = Appearance74
        Me.lblCreditReasons.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblCreditReasons.HotTrackAppearance = Appearance75
        Me.lblCreditReasons.Location = New System.Drawing.Point(644, 302)
        Me.lblCreditReasons.Name = "lblCreditReasons"
        Me.lblCreditReasons.Size = New System.Drawing.Size(104, 24)
        Me.lblCreditReasons.TabIndex = 31
        Me.lblCreditReasons.Text = "Credit Reasons"
        Me.lblCreditReasons.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtWebPackEmailCode
        '
        Appearance76.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtWebPackEmailCode.Appearance = Appearance76
        Me.txtWebPackEmailCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWebPackEmailCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebPackEmailCode.Location = New System.Drawing.Point(136, 112)
        Me.txtWebPackEmailCode.MaxLength = 50
        Me.txtWebPackEmailCode.Name = "txtWebPackEmailCode"
        Me.txtWebPackEmailCode.Nullable = False
        Me.txtWebPackEmailCode.Size = New System.Drawing.Size(272, 22)
        Me.txtWebPackEmailCode.TabIndex = 3
        Me.txtWebPackEmailCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblWebPackEmailCode
        '
        Appearance77.BackColor = System.Drawing.Color.White
        Appearance77.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance77.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance77.ForeColor = System.Drawing.Color.DimGray
        Me.lblWebPackEmailCode.Appearance = Appearance77
        Me.lblWebPackEmailCode.BackColorInternal = System.Drawing.Color.White
        Me.lblWebPackEmailCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebPackEmailCode.Location = New System.Drawing.Point(16, 112)
        Me.lblWebPackEmailCode.Name = "lblWebPackEmailCode"
        Me.lblWebPackEmailCode.Size = New System.Drawing.Size(120, 21)
        Me.lblWebPackEmailCode.TabIndex = 331
        Me.lblWebPackEmailCode.Text = "Web Pack Code:"
        '
        'lblVendingMachines
        '
        Appearance78.BackColor = System.Drawing.Color.White
        Appearance78.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance78.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance78.TextHAlignAsString = "Left"
        Appearance78.TextVAlignAsString = "Middle"
        Me.lblVendingMachines.Appearance = Appearance78
        Me.lblVendingMachines.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblVendingMachines.HotTrackAppearance = Appearance79
        Me.lblVendingMachines.Location = New System.Drawing.Point(644, 322)
        Me.lblVendingMachines.Name = "lblVendingMachines"
        Me.lblVendingMachines.Size = New System.Drawing.Size(107, 24)
        Me.lblVendingMachines.TabIndex = 32
        Me.lblVendingMachines.Text = "Vending Machines"
        Me.lblVendingMachines.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbVendingMachineLocation
        '
        Appearance80.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendingMachineLocation.Appearance = Appearance80
        Me.cmbVendingMachineLocation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance81.BackColor = System.Drawing.Color.White
        Appearance81.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance81.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendingMachineLocation.ButtonAppearance = Appearance81
        Me.cmbVendingMachineLocation.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbVendingMachineLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendingMachineLocation.Location = New System.Drawing.Point(136, 404)
        Me.cmbVendingMachineLocation.Name = "cmbVendingMachineLocation"
        Me.cmbVendingMachineLocation.Size = New System.Drawing.Size(160, 22)
        Me.cmbVendingMachineLocation.TabIndex = 21
        Me.cmbVendingMachineLocation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblVendingMachineLocation
        '
        Appearance82.BackColor = System.Drawing.Color.White
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance82.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance82.ForeColor = System.Drawing.Color.DimGray
        Me.lblVendingMachineLocation.Appearance = Appearance82
        Me.lblVendingMachineLocation.BackColorInternal = System.Drawing.Color.White
        Me.lblVendingMachineLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendingMachineLocation.Location = New System.Drawing.Point(16, 404)
        Me.lblVendingMachineLocation.Name = "lblVendingMachineLocation"
        Me.lblVendingMachineLocation.Size = New System.Drawing.Size(112, 21)
        Me.lblVendingMachineLocation.TabIndex = 333
        Me.lblVendingMachineLocation.Text = "VM Location:"
        '
        'chkWebserviceFileTransfer
        '
        Appearance83.BackColor = System.Drawing.Color.White
        Appearance83.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance83.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance83.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance83.FontData.BoldAsString = "True"
        Appearance83.FontData.Name = "Arial"
        Appearance83.FontData.SizeInPoints = 10.0!
        Appearance83.ForeColor = System.Drawing.Color.DimGray
        Me.chkWebserviceFileTransfer.Appearance = Appearance83
        Me.chkWebserviceFileTransfer.BackColor = System.Drawing.Color.White
        Me.chkWebserviceFileTransfer.BackColorInternal = System.Drawing.Color.White
        Me.chkWebserviceFileTransfer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWebserviceFileTransfer.Location = New System.Drawing.Point(544, 289)
        Me.chkWebserviceFileTransfer.Name = "chkWebserviceFileTransfer"
        Me.chkWebserviceFileTransfer.Size = New System.Drawing.Size(200, 16)
        Me.chkWebserviceFileTransfer.TabIndex = 29
        Me.chkWebserviceFileTransfer.Text = "Webservice File Transfer:"
        '
        'lblWebTaxRate4Percent
        '
        Appearance84.BackColor = System.Drawing.Color.White
        Appearance84.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance84.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance84.ForeColor = System.Drawing.Color.DimGray
        Appearance84.TextVAlignAsString = "Bottom"
        Me.lblWebTaxRate4Percent.Appearance = Appearance84
        Me.lblWebTaxRate4Percent.BackColorInternal = System.Drawing.Color.White
        Me.lblWebTaxRate4Percent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebTaxRate4Percent.Location = New System.Drawing.Point(408, 304)
        Me.lblWebTaxRate4Percent.Name = "lblWebTaxRate4Percent"
        Me.lblWebTaxRate4Percent.Size = New System.Drawing.Size(16, 21)
        Me.lblWebTaxRate4Percent.TabIndex = 344
        Me.lblWebTaxRate4Percent.Text = "%"
        Me.lblWebTaxRate4Percent.Visible = False
        '
        'txtWebTaxRate4
        '
        Appearance85.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance85.TextHAlignAsString = "Right"
        Me.txtWebTaxRate4.Appearance = Appearance85
        Me.txtWebTaxRate4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWebTaxRate4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebTaxRate4.Location = New System.Drawing.Point(360, 304)
        Me.txtWebTaxRate4.MaxLength = 50
        Me.txtWebTaxRate4.Name = "txtWebTaxRate4"
        Me.txtWebTaxRate4.Nullable = False
        Me.txtWebTaxRate4.Size = New System.Drawing.Size(48, 22)
        Me.txtWebTaxRate4.TabIndex = 17
        Me.txtWebTaxRate4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtWebTaxRate4.Visible = False
        '
        'lblWebTaxRate3Percent
        '
        Appearance86.BackColor = System.Drawing.Color.White
        Appearance86.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance86.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance86.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance86.ForeColor = System.Drawing.Color.DimGray
        Appearance86.TextVAlignAsString = "Bottom"
        Me.lblWebTaxRate3Percent.Appearance = Appearance86
        Me.lblWebTaxRate3Percent.BackColorInternal = System.Drawing.Color.White
        Me.lblWebTaxRate3Percent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebTaxRate3Percent.Location = New System.Drawing.Point(336, 304)
        Me.lblWebTaxRate3Percent.Name = "lblWebTaxRate3Percent"
        Me.lblWebTaxRate3Percent.Size = New System.Drawing.Size(16, 21)
        Me.lblWebTaxRate3Percent.TabIndex = 343
        Me.lblWebTaxRate3Percent.Text = "%"
        Me.lblWebTaxRate3Percent.Visible = False
        '
        'txtWebTaxRate3
        '
        Appearance87.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance87.TextHAlignAsString = "Right"
        Me.txtWebTaxRate3.Appearance = Appearance87
        Me.txtWebTaxRate3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWebTaxRate3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebTaxRate3.Location = New System.Drawing.Point(288, 304)
        Me.txtWebTaxRate3.MaxLength = 50
        Me.txtWebTaxRate3.Name = "txtWebTaxRate3"
        Me.txtWebTaxRate3.Nullable = False
        Me.txtWebTaxRate3.Size = New System.Drawing.Size(48, 22)
        Me.txtWebTaxRate3.TabIndex = 16
        Me.txtWebTaxRate3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtWebTaxRate3.Visible = False
        '
        'lblWebTaxRate2Percent
        '
        Appearance88.BackColor = System.Drawing.Color.White
        Appearance88.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance88.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance88.ForeColor = System.Drawing.Color.DimGray
        Appearance88.TextVAlignAsString = "Bottom"
        Me.lblWebTaxRate2Percent.Appearance = Appearance88
        Me.lblWebTaxRate2Percent.BackColorInternal = System.Drawing.Color.White
        Me.lblWebTaxRate2Percent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebTaxRate2Percent.Location = New System.Drawing.Point(264, 304)
        Me.lblWebTaxRate2Percent.Name = "lblWebTaxRate2Percent"
        Me.lblWebTaxRate2Percent.Size = New System.Drawing.Size(16, 21)
        Me.lblWebTaxRate2Percent.TabIndex = 342
        Me.lblWebTaxRate2Percent.Text = "%"
        Me.lblWebTaxRate2Percent.Visible = False
        '
        'txtWebTaxRate2
        '
        Appearance89.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance89.TextHAlignAsString = "Right"
        Me.txtWebTaxRate2.Appearance = Appearance89
        Me.txtWebTaxRate2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWebTaxRate2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebTaxRate2.Location = New System.Drawing.Point(216, 304)
        Me.txtWebTaxRate2.MaxLength = 50
        Me.txtWebTaxRate2.Name = "txtWebTaxRate2"
        Me.txtWebTaxRate2.Nullable = False
        Me.txtWebTaxRate2.Size = New System.Drawing.Size(48, 22)
        Me.txtWebTaxRate2.TabIndex = 15
        Me.txtWebTaxRate2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtWebTaxRate2.Visible = False
        '
        'lblWebTaxRatePercent
        '
        Appearance90.BackColor = System.Drawing.Color.White
        Appearance90.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance90.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance90.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance90.ForeColor = System.Drawing.Color.DimGray
        Appearance90.TextVAlignAsString = "Bottom"
        Me.lblWebTaxRatePercent.Appearance = Appearance90
        Me.lblWebTaxRatePercent.BackColorInternal = System.Drawing.Color.White
        Me.lblWebTaxRatePercent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebTaxRatePercent.Location = New System.Drawing.Point(184, 304)
        Me.lblWebTaxRatePercent.Name = "lblWebTaxRatePercent"
        Me.lblWebTaxRatePercent.Size = New System.Drawing.Size(16, 21)
        Me.lblWebTaxRatePercent.TabIndex = 341
        Me.lblWebTaxRatePercent.Text = "%"
        '
        'txtWebTaxRate
        '
        Appearance91.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance91.TextHAlignAsString = "Right"
        Me.txtWebTaxRate.Appearance = Appearance91
        Me.txtWebTaxRate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWebTaxRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebTaxRate.Location = New System.Drawing.Point(136, 304)
        Me.txtWebTaxRate.MaxLength = 50
        Me.txtWebTaxRate.Name = "txtWebTaxRate"
        Me.txtWebTaxRate.Nullable = False
        Me.txtWebTaxRate.Size = New System.Drawing.Size(48, 22)
        Me.txtWebTaxRate.TabIndex = 14
        Me.txtWebTaxRate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel19
        '
        Appearance92.BackColor = System.Drawing.Color.White
        Appearance92.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance92.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance92.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance92.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel19.Appearance = Appearance92
        Me.UltraLabel19.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel19.Location = New System.Drawing.Point(16, 304)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel19.TabIndex = 340
        Me.UltraLabel19.Text = "Web Tax Rate:"
        '
        'nmPerDiemRate
        '
        Appearance93.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance93.ForeColor = System.Drawing.Color.Black
        Appearance93.TextHAlignAsString = "Right"
        Me.nmPerDiemRate.Appearance = Appearance93
        Me.nmPerDiemRate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPerDiemRate.CurrencyDisplay = True
        Me.nmPerDiemRate.DisplayZero = False
        Me.nmPerDiemRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPerDiemRate.ForeColor = System.Drawing.Color.Black
        Me.nmPerDiemRate.Location = New System.Drawing.Point(136, 353)
        Me.nmPerDiemRate.MaxValue = 1000000.0R
        Me.nmPerDiemRate.MinValue = 0.0R
        Me.nmPerDiemRate.Name = "nmPerDiemRate"
        Me.nmPerDiemRate.Size = New System.Drawing.Size(80, 22)
        Me.nmPerDiemRate.TabIndex = 19
        Me.nmPerDiemRate.Text = "$0.00"
        Me.nmPerDiemRate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPerDiemRate.Value = CType(0, Long)
        Me.nmPerDiemRate.Visible = False
        '
        'UcContactList1
        '
        Me.UcContactList1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcContactList1.BackColor = System.Drawing.SystemColors.Control
        Me.UcContactList1.IsDuringDisbursement = False
        Me.UcContactList1.IsNewEntity = False
        Me.UcContactList1.Location = New System.Drawing.Point(8, 473)
        Me.UcContactList1.Mode = appLockdown.ucContactList.ContactMode.Standard
        Me.UcContactList1.Name = "UcContactList1"
        Me.UcContactList1.Size = New System.Drawing.Size(754, 128)
        Me.UcContactList1.TabIndex = 37
        '
        'frmINVCustomerEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(768, 652)
        Me.Controls.Add(Me.lblWebTaxRate4Percent)
        Me.Controls.Add(Me.txtWebTaxRate4)
        Me.Controls.Add(Me.lblWebTaxRate3Percent)
        Me.Controls.Add(Me.txtWebTaxRate3)
        Me.Controls.Add(Me.lblWebTaxRate2Percent)
        Me.Controls.Add(Me.txtWebTaxRate2)
        Me.Controls.Add(Me.lblWebTaxRatePercent)
        Me.Controls.Add(Me.txtWebTaxRate)
        Me.Controls.Add(Me.UltraLabel19)
        Me.Controls.Add(Me.chkWebserviceFileTransfer)
        Me.Controls.Add(Me.cmbVendingMachineLocation)
        Me.Controls.Add(Me.lblVendingMachineLocation)
        Me.Controls.Add(Me.lblVendingMachines)
        Me.Controls.Add(Me.txtWebPackEmailCode)
        Me.Controls.Add(Me.lblWebPackEmailCode)
        Me.Controls.Add(Me.lblCreditReasons)
        Me.Controls.Add(Me.chkWebPackCustomer)
        Me.Controls.Add(Me.cmbImportInventory)
        Me.Controls.Add(Me.lblImportInventoryLabel)
        Me.Controls.Add(Me.lblTax4Percent)
        Me.Controls.Add(Me.txtTaxRate4)
        Me.Controls.Add(Me.lblTax3Percent)
        Me.Controls.Add(Me.txtTaxRate3)
        Me.Controls.Add(Me.lblTax2Percent)
        Me.Controls.Add(Me.txtTaxRate2)
        Me.Controls.Add(Me.cmbPerdiemType)
        Me.Controls.Add(Me.lblPerdiemType)
        Me.Controls.Add(Me.UltraLabel16)
        Me.Controls.Add(Me.cmbUsers)
        Me.Controls.Add(Me.cmbRemitTo)
        Me.Controls.Add(Me.UltraLabel15)
        Me.Controls.Add(Me.cmdImportFolderBrowse)
        Me.Controls.Add(Me.UltraLabel14)
        Me.Controls.Add(Me.txtImportFolder)
        Me.Controls.Add(Me.lblReportSettings)
        Me.Controls.Add(Me.lblInactive)
        Me.Controls.Add(Me.lblActive)
        Me.Controls.Add(Me.UltraLabel13)
        Me.Controls.Add(Me.cmbBulkPriceList)
        Me.Controls.Add(Me.chkForeignReceipt)
        Me.Controls.Add(Me.chkTaxColumnOnInvoice)
        Me.Controls.Add(Me.chkWholesaleOnInvoice)
        Me.Controls.Add(Me.lblPerDiemLabel)
        Me.Controls.Add(Me.nmPerDiemRate)
        Me.Controls.Add(Me.lblCommissionRatePercent)
        Me.Controls.Add(Me.txtCommissionRate)
        Me.Controls.Add(Me.UltraLabel12)
        Me.Controls.Add(Me.chkBalanceOnReceipts)
        Me.Controls.Add(Me.lblTaxRatePercent)
        Me.Controls.Add(Me.txtTaxRate)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.chkTaxOnInvoice)
        Me.Controls.Add(Me.cmbImportFormat)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.cmbPricelist)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.txtSalesRep)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.txtShipMethod)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UcContactList1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.txtChecksPaidTo)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblLocation1)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.picInactive)
        Me.Controls.Add(Me.picActive)
        Me.Controls.Add(Me.UltraLabel2)
        Me.MinimumSize = New System.Drawing.Size(784, 691)
        Me.Name = "frmINVCustomerEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer"
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChecksPaidTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalesRep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPricelist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbImportFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTaxOnInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalanceOnReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommissionRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWholesaleOnInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTaxColumnOnInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkForeignReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBulkPriceList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRemitTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPerdiemType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxRate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxRate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxRate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbImportInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWebPackCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebPackEmailCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendingMachineLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWebserviceFileTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebTaxRate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebTaxRate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebTaxRate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebTaxRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPerDiemRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
