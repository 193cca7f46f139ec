Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart15()
        Dim Appearance313 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance314 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance315 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance316 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance317 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance318 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance319 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance320 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance321 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance322 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance323 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance324 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance325 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance326 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance327 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance328 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance329 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance330 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance331 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance332 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance333 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance334 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance335 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance336 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance337 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance338 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance339 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance340 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance341 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance342 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance343 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance344 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance345 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance346 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance347 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance348 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance349 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance350 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance351 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance352 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance353 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance354 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance355 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance356 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance357 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance358 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance359 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance360 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance361 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance362 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance363 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'UltraLabel136
        '
        Me.UltraLabel136.Text = "File Format:"
        '
        'txtCactasBookingExportToken
        '
        Appearance313.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCactasBookingExportToken.Appearance = Appearance313
        Me.txtCactasBookingExportToken.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCactasBookingExportToken.Location = New System.Drawing.Point(137, 3463)
        Me.txtCactasBookingExportToken.Name = "txtCactasBookingExportToken"
        Me.txtCactasBookingExportToken.Size = New System.Drawing.Size(191, 22)
        Me.txtCactasBookingExportToken.TabIndex = 1056
        Me.txtCactasBookingExportToken.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel130
        '
        Appearance314.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel130.Appearance = Appearance314
        Me.UltraLabel130.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel130.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel130.Location = New System.Drawing.Point(64, 3466)
        Me.UltraLabel130.Name = "UltraLabel130"
        Me.UltraLabel130.Size = New System.Drawing.Size(67, 38)
        Me.UltraLabel130.TabIndex = 1055
        Me.UltraLabel130.Text = "Booking Token:"
        '
        'chkLockdownServiceProxyUsesHttps
        '
        Appearance315.FontData.BoldAsString = "True"
        Appearance315.FontData.Name = "Arial"
        Appearance315.FontData.SizeInPoints = 10.0!
        Appearance315.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLockdownServiceProxyUsesHttps.Appearance = Appearance315
        Me.chkLockdownServiceProxyUsesHttps.BackColor = System.Drawing.Color.Transparent
        Me.chkLockdownServiceProxyUsesHttps.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkLockdownServiceProxyUsesHttps.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLockdownServiceProxyUsesHttps.Location = New System.Drawing.Point(415, 3225)
        Me.chkLockdownServiceProxyUsesHttps.Name = "chkLockdownServiceProxyUsesHttps"
        Me.chkLockdownServiceProxyUsesHttps.Size = New System.Drawing.Size(264, 20)
        Me.chkLockdownServiceProxyUsesHttps.TabIndex = 1054
        Me.chkLockdownServiceProxyUsesHttps.Text = "Uses HTTPS"
        '
        'txtLockdownProxyPort
        '
        Appearance316.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance316.ForeColor = System.Drawing.Color.Black
        Appearance316.TextHAlignAsString = "Right"
        Me.txtLockdownProxyPort.Appearance = Appearance316
        Me.txtLockdownProxyPort.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtLockdownProxyPort.CurrencyDisplay = False
        Me.txtLockdownProxyPort.DisplayZero = True
        Me.txtLockdownProxyPort.ForeColor = System.Drawing.Color.Black
        Me.txtLockdownProxyPort.Location = New System.Drawing.Point(471, 3201)
        Me.txtLockdownProxyPort.MaxValue = 65535.0R
        Me.txtLockdownProxyPort.MinValue = 0.0R
        Me.txtLockdownProxyPort.Name = "txtLockdownProxyPort"
        Me.txtLockdownProxyPort.Size = New System.Drawing.Size(209, 22)
        Me.txtLockdownProxyPort.TabIndex = 1053
        Me.txtLockdownProxyPort.Text = "60"
        Me.txtLockdownProxyPort.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtLockdownProxyPort.Value = CType(60, Long)
        '
        'UltraLabel128
        '
        Appearance317.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel128.Appearance = Appearance317
        Me.UltraLabel128.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel128.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel128.Location = New System.Drawing.Point(471, 3151)
        Me.UltraLabel128.Name = "UltraLabel128"
        Me.UltraLabel128.Size = New System.Drawing.Size(208, 16)
        Me.UltraLabel128.TabIndex = 1052
        Me.UltraLabel128.Text = "Lockdown Proxy Server"
        '
        'txtLockdownProxyEndpoint
        '
        Appearance318.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtLockdownProxyEndpoint.Appearance = Appearance318
        Me.txtLockdownProxyEndpoint.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtLockdownProxyEndpoint.Location = New System.Drawing.Point(471, 3173)
        Me.txtLockdownProxyEndpoint.Name = "txtLockdownProxyEndpoint"
        Me.txtLockdownProxyEndpoint.Size = New System.Drawing.Size(209, 22)
        Me.txtLockdownProxyEndpoint.TabIndex = 1050
        Me.txtLockdownProxyEndpoint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel125
        '
        Appearance319.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel125.Appearance = Appearance319
        Me.UltraLabel125.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel125.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel125.Location = New System.Drawing.Point(416, 3204)
        Me.UltraLabel125.Name = "UltraLabel125"
        Me.UltraLabel125.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel125.TabIndex = 1049
        Me.UltraLabel125.Text = "Port:"
        '
        'UltraLabel126
        '
        Appearance320.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel126.Appearance = Appearance320
        Me.UltraLabel126.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel126.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel126.Location = New System.Drawing.Point(416, 3176)
        Me.UltraLabel126.Name = "UltraLabel126"
        Me.UltraLabel126.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel126.TabIndex = 1048
        Me.UltraLabel126.Text = "URL:"
        '
        'UltraLabel127
        '
        Appearance321.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel127.Appearance = Appearance321
        Me.UltraLabel127.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel127.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel127.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel127.Location = New System.Drawing.Point(408, 3142)
        Me.UltraLabel127.Name = "UltraLabel127"
        Me.UltraLabel127.Size = New System.Drawing.Size(290, 111)
        Me.UltraLabel127.TabIndex = 1046
        '
        'cmbCorrecTekBillingFundID
        '
        Appearance322.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbCorrecTekBillingFundID.Appearance = Appearance322
        Me.cmbCorrecTekBillingFundID.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance323.BackColor = System.Drawing.Color.White
        Appearance323.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance323.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance323.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbCorrecTekBillingFundID.ButtonAppearance = Appearance323
        Me.cmbCorrecTekBillingFundID.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbCorrecTekBillingFundID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCorrecTekBillingFundID.Location = New System.Drawing.Point(472, 3107)
        Me.cmbCorrecTekBillingFundID.Name = "cmbCorrecTekBillingFundID"
        Me.cmbCorrecTekBillingFundID.Size = New System.Drawing.Size(211, 22)
        Me.cmbCorrecTekBillingFundID.TabIndex = 1045
        Me.cmbCorrecTekBillingFundID.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel124
        '
        Appearance324.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel124.Appearance = Appearance324
        Me.UltraLabel124.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel124.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel124.Location = New System.Drawing.Point(416, 3107)
        Me.UltraLabel124.Name = "UltraLabel124"
        Me.UltraLabel124.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel124.TabIndex = 1044
        Me.UltraLabel124.Text = "Fund:"
        '
        'UltraLabel122
        '
        Appearance325.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel122.Appearance = Appearance325
        Me.UltraLabel122.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel122.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel122.Location = New System.Drawing.Point(416, 3081)
        Me.UltraLabel122.Name = "UltraLabel122"
        Me.UltraLabel122.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel122.TabIndex = 1043
        Me.UltraLabel122.Text = "Folder:"
        '
        'cmdCorrecTekBillingFolder
        '
        Appearance326.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance326.Image = My.Resources.Resources.folder16
        Me.cmdCorrecTekBillingFolder.Appearance = Appearance326
        Me.cmdCorrecTekBillingFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdCorrecTekBillingFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdCorrecTekBillingFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCorrecTekBillingFolder.Location = New System.Drawing.Point(664, 3081)
        Me.cmdCorrecTekBillingFolder.Name = "cmdCorrecTekBillingFolder"
        Me.cmdCorrecTekBillingFolder.ShowFocusRect = False
        Me.cmdCorrecTekBillingFolder.ShowOutline = False
        Me.cmdCorrecTekBillingFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdCorrecTekBillingFolder.TabIndex = 1042
        Me.cmdCorrecTekBillingFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCorrecTekBillingFolder
        '
        Appearance327.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCorrecTekBillingFolder.Appearance = Appearance327
        Me.txtCorrecTekBillingFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCorrecTekBillingFolder.Location = New System.Drawing.Point(472, 3081)
        Me.txtCorrecTekBillingFolder.Name = "txtCorrecTekBillingFolder"
        Me.txtCorrecTekBillingFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtCorrecTekBillingFolder.TabIndex = 1041
        Me.txtCorrecTekBillingFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkCorrecTekBillingImport
        '
        Appearance328.FontData.BoldAsString = "True"
        Appearance328.FontData.Name = "Arial"
        Appearance328.FontData.SizeInPoints = 10.0!
        Appearance328.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCorrecTekBillingImport.Appearance = Appearance328
        Me.chkCorrecTekBillingImport.BackColor = System.Drawing.Color.Transparent
        Me.chkCorrecTekBillingImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCorrecTekBillingImport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCorrecTekBillingImport.Location = New System.Drawing.Point(416, 3057)
        Me.chkCorrecTekBillingImport.Name = "chkCorrecTekBillingImport"
        Me.chkCorrecTekBillingImport.Size = New System.Drawing.Size(264, 20)
        Me.chkCorrecTekBillingImport.TabIndex = 1040
        Me.chkCorrecTekBillingImport.Text = "CorrecTek Billing Import:"
        '
        'UltraLabel123
        '
        Appearance329.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel123.Appearance = Appearance329
        Me.UltraLabel123.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel123.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel123.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel123.Location = New System.Drawing.Point(408, 3054)
        Me.UltraLabel123.Name = "UltraLabel123"
        Me.UltraLabel123.Size = New System.Drawing.Size(290, 84)
        Me.UltraLabel123.TabIndex = 1039
        '
        'txtCactasExportToken
        '
        Appearance330.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCactasExportToken.Appearance = Appearance330
        Me.txtCactasExportToken.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCactasExportToken.Location = New System.Drawing.Point(119, 3433)
        Me.txtCactasExportToken.Name = "txtCactasExportToken"
        Me.txtCactasExportToken.Size = New System.Drawing.Size(209, 22)
        Me.txtCactasExportToken.TabIndex = 1038
        Me.txtCactasExportToken.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCactasExportURL
        '
        Appearance331.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCactasExportURL.Appearance = Appearance331
        Me.txtCactasExportURL.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCactasExportURL.Location = New System.Drawing.Point(119, 3405)
        Me.txtCactasExportURL.Name = "txtCactasExportURL"
        Me.txtCactasExportURL.Size = New System.Drawing.Size(209, 22)
        Me.txtCactasExportURL.TabIndex = 1037
        Me.txtCactasExportURL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCactasToken
        '
        Appearance332.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCactasToken.Appearance = Appearance332
        Me.lblCactasToken.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCactasToken.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCactasToken.Location = New System.Drawing.Point(64, 3436)
        Me.lblCactasToken.Name = "lblCactasToken"
        Me.lblCactasToken.Size = New System.Drawing.Size(56, 24)
        Me.lblCactasToken.TabIndex = 1034
        Me.lblCactasToken.Text = "Token:"
        '
        'lblCactasURL
        '
        Appearance333.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCactasURL.Appearance = Appearance333
        Me.lblCactasURL.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCactasURL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCactasURL.Location = New System.Drawing.Point(64, 3408)
        Me.lblCactasURL.Name = "lblCactasURL"
        Me.lblCactasURL.Size = New System.Drawing.Size(56, 24)
        Me.lblCactasURL.TabIndex = 1033
        Me.lblCactasURL.Text = "URL:"
        '
        'chkEnableCactasExport
        '
        Appearance334.FontData.BoldAsString = "True"
        Appearance334.FontData.Name = "Arial"
        Appearance334.FontData.SizeInPoints = 10.0!
        Appearance334.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEnableCactasExport.Appearance = Appearance334
        Me.chkEnableCactasExport.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableCactasExport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkEnableCactasExport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnableCactasExport.Location = New System.Drawing.Point(64, 3381)
        Me.chkEnableCactasExport.Name = "chkEnableCactasExport"
        Me.chkEnableCactasExport.Size = New System.Drawing.Size(264, 20)
        Me.chkEnableCactasExport.TabIndex = 1032
        Me.chkEnableCactasExport.Text = "Enable CACTAS Export:"
        '
        'lblCACTASborder
        '
        Appearance335.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCACTASborder.Appearance = Appearance335
        Me.lblCACTASborder.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCACTASborder.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.lblCACTASborder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCACTASborder.Location = New System.Drawing.Point(56, 3374)
        Me.lblCACTASborder.Name = "lblCACTASborder"
        Me.lblCACTASborder.Size = New System.Drawing.Size(290, 138)
        Me.lblCACTASborder.TabIndex = 1031
        '
        'cmdConfigureAccessToken
        '
        Appearance336.BackColor = System.Drawing.Color.White
        Appearance336.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance336.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance336.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance336.Image = My.Resources.Resources.document_certificate24
        Appearance336.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance336.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance336.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdConfigureAccessToken.Appearance = Appearance336
        Me.cmdConfigureAccessToken.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdConfigureAccessToken.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdConfigureAccessToken.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdConfigureAccessToken.Location = New System.Drawing.Point(64, 3200)
        Me.cmdConfigureAccessToken.Name = "cmdConfigureAccessToken"
        Me.cmdConfigureAccessToken.Size = New System.Drawing.Size(272, 32)
        Me.cmdConfigureAccessToken.TabIndex = 1000
        Me.cmdConfigureAccessToken.Text = "Configure Access Token"
        Me.cmdConfigureAccessToken.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblResidentExport
        '
        Appearance337.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblResidentExport.Appearance = Appearance337
        Me.lblResidentExport.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResidentExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidentExport.Location = New System.Drawing.Point(72, 562)
        Me.lblResidentExport.Name = "lblResidentExport"
        Me.lblResidentExport.Size = New System.Drawing.Size(56, 24)
        Me.lblResidentExport.TabIndex = 1030
        Me.lblResidentExport.Text = "Folder:"
        '
        'cmdResidentXMLExport
        '
        Appearance338.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance338.Image = My.Resources.Resources.folder16
        Me.cmdResidentXMLExport.Appearance = Appearance338
        Me.cmdResidentXMLExport.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdResidentXMLExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdResidentXMLExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResidentXMLExport.Location = New System.Drawing.Point(328, 562)
        Me.cmdResidentXMLExport.Name = "cmdResidentXMLExport"
        Me.cmdResidentXMLExport.ShowFocusRect = False
        Me.cmdResidentXMLExport.ShowOutline = False
        Me.cmdResidentXMLExport.Size = New System.Drawing.Size(19, 22)
        Me.cmdResidentXMLExport.TabIndex = 1029
        Me.cmdResidentXMLExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtResidentXMLExport
        '
        Appearance339.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtResidentXMLExport.Appearance = Appearance339
        Me.txtResidentXMLExport.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtResidentXMLExport.Location = New System.Drawing.Point(128, 562)
        Me.txtResidentXMLExport.Name = "txtResidentXMLExport"
        Me.txtResidentXMLExport.Size = New System.Drawing.Size(200, 22)
        Me.txtResidentXMLExport.TabIndex = 1028
        Me.txtResidentXMLExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkEnableWebsiteExports
        '
        Appearance340.FontData.BoldAsString = "True"
        Appearance340.FontData.Name = "Arial"
        Appearance340.FontData.SizeInPoints = 10.0!
        Appearance340.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEnableWebsiteExports.Appearance = Appearance340
        Me.chkEnableWebsiteExports.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableWebsiteExports.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkEnableWebsiteExports.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnableWebsiteExports.Location = New System.Drawing.Point(64, 3181)
        Me.chkEnableWebsiteExports.Name = "chkEnableWebsiteExports"
        Me.chkEnableWebsiteExports.Size = New System.Drawing.Size(264, 20)
        Me.chkEnableWebsiteExports.TabIndex = 1027
        Me.chkEnableWebsiteExports.Text = "Enable Website Exports:"
        '
        'lblBondXMLExportFolder
        '
        Appearance341.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBondXMLExportFolder.Appearance = Appearance341
        Me.lblBondXMLExportFolder.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBondXMLExportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBondXMLExportFolder.Location = New System.Drawing.Point(72, 807)
        Me.lblBondXMLExportFolder.Name = "lblBondXMLExportFolder"
        Me.lblBondXMLExportFolder.Size = New System.Drawing.Size(56, 24)
        Me.lblBondXMLExportFolder.TabIndex = 1026
        Me.lblBondXMLExportFolder.Text = "Folder:"
        '
        'cmdBondXMLExportFolder
        '
        Appearance342.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance342.Image = My.Resources.Resources.folder16
        Me.cmdBondXMLExportFolder.Appearance = Appearance342
        Me.cmdBondXMLExportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdBondXMLExportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdBondXMLExportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBondXMLExportFolder.Location = New System.Drawing.Point(328, 807)
        Me.cmdBondXMLExportFolder.Name = "cmdBondXMLExportFolder"
        Me.cmdBondXMLExportFolder.ShowFocusRect = False
        Me.cmdBondXMLExportFolder.ShowOutline = False
        Me.cmdBondXMLExportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdBondXMLExportFolder.TabIndex = 1025
        Me.cmdBondXMLExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtBondXMLExportFolder
        '
        Appearance343.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBondXMLExportFolder.Appearance = Appearance343
        Me.txtBondXMLExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBondXMLExportFolder.Location = New System.Drawing.Point(128, 807)
        Me.txtBondXMLExportFolder.Name = "txtBondXMLExportFolder"
        Me.txtBondXMLExportFolder.Size = New System.Drawing.Size(200, 22)
        Me.txtBondXMLExportFolder.TabIndex = 1024
        Me.txtBondXMLExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkXMLBondExportEnabled
        '
        Appearance344.FontData.BoldAsString = "True"
        Appearance344.FontData.Name = "Arial"
        Appearance344.FontData.SizeInPoints = 10.0!
        Appearance344.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkXMLBondExportEnabled.Appearance = Appearance344
        Me.chkXMLBondExportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkXMLBondExportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkXMLBondExportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkXMLBondExportEnabled.Location = New System.Drawing.Point(64, 785)
        Me.chkXMLBondExportEnabled.Name = "chkXMLBondExportEnabled"
        Me.chkXMLBondExportEnabled.Size = New System.Drawing.Size(264, 20)
        Me.chkXMLBondExportEnabled.TabIndex = 674
        Me.chkXMLBondExportEnabled.Text = "Bond XML Export:"
        '
        'UltraLabel120
        '
        Appearance345.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel120.Appearance = Appearance345
        Me.UltraLabel120.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel120.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel120.Location = New System.Drawing.Point(416, 679)
        Me.UltraLabel120.Name = "UltraLabel120"
        Me.UltraLabel120.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel120.TabIndex = 1022
        Me.UltraLabel120.Text = "Folder:"
        '
        'cmdWebDepositFolder
        '
        Appearance346.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance346.Image = My.Resources.Resources.folder16
        Me.cmdWebDepositFolder.Appearance = Appearance346
        Me.cmdWebDepositFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdWebDepositFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdWebDepositFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWebDepositFolder.Location = New System.Drawing.Point(672, 679)
        Me.cmdWebDepositFolder.Name = "cmdWebDepositFolder"
        Me.cmdWebDepositFolder.ShowFocusRect = False
        Me.cmdWebDepositFolder.ShowOutline = False
        Me.cmdWebDepositFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdWebDepositFolder.TabIndex = 1021
        Me.cmdWebDepositFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtWebDepositFolder
        '
        Appearance347.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtWebDepositFolder.Appearance = Appearance347
        Me.txtWebDepositFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWebDepositFolder.Location = New System.Drawing.Point(472, 679)
        Me.txtWebDepositFolder.Name = "txtWebDepositFolder"
        Me.txtWebDepositFolder.Size = New System.Drawing.Size(200, 22)
        Me.txtWebDepositFolder.TabIndex = 1020
        Me.txtWebDepositFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkWebDepositsUseService
        '
        Appearance348.FontData.BoldAsString = "True"
        Appearance348.FontData.Name = "Arial"
        Appearance348.FontData.SizeInPoints = 10.0!
        Appearance348.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWebDepositsUseService.Appearance = Appearance348
        Me.chkWebDepositsUseService.BackColor = System.Drawing.Color.Transparent
        Me.chkWebDepositsUseService.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWebDepositsUseService.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWebDepositsUseService.Location = New System.Drawing.Point(416, 659)
        Me.chkWebDepositsUseService.Name = "chkWebDepositsUseService"
        Me.chkWebDepositsUseService.Size = New System.Drawing.Size(272, 20)
        Me.chkWebDepositsUseService.TabIndex = 1019
        Me.chkWebDepositsUseService.Text = "Use Web Service Import Method"
        '
        'UltraLabel115
        '
        Appearance349.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel115.Appearance = Appearance349
        Me.UltraLabel115.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel115.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel115.Location = New System.Drawing.Point(416, 3022)
        Me.UltraLabel115.Name = "UltraLabel115"
        Me.UltraLabel115.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel115.TabIndex = 1015
        Me.UltraLabel115.Text = "Folder:"
        '
        'cmdIssueExportFolder
        '
        Appearance350.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance350.Image = My.Resources.Resources.folder16
        Me.cmdIssueExportFolder.Appearance = Appearance350
        Me.cmdIssueExportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdIssueExportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdIssueExportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIssueExportFolder.Location = New System.Drawing.Point(664, 3022)
        Me.cmdIssueExportFolder.Name = "cmdIssueExportFolder"
        Me.cmdIssueExportFolder.ShowFocusRect = False
        Me.cmdIssueExportFolder.ShowOutline = False
        Me.cmdIssueExportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdIssueExportFolder.TabIndex = 1014
        Me.cmdIssueExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtIssueExportFolder
        '
        Appearance351.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtIssueExportFolder.Appearance = Appearance351
        Me.txtIssueExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtIssueExportFolder.Location = New System.Drawing.Point(472, 3022)
        Me.txtIssueExportFolder.Name = "txtIssueExportFolder"
        Me.txtIssueExportFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtIssueExportFolder.TabIndex = 1013
        Me.txtIssueExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkIssueExport
        '
        Appearance352.FontData.BoldAsString = "True"
        Appearance352.FontData.Name = "Arial"
        Appearance352.FontData.SizeInPoints = 10.0!
        Appearance352.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkIssueExport.Appearance = Appearance352
        Me.chkIssueExport.BackColor = System.Drawing.Color.Transparent
        Me.chkIssueExport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIssueExport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIssueExport.Location = New System.Drawing.Point(416, 2998)
        Me.chkIssueExport.Name = "chkIssueExport"
        Me.chkIssueExport.Size = New System.Drawing.Size(264, 20)
        Me.chkIssueExport.TabIndex = 1012
        Me.chkIssueExport.Text = "Website Issue Export:"
        '
        'UltraLabel116
        '
        Appearance353.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel116.Appearance = Appearance353
        Me.UltraLabel116.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel116.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel116.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel116.Location = New System.Drawing.Point(408, 2995)
        Me.UltraLabel116.Name = "UltraLabel116"
        Me.UltraLabel116.Size = New System.Drawing.Size(290, 56)
        Me.UltraLabel116.TabIndex = 1011
        '
        'UltraLabel113
        '
        Appearance354.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel113.Appearance = Appearance354
        Me.UltraLabel113.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel113.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel113.Location = New System.Drawing.Point(64, 3337)
        Me.UltraLabel113.Name = "UltraLabel113"
        Me.UltraLabel113.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel113.TabIndex = 1010
        Me.UltraLabel113.Text = "Folder:"
        '
        'cmdVisitScheduleFolder
        '
        Appearance355.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance355.Image = My.Resources.Resources.folder16
        Me.cmdVisitScheduleFolder.Appearance = Appearance355
        Me.cmdVisitScheduleFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdVisitScheduleFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdVisitScheduleFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVisitScheduleFolder.Location = New System.Drawing.Point(312, 3337)
        Me.cmdVisitScheduleFolder.Name = "cmdVisitScheduleFolder"
        Me.cmdVisitScheduleFolder.ShowFocusRect = False
        Me.cmdVisitScheduleFolder.ShowOutline = False
        Me.cmdVisitScheduleFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdVisitScheduleFolder.TabIndex = 1009
        Me.cmdVisitScheduleFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtVisitScheduleFolder
        '
        Appearance356.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtVisitScheduleFolder.Appearance = Appearance356
        Me.txtVisitScheduleFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtVisitScheduleFolder.Location = New System.Drawing.Point(120, 3337)
        Me.txtVisitScheduleFolder.Name = "txtVisitScheduleFolder"
        Me.txtVisitScheduleFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtVisitScheduleFolder.TabIndex = 1008
        Me.txtVisitScheduleFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkVisitScheduleExport
        '
        Appearance357.FontData.BoldAsString = "True"
        Appearance357.FontData.Name = "Arial"
        Appearance357.FontData.SizeInPoints = 10.0!
        Appearance357.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkVisitScheduleExport.Appearance = Appearance357
        Me.chkVisitScheduleExport.BackColor = System.Drawing.Color.Transparent
        Me.chkVisitScheduleExport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkVisitScheduleExport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVisitScheduleExport.Location = New System.Drawing.Point(64, 3315)
        Me.chkVisitScheduleExport.Name = "chkVisitScheduleExport"
        Me.chkVisitScheduleExport.Size = New System.Drawing.Size(264, 20)
        Me.chkVisitScheduleExport.TabIndex = 1007
        Me.chkVisitScheduleExport.Text = "Visitation Schedule Website Upload:"
        '
        'UltraLabel114
        '
        Appearance358.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel114.Appearance = Appearance358
        Me.UltraLabel114.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel114.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel114.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel114.Location = New System.Drawing.Point(56, 3312)
        Me.UltraLabel114.Name = "UltraLabel114"
        Me.UltraLabel114.Size = New System.Drawing.Size(290, 56)
        Me.UltraLabel114.TabIndex = 1006
        '
        'UltraLabel50
        '
        Appearance359.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel50.Appearance = Appearance359
        Me.UltraLabel50.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel50.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel50.Location = New System.Drawing.Point(64, 3269)
        Me.UltraLabel50.Name = "UltraLabel50"
        Me.UltraLabel50.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel50.TabIndex = 1005
        Me.UltraLabel50.Text = "Folder:"
        '
        'cmdCalendarEventFolder
        '
        Appearance360.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance360.Image = My.Resources.Resources.folder16
        Me.cmdCalendarEventFolder.Appearance = Appearance360
        Me.cmdCalendarEventFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdCalendarEventFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cmdCalendarEventFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalendarEventFolder.Location = New System.Drawing.Point(312, 3269)
        Me.cmdCalendarEventFolder.Name = "cmdCalendarEventFolder"
        Me.cmdCalendarEventFolder.ShowFocusRect = False
        Me.cmdCalendarEventFolder.ShowOutline = False
        Me.cmdCalendarEventFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdCalendarEventFolder.TabIndex = 1004
        Me.cmdCalendarEventFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCalendarEventFolder
        '
        Appearance361.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCalendarEventFolder.Appearance = Appearance361
        Me.txtCalendarEventFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCalendarEventFolder.Location = New System.Drawing.Point(120, 3269)
        Me.txtCalendarEventFolder.Name = "txtCalendarEventFolder"
        Me.txtCalendarEventFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtCalendarEventFolder.TabIndex = 1003
        Me.txtCalendarEventFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkCalendarEventExport
        '
        Appearance362.FontData.BoldAsString = "True"
        Appearance362.FontData.Name = "Arial"
        Appearance362.FontData.SizeInPoints = 10.0!
        Appearance362.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCalendarEventExport.Appearance = Appearance362
        Me.chkCalendarEventExport.BackColor = System.Drawing.Color.Transparent
        Me.chkCalendarEventExport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCalendarEventExport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCalendarEventExport.Location = New System.Drawing.Point(64, 3247)
        Me.chkCalendarEventExport.Name = "chkCalendarEventExport"
        Me.chkCalendarEventExport.Size = New System.Drawing.Size(264, 20)
        Me.chkCalendarEventExport.TabIndex = 1002
        Me.chkCalendarEventExport.Text = "Calendar Events Website Upload:"
        '
        'UltraLabel112
        '
        Appearance363.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel112.Appearance = Appearance363
        Me.UltraLabel112.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel112.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel112.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
