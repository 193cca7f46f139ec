Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminOptions))
        Dim Appearance371 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance345 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance441 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance282 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance281 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance283 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance284 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance278 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance279 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance294 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance250 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance251 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance293 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance492 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance252 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance268 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance462 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance463 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance318 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance316 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance317 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance312 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance313 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance314 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance315 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance320 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance321 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance322 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance323 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance495 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance494 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance600 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance280 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance285 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance476 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance479 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance475 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance477 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance478 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance474 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance514 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance472 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance473 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance512 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance511 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance513 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance515 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance510 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance601 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblEvtarixZuercherHousingPrivileges.Name = "lblEvtarixZuercherHousingPrivileges"
        Me.lblEvtarixZuercherHousingPrivileges.Size = New System.Drawing.Size(144, 24)
        Me.lblEvtarixZuercherHousingPrivileges.TabIndex = 301
        Me.lblEvtarixZuercherHousingPrivileges.Text = "Edit Housing Privileges"
        Me.lblEvtarixZuercherHousingPrivileges.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.pnlBluHorseBonding.Controls.Add(Me.lblBluHorseBonding10PercentTypes)
        Me.pnlBluHorseBonding.Controls.Add(Me.cmbBluhorseDefaultBondAgency)
        Me.pnlBluHorseBonding.Controls.Add(Me.UltraLabel404)
        Me.pnlBluHorseBonding.Controls.Add(Me.cmdBluHorseBondingImportFolder)
        Me.pnlBluHorseBonding.Controls.Add(Me.UltraLabel323)
        Me.pnlBluHorseBonding.Controls.Add(Me.chkBluHorseBondingEnabled)
        Me.pnlBluHorseBonding.Controls.Add(Me.txtBluHorseBondingFolder)
        Me.pnlBluHorseBonding.Location = New System.Drawing.Point(402, 280)
        Me.pnlBluHorseBonding.Name = "pnlBluHorseBonding"
        Me.pnlBluHorseBonding.Size = New System.Drawing.Size(300, 108)
        Me.pnlBluHorseBonding.TabIndex = 349
        '
        'lblBluHorseBonding10PercentTypes
        '
        Me.lblBluHorseBonding10PercentTypes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance371.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance371.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance371.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance371.TextHAlignAsString = "Right"
        Appearance371.TextVAlignAsString = "Middle"
        Me.lblBluHorseBonding10PercentTypes.Appearance = Appearance371
        Me.lblBluHorseBonding10PercentTypes.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBluHorseBonding10PercentTypes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance345.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblBluHorseBonding10PercentTypes.HotTrackAppearance = Appearance345
        Me.lblBluHorseBonding10PercentTypes.Location = New System.Drawing.Point(224, 56)
        Me.lblBluHorseBonding10PercentTypes.Name = "lblBluHorseBonding10PercentTypes"
        Me.lblBluHorseBonding10PercentTypes.Size = New System.Drawing.Size(72, 24)
        Me.lblBluHorseBonding10PercentTypes.TabIndex = 319
        Me.lblBluHorseBonding10PercentTypes.Text = "10% Types"
        Me.lblBluHorseBonding10PercentTypes.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbBluhorseDefaultBondAgency
        '
        Appearance441.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBluhorseDefaultBondAgency.Appearance = Appearance441
        Me.cmbBluhorseDefaultBondAgency.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance282.BackColor = System.Drawing.Color.White
        Appearance282.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance282.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance282.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBluhorseDefaultBondAgency.ButtonAppearance = Appearance282
        Me.cmbBluhorseDefaultBondAgency.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBluhorseDefaultBondAgency.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBluhorseDefaultBondAgency.Location = New System.Drawing.Point(51, 83)
        Me.cmbBluhorseDefaultBondAgency.Name = "cmbBluhorseDefaultBondAgency"
        Me.cmbBluhorseDefaultBondAgency.Size = New System.Drawing.Size(240, 22)
        Me.cmbBluhorseDefaultBondAgency.TabIndex = 318
        Me.cmbBluhorseDefaultBondAgency.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel404
        '
        Appearance281.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel404.Appearance = Appearance281
        Me.UltraLabel404.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel404.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel404.Location = New System.Drawing.Point(3, 59)
        Me.UltraLabel404.Name = "UltraLabel404"
        Me.UltraLabel404.Size = New System.Drawing.Size(176, 24)
        Me.UltraLabel404.TabIndex = 317
        Me.UltraLabel404.Text = "Default Bond Agency:"
        '
        'cmdBluHorseBondingImportFolder
        '
        Appearance283.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance283.Image = CType(resources.GetObject("Appearance371.Image"), Object)
        Me.cmdBluHorseBondingImportFolder.Appearance = Appearance283
        Me.cmdBluHorseBondingImportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdBluHorseBondingImportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdBluHorseBondingImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBluHorseBondingImportFolder.Location = New System.Drawing.Point(275, 27)
        Me.cmdBluHorseBondingImportFolder.Name = "cmdBluHorseBondingImportFolder"
        Me.cmdBluHorseBondingImportFolder.ShowFocusRect = False
        Me.cmdBluHorseBondingImportFolder.ShowOutline = False
        Me.cmdBluHorseBondingImportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdBluHorseBondingImportFolder.TabIndex = 316
        Me.cmdBluHorseBondingImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel323
        '
        Appearance284.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel323.Appearance = Appearance284
        Me.UltraLabel323.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel323.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel323.Location = New System.Drawing.Point(19, 27)
        Me.UltraLabel323.Name = "UltraLabel323"
        Me.UltraLabel323.Size = New System.Drawing.Size(96, 24)
        Me.UltraLabel323.TabIndex = 315
        Me.UltraLabel323.Text = "Import Folder:"
        '
        'chkBluHorseBondingEnabled
        '
        Appearance278.FontData.BoldAsString = "True"
        Appearance278.FontData.Name = "Arial"
        Appearance278.FontData.SizeInPoints = 10.0!
        Appearance278.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkBluHorseBondingEnabled.Appearance = Appearance278
        Me.chkBluHorseBondingEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkBluHorseBondingEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkBluHorseBondingEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBluHorseBondingEnabled.Location = New System.Drawing.Point(3, 0)
        Me.chkBluHorseBondingEnabled.Name = "chkBluHorseBondingEnabled"
        Me.chkBluHorseBondingEnabled.Size = New System.Drawing.Size(288, 20)
        Me.chkBluHorseBondingEnabled.TabIndex = 313
        Me.chkBluHorseBondingEnabled.Text = "Enable Bonding:"
        '
        'txtBluHorseBondingFolder
        '
        Appearance279.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBluHorseBondingFolder.Appearance = Appearance279
        Me.txtBluHorseBondingFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBluHorseBondingFolder.Location = New System.Drawing.Point(115, 27)
        Me.txtBluHorseBondingFolder.Name = "txtBluHorseBondingFolder"
        Me.txtBluHorseBondingFolder.Size = New System.Drawing.Size(160, 22)
        Me.txtBluHorseBondingFolder.TabIndex = 314
        Me.txtBluHorseBondingFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlXJail
        '
        Me.pnlXJail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlXJail.Controls.Add(Me.lblAddBillingCodes)
        Me.pnlXJail.Controls.Add(Me.chkEnableBillingCodes)
        Me.pnlXJail.Controls.Add(Me.cmbXJailInmateWorkerRestriction)
        Me.pnlXJail.Controls.Add(Me.UltraLabel430)
        Me.pnlXJail.Controls.Add(Me.chkXJailBookinDateBilling)
        Me.pnlXJail.Controls.Add(Me.chkXJailDelayedReopen)
        Me.pnlXJail.Controls.Add(Me.nmXJailHygieneFee)
        Me.pnlXJail.Controls.Add(Me.lblXJailHygieneFee)
        Me.pnlXJail.Controls.Add(Me.cmbXJailHygieneFee)
        Me.pnlXJail.Controls.Add(Me.lblXJailHygieneFeeFund)
        Me.pnlXJail.Controls.Add(Me.chkXJailAgencyInList)
        Me.pnlXJail.Controls.Add(Me.chkXJailConfineCodeInList)
        Me.pnlXJail.Controls.Add(Me.txtXJailConfineCodeList)
        Me.pnlXJail.Controls.Add(Me.txtXJailAgencyList)
        Me.pnlXJail.Controls.Add(Me.UltraLabel369)
        Me.pnlXJail.Controls.Add(Me.UltraLabel368)
        Me.pnlXJail.Controls.Add(Me.cmdXJailFeeFund)
        Me.pnlXJail.Controls.Add(Me.lblXJailFeeFund)
        Me.pnlXJail.Controls.Add(Me.chkXJailImportPIN)
        Me.pnlXJail.Location = New System.Drawing.Point(400, 128)
        Me.pnlXJail.Name = "pnlXJail"
        Me.pnlXJail.Size = New System.Drawing.Size(304, 264)
        Me.pnlXJail.TabIndex = 322
        '
        'lblAddBillingCodes
        '
        Me.lblAddBillingCodes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance294.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance294.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance294.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance294.TextHAlignAsString = "Right"
        Appearance294.TextVAlignAsString = "Middle"
        Me.lblAddBillingCodes.Appearance = Appearance294
        Me.lblAddBillingCodes.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddBillingCodes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance250.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAddBillingCodes.HotTrackAppearance = Appearance250
        Me.lblAddBillingCodes.Location = New System.Drawing.Point(15, 249)
        Me.lblAddBillingCodes.Name = "lblAddBillingCodes"
        Me.lblAddBillingCodes.Size = New System.Drawing.Size(136, 12)
        Me.lblAddBillingCodes.TabIndex = 369
        Me.lblAddBillingCodes.Text = "Add Billing Codes"
        Me.lblAddBillingCodes.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkEnableBillingCodes
        '
        Appearance251.FontData.BoldAsString = "True"
        Appearance251.FontData.Name = "Arial"
        Appearance251.FontData.SizeInPoints = 10.0!
        Appearance251.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEnableBillingCodes.Appearance = Appearance251
        Me.chkEnableBillingCodes.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableBillingCodes.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkEnableBillingCodes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnableBillingCodes.Location = New System.Drawing.Point(3, 229)
        Me.chkEnableBillingCodes.Name = "chkEnableBillingCodes"
        Me.chkEnableBillingCodes.Size = New System.Drawing.Size(280, 20)
        Me.chkEnableBillingCodes.TabIndex = 368
        Me.chkEnableBillingCodes.Text = "Enable Billing Codes:"
        '
        'cmbXJailInmateWorkerRestriction
        '
        Appearance293.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbXJailInmateWorkerRestriction.Appearance = Appearance293
        Me.cmbXJailInmateWorkerRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance492.BackColor = System.Drawing.Color.White
        Appearance492.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance492.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance492.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbXJailInmateWorkerRestriction.ButtonAppearance = Appearance492
        Me.cmbXJailInmateWorkerRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbXJailInmateWorkerRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbXJailInmateWorkerRestriction.Location = New System.Drawing.Point(135, 201)
        Me.cmbXJailInmateWorkerRestriction.Name = "cmbXJailInmateWorkerRestriction"
        Me.cmbXJailInmateWorkerRestriction.Size = New System.Drawing.Size(152, 22)
        Me.cmbXJailInmateWorkerRestriction.TabIndex = 367
        Me.cmbXJailInmateWorkerRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel430
        '
        Appearance252.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel430.Appearance = Appearance252
        Me.UltraLabel430.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel430.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel430.Location = New System.Drawing.Point(3, 201)
        Me.UltraLabel430.Name = "UltraLabel430"
        Me.UltraLabel430.Size = New System.Drawing.Size(136, 24)
        Me.UltraLabel430.TabIndex = 366
        Me.UltraLabel430.Text = "Worker Restriction:"
        '
        'chkXJailBookinDateBilling
        '
        Appearance268.FontData.BoldAsString = "True"
        Appearance268.FontData.Name = "Arial"
        Appearance268.FontData.SizeInPoints = 10.0!
        Appearance268.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkXJailBookinDateBilling.Appearance = Appearance268
        Me.chkXJailBookinDateBilling.BackColor = System.Drawing.Color.Transparent
        Me.chkXJailBookinDateBilling.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkXJailBookinDateBilling.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkXJailBookinDateBilling.Location = New System.Drawing.Point(3, 177)
        Me.chkXJailBookinDateBilling.Name = "chkXJailBookinDateBilling"
        Me.chkXJailBookinDateBilling.Size = New System.Drawing.Size(280, 20)
        Me.chkXJailBookinDateBilling.TabIndex = 365
        Me.chkXJailBookinDateBilling.Text = "Auto Bills on Book-in Date:"
        '
        'chkXJailDelayedReopen
        '
        Appearance462.FontData.BoldAsString = "True"
        Appearance462.FontData.Name = "Arial"
        Appearance462.FontData.SizeInPoints = 10.0!
        Appearance462.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkXJailDelayedReopen.Appearance = Appearance462
        Me.chkXJailDelayedReopen.BackColor = System.Drawing.Color.Transparent
        Me.chkXJailDelayedReopen.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkXJailDelayedReopen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkXJailDelayedReopen.Location = New System.Drawing.Point(6, 49)
        Me.chkXJailDelayedReopen.Name = "chkXJailDelayedReopen"
        Me.chkXJailDelayedReopen.Size = New System.Drawing.Size(280, 20)
        Me.chkXJailDelayedReopen.TabIndex = 364
        Me.chkXJailDelayedReopen.Text = "Delayed Reopen:"
        '
        'nmXJailHygieneFee
        '
        Appearance463.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance463.ForeColor = System.Drawing.Color.Black
        Appearance463.TextHAlignAsString = "Right"
        Me.nmXJailHygieneFee.Appearance = Appearance463
        Me.nmXJailHygieneFee.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmXJailHygieneFee.CurrencyDisplay = True
        Me.nmXJailHygieneFee.DisplayZero = False
        Me.nmXJailHygieneFee.ForeColor = System.Drawing.Color.Black
        Me.nmXJailHygieneFee.Location = New System.Drawing.Point(139, 149)
        Me.nmXJailHygieneFee.MaxValue = 250000.0R
        Me.nmXJailHygieneFee.MinValue = 1.0R
        Me.nmXJailHygieneFee.Name = "nmXJailHygieneFee"
        Me.nmXJailHygieneFee.Size = New System.Drawing.Size(80, 22)
        Me.nmXJailHygieneFee.TabIndex = 363
        Me.nmXJailHygieneFee.Text = "$2500.00"
        Me.nmXJailHygieneFee.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmXJailHygieneFee.Value = CType(250000, Long)
        '
        'lblXJailHygieneFee
        '
        Appearance318.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblXJailHygieneFee.Appearance = Appearance318
        Me.lblXJailHygieneFee.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblXJailHygieneFee.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXJailHygieneFee.Location = New System.Drawing.Point(7, 149)
        Me.lblXJailHygieneFee.Name = "lblXJailHygieneFee"
        Me.lblXJailHygieneFee.Size = New System.Drawing.Size(128, 24)
        Me.lblXJailHygieneFee.TabIndex = 362
        Me.lblXJailHygieneFee.Text = "Hygiene Fee:"
        '
        'cmbXJailHygieneFee
        '
        Appearance316.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbXJailHygieneFee.Appearance = Appearance316
        Me.cmbXJailHygieneFee.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance317.BackColor = System.Drawing.Color.White
        Appearance317.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance317.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance317.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbXJailHygieneFee.ButtonAppearance = Appearance317
        Me.cmbXJailHygieneFee.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbXJailHygieneFee.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbXJailHygieneFee.Location = New System.Drawing.Point(139, 125)
        Me.cmbXJailHygieneFee.Name = "cmbXJailHygieneFee"
        Me.cmbXJailHygieneFee.Size = New System.Drawing.Size(152, 22)
        Me.cmbXJailHygieneFee.TabIndex = 361
        Me.cmbXJailHygieneFee.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblXJailHygieneFeeFund
        '
        Appearance312.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblXJailHygieneFeeFund.Appearance = Appearance312
        Me.lblXJailHygieneFeeFund.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblXJailHygieneFeeFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXJailHygieneFeeFund.Location = New System.Drawing.Point(7, 125)
        Me.lblXJailHygieneFeeFund.Name = "lblXJailHygieneFeeFund"
        Me.lblXJailHygieneFeeFund.Size = New System.Drawing.Size(136, 24)
        Me.lblXJailHygieneFeeFund.TabIndex = 360
        Me.lblXJailHygieneFeeFund.Text = "XJail Hygiene Fund:"
        '
        'chkXJailAgencyInList
        '
        Appearance313.FontData.BoldAsString = "True"
        Appearance313.FontData.Name = "Arial"
        Appearance313.FontData.SizeInPoints = 10.0!
        Appearance313.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkXJailAgencyInList.Appearance = Appearance313
        Me.chkXJailAgencyInList.BackColor = System.Drawing.Color.Transparent
        Me.chkXJailAgencyInList.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkXJailAgencyInList.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkXJailAgencyInList.Checked = True
        Me.chkXJailAgencyInList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkXJailAgencyInList.Location = New System.Drawing.Point(263, 77)
        Me.chkXJailAgencyInList.Name = "chkXJailAgencyInList"
        Me.chkXJailAgencyInList.Size = New System.Drawing.Size(17, 20)
        Me.chkXJailAgencyInList.TabIndex = 359
        '
        'chkXJailConfineCodeInList
        '
        Appearance314.FontData.BoldAsString = "True"
        Appearance314.FontData.Name = "Arial"
        Appearance314.FontData.SizeInPoints = 10.0!
        Appearance314.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkXJailConfineCodeInList.Appearance = Appearance314
        Me.chkXJailConfineCodeInList.BackColor = System.Drawing.Color.Transparent
        Me.chkXJailConfineCodeInList.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkXJailConfineCodeInList.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkXJailConfineCodeInList.Checked = True
        Me.chkXJailConfineCodeInList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkXJailConfineCodeInList.Location = New System.Drawing.Point(263, 97)
        Me.chkXJailConfineCodeInList.Name = "chkXJailConfineCodeInList"
        Me.chkXJailConfineCodeInList.Size = New System.Drawing.Size(17, 20)
        Me.chkXJailConfineCodeInList.TabIndex = 358
        '
        'txtXJailConfineCodeList
        '
        Appearance315.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtXJailConfineCodeList.Appearance = Appearance315
        Me.txtXJailConfineCodeList.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtXJailConfineCodeList.Location = New System.Drawing.Point(119, 97)
        Me.txtXJailConfineCodeList.Name = "txtXJailConfineCodeList"
        Me.txtXJailConfineCodeList.Size = New System.Drawing.Size(140, 22)
        Me.txtXJailConfineCodeList.TabIndex = 357
        Me.txtXJailConfineCodeList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtXJailAgencyList
        '
        Appearance320.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtXJailAgencyList.Appearance = Appearance320
        Me.txtXJailAgencyList.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtXJailAgencyList.Location = New System.Drawing.Point(119, 73)
        Me.txtXJailAgencyList.Name = "txtXJailAgencyList"
        Me.txtXJailAgencyList.Size = New System.Drawing.Size(140, 22)
        Me.txtXJailAgencyList.TabIndex = 356
        Me.txtXJailAgencyList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel369
        '
        Appearance321.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel369.Appearance = Appearance321
        Me.UltraLabel369.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel369.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel369.Location = New System.Drawing.Point(3, 97)
        Me.UltraLabel369.Name = "UltraLabel369"
        Me.UltraLabel369.Size = New System.Drawing.Size(116, 24)
        Me.UltraLabel369.TabIndex = 355
        Me.UltraLabel369.Text = "Confine. Code:"
        '
        'UltraLabel368
        '
        Appearance322.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel368.Appearance = Appearance322
        Me.UltraLabel368.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel368.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel368.Location = New System.Drawing.Point(4, 73)
        Me.UltraLabel368.Name = "UltraLabel368"
        Me.UltraLabel368.Size = New System.Drawing.Size(115, 24)
        Me.UltraLabel368.TabIndex = 354
        Me.UltraLabel368.Text = "Agency:"
        '
        'cmdXJailFeeFund
        '
        Appearance323.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmdXJailFeeFund.Appearance = Appearance323
        Me.cmdXJailFeeFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance495.BackColor = System.Drawing.Color.White
        Appearance495.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance495.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance495.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmdXJailFeeFund.ButtonAppearance = Appearance495
        Me.cmdXJailFeeFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmdXJailFeeFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXJailFeeFund.Location = New System.Drawing.Point(115, 1)
        Me.cmdXJailFeeFund.Name = "cmdXJailFeeFund"
        Me.cmdXJailFeeFund.Size = New System.Drawing.Size(176, 22)
        Me.cmdXJailFeeFund.TabIndex = 352
        Me.cmdXJailFeeFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblXJailFeeFund
        '
        Appearance494.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblXJailFeeFund.Appearance = Appearance494
        Me.lblXJailFeeFund.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblXJailFeeFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXJailFeeFund.Location = New System.Drawing.Point(7, 1)
        Me.lblXJailFeeFund.Name = "lblXJailFeeFund"
        Me.lblXJailFeeFund.Size = New System.Drawing.Size(105, 24)
        Me.lblXJailFeeFund.TabIndex = 351
        Me.lblXJailFeeFund.Text = "XJail Fee Fund:"
        '
        'chkXJailImportPIN
        '
        Appearance600.FontData.BoldAsString = "True"
        Appearance600.FontData.Name = "Arial"
        Appearance600.FontData.SizeInPoints = 10.0!
        Appearance600.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkXJailImportPIN.Appearance = Appearance600
        Me.chkXJailImportPIN.BackColor = System.Drawing.Color.Transparent
        Me.chkXJailImportPIN.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkXJailImportPIN.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkXJailImportPIN.Location = New System.Drawing.Point(7, 29)
        Me.chkXJailImportPIN.Name = "chkXJailImportPIN"
        Me.chkXJailImportPIN.Size = New System.Drawing.Size(280, 20)
        Me.chkXJailImportPIN.TabIndex = 353
        Me.chkXJailImportPIN.Text = "Import XJail PIN:"
        '
        'pnlSolnotra
        '
        Me.pnlSolnotra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSolnotra.Controls.Add(Me.chkSolnotraLANDAVELCloseZeroBalance)
        Me.pnlSolnotra.Controls.Add(Me.chkSolnotraLANDAVELAutoClose)
        Me.pnlSolnotra.Location = New System.Drawing.Point(400, 128)
        Me.pnlSolnotra.Name = "pnlSolnotra"
        Me.pnlSolnotra.Size = New System.Drawing.Size(304, 176)
        Me.pnlSolnotra.TabIndex = 356
        '
        'chkSolnotraLANDAVELCloseZeroBalance
        '
        Appearance280.FontData.BoldAsString = "True"
        Appearance280.FontData.Name = "Arial"
        Appearance280.FontData.SizeInPoints = 10.0!
        Appearance280.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSolnotraLANDAVELCloseZeroBalance.Appearance = Appearance280
        Me.chkSolnotraLANDAVELCloseZeroBalance.BackColor = System.Drawing.Color.Transparent
        Me.chkSolnotraLANDAVELCloseZeroBalance.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSolnotraLANDAVELCloseZeroBalance.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSolnotraLANDAVELCloseZeroBalance.Location = New System.Drawing.Point(40, 40)
        Me.chkSolnotraLANDAVELCloseZeroBalance.Name = "chkSolnotraLANDAVELCloseZeroBalance"
        Me.chkSolnotraLANDAVELCloseZeroBalance.Size = New System.Drawing.Size(240, 20)
        Me.chkSolnotraLANDAVELCloseZeroBalance.TabIndex = 329
        Me.chkSolnotraLANDAVELCloseZeroBalance.Text = "Close w/ Non-Zero Balance:"
        '
        'chkSolnotraLANDAVELAutoClose
        '
        Appearance285.FontData.BoldAsString = "True"
        Appearance285.FontData.Name = "Arial"
        Appearance285.FontData.SizeInPoints = 10.0!
        Appearance285.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSolnotraLANDAVELAutoClose.Appearance = Appearance285
        Me.chkSolnotraLANDAVELAutoClose.BackColor = System.Drawing.Color.Transparent
        Me.chkSolnotraLANDAVELAutoClose.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSolnotraLANDAVELAutoClose.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSolnotraLANDAVELAutoClose.Location = New System.Drawing.Point(32, 16)
        Me.chkSolnotraLANDAVELAutoClose.Name = "chkSolnotraLANDAVELAutoClose"
        Me.chkSolnotraLANDAVELAutoClose.Size = New System.Drawing.Size(248, 20)
        Me.chkSolnotraLANDAVELAutoClose.TabIndex = 307
        Me.chkSolnotraLANDAVELAutoClose.Text = "Enable Auto Closes:"
        '
        'pnlEForceLANDAVEL
        '
        Me.pnlEForceLANDAVEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEForceLANDAVEL.Controls.Add(Me.txtEForcePassKey)
        Me.pnlEForceLANDAVEL.Controls.Add(Me.UltraLabel11)
        Me.pnlEForceLANDAVEL.Controls.Add(Me.txtEForceEndPoint)
        Me.pnlEForceLANDAVEL.Controls.Add(Me.UltraLabel10)
        Me.pnlEForceLANDAVEL.Location = New System.Drawing.Point(400, 128)
        Me.pnlEForceLANDAVEL.Name = "pnlEForceLANDAVEL"
        Me.pnlEForceLANDAVEL.Size = New System.Drawing.Size(304, 176)
        Me.pnlEForceLANDAVEL.TabIndex = 357
        '
        'txtEForcePassKey
        '
        Appearance476.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEForcePassKey.Appearance = Appearance476
        Me.txtEForcePassKey.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEForcePassKey.Location = New System.Drawing.Point(80, 32)
        Me.txtEForcePassKey.Name = "txtEForcePassKey"
        Me.txtEForcePassKey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtEForcePassKey.Size = New System.Drawing.Size(216, 22)
        Me.txtEForcePassKey.TabIndex = 297
        Me.txtEForcePassKey.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel11
        '
        Appearance479.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel11.Appearance = Appearance479
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(8, 32)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel11.TabIndex = 296
        Me.UltraLabel11.Text = "PassKey:"
        '
        'txtEForceEndPoint
        '
        Appearance475.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEForceEndPoint.Appearance = Appearance475
        Me.txtEForceEndPoint.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEForceEndPoint.Location = New System.Drawing.Point(80, 8)
        Me.txtEForceEndPoint.Name = "txtEForceEndPoint"
        Me.txtEForceEndPoint.Size = New System.Drawing.Size(216, 22)
        Me.txtEForceEndPoint.TabIndex = 295
        Me.txtEForceEndPoint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel10
        '
        Appearance477.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel10.Appearance = Appearance477
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel10.TabIndex = 294
        Me.UltraLabel10.Text = "EndPoint:"
        '
        'pnlTac10
        '
        Me.pnlTac10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTac10.Controls.Add(Me.UltraLabel12)
        Me.pnlTac10.Controls.Add(Me.txtTac10Instance)
        Me.pnlTac10.Controls.Add(Me.txtTac10ServerName)
        Me.pnlTac10.Controls.Add(Me.UltraLabel16)
        Me.pnlTac10.Controls.Add(Me.UltraLabel13)
        Me.pnlTac10.Controls.Add(Me.UltraLabel14)
        Me.pnlTac10.Controls.Add(Me.txtTac10DBPassword)
        Me.pnlTac10.Controls.Add(Me.txtTac10DBUsername)
        Me.pnlTac10.Controls.Add(Me.txtTac10Database)
        Me.pnlTac10.Controls.Add(Me.UltraLabel15)
        Me.pnlTac10.Location = New System.Drawing.Point(400, 128)
        Me.pnlTac10.Name = "pnlTac10"
        Me.pnlTac10.Size = New System.Drawing.Size(304, 192)
        Me.pnlTac10.TabIndex = 360
        '
        'UltraLabel12
        '
        Appearance478.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel12.Appearance = Appearance478
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(24, 32)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel12.TabIndex = 335
        Me.UltraLabel12.Text = "Instance:"
        '
        'txtTac10Instance
        '
        Appearance474.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtTac10Instance.Appearance = Appearance474
        Me.txtTac10Instance.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTac10Instance.Location = New System.Drawing.Point(144, 32)
        Me.txtTac10Instance.Name = "txtTac10Instance"
        Me.txtTac10Instance.Size = New System.Drawing.Size(152, 22)
        Me.txtTac10Instance.TabIndex = 334
        Me.txtTac10Instance.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtTac10ServerName
        '
        Appearance514.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance514.FontData.BoldAsString = "True"
        Appearance514.FontData.Name = "Arial"
        Appearance514.FontData.SizeInPoints = 10.0!
        Appearance514.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtTac10ServerName.Appearance = Appearance514
        Me.txtTac10ServerName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTac10ServerName.Location = New System.Drawing.Point(144, 8)
        Me.txtTac10ServerName.Name = "txtTac10ServerName"
        Me.txtTac10ServerName.Size = New System.Drawing.Size(152, 22)
        Me.txtTac10ServerName.TabIndex = 333
        Me.txtTac10ServerName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel16
        '
        Appearance472.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel16.Appearance = Appearance472
        Me.UltraLabel16.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel16.Location = New System.Drawing.Point(24, 8)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel16.TabIndex = 332
        Me.UltraLabel16.Text = "Server Name:"
        '
        'UltraLabel13
        '
        Appearance473.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel13.Appearance = Appearance473
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(24, 104)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel13.TabIndex = 331
        Me.UltraLabel13.Text = "Password:"
        '
        'UltraLabel14
        '
        Appearance512.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel14.Appearance = Appearance512
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(24, 80)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel14.TabIndex = 330
        Me.UltraLabel14.Text = "Username:"
        '
        'txtTac10DBPassword
        '
        Appearance511.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtTac10DBPassword.Appearance = Appearance511
        Me.txtTac10DBPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTac10DBPassword.Location = New System.Drawing.Point(144, 104)
        Me.txtTac10DBPassword.Name = "txtTac10DBPassword"
        Me.txtTac10DBPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtTac10DBPassword.Size = New System.Drawing.Size(152, 22)
        Me.txtTac10DBPassword.TabIndex = 329
        Me.txtTac10DBPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtTac10DBUsername
        '
        Appearance513.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtTac10DBUsername.Appearance = Appearance513
        Me.txtTac10DBUsername.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTac10DBUsername.Location = New System.Drawing.Point(144, 80)
        Me.txtTac10DBUsername.Name = "txtTac10DBUsername"
        Me.txtTac10DBUsername.Size = New System.Drawing.Size(152, 22)
        Me.txtTac10DBUsername.TabIndex = 328
        Me.txtTac10DBUsername.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtTac10Database
        '
        Appearance515.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance515.FontData.BoldAsString = "True"
        Appearance515.FontData.Name = "Arial"
        Appearance515.FontData.SizeInPoints = 10.0!
        Appearance515.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtTac10Database.Appearance = Appearance515
        Me.txtTac10Database.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTac10Database.Location = New System.Drawing.Point(144, 56)
        Me.txtTac10Database.Name = "txtTac10Database"
        Me.txtTac10Database.Size = New System.Drawing.Size(152, 22)
        Me.txtTac10Database.TabIndex = 327
        Me.txtTac10Database.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel15
        '
        Appearance510.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel15.Appearance = Appearance510
        Me.UltraLabel15.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel15.Location = New System.Drawing.Point(24, 56)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel15.TabIndex = 326
        Me.UltraLabel15.Text = "Database:"
        '
        'pnlHDI
        '
        Me.pnlHDI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHDI.Controls.Add(Me.UltraLabel370)
        Me.pnlHDI.Controls.Add(Me.txtHDIEndpoint)
        Me.pnlHDI.Location = New System.Drawing.Point(400, 128)
        Me.pnlHDI.Name = "pnlHDI"
        Me.pnlHDI.Size = New System.Drawing.Size(304, 176)
        Me.pnlHDI.TabIndex = 343
        '
        'UltraLabel370
        '
        Appearance601.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel370.Appearance = Appearance601
        Me.UltraLabel370.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel370.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel370.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel370.Name = "UltraLabel370"
        Me.UltraLabel370.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel370.TabIndex = 295
        Me.UltraLabel370.Text = "Endpoint:"

    End Sub

End Class
