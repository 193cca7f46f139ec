Partial Class frmINVProductEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmINVProductEdit))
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
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblID = New Infragistics.Win.Misc.UltraLabel()
        Me.txtShortDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.picActive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblActive = New Infragistics.Win.Misc.UltraLabel()
        Me.picInactive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblInactive = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOutOfStockQty = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkQtyTracked = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbVendor1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbVendor2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbVendor4 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbVendor3 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbVendor5 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOnHand = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOnOrder = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLastVendor = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLastOrdered = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraPictureBox1 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel22 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel23 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAvgCost = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel25 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOrderCode = New Infragistics.Win.Misc.UltraLabel()
        Me.chkOnsiteItem = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdOnsitePricing = New Infragistics.Win.Misc.UltraButton()
        Me.lblSpanishDesc = New Infragistics.Win.Misc.UltraLabel()
        Me.txtShortDescSpanish = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblTinyDesc = New Infragistics.Win.Misc.UltraLabel()
        Me.txtTinyDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdUPC = New Infragistics.Win.Misc.UltraButton()
        Me.cmdKitItems = New Infragistics.Win.Misc.UltraButton()
        Me.cmbSalesUnit = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblKitStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBulkQty = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPhoneticDesc = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPhoneticDesc = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbGroup = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblMassStock = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbInventoryLocations = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblInventoryLocation = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkTaxAllPricelists = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPropertyGroup = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkTaxAllPriceLists2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTaxAllPriceLists3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTaxAllPriceLists4 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblTaxableAll1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTaxableAll2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTaxableAll3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTaxableAll4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkEditLongDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.txtBinLocation1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtBinLocation2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtBinLocation3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtBinLocation4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkAltExportCodeEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmAltExportCode = New appLockdown.ucIntegerEdit()
        Me.nmBulkQty = New appLockdown.ucIntegerEdit()
        Me.nmStockLocation = New appLockdown.ucIntegerEdit()
        Me.nmQtyReorder = New appLockdown.ucIntegerEdit()
        Me.nmQtyOutofStock = New appLockdown.ucIntegerEdit()
        Me.nmCode = New appLockdown.ucIntegerEdit()
        Me.cmbCommissaryFundOverride = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtShortDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkQtyTracked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnsiteItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShortDescSpanish, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTinyDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSalesUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneticDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInventoryLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTaxAllPricelists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPropertyGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTaxAllPriceLists2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTaxAllPriceLists3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTaxAllPriceLists4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBinLocation1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBinLocation2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBinLocation3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBinLocation4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAltExportCodeEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAltExportCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmBulkQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmStockLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmQtyReorder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmQtyOutofStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCommissaryFundOverride, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = My.Resources.Resources.help2_24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance1
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(316, 526)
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
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(468, 526)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.ShowFocusRect = False
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 28
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = My.Resources.Resources.check24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(172, 526)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 27
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance4.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance4
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(224, 24)
        Me.UltraLabel5.TabIndex = 259
        Me.UltraLabel5.Text = "Inventory Product"
        '
        'lblID
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.lblID.Appearance = Appearance5
        Me.lblID.BackColorInternal = System.Drawing.Color.White
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(16, 80)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(112, 21)
        Me.lblID.TabIndex = 258
        Me.lblID.Text = "Name:"
        '
        'txtShortDescription
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtShortDescription.Appearance = Appearance6
        Me.txtShortDescription.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtShortDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShortDescription.Location = New System.Drawing.Point(144, 80)
        Me.txtShortDescription.MaxLength = 50
        Me.txtShortDescription.Name = "txtShortDescription"
        Me.txtShortDescription.Nullable = False
        Me.txtShortDescription.Size = New System.Drawing.Size(272, 22)
        Me.txtShortDescription.TabIndex = 1
        Me.txtShortDescription.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance7
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(736, 570)
        Me.UltraLabel2.TabIndex = 263
        '
        'UltraLabel3
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance8
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(16, 56)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(96, 21)
        Me.UltraLabel3.TabIndex = 265
        Me.UltraLabel3.Text = "Order Code:"
        '
        'picActive
        '
        Me.picActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picActive.Appearance = Appearance9
        Me.picActive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picActive.Image = CType(resources.GetObject("picActive.Image"), Object)
        Me.picActive.Location = New System.Drawing.Point(600, 8)
        Me.picActive.Name = "picActive"
        Me.picActive.Size = New System.Drawing.Size(23, 23)
        Me.picActive.TabIndex = 274
        '
        'lblActive
        '
        Me.lblActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance10.TextHAlignAsString = "Left"
        Me.lblActive.Appearance = Appearance10
        Me.lblActive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblActive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActive.Location = New System.Drawing.Point(624, 8)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(80, 32)
        Me.lblActive.TabIndex = 273
        Me.lblActive.Text = "Active"
        Me.lblActive.Visible = False
        '
        'picInactive
        '
        Me.picInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picInactive.Appearance = Appearance11
        Me.picInactive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picInactive.Image = CType(resources.GetObject("picInactive.Image"), Object)
        Me.picInactive.Location = New System.Drawing.Point(600, 8)
        Me.picInactive.Name = "picInactive"
        Me.picInactive.Size = New System.Drawing.Size(23, 23)
        Me.picInactive.TabIndex = 276
        '
        'lblInactive
        '
        Me.lblInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance12.TextHAlignAsString = "Left"
        Me.lblInactive.Appearance = Appearance12
        Me.lblInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInactive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInactive.Location = New System.Drawing.Point(624, 8)
        Me.lblInactive.Name = "lblInactive"
        Me.lblInactive.Size = New System.Drawing.Size(104, 32)
        Me.lblInactive.TabIndex = 23
        Me.lblInactive.Text = "Inactive"
        Me.lblInactive.Visible = False
        '
        'lblOutOfStockQty
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.DimGray
        Me.lblOutOfStockQty.Appearance = Appearance13
        Me.lblOutOfStockQty.BackColorInternal = System.Drawing.Color.White
        Me.lblOutOfStockQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutOfStockQty.Location = New System.Drawing.Point(160, 392)
        Me.lblOutOfStockQty.Name = "lblOutOfStockQty"
        Me.lblOutOfStockQty.Size = New System.Drawing.Size(120, 21)
        Me.lblOutOfStockQty.TabIndex = 277
        Me.lblOutOfStockQty.Text = "Out of Stock Qty:"
        '
        'UltraLabel9
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel9.Appearance = Appearance14
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(16, 264)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(120, 21)
        Me.UltraLabel9.TabIndex = 279
        Me.UltraLabel9.Text = "Reorder Qty:"
        '
        'chkQtyTracked
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 10.0!
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Me.chkQtyTracked.Appearance = Appearance15
        Me.chkQtyTracked.BackColor = System.Drawing.Color.White
        Me.chkQtyTracked.BackColorInternal = System.Drawing.Color.White
        Me.chkQtyTracked.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkQtyTracked.Location = New System.Drawing.Point(160, 368)
        Me.chkQtyTracked.Name = "chkQtyTracked"
        Me.chkQtyTracked.Size = New System.Drawing.Size(216, 20)
        Me.chkQtyTracked.TabIndex = 17
        Me.chkQtyTracked.Text = "Stop Sales on Out of Stock:"
        '
        'UltraLabel10
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel10.Appearance = Appearance16
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(16, 288)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(120, 21)
        Me.UltraLabel10.TabIndex = 282
        Me.UltraLabel10.Text = "Stock Location:"
        '
        'cmbVendor1
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendor1.Appearance = Appearance17
        Me.cmbVendor1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendor1.ButtonAppearance = Appearance18
        Me.cmbVendor1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbVendor1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendor1.Location = New System.Drawing.Point(416, 279)
        Me.cmbVendor1.Name = "cmbVendor1"
        Me.cmbVendor1.Size = New System.Drawing.Size(280, 22)
        Me.cmbVendor1.TabIndex = 20
        Me.cmbVendor1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbVendor2
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendor2.Appearance = Appearance19
        Me.cmbVendor2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendor2.ButtonAppearance = Appearance20
        Me.cmbVendor2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbVendor2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendor2.Location = New System.Drawing.Point(416, 303)
        Me.cmbVendor2.Name = "cmbVendor2"
        Me.cmbVendor2.Size = New System.Drawing.Size(280, 22)
        Me.cmbVendor2.TabIndex = 21
        Me.cmbVendor2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbVendor4
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendor4.Appearance = Appearance21
        Me.cmbVendor4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendor4.ButtonAppearance = Appearance22
        Me.cmbVendor4.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbVendor4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendor4.Location = New System.Drawing.Point(416, 351)
        Me.cmbVendor4.Name = "cmbVendor4"
        Me.cmbVendor4.Size = New System.Drawing.Size(280, 22)
        Me.cmbVendor4.TabIndex = 23
        Me.cmbVendor4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbVendor3
        '
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendor3.Appearance = Appearance23
        Me.cmbVendor3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendor3.ButtonAppearance = Appearance24
        Me.cmbVendor3.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbVendor3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendor3.Location = New System.Drawing.Point(416, 327)
        Me.cmbVendor3.Name = "cmbVendor3"
        Me.cmbVendor3.Size = New System.Drawing.Size(280, 22)
        Me.cmbVendor3.TabIndex = 22
        Me.cmbVendor3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbVendor5
        '
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendor5.Appearance = Appearance25
        Me.cmbVendor5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendor5.ButtonAppearance = Appearance26
        Me.cmbVendor5.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbVendor5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendor5.Location = New System.Drawing.Point(416, 375)
        Me.cmbVendor5.Name = "cmbVendor5"
        Me.cmbVendor5.Size = New System.Drawing.Size(280, 22)
        Me.cmbVendor5.TabIndex = 24
        Me.cmbVendor5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel14
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance27.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel14.Appearance = Appearance27
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(656, 40)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel14.TabIndex = 299
        Me.UltraLabel14.Text = "On Hand"
        '
        'lblOnHand
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.ForeColor = System.Drawing.Color.DimGray
        Appearance28.TextHAlignAsString = "Right"
        Me.lblOnHand.Appearance = Appearance28
        Me.lblOnHand.BackColorInternal = System.Drawing.Color.White
        Me.lblOnHand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOnHand.Location = New System.Drawing.Point(592, 40)
        Me.lblOnHand.Name = "lblOnHand"
        Me.lblOnHand.Size = New System.Drawing.Size(56, 21)
        Me.lblOnHand.TabIndex = 300
        Me.lblOnHand.Text = "0"
        '
        'UltraLabel15
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel15.Appearance = Appearance29
        Me.UltraLabel15.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel15.Location = New System.Drawing.Point(656, 64)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(88, 16)
        Me.UltraLabel15.TabIndex = 301
        Me.UltraLabel15.Text = "On Order"
        '
        'lblOnOrder
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.ForeColor = System.Drawing.Color.DimGray
        Appearance30.TextHAlignAsString = "Right"
        Me.lblOnOrder.Appearance = Appearance30
        Me.lblOnOrder.BackColorInternal = System.Drawing.Color.White
        Me.lblOnOrder.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOnOrder.Location = New System.Drawing.Point(592, 64)
        Me.lblOnOrder.Name = "lblOnOrder"
        Me.lblOnOrder.Size = New System.Drawing.Size(56, 21)
        Me.lblOnOrder.TabIndex = 302
        Me.lblOnOrder.Text = "0"
        '
        'UltraLabel17
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance31.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel17.Appearance = Appearance31
        Me.UltraLabel17.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel17.Location = New System.Drawing.Point(656, 136)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel17.TabIndex = 303
        Me.UltraLabel17.Text = "Last Vendor"
        '
        'lblLastVendor
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance32.ForeColor = System.Drawing.Color.DimGray
        Appearance32.TextHAlignAsString = "Right"
        Me.lblLastVendor.Appearance = Appearance32
        Me.lblLastVendor.BackColorInternal = System.Drawing.Color.White
        Me.lblLastVendor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastVendor.Location = New System.Drawing.Point(552, 136)
        Me.lblLastVendor.Name = "lblLastVendor"
        Me.lblLastVendor.Size = New System.Drawing.Size(96, 40)
        Me.lblLastVendor.TabIndex = 304
        Me.lblLastVendor.Text = "Wal-Mart"
        '
        'UltraLabel19
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance33.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel19.Appearance = Appearance33
        Me.UltraLabel19.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel19.Location = New System.Drawing.Point(656, 88)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel19.TabIndex = 305
        Me.UltraLabel19.Text = "Last Order"
        '
        'lblLastOrdered
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.ForeColor = System.Drawing.Color.DimGray
        Appearance34.TextHAlignAsString = "Right"
        Me.lblLastOrdered.Appearance = Appearance34
        Me.lblLastOrdered.BackColorInternal = System.Drawing.Color.White
        Me.lblLastOrdered.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastOrdered.Location = New System.Drawing.Point(584, 88)
        Me.lblLastOrdered.Name = "lblLastOrdered"
        Me.lblLastOrdered.Size = New System.Drawing.Size(64, 21)
        Me.lblLastOrdered.TabIndex = 306
        Me.lblLastOrdered.Tag = ""
        Me.lblLastOrdered.Text = "1/1/2000"
        '
        'UltraLabel16
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance35.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel16.Appearance = Appearance35
        Me.UltraLabel16.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel16.Location = New System.Drawing.Point(416, 256)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(72, 21)
        Me.UltraLabel16.TabIndex = 310
        Me.UltraLabel16.Text = "Vendors"
        '
        'UltraPictureBox1
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraPictureBox1.Appearance = Appearance36
        Me.UltraPictureBox1.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox1.Image = CType(resources.GetObject("UltraPictureBox1.Image"), Object)
        Me.UltraPictureBox1.Location = New System.Drawing.Point(696, 279)
        Me.UltraPictureBox1.Name = "UltraPictureBox1"
        Me.UltraPictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.UltraPictureBox1.TabIndex = 311
        '
        'UltraLabel20
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance37.ForeColor = System.Drawing.Color.DimGray
        Appearance37.TextHAlignAsString = "Center"
        Me.UltraLabel20.Appearance = Appearance37
        Me.UltraLabel20.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel20.Location = New System.Drawing.Point(696, 303)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(16, 16)
        Me.UltraLabel20.TabIndex = 312
        Me.UltraLabel20.Text = "2"
        '
        'UltraLabel21
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance38.ForeColor = System.Drawing.Color.DimGray
        Appearance38.TextHAlignAsString = "Center"
        Me.UltraLabel21.Appearance = Appearance38
        Me.UltraLabel21.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel21.Location = New System.Drawing.Point(696, 327)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(16, 16)
        Me.UltraLabel21.TabIndex = 313
        Me.UltraLabel21.Text = "3"
        '
        'UltraLabel22
        '
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance39.ForeColor = System.Drawing.Color.DimGray
        Appearance39.TextHAlignAsString = "Center"
        Me.UltraLabel22.Appearance = Appearance39
        Me.UltraLabel22.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel22.Location = New System.Drawing.Point(696, 351)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(16, 16)
        Me.UltraLabel22.TabIndex = 314
        Me.UltraLabel22.Text = "4"
        '
        'UltraLabel23
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance40.ForeColor = System.Drawing.Color.DimGray
        Appearance40.TextHAlignAsString = "Center"
        Me.UltraLabel23.Appearance = Appearance40
        Me.UltraLabel23.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel23.Location = New System.Drawing.Point(696, 375)
        Me.UltraLabel23.Name = "UltraLabel23"
        Me.UltraLabel23.Size = New System.Drawing.Size(16, 16)
        Me.UltraLabel23.TabIndex = 315
        Me.UltraLabel23.Text = "5"
        '
        'lblAvgCost
        '
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance41.ForeColor = System.Drawing.Color.DimGray
        Appearance41.TextHAlignAsString = "Right"
        Me.lblAvgCost.Appearance = Appearance41
        Me.lblAvgCost.BackColorInternal = System.Drawing.Color.White
        Me.lblAvgCost.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvgCost.Location = New System.Drawing.Point(576, 112)
        Me.lblAvgCost.Name = "lblAvgCost"
        Me.lblAvgCost.Size = New System.Drawing.Size(72, 21)
        Me.lblAvgCost.TabIndex = 317
        Me.lblAvgCost.Tag = ""
        Me.lblAvgCost.Text = "$0.00"
        '
        'UltraLabel25
        '
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance42.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel25.Appearance = Appearance42
        Me.UltraLabel25.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel25.Location = New System.Drawing.Point(656, 112)
        Me.UltraLabel25.Name = "UltraLabel25"
        Me.UltraLabel25.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel25.TabIndex = 316
        Me.UltraLabel25.Text = "Avg Cost"
        '
        'lblOrderCode
        '
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance43.ForeColor = System.Drawing.Color.DimGray
        Me.lblOrderCode.Appearance = Appearance43
        Me.lblOrderCode.BackColorInternal = System.Drawing.Color.White
        Me.lblOrderCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderCode.Location = New System.Drawing.Point(144, 56)
        Me.lblOrderCode.Name = "lblOrderCode"
        Me.lblOrderCode.Size = New System.Drawing.Size(112, 24)
        Me.lblOrderCode.TabIndex = 318
        Me.lblOrderCode.Text = "Code"
        Me.lblOrderCode.Visible = False
        '
        'chkOnsiteItem
        '
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance44.FontData.BoldAsString = "True"
        Appearance44.FontData.Name = "Arial"
        Appearance44.FontData.SizeInPoints = 10.0!
        Appearance44.ForeColor = System.Drawing.Color.DimGray
        Me.chkOnsiteItem.Appearance = Appearance44
        Me.chkOnsiteItem.BackColor = System.Drawing.Color.White
        Me.chkOnsiteItem.BackColorInternal = System.Drawing.Color.White
        Me.chkOnsiteItem.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOnsiteItem.Location = New System.Drawing.Point(24, 368)
        Me.chkOnsiteItem.Name = "chkOnsiteItem"
        Me.chkOnsiteItem.Size = New System.Drawing.Size(120, 20)
        Me.chkOnsiteItem.TabIndex = 16
        Me.chkOnsiteItem.Text = "Onsite Item:"
        '
        'UltraLabel18
        '
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance45.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel18.Appearance = Appearance45
        Me.UltraLabel18.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel18.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraLabel18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel18.Location = New System.Drawing.Point(8, 360)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(384, 157)
        Me.UltraLabel18.TabIndex = 320
        '
        'cmdOnsitePricing
        '
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance46.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance46.Image = My.Resources.Resources.currency_dollar24
        Appearance46.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdOnsitePricing.Appearance = Appearance46
        Me.cmdOnsitePricing.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdOnsitePricing.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOnsitePricing.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdOnsitePricing.Location = New System.Drawing.Point(24, 392)
        Me.cmdOnsitePricing.Name = "cmdOnsitePricing"
        Me.cmdOnsitePricing.Size = New System.Drawing.Size(120, 40)
        Me.cmdOnsitePricing.TabIndex = 19
        Me.cmdOnsitePricing.Text = "Pricing"
        Me.cmdOnsitePricing.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSpanishDesc
        '
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance47.ForeColor = System.Drawing.Color.DimGray
        Me.lblSpanishDesc.Appearance = Appearance47
        Me.lblSpanishDesc.BackColorInternal = System.Drawing.Color.White
        Me.lblSpanishDesc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpanishDesc.Location = New System.Drawing.Point(16, 104)
        Me.lblSpanishDesc.Name = "lblSpanishDesc"
        Me.lblSpanishDesc.Size = New System.Drawing.Size(112, 21)
        Me.lblSpanishDesc.TabIndex = 322
        Me.lblSpanishDesc.Text = "Spanish Name:"
        '
        'txtShortDescSpanish
        '
        Appearance48.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtShortDescSpanish.Appearance = Appearance48
        Me.txtShortDescSpanish.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtShortDescSpanish.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShortDescSpanish.Location = New System.Drawing.Point(144, 104)
        Me.txtShortDescSpanish.MaxLength = 50
        Me.txtShortDescSpanish.Name = "txtShortDescSpanish"
        Me.txtShortDescSpanish.Nullable = False
        Me.txtShortDescSpanish.Size = New System.Drawing.Size(272, 22)
        Me.txtShortDescSpanish.TabIndex = 2
        Me.txtShortDescSpanish.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTinyDesc
        '
        Appearance49.BackColor = System.Drawing.Color.White
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance49.ForeColor = System.Drawing.Color.DimGray
        Me.lblTinyDesc.Appearance = Appearance49
        Me.lblTinyDesc.BackColorInternal = System.Drawing.Color.White
        Me.lblTinyDesc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTinyDesc.Location = New System.Drawing.Point(16, 128)
        Me.lblTinyDesc.Name = "lblTinyDesc"
        Me.lblTinyDesc.Size = New System.Drawing.Size(120, 21)
        Me.lblTinyDesc.TabIndex = 324
        Me.lblTinyDesc.Text = "Short Name:"
        '
        'txtTinyDescription
        '
        Appearance50.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtTinyDescription.Appearance = Appearance50
        Me.txtTinyDescription.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTinyDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTinyDescription.Location = New System.Drawing.Point(144, 128)
        Me.txtTinyDescription.MaxLength = 50
        Me.txtTinyDescription.Name = "txtTinyDescription"
        Me.txtTinyDescription.Nullable = False
        Me.txtTinyDescription.Size = New System.Drawing.Size(272, 22)
        Me.txtTinyDescription.TabIndex = 3
        Me.txtTinyDescription.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdUPC
        '
        Appearance51.BackColor = System.Drawing.Color.White
        Appearance51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance51.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance51.Image = My.Resources.Resources.text_binary24
        Appearance51.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdUPC.Appearance = Appearance51
        Me.cmdUPC.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdUPC.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUPC.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdUPC.Location = New System.Drawing.Point(418, 87)
        Me.cmdUPC.Name = "cmdUPC"
        Me.cmdUPC.Size = New System.Drawing.Size(120, 40)
        Me.cmdUPC.TabIndex = 5
        Me.cmdUPC.TabStop = False
        Me.cmdUPC.Text = "UPC"
        Me.cmdUPC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdKitItems
        '
        Appearance52.BackColor = System.Drawing.Color.White
        Appearance52.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance52.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance52.Image = My.Resources.Resources.cookies24
        Appearance52.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdKitItems.Appearance = Appearance52
        Me.cmdKitItems.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.cmdKitItems.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdKitItems.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdKitItems.Location = New System.Drawing.Point(418, 135)
        Me.cmdKitItems.Name = "cmdKitItems"
        Me.cmdKitItems.Size = New System.Drawing.Size(120, 40)
        Me.cmdKitItems.TabIndex = 6
        Me.cmdKitItems.TabStop = False
        Me.cmdKitItems.Text = "Subitems"
        Me.cmdKitItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbSalesUnit
        '
        Appearance53.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSalesUnit.Appearance = Appearance53
        Me.cmbSalesUnit.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance54.BackColor = System.Drawing.Color.White
        Appearance54.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance54.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSalesUnit.ButtonAppearance = Appearance54
        Me.cmbSalesUnit.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbSalesUnit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSalesUnit.Location = New System.Drawing.Point(152, 312)
        Me.cmbSalesUnit.Name = "cmbSalesUnit"
        Me.cmbSalesUnit.Size = New System.Drawing.Size(200, 22)
        Me.cmbSalesUnit.TabIndex = 14
        Me.cmbSalesUnit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance55.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance55.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance55
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(16, 312)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel4.TabIndex = 329
        Me.UltraLabel4.Text = "Sales Unit:"
        '
        'lblKitStatus
        '
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance56.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance56.TextHAlignAsString = "Center"
        Me.lblKitStatus.Appearance = Appearance56
        Me.lblKitStatus.BackColorInternal = System.Drawing.Color.White
        Me.lblKitStatus.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKitStatus.Location = New System.Drawing.Point(418, 56)
        Me.lblKitStatus.Name = "lblKitStatus"
        Me.lblKitStatus.Size = New System.Drawing.Size(118, 24)
        Me.lblKitStatus.TabIndex = 330
        Me.lblKitStatus.Text = "Bulk"
        '
        'lblBulkQty
        '
        Appearance57.BackColor = System.Drawing.Color.White
        Appearance57.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance57.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance57.ForeColor = System.Drawing.Color.DimGray
        Me.lblBulkQty.Appearance = Appearance57
        Me.lblBulkQty.BackColorInternal = System.Drawing.Color.White
        Me.lblBulkQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBulkQty.Location = New System.Drawing.Point(16, 336)
        Me.lblBulkQty.Name = "lblBulkQty"
        Me.lblBulkQty.Size = New System.Drawing.Size(88, 21)
        Me.lblBulkQty.TabIndex = 332
        Me.lblBulkQty.Text = "Pieces Sold:"
        '
        'lblPhoneticDesc
        '
        Appearance58.BackColor = System.Drawing.Color.White
        Appearance58.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance58.ForeColor = System.Drawing.Color.DimGray
        Me.lblPhoneticDesc.Appearance = Appearance58
        Me.lblPhoneticDesc.BackColorInternal = System.Drawing.Color.White
        Me.lblPhoneticDesc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoneticDesc.Location = New System.Drawing.Point(16, 152)
        Me.lblPhoneticDesc.Name = "lblPhoneticDesc"
        Me.lblPhoneticDesc.Size = New System.Drawing.Size(120, 21)
        Me.lblPhoneticDesc.TabIndex = 333
        Me.lblPhoneticDesc.Text = "Phonetic Name:"
        '
        'txtPhoneticDesc
        '
        Appearance59.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtPhoneticDesc.Appearance = Appearance59
        Me.txtPhoneticDesc.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPhoneticDesc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneticDesc.Location = New System.Drawing.Point(144, 152)
        Me.txtPhoneticDesc.MaxLength = 50
        Me.txtPhoneticDesc.Name = "txtPhoneticDesc"
        Me.txtPhoneticDesc.Nullable = False
        Me.txtPhoneticDesc.Size = New System.Drawing.Size(272, 22)
        Me.txtPhoneticDesc.TabIndex = 4
        Me.txtPhoneticDesc.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbGroup
        '
        Appearance60.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbGroup.Appearance = Appearance60
        Me.cmbGroup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance61.BackColor = System.Drawing.Color.White
        Appearance61.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance61.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbGroup.ButtonAppearance = Appearance61
        Me.cmbGroup.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbGroup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGroup.Location = New System.Drawing.Point(232, 56)
        Me.cmbGroup.Name = "cmbGroup"
        Me.cmbGroup.Size = New System.Drawing.Size(184, 22)
        Me.cmbGroup.TabIndex = 0
        Me.cmbGroup.TabStop = False
        Me.cmbGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblMassStock
        '
        Appearance62.BackColor = System.Drawing.Color.White
        Appearance62.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance62.TextHAlignAsString = "Center"
        Appearance62.TextVAlignAsString = "Middle"
        Me.lblMassStock.Appearance = Appearance62
        Me.lblMassStock.BackColorInternal = System.Drawing.Color.White
        Me.lblMassStock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblMassStock.HotTrackAppearance = Appearance63
        Me.lblMassStock.Location = New System.Drawing.Point(624, 184)
        Me.lblMassStock.Name = "lblMassStock"
        Me.lblMassStock.Size = New System.Drawing.Size(112, 16)
        Me.lblMassStock.TabIndex = 9
        Me.lblMassStock.Text = "Set Stock Status"
        Me.lblMassStock.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbInventoryLocations
        '
        Me.cmbInventoryLocations.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance64.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInventoryLocations.Appearance = Appearance64
        Me.cmbInventoryLocations.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance65.BackColor = System.Drawing.Color.White
        Appearance65.BackColor2 = System.Drawing.SystemColors.Control
        Appearance65.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInventoryLocations.ButtonAppearance = Appearance65
        Me.cmbInventoryLocations.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbInventoryLocations.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInventoryLocations.Location = New System.Drawing.Point(152, 208)
        Me.cmbInventoryLocations.Name = "cmbInventoryLocations"
        Me.cmbInventoryLocations.Size = New System.Drawing.Size(264, 22)
        Me.cmbInventoryLocations.TabIndex = 7
        Me.cmbInventoryLocations.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblInventoryLocation
        '
        Me.lblInventoryLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance66.BackColor = System.Drawing.Color.White
        Appearance66.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance66.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance66.ForeColor = System.Drawing.Color.DimGray
        Me.lblInventoryLocation.Appearance = Appearance66
        Me.lblInventoryLocation.BackColorInternal = System.Drawing.Color.White
        Me.lblInventoryLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventoryLocation.Location = New System.Drawing.Point(16, 210)
        Me.lblInventoryLocation.Name = "lblInventoryLocation"
        Me.lblInventoryLocation.Size = New System.Drawing.Size(78, 21)
        Me.lblInventoryLocation.TabIndex = 337
        Me.lblInventoryLocation.Text = "Inventory:"
        Me.lblInventoryLocation.Visible = False
        '
        'UltraLabel6
        '
        Appearance67.BackColor = System.Drawing.Color.White
        Appearance67.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance67.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance67.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance67
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel6.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(7, 40)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(537, 144)
        Me.UltraLabel6.TabIndex = 339
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance68.BackColor = System.Drawing.Color.White
        Appearance68.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance68.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance68.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = Appearance68
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(24, 32)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(136, 21)
        Me.UltraLabel7.TabIndex = 340
        Me.UltraLabel7.Text = "Global Properties"
        '
        'UltraLabel1
        '
        Appearance69.BackColor = System.Drawing.Color.White
        Appearance69.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance69.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance69.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance69
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 248)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(712, 269)
        Me.UltraLabel1.TabIndex = 341
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance70.BackColor = System.Drawing.Color.White
        Appearance70.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance70.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance70.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel8.Appearance = Appearance70
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(24, 240)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(200, 21)
        Me.UltraLabel8.TabIndex = 342
        Me.UltraLabel8.Text = "Inventory Specific Properties"
        '
        'chkTaxAllPricelists
        '
        Appearance71.BackColor = System.Drawing.Color.White
        Appearance71.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance71.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance71.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance71.FontData.BoldAsString = "True"
        Appearance71.FontData.Name = "Arial"
        Appearance71.FontData.SizeInPoints = 10.0!
        Appearance71.ForeColor = System.Drawing.Color.DimGray
        Me.chkTaxAllPricelists.Appearance = Appearance71
        Me.chkTaxAllPricelists.BackColor = System.Drawing.Color.White
        Me.chkTaxAllPricelists.BackColorInternal = System.Drawing.Color.White
        Me.chkTaxAllPricelists.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTaxAllPricelists.Location = New System.Drawing.Point(64, 433)
        Me.chkTaxAllPricelists.Name = "chkTaxAllPricelists"
        Me.chkTaxAllPricelists.Size = New System.Drawing.Size(216, 20)
        Me.chkTaxAllPricelists.TabIndex = 26
        Me.chkTaxAllPricelists.Text = "Taxable Across All Pricelists:"
        '
        'UltraLabel11
        '
        Appearance72.BackColor = System.Drawing.Color.White
        Appearance72.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance72.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance72.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance72.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel11.Appearance = Appearance72
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(416, 400)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(120, 21)
        Me.UltraLabel11.TabIndex = 344
        Me.UltraLabel11.Text = "Property Group"
        '
        'cmbPropertyGroup
        '
        Appearance73.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPropertyGroup.Appearance = Appearance73
        Me.cmbPropertyGroup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance74.BackColor = System.Drawing.Color.White
        Appearance74.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance74.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPropertyGroup.ButtonAppearance = Appearance74
        Me.cmbPropertyGroup.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbPropertyGroup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPropertyGroup.Location = New System.Drawing.Point(416, 417)
        Me.cmbPropertyGroup.Name = "cmbPropertyGroup"
        Me.cmbPropertyGroup.Size = New System.Drawing.Size(280, 22)
        Me.cmbPropertyGroup.TabIndex = 25
        Me.cmbPropertyGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkTaxAllPriceLists2
        '
        Appearance75.BackColor = System.Drawing.Color.White
        Appearance75.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance75.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance75.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance75.FontData.BoldAsString = "True"
        Appearance75.FontData.Name = "Arial"
        Appearance75.FontData.SizeInPoints = 10.0!
        Appearance75.ForeColor = System.Drawing.Color.DimGray
        Me.chkTaxAllPriceLists2.Appearance = Appearance75
        Me.chkTaxAllPriceLists2.BackColor = System.Drawing.Color.White
        Me.chkTaxAllPriceLists2.BackColorInternal = System.Drawing.Color.White
        Me.chkTaxAllPriceLists2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTaxAllPriceLists2.Location = New System.Drawing.Point(296, 433)
        Me.chkTaxAllPriceLists2.Name = "chkTaxAllPriceLists2"
        Me.chkTaxAllPriceLists2.Size = New System.Drawing.Size(16, 20)
        Me.chkTaxAllPriceLists2.TabIndex = 346
        Me.chkTaxAllPriceLists2.Visible = False
        '
        'chkTaxAllPriceLists3
        '
        Appearance76.BackColor = System.Drawing.Color.White
        Appearance76.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance76.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance76.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance76.FontData.BoldAsString = "True"
        Appearance76.FontData.Name = "Arial"
        Appearance76.FontData.SizeInPoints = 10.0!
        Appearance76.ForeColor = System.Drawing.Color.DimGray
        Me.chkTaxAllPriceLists3.Appearance = Appearance76
        Me.chkTaxAllPriceLists3.BackColor = System.Drawing.Color.White
        Me.chkTaxAllPriceLists3.BackColorInternal = System.Drawing.Color.White
        Me.chkTaxAllPriceLists3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTaxAllPriceLists3.Location = New System.Drawing.Point(328, 433)
        Me.chkTaxAllPriceLists3.Name = "chkTaxAllPriceLists3"
        Me.chkTaxAllPriceLists3.Size = New System.Drawing.Size(16, 20)
        Me.chkTaxAllPriceLists3.TabIndex = 347
        Me.chkTaxAllPriceLists3.Visible = False
        '
        'chkTaxAllPriceLists4
        '
        Appearance77.BackColor = System.Drawing.Color.White
        Appearance77.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance77.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance77.FontData.BoldAsString = "True"
        Appearance77.FontData.Name = "Arial"
        Appearance77.FontData.SizeInPoints = 10.0!
        Appearance77.ForeColor = System.Drawing.Color.DimGray
        Me.chkTaxAllPriceLists4.Appearance = Appearance77
        Me.chkTaxAllPriceLists4.BackColor = System.Drawing.Color.White
        Me.chkTaxAllPriceLists4.BackColorInternal = System.Drawing.Color.White
        Me.chkTaxAllPriceLists4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTaxAllPriceLists4.Location = New System.Drawing.Point(360, 433)
        Me.chkTaxAllPriceLists4.Name = "chkTaxAllPriceLists4"
        Me.chkTaxAllPriceLists4.Size = New System.Drawing.Size(16, 20)
        Me.chkTaxAllPriceLists4.TabIndex = 348
        Me.chkTaxAllPriceLists4.Visible = False
        '
        'lblTaxableAll1
        '
        Me.lblTaxableAll1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance78.BackColor = System.Drawing.Color.White
        Appearance78.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance78.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance78.ForeColor = System.Drawing.Color.DimGray
        Me.lblTaxableAll1.Appearance = Appearance78
        Me.lblTaxableAll1.BackColorInternal = System.Drawing.Color.White
        Me.lblTaxableAll1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxableAll1.Location = New System.Drawing.Point(266, 416)
        Me.lblTaxableAll1.Name = "lblTaxableAll1"
        Me.lblTaxableAll1.Size = New System.Drawing.Size(15, 16)
        Me.lblTaxableAll1.TabIndex = 349
        Me.lblTaxableAll1.Text = "1"
        '
        'lblTaxableAll2
        '
        Me.lblTaxableAll2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance79.BackColor = System.Drawing.Color.White
        Appearance79.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance79.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance79.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance79.ForeColor = System.Drawing.Color.DimGray
        Me.lblTaxableAll2.Appearance = Appearance79
        Me.lblTaxableAll2.BackColorInternal = System.Drawing.Color.White
        Me.lblTaxableAll2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxableAll2.Location = New System.Drawing.Point(299, 416)
        Me.lblTaxableAll2.Name = "lblTaxableAll2"
        Me.lblTaxableAll2.Size = New System.Drawing.Size(15, 16)
        Me.lblTaxableAll2.TabIndex = 350
        Me.lblTaxableAll2.Text = "2"
        Me.lblTaxableAll2.Visible = False
        '
        'lblTaxableAll3
        '
        Me.lblTaxableAll3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance80.BackColor = System.Drawing.Color.White
        Appearance80.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance80.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance80.ForeColor = System.Drawing.Color.DimGray
        Me.lblTaxableAll3.Appearance = Appearance80
        Me.lblTaxableAll3.BackColorInternal = System.Drawing.Color.White
        Me.lblTaxableAll3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxableAll3.Location = New System.Drawing.Point(331, 416)
        Me.lblTaxableAll3.Name = "lblTaxableAll3"
        Me.lblTaxableAll3.Size = New System.Drawing.Size(15, 16)
        Me.lblTaxableAll3.TabIndex = 351
        Me.lblTaxableAll3.Text = "3"
        Me.lblTaxableAll3.Visible = False
        '
        'lblTaxableAll4
        '
        Me.lblTaxableAll4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance81.BackColor = System.Drawing.Color.White
        Appearance81.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance81.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance81.ForeColor = System.Drawing.Color.DimGray
        Me.lblTaxableAll4.Appearance = Appearance81
        Me.lblTaxableAll4.BackColorInternal = System.Drawing.Color.White
        Me.lblTaxableAll4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxableAll4.Location = New System.Drawing.Point(362, 416)
        Me.lblTaxableAll4.Name = "lblTaxableAll4"
        Me.lblTaxableAll4.Size = New System.Drawing.Size(15, 16)
        Me.lblTaxableAll4.TabIndex = 352
        Me.lblTaxableAll4.Text = "4"
        Me.lblTaxableAll4.Visible = False
        '
        'lnkEditLongDescription
        '
        Appearance82.BackColor = System.Drawing.Color.White
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance82.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance82.TextHAlignAsString = "Center"
        Appearance82.TextVAlignAsString = "Middle"
        Me.lnkEditLongDescription.Appearance = Appearance82
        Me.lnkEditLongDescription.BackColorInternal = System.Drawing.Color.White
        Me.lnkEditLongDescription.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkEditLongDescription.HotTrackAppearance = Appearance83
        Me.lnkEditLongDescription.Location = New System.Drawing.Point(599, 200)
        Me.lnkEditLongDescription.Name = "lnkEditLongDescription"
        Me.lnkEditLongDescription.Size = New System.Drawing.Size(136, 16)
        Me.lnkEditLongDescription.TabIndex = 353
        Me.lnkEditLongDescription.Text = "Edit Long Description"
        Me.lnkEditLongDescription.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtBinLocation1
        '
        Appearance84.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBinLocation1.Appearance = Appearance84
        Me.txtBinLocation1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBinLocation1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBinLocation1.Location = New System.Drawing.Point(240, 288)
        Me.txtBinLocation1.MaxLength = 50
        Me.txtBinLocation1.Name = "txtBinLocation1"
        Me.txtBinLocation1.Nullable = False
        Me.txtBinLocation1.Size = New System.Drawing.Size(40, 22)
        Me.txtBinLocation1.TabIndex = 10
        Me.txtBinLocation1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtBinLocation2
        '
        Appearance85.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBinLocation2.Appearance = Appearance85
        Me.txtBinLocation2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBinLocation2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBinLocation2.Location = New System.Drawing.Point(280, 288)
        Me.txtBinLocation2.MaxLength = 50
        Me.txtBinLocation2.Name = "txtBinLocation2"
        Me.txtBinLocation2.Nullable = False
        Me.txtBinLocation2.Size = New System.Drawing.Size(40, 22)
        Me.txtBinLocation2.TabIndex = 11
        Me.txtBinLocation2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtBinLocation3
        '
        Appearance86.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBinLocation3.Appearance = Appearance86
        Me.txtBinLocation3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBinLocation3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBinLocation3.Location = New System.Drawing.Point(320, 288)
        Me.txtBinLocation3.MaxLength = 50
        Me.txtBinLocation3.Name = "txtBinLocation3"
        Me.txtBinLocation3.Nullable = False
        Me.txtBinLocation3.Size = New System.Drawing.Size(40, 22)
        Me.txtBinLocation3.TabIndex = 12
        Me.txtBinLocation3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtBinLocation4
        '
        Appearance87.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBinLocation4.Appearance = Appearance87
        Me.txtBinLocation4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBinLocation4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBinLocation4.Location = New System.Drawing.Point(360, 288)
        Me.txtBinLocation4.MaxLength = 50
        Me.txtBinLocation4.Name = "txtBinLocation4"
        Me.txtBinLocation4.Nullable = False
        Me.txtBinLocation4.Size = New System.Drawing.Size(40, 22)
        Me.txtBinLocation4.TabIndex = 13
        Me.txtBinLocation4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkAltExportCodeEnabled
        '
        Appearance88.BackColor = System.Drawing.Color.White
        Appearance88.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance88.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance88.FontData.BoldAsString = "True"
        Appearance88.FontData.Name = "Arial"
        Appearance88.FontData.SizeInPoints = 10.0!
        Appearance88.ForeColor = System.Drawing.Color.DimGray
        Me.chkAltExportCodeEnabled.Appearance = Appearance88
        Me.chkAltExportCodeEnabled.BackColor = System.Drawing.Color.White
        Me.chkAltExportCodeEnabled.BackColorInternal = System.Drawing.Color.White
        Me.chkAltExportCodeEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAltExportCodeEnabled.Location = New System.Drawing.Point(24, 459)
        Me.chkAltExportCodeEnabled.Name = "chkAltExportCodeEnabled"
        Me.chkAltExportCodeEnabled.Size = New System.Drawing.Size(174, 20)
        Me.chkAltExportCodeEnabled.TabIndex = 354
        Me.chkAltExportCodeEnabled.Text = "Alternate Export Code:"
        '
        'nmAltExportCode
        '
        Appearance89.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance89.ForeColor = System.Drawing.Color.Black
        Appearance89.TextHAlignAsString = "Right"
        Me.nmAltExportCode.Appearance = Appearance89
        Me.nmAltExportCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAltExportCode.CurrencyDisplay = False
        Me.nmAltExportCode.DisplayZero = False
        Me.nmAltExportCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAltExportCode.ForeColor = System.Drawing.Color.Black
        Me.nmAltExportCode.Location = New System.Drawing.Point(232, 457)
        Me.nmAltExportCode.MaxValue = 999999.0R
        Me.nmAltExportCode.MinValue = 0R
        Me.nmAltExportCode.Name = "nmAltExportCode"
        Me.nmAltExportCode.Size = New System.Drawing.Size(144, 22)
        Me.nmAltExportCode.TabIndex = 355
        Me.nmAltExportCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAltExportCode.Value = CType(0, Long)
        '
        'nmBulkQty
        '
        Appearance90.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance90.ForeColor = System.Drawing.Color.Black
        Appearance90.TextHAlignAsString = "Right"
        Me.nmBulkQty.Appearance = Appearance90
        Me.nmBulkQty.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmBulkQty.CurrencyDisplay = False
        Me.nmBulkQty.DisplayZero = False
        Me.nmBulkQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmBulkQty.ForeColor = System.Drawing.Color.Black
        Me.nmBulkQty.Location = New System.Drawing.Point(152, 336)
        Me.nmBulkQty.MaxValue = 999999.0R
        Me.nmBulkQty.MinValue = 0R
        Me.nmBulkQty.Name = "nmBulkQty"
        Me.nmBulkQty.Size = New System.Drawing.Size(80, 22)
        Me.nmBulkQty.TabIndex = 15
        Me.nmBulkQty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmBulkQty.Value = CType(0, Long)
        '
        'nmStockLocation
        '
        Appearance91.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance91.ForeColor = System.Drawing.Color.Black
        Appearance91.TextHAlignAsString = "Right"
        Me.nmStockLocation.Appearance = Appearance91
        Me.nmStockLocation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmStockLocation.CurrencyDisplay = False
        Me.nmStockLocation.DisplayZero = False
        Me.nmStockLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmStockLocation.ForeColor = System.Drawing.Color.Black
        Me.nmStockLocation.Location = New System.Drawing.Point(152, 288)
        Me.nmStockLocation.MaxValue = 999999.0R
        Me.nmStockLocation.MinValue = 0R
        Me.nmStockLocation.Name = "nmStockLocation"
        Me.nmStockLocation.Size = New System.Drawing.Size(80, 22)
        Me.nmStockLocation.TabIndex = 9
        Me.nmStockLocation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmStockLocation.Value = CType(0, Long)
        '
        'nmQtyReorder
        '
        Appearance92.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance92.ForeColor = System.Drawing.Color.Black
        Appearance92.TextHAlignAsString = "Right"
        Me.nmQtyReorder.Appearance = Appearance92
        Me.nmQtyReorder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmQtyReorder.CurrencyDisplay = False
        Me.nmQtyReorder.DisplayZero = False
        Me.nmQtyReorder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmQtyReorder.ForeColor = System.Drawing.Color.Black
        Me.nmQtyReorder.Location = New System.Drawing.Point(152, 264)
        Me.nmQtyReorder.MaxValue = 999999.0R
        Me.nmQtyReorder.MinValue = 0R
        Me.nmQtyReorder.Name = "nmQtyReorder"
        Me.nmQtyReorder.Size = New System.Drawing.Size(80, 22)
        Me.nmQtyReorder.TabIndex = 8
        Me.nmQtyReorder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmQtyReorder.Value = CType(0, Long)
        '
        'nmQtyOutofStock
        '
        Appearance93.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance93.ForeColor = System.Drawing.Color.Black
        Appearance93.TextHAlignAsString = "Right"
        Me.nmQtyOutofStock.Appearance = Appearance93
        Me.nmQtyOutofStock.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmQtyOutofStock.CurrencyDisplay = False
        Me.nmQtyOutofStock.DisplayZero = True
        Me.nmQtyOutofStock.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmQtyOutofStock.ForeColor = System.Drawing.Color.Black
        Me.nmQtyOutofStock.Location = New System.Drawing.Point(296, 392)
        Me.nmQtyOutofStock.MaxValue = 999999.0R
        Me.nmQtyOutofStock.MinValue = 0R
        Me.nmQtyOutofStock.Name = "nmQtyOutofStock"
        Me.nmQtyOutofStock.Size = New System.Drawing.Size(80, 22)
        Me.nmQtyOutofStock.TabIndex = 18
        Me.nmQtyOutofStock.Text = "0"
        Me.nmQtyOutofStock.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmQtyOutofStock.Value = CType(0, Long)
        '
        'nmCode
        '
        Appearance94.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance94.ForeColor = System.Drawing.Color.Black
        Appearance94.TextHAlignAsString = "Right"
        Me.nmCode.Appearance = Appearance94
        Me.nmCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmCode.CurrencyDisplay = False
        Me.nmCode.DisplayZero = False
        Me.nmCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmCode.ForeColor = System.Drawing.Color.Black
        Me.nmCode.Location = New System.Drawing.Point(144, 56)
        Me.nmCode.MaxValue = 9999.0R
        Me.nmCode.MinValue = 0R
        Me.nmCode.Name = "nmCode"
        Me.nmCode.Size = New System.Drawing.Size(80, 22)
        Me.nmCode.TabIndex = 0
        Me.nmCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmCode.Value = CType(0, Long)
        '
        'cmbCommissaryFundOverride
        '
        Me.cmbCommissaryFundOverride.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance95.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbCommissaryFundOverride.Appearance = Appearance95
        Me.cmbCommissaryFundOverride.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance96.BackColor = System.Drawing.Color.White
        Appearance96.BackColor2 = System.Drawing.SystemColors.Control
        Appearance96.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance96.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbCommissaryFundOverride.ButtonAppearance = Appearance96
        Me.cmbCommissaryFundOverride.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbCommissaryFundOverride.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCommissaryFundOverride.Location = New System.Drawing.Point(215, 485)
        Me.cmbCommissaryFundOverride.Name = "cmbCommissaryFundOverride"
        Me.cmbCommissaryFundOverride.Size = New System.Drawing.Size(161, 22)
        Me.cmbCommissaryFundOverride.TabIndex = 356
        Me.cmbCommissaryFundOverride.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel12
        '
        Appearance97.BackColor = System.Drawing.Color.White
        Appearance97.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance97.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance97.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance97.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel12.Appearance = Appearance97
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(24, 488)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(185, 21)
        Me.UltraLabel12.TabIndex = 357
        Me.UltraLabel12.Text = "Commissary Fund Override:"
        '
        'frmINVProductEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(736, 570)
        Me.Controls.Add(Me.UltraLabel12)
        Me.Controls.Add(Me.cmbCommissaryFundOverride)
        Me.Controls.Add(Me.nmAltExportCode)
        Me.Controls.Add(Me.chkAltExportCodeEnabled)
        Me.Controls.Add(Me.txtBinLocation4)
        Me.Controls.Add(Me.txtBinLocation3)
        Me.Controls.Add(Me.txtBinLocation2)
        Me.Controls.Add(Me.txtBinLocation1)
        Me.Controls.Add(Me.lnkEditLongDescription)
        Me.Controls.Add(Me.lblTaxableAll4)
        Me.Controls.Add(Me.lblTaxableAll3)
        Me.Controls.Add(Me.lblTaxableAll2)
        Me.Controls.Add(Me.lblTaxableAll1)
        Me.Controls.Add(Me.chkTaxAllPriceLists4)
        Me.Controls.Add(Me.chkTaxAllPriceLists3)
        Me.Controls.Add(Me.chkTaxAllPriceLists2)
        Me.Controls.Add(Me.cmbPropertyGroup)
        Me.Controls.Add(Me.UltraLabel11)
        Me.Controls.Add(Me.chkTaxAllPricelists)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.cmbInventoryLocations)
        Me.Controls.Add(Me.lblInventoryLocation)
        Me.Controls.Add(Me.lblMassStock)
        Me.Controls.Add(Me.cmbGroup)
        Me.Controls.Add(Me.txtPhoneticDesc)
        Me.Controls.Add(Me.lblPhoneticDesc)
        Me.Controls.Add(Me.lblBulkQty)
        Me.Controls.Add(Me.nmBulkQty)
        Me.Controls.Add(Me.lblKitStatus)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.cmbSalesUnit)
        Me.Controls.Add(Me.cmdKitItems)
        Me.Controls.Add(Me.cmdUPC)
        Me.Controls.Add(Me.lblTinyDesc)
        Me.Controls.Add(Me.txtTinyDescription)
        Me.Controls.Add(Me.lblSpanishDesc)
        Me.Controls.Add(Me.txtShortDescSpanish)
        Me.Controls.Add(Me.cmdOnsitePricing)
        Me.Controls.Add(Me.chkOnsiteItem)
        Me.Controls.Add(Me.lblOrderCode)
        Me.Controls.Add(Me.lblAvgCost)
        Me.Controls.Add(Me.UltraLabel25)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.UltraLabel23)
        Me.Controls.Add(Me.UltraLabel22)
        Me.Controls.Add(Me.UltraLabel21)
        Me.Controls.Add(Me.UltraLabel20)
        Me.Controls.Add(Me.UltraPictureBox1)
        Me.Controls.Add(Me.UltraLabel16)
        Me.Controls.Add(Me.lblLastOrdered)
        Me.Controls.Add(Me.UltraLabel19)
        Me.Controls.Add(Me.lblLastVendor)
        Me.Controls.Add(Me.UltraLabel17)
        Me.Controls.Add(Me.lblOnOrder)
        Me.Controls.Add(Me.UltraLabel15)
        Me.Controls.Add(Me.lblOnHand)
        Me.Controls.Add(Me.UltraLabel14)
        Me.Controls.Add(Me.cmbVendor5)
        Me.Controls.Add(Me.cmbVendor4)
        Me.Controls.Add(Me.cmbVendor3)
        Me.Controls.Add(Me.cmbVendor2)
        Me.Controls.Add(Me.cmbVendor1)
        Me.Controls.Add(Me.nmStockLocation)
        Me.Controls.Add(Me.UltraLabel10)
        Me.Controls.Add(Me.chkQtyTracked)
        Me.Controls.Add(Me.nmQtyReorder)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.nmQtyOutofStock)
        Me.Controls.Add(Me.lblOutOfStockQty)
        Me.Controls.Add(Me.picInactive)
        Me.Controls.Add(Me.lblInactive)
        Me.Controls.Add(Me.picActive)
        Me.Controls.Add(Me.lblActive)
        Me.Controls.Add(Me.nmCode)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtShortDescription)
        Me.Controls.Add(Me.UltraLabel18)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmINVProductEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product"
        CType(Me.txtShortDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkQtyTracked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnsiteItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShortDescSpanish, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTinyDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSalesUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneticDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInventoryLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTaxAllPricelists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPropertyGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTaxAllPriceLists2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTaxAllPriceLists3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTaxAllPriceLists4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBinLocation1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBinLocation2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBinLocation3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBinLocation4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAltExportCodeEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAltExportCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmBulkQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmStockLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmQtyReorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmQtyOutofStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCommissaryFundOverride, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
