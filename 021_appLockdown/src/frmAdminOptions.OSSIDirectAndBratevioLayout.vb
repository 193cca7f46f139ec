Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    <DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()

        Dim appearance154 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance156 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance157 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance158 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance163 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance169 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance170 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance171 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance172 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance173 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance174 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance175 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance176 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance177 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance178 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance179 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance180 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance181 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance182 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance183 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance184 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance185 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance186 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance187 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance188 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance189 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance190 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance191 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance192 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance193 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()

        Me.pnlILEADS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlILEADS.Controls.Add(Me.chkILEADSEnableBondingInterface)
        Me.pnlILEADS.Location = New System.Drawing.Point(400, 128)
        Me.pnlILEADS.Name = "pnlILEADS"
        Me.pnlILEADS.Size = New System.Drawing.Size(304, 176)
        Me.pnlILEADS.TabIndex = 326

        'chkILEADSEnableBondingInterface
        appearance154.FontData.BoldAsString = "True"
        appearance154.FontData.Name = "Arial"
        appearance154.FontData.SizeInPoints = 10.0!
        appearance154.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkILEADSEnableBondingInterface.Appearance = appearance154
        Me.chkILEADSEnableBondingInterface.BackColor = System.Drawing.Color.Transparent
        Me.chkILEADSEnableBondingInterface.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkILEADSEnableBondingInterface.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkILEADSEnableBondingInterface.Location = New System.Drawing.Point(8, 24)
        Me.chkILEADSEnableBondingInterface.Name = "chkILEADSEnableBondingInterface"
        Me.chkILEADSEnableBondingInterface.Size = New System.Drawing.Size(272, 20)
        Me.chkILEADSEnableBondingInterface.TabIndex = 320
        Me.chkILEADSEnableBondingInterface.Text = "Enable ILEADS Bonding Interface"
        'pnlOSSIWithBilling
        Me.pnlOSSIWithBilling.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOSSIWithBilling.Controls.Add(Me.cmbOSSIBillingFund)
        Me.pnlOSSIWithBilling.Controls.Add(Me.UltraLabel289)
        Me.pnlOSSIWithBilling.Location = New System.Drawing.Point(400, 128)
        Me.pnlOSSIWithBilling.Name = "pnlOSSIWithBilling"
        Me.pnlOSSIWithBilling.Size = New System.Drawing.Size(304, 200)
        Me.pnlOSSIWithBilling.TabIndex = 328

        'cmbOSSIBillingFund
        appearance156.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbOSSIBillingFund.Appearance = appearance156
        Me.cmbOSSIBillingFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        appearance157.BackColor = System.Drawing.Color.White
        appearance157.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        appearance157.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance157.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbOSSIBillingFund.ButtonAppearance = appearance157
        Me.cmbOSSIBillingFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbOSSIBillingFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOSSIBillingFund.Location = New System.Drawing.Point(116, 16)
        Me.cmbOSSIBillingFund.Name = "cmbOSSIBillingFund"
        Me.cmbOSSIBillingFund.Size = New System.Drawing.Size(176, 22)
        Me.cmbOSSIBillingFund.TabIndex = 221
        Me.cmbOSSIBillingFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel289
        appearance158.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel289.Appearance = appearance158
        Me.UltraLabel289.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel289.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel289.Location = New System.Drawing.Point(8, 16)
        Me.UltraLabel289.Name = "UltraLabel289"
        Me.UltraLabel289.Size = New System.Drawing.Size(105, 24)
        Me.UltraLabel289.TabIndex = 220
        Me.UltraLabel289.Text = "OSSI Fee Fund:"
        'pnlWITSOptions
        Me.pnlWITSOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWITSOptions.Controls.Add(Me.chkWITSExpandedBalance)
        Me.pnlWITSOptions.Controls.Add(Me.txtWITSImportCode)
        Me.pnlWITSOptions.Controls.Add(Me.UltraLabel253)
        Me.pnlWITSOptions.Controls.Add(Me.nmWITSForceBalance)
        Me.pnlWITSOptions.Controls.Add(Me.UltraLabel153)
        Me.pnlWITSOptions.Controls.Add(Me.UltraLabel152)
        Me.pnlWITSOptions.Location = New System.Drawing.Point(400, 128)
        Me.pnlWITSOptions.Name = "pnlWITSOptions"
        Me.pnlWITSOptions.Size = New System.Drawing.Size(304, 176)
        Me.pnlWITSOptions.TabIndex = 312

        'chkWITSExpandedBalance
        appearance159.FontData.BoldAsString = "True"
        appearance159.FontData.Name = "Arial"
        appearance159.FontData.SizeInPoints = 10.0!
        appearance159.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWITSExpandedBalance.Appearance = appearance159
        Me.chkWITSExpandedBalance.BackColor = System.Drawing.Color.Transparent
        Me.chkWITSExpandedBalance.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWITSExpandedBalance.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWITSExpandedBalance.Location = New System.Drawing.Point(8, 80)
        Me.chkWITSExpandedBalance.Name = "chkWITSExpandedBalance"
        Me.chkWITSExpandedBalance.Size = New System.Drawing.Size(280, 20)
        Me.chkWITSExpandedBalance.TabIndex = 320
        Me.chkWITSExpandedBalance.Text = "Expanded Balance (No Location 4):"
        'txtWITSImportCode
        appearance160.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtWITSImportCode.Appearance = appearance160
        Me.txtWITSImportCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWITSImportCode.Location = New System.Drawing.Point(224, 48)
        Me.txtWITSImportCode.MaxLength = 3
        Me.txtWITSImportCode.Name = "txtWITSImportCode"
        Me.txtWITSImportCode.Size = New System.Drawing.Size(48, 22)
        Me.txtWITSImportCode.TabIndex = 297
        Me.txtWITSImportCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel253
        appearance161.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel253.Appearance = appearance161
        Me.UltraLabel253.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel253.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel253.Location = New System.Drawing.Point(8, 48)
        Me.UltraLabel253.Name = "UltraLabel253"
        Me.UltraLabel253.Size = New System.Drawing.Size(200, 24)
        Me.UltraLabel253.TabIndex = 296
        Me.UltraLabel253.Text = "WITS Facility Code:"
        'nmWITSForceBalance
        appearance162.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        appearance162.ForeColor = System.Drawing.Color.Black
        appearance162.TextHAlignAsString = "Right"
        Me.nmWITSForceBalance.Appearance = appearance162
        Me.nmWITSForceBalance.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmWITSForceBalance.CurrencyDisplay = True
        Me.nmWITSForceBalance.DisplayZero = False
        Me.nmWITSForceBalance.ForeColor = System.Drawing.Color.Black
        Me.nmWITSForceBalance.Location = New System.Drawing.Point(224, 8)
        Me.nmWITSForceBalance.MaxValue = 1000000.0R
        Me.nmWITSForceBalance.MinValue = 0R
        Me.nmWITSForceBalance.Name = "nmWITSForceBalance"
        Me.nmWITSForceBalance.Size = New System.Drawing.Size(72, 22)
        Me.nmWITSForceBalance.TabIndex = 224
        Me.nmWITSForceBalance.Text = "$0.00"
        Me.nmWITSForceBalance.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmWITSForceBalance.Value = CType(0, Long)
        'UltraLabel153
        appearance163.ForeColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.UltraLabel153.Appearance = appearance163
        Me.UltraLabel153.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel153.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel153.Location = New System.Drawing.Point(24, 24)
        Me.UltraLabel153.Name = "UltraLabel153"
        Me.UltraLabel153.Size = New System.Drawing.Size(264, 24)
        Me.UltraLabel153.TabIndex = 295
        Me.UltraLabel153.Text = "(Set to zero for normal import.)"
        'UltraLabel152
        appearance164.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel152.Appearance = appearance164
        Me.UltraLabel152.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel152.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel152.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel152.Name = "UltraLabel152"
        Me.UltraLabel152.Size = New System.Drawing.Size(200, 24)
        Me.UltraLabel152.TabIndex = 294
        Me.UltraLabel152.Text = "Force incoming balances to:"
        'pnlJailManagement2k
        Me.pnlJailManagement2k.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlJailManagement2k.Controls.Add(Me.txtJailManagement2kFacilityID)
        Me.pnlJailManagement2k.Controls.Add(Me.UltraLabel298)
        Me.pnlJailManagement2k.Location = New System.Drawing.Point(400, 128)
        Me.pnlJailManagement2k.Name = "pnlJailManagement2k"
        Me.pnlJailManagement2k.Size = New System.Drawing.Size(304, 200)
        Me.pnlJailManagement2k.TabIndex = 329

        'txtJailManagement2kFacilityID
        appearance165.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtJailManagement2kFacilityID.Appearance = appearance165
        Me.txtJailManagement2kFacilityID.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtJailManagement2kFacilityID.Location = New System.Drawing.Point(132, 12)
        Me.txtJailManagement2kFacilityID.Name = "txtJailManagement2kFacilityID"
        Me.txtJailManagement2kFacilityID.Size = New System.Drawing.Size(152, 22)
        Me.txtJailManagement2kFacilityID.TabIndex = 321
        Me.txtJailManagement2kFacilityID.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel298
        appearance166.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel298.Appearance = appearance166
        Me.UltraLabel298.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel298.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel298.Location = New System.Drawing.Point(16, 12)
        Me.UltraLabel298.Name = "UltraLabel298"
        Me.UltraLabel298.Size = New System.Drawing.Size(116, 22)
        Me.UltraLabel298.TabIndex = 320
        Me.UltraLabel298.Text = "Facility ID:"
        'pnlEmergitech
        Me.pnlEmergitech.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEmergitech.Controls.Add(Me.chkEmergitechRefID)
        Me.pnlEmergitech.Location = New System.Drawing.Point(400, 128)
        Me.pnlEmergitech.Name = "pnlEmergitech"
        Me.pnlEmergitech.Size = New System.Drawing.Size(304, 176)
        Me.pnlEmergitech.TabIndex = 330

        'chkEmergitechRefID
        appearance167.FontData.BoldAsString = "True"
        appearance167.FontData.Name = "Arial"
        appearance167.FontData.SizeInPoints = 10.0!
        appearance167.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEmergitechRefID.Appearance = appearance167
        Me.chkEmergitechRefID.BackColor = System.Drawing.Color.Transparent
        Me.chkEmergitechRefID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkEmergitechRefID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEmergitechRefID.Location = New System.Drawing.Point(32, 16)
        Me.chkEmergitechRefID.Name = "chkEmergitechRefID"
        Me.chkEmergitechRefID.Size = New System.Drawing.Size(248, 20)
        Me.chkEmergitechRefID.TabIndex = 307
        Me.chkEmergitechRefID.Text = "Reference ID:"
        'pnlVisionAirOptions
        Me.pnlVisionAirOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlVisionAirOptions.Controls.Add(Me.chkVisionAirStripJCA)
        Me.pnlVisionAirOptions.Location = New System.Drawing.Point(400, 128)
        Me.pnlVisionAirOptions.Name = "pnlVisionAirOptions"
        Me.pnlVisionAirOptions.Size = New System.Drawing.Size(304, 176)
        Me.pnlVisionAirOptions.TabIndex = 322
        Me.pnlVisionAirOptions.Visible = False

        'chkVisionAirStripJCA
        appearance168.FontData.BoldAsString = "True"
        appearance168.FontData.Name = "Arial"
        appearance168.FontData.SizeInPoints = 10.0!
        appearance168.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkVisionAirStripJCA.Appearance = appearance168
        Me.chkVisionAirStripJCA.BackColor = System.Drawing.Color.Transparent
        Me.chkVisionAirStripJCA.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkVisionAirStripJCA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVisionAirStripJCA.Location = New System.Drawing.Point(32, 16)
        Me.chkVisionAirStripJCA.Name = "chkVisionAirStripJCA"
        Me.chkVisionAirStripJCA.Size = New System.Drawing.Size(248, 20)
        Me.chkVisionAirStripJCA.TabIndex = 307
        Me.chkVisionAirStripJCA.Text = "Strip ""JCA"""
        'pnlSmartOptions
        Me.pnlSmartOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSmartOptions.Controls.Add(Me.chkSmartRefID)
        Me.pnlSmartOptions.Location = New System.Drawing.Point(400, 128)
        Me.pnlSmartOptions.Name = "pnlSmartOptions"
        Me.pnlSmartOptions.Size = New System.Drawing.Size(304, 176)
        Me.pnlSmartOptions.TabIndex = 310

        'chkSmartRefID
        appearance169.FontData.BoldAsString = "True"
        appearance169.FontData.Name = "Arial"
        appearance169.FontData.SizeInPoints = 10.0!
        appearance169.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSmartRefID.Appearance = appearance169
        Me.chkSmartRefID.BackColor = System.Drawing.Color.Transparent
        Me.chkSmartRefID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSmartRefID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSmartRefID.Location = New System.Drawing.Point(32, 16)
        Me.chkSmartRefID.Name = "chkSmartRefID"
        Me.chkSmartRefID.Size = New System.Drawing.Size(248, 20)
        Me.chkSmartRefID.TabIndex = 307
        Me.chkSmartRefID.Text = "Reference ID:"
        'pnlOSSIDirect
        Me.pnlOSSIDirect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOSSIDirect.Controls.Add(Me.txtOSSIDirectDatabase)
        Me.pnlOSSIDirect.Controls.Add(Me.UltraLabel311)
        Me.pnlOSSIDirect.Controls.Add(Me.UltraLabel312)
        Me.pnlOSSIDirect.Controls.Add(Me.UltraLabel313)
        Me.pnlOSSIDirect.Controls.Add(Me.txtOSSIDirectUsername)
        Me.pnlOSSIDirect.Controls.Add(Me.txtOSSIDirectPassword)
        Me.pnlOSSIDirect.Controls.Add(Me.txtOSSIDirectServer)
        Me.pnlOSSIDirect.Controls.Add(Me.UltraLabel314)
        Me.pnlOSSIDirect.Controls.Add(Me.chkOSSIDirectBondingEnabled)
        Me.pnlOSSIDirect.Location = New System.Drawing.Point(400, 128)
        Me.pnlOSSIDirect.Name = "pnlOSSIDirect"
        Me.pnlOSSIDirect.Size = New System.Drawing.Size(304, 200)
        Me.pnlOSSIDirect.TabIndex = 335

        'txtOSSIDirectDatabase
        appearance170.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtOSSIDirectDatabase.Appearance = appearance170
        Me.txtOSSIDirectDatabase.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtOSSIDirectDatabase.Location = New System.Drawing.Point(132, 84)
        Me.txtOSSIDirectDatabase.Name = "txtOSSIDirectDatabase"
        Me.txtOSSIDirectDatabase.Size = New System.Drawing.Size(152, 22)
        Me.txtOSSIDirectDatabase.TabIndex = 324
        'UltraLabel311
        appearance171.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel311.Appearance = appearance171
        Me.UltraLabel311.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel311.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel311.Location = New System.Drawing.Point(16, 84)
        Me.UltraLabel311.Name = "UltraLabel311"
        Me.UltraLabel311.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel311.TabIndex = 326
        Me.UltraLabel311.Text = "Database:"
        'UltraLabel312
        appearance172.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel312.Appearance = appearance172
        Me.UltraLabel312.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel312.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel312.Location = New System.Drawing.Point(16, 60)
        Me.UltraLabel312.Name = "UltraLabel312"
        Me.UltraLabel312.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel312.TabIndex = 325
        Me.UltraLabel312.Text = "Password:"
        'UltraLabel313
        appearance173.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel313.Appearance = appearance173
        Me.UltraLabel313.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel313.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel313.Location = New System.Drawing.Point(16, 36)
        Me.UltraLabel313.Name = "UltraLabel313"
        Me.UltraLabel313.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel313.TabIndex = 324
        Me.UltraLabel313.Text = "Username:"
        'txtOSSIDirectUsername
        appearance174.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtOSSIDirectUsername.Appearance = appearance174
        Me.txtOSSIDirectUsername.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtOSSIDirectUsername.Location = New System.Drawing.Point(132, 36)
        Me.txtOSSIDirectUsername.Name = "txtOSSIDirectUsername"
        Me.txtOSSIDirectUsername.Size = New System.Drawing.Size(152, 22)
        Me.txtOSSIDirectUsername.TabIndex = 322
        Me.txtOSSIDirectUsername.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtOSSIDirectPassword
        appearance175.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtOSSIDirectPassword.Appearance = appearance175
        Me.txtOSSIDirectPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtOSSIDirectPassword.Location = New System.Drawing.Point(132, 60)
        Me.txtOSSIDirectPassword.Name = "txtOSSIDirectPassword"
        Me.txtOSSIDirectPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOSSIDirectPassword.Size = New System.Drawing.Size(152, 22)
        Me.txtOSSIDirectPassword.TabIndex = 323
        Me.txtOSSIDirectPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtOSSIDirectServer
        appearance176.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtOSSIDirectServer.Appearance = appearance176
        Me.txtOSSIDirectServer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtOSSIDirectServer.Location = New System.Drawing.Point(132, 12)
        Me.txtOSSIDirectServer.Name = "txtOSSIDirectServer"
        Me.txtOSSIDirectServer.Size = New System.Drawing.Size(152, 22)
        Me.txtOSSIDirectServer.TabIndex = 321
        Me.txtOSSIDirectServer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel314
        appearance177.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel314.Appearance = appearance177
        Me.UltraLabel314.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel314.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel314.Location = New System.Drawing.Point(16, 12)
        Me.UltraLabel314.Name = "UltraLabel314"
        Me.UltraLabel314.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel314.TabIndex = 320
        Me.UltraLabel314.Text = "Server Name:"
        'chkOSSIDirectBondingEnabled
        appearance178.FontData.BoldAsString = "True"
        appearance178.FontData.Name = "Arial"
        appearance178.FontData.SizeInPoints = 10.0!
        appearance178.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkOSSIDirectBondingEnabled.Appearance = appearance178
        Me.chkOSSIDirectBondingEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkOSSIDirectBondingEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkOSSIDirectBondingEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOSSIDirectBondingEnabled.Location = New System.Drawing.Point(16, 112)
        Me.chkOSSIDirectBondingEnabled.Name = "chkOSSIDirectBondingEnabled"
        Me.chkOSSIDirectBondingEnabled.Size = New System.Drawing.Size(268, 20)
        Me.chkOSSIDirectBondingEnabled.TabIndex = 406
        Me.chkOSSIDirectBondingEnabled.Text = "Enable Bond Import:"
        'pnlBratevioDirect
        Me.pnlBratevioDirect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBratevioDirect.Controls.Add(Me.UltraLabel315)
        Me.pnlBratevioDirect.Controls.Add(Me.txtBratevioDirectFacilityCode)
        Me.pnlBratevioDirect.Controls.Add(Me.UltraLabel316)
        Me.pnlBratevioDirect.Controls.Add(Me.UltraLabel317)
        Me.pnlBratevioDirect.Controls.Add(Me.txtBratevioDirectUser)
        Me.pnlBratevioDirect.Controls.Add(Me.txtBratevioDirectPassword)
        Me.pnlBratevioDirect.Controls.Add(Me.txtBratevioDirectServer)
        Me.pnlBratevioDirect.Controls.Add(Me.UltraLabel318)
        Me.pnlBratevioDirect.Location = New System.Drawing.Point(400, 128)
        Me.pnlBratevioDirect.Name = "pnlBratevioDirect"
        Me.pnlBratevioDirect.Size = New System.Drawing.Size(304, 200)
        Me.pnlBratevioDirect.TabIndex = 337

        'UltraLabel315
        appearance179.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel315.Appearance = appearance179
        Me.UltraLabel315.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel315.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel315.Location = New System.Drawing.Point(16, 84)
        Me.UltraLabel315.Name = "UltraLabel315"
        Me.UltraLabel315.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel315.TabIndex = 327
        Me.UltraLabel315.Text = "Facility Code:"
        'txtBratevioDirectFacilityCode
        appearance180.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBratevioDirectFacilityCode.Appearance = appearance180
        Me.txtBratevioDirectFacilityCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBratevioDirectFacilityCode.Location = New System.Drawing.Point(133, 84)
        Me.txtBratevioDirectFacilityCode.Name = "txtBratevioDirectFacilityCode"
        Me.txtBratevioDirectFacilityCode.Size = New System.Drawing.Size(152, 22)
        Me.txtBratevioDirectFacilityCode.TabIndex = 326
        Me.txtBratevioDirectFacilityCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel316
        appearance181.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel316.Appearance = appearance181
        Me.UltraLabel316.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel316.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel316.Location = New System.Drawing.Point(16, 60)
        Me.UltraLabel316.Name = "UltraLabel316"
        Me.UltraLabel316.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel316.TabIndex = 325
        Me.UltraLabel316.Text = "Password:"
        'UltraLabel317
        appearance182.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel317.Appearance = appearance182
        Me.UltraLabel317.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel317.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel317.Location = New System.Drawing.Point(16, 36)
        Me.UltraLabel317.Name = "UltraLabel317"
        Me.UltraLabel317.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel317.TabIndex = 324
        Me.UltraLabel317.Text = "Username:"
        'txtBratevioDirectUser
        appearance183.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBratevioDirectUser.Appearance = appearance183
        Me.txtBratevioDirectUser.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBratevioDirectUser.Location = New System.Drawing.Point(132, 36)
        Me.txtBratevioDirectUser.Name = "txtBratevioDirectUser"
        Me.txtBratevioDirectUser.Size = New System.Drawing.Size(152, 22)
        Me.txtBratevioDirectUser.TabIndex = 322
        Me.txtBratevioDirectUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtBratevioDirectPassword
        appearance184.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBratevioDirectPassword.Appearance = appearance184
        Me.txtBratevioDirectPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBratevioDirectPassword.Location = New System.Drawing.Point(132, 60)
        Me.txtBratevioDirectPassword.Name = "txtBratevioDirectPassword"
        Me.txtBratevioDirectPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtBratevioDirectPassword.Size = New System.Drawing.Size(152, 22)
        Me.txtBratevioDirectPassword.TabIndex = 323
        Me.txtBratevioDirectPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtBratevioDirectServer
        appearance185.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBratevioDirectServer.Appearance = appearance185
        Me.txtBratevioDirectServer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBratevioDirectServer.Location = New System.Drawing.Point(132, 12)
        Me.txtBratevioDirectServer.Name = "txtBratevioDirectServer"
        Me.txtBratevioDirectServer.Size = New System.Drawing.Size(152, 22)
        Me.txtBratevioDirectServer.TabIndex = 321
        Me.txtBratevioDirectServer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel318
        appearance186.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel318.Appearance = appearance186
        Me.UltraLabel318.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel318.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel318.Location = New System.Drawing.Point(16, 12)
        Me.UltraLabel318.Name = "UltraLabel318"
        Me.UltraLabel318.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel318.TabIndex = 320
        Me.UltraLabel318.Text = "Server Name:"
        'pnlSouthernSoftware
        Me.pnlSouthernSoftware.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSouthernSoftware.Controls.Add(Me.chkSouthernSoftwareUseInmateNumber)
        Me.pnlSouthernSoftware.Controls.Add(Me.chkSouthernSoftwarePinImport)
        Me.pnlSouthernSoftware.Location = New System.Drawing.Point(400, 128)
        Me.pnlSouthernSoftware.Name = "pnlSouthernSoftware"
        Me.pnlSouthernSoftware.Size = New System.Drawing.Size(304, 176)
        Me.pnlSouthernSoftware.TabIndex = 338

        'chkSouthernSoftwareUseInmateNumber
        appearance187.FontData.BoldAsString = "True"
        appearance187.FontData.Name = "Arial"
        appearance187.FontData.SizeInPoints = 10.0!
        appearance187.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSouthernSoftwareUseInmateNumber.Appearance = appearance187
        Me.chkSouthernSoftwareUseInmateNumber.BackColor = System.Drawing.Color.Transparent
        Me.chkSouthernSoftwareUseInmateNumber.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSouthernSoftwareUseInmateNumber.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSouthernSoftwareUseInmateNumber.Location = New System.Drawing.Point(16, 32)
        Me.chkSouthernSoftwareUseInmateNumber.Name = "chkSouthernSoftwareUseInmateNumber"
        Me.chkSouthernSoftwareUseInmateNumber.Size = New System.Drawing.Size(240, 20)
        Me.chkSouthernSoftwareUseInmateNumber.TabIndex = 321
        Me.chkSouthernSoftwareUseInmateNumber.Text = "User Inmate Number:"
        'chkSouthernSoftwarePinImport
        appearance188.FontData.BoldAsString = "True"
        appearance188.FontData.Name = "Arial"
        appearance188.FontData.SizeInPoints = 10.0!
        appearance188.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSouthernSoftwarePinImport.Appearance = appearance188
        Me.chkSouthernSoftwarePinImport.BackColor = System.Drawing.Color.Transparent
        Me.chkSouthernSoftwarePinImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSouthernSoftwarePinImport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSouthernSoftwarePinImport.Location = New System.Drawing.Point(16, 8)
        Me.chkSouthernSoftwarePinImport.Name = "chkSouthernSoftwarePinImport"
        Me.chkSouthernSoftwarePinImport.Size = New System.Drawing.Size(240, 20)
        Me.chkSouthernSoftwarePinImport.TabIndex = 320
        Me.chkSouthernSoftwarePinImport.Text = "Auto Generate Pin:"
        'pnlSmartCop
        Me.pnlSmartCop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSmartCop.Controls.Add(Me.chkSmartCopEnableBonding)
        Me.pnlSmartCop.Location = New System.Drawing.Point(400, 128)
        Me.pnlSmartCop.Name = "pnlSmartCop"
        Me.pnlSmartCop.Size = New System.Drawing.Size(304, 176)
        Me.pnlSmartCop.TabIndex = 333

        'chkSmartCopEnableBonding
        appearance189.FontData.BoldAsString = "True"
        appearance189.FontData.Name = "Arial"
        appearance189.FontData.SizeInPoints = 10.0!
        appearance189.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSmartCopEnableBonding.Appearance = appearance189
        Me.chkSmartCopEnableBonding.BackColor = System.Drawing.Color.Transparent
        Me.chkSmartCopEnableBonding.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSmartCopEnableBonding.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSmartCopEnableBonding.Location = New System.Drawing.Point(32, 16)
        Me.chkSmartCopEnableBonding.Name = "chkSmartCopEnableBonding"
        Me.chkSmartCopEnableBonding.Size = New System.Drawing.Size(248, 20)
        Me.chkSmartCopEnableBonding.TabIndex = 307
        Me.chkSmartCopEnableBonding.Text = "Enable Bonding:"
        'pnlZuercherWS
        Me.pnlZuercherWS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlZuercherWS.Controls.Add(Me.txtZuercherWSUser)
        Me.pnlZuercherWS.Controls.Add(Me.UltraLabel334)
        Me.pnlZuercherWS.Controls.Add(Me.txtZuercherWSPass)
        Me.pnlZuercherWS.Controls.Add(Me.UltraLabel335)
        Me.pnlZuercherWS.Controls.Add(Me.txtZuercherWSEndpoint)
        Me.pnlZuercherWS.Controls.Add(Me.UltraLabel336)
        Me.pnlZuercherWS.Location = New System.Drawing.Point(400, 128)
        Me.pnlZuercherWS.Name = "pnlZuercherWS"
        Me.pnlZuercherWS.Size = New System.Drawing.Size(304, 192)
        Me.pnlZuercherWS.TabIndex = 341

        'txtZuercherWSUser
        appearance190.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtZuercherWSUser.Appearance = appearance190
        Me.txtZuercherWSUser.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtZuercherWSUser.Location = New System.Drawing.Point(120, 40)
        Me.txtZuercherWSUser.Name = "txtZuercherWSUser"
        Me.txtZuercherWSUser.Size = New System.Drawing.Size(164, 22)
        Me.txtZuercherWSUser.TabIndex = 325
        Me.txtZuercherWSUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel334
        appearance191.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel334.Appearance = appearance191
        Me.UltraLabel334.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel334.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel334.Location = New System.Drawing.Point(16, 40)
        Me.UltraLabel334.Name = "UltraLabel334"
        Me.UltraLabel334.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel334.TabIndex = 324
        Me.UltraLabel334.Text = "User Name:"
        'txtZuercherWSPass
        appearance192.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtZuercherWSPass.Appearance = appearance192
        Me.txtZuercherWSPass.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtZuercherWSPass.Location = New System.Drawing.Point(120, 68)
        Me.txtZuercherWSPass.Name = "txtZuercherWSPass"
        Me.txtZuercherWSPass.Size = New System.Drawing.Size(164, 22)
        Me.txtZuercherWSPass.TabIndex = 323
        Me.txtZuercherWSPass.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel335
        appearance193.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel335.Appearance = appearance193
        Me.UltraLabel335.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel335.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel335.Location = New System.Drawing.Point(17, 68)
        Me.UltraLabel335.Name = "UltraLabel335"
        Me.UltraLabel335.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel335.TabIndex = 322
        Me.UltraLabel335.Text = "Password:"
        'txtZuercherWSEndpoint
        appearance84.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtZuercherWSEndpoint.Appearance = appearance84
        Me.txtZuercherWSEndpoint.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtZuercherWSEndpoint.Location = New System.Drawing.Point(120, 12)
        Me.txtZuercherWSEndpoint.Name = "txtZuercherWSEndpoint"
        Me.txtZuercherWSEndpoint.Size = New System.Drawing.Size(164, 22)
        Me.txtZuercherWSEndpoint.TabIndex = 321
        Me.txtZuercherWSEndpoint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel336
        appearance85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel336.Appearance = appearance85
        Me.UltraLabel336.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel336.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel336.Location = New System.Drawing.Point(16, 12)
        Me.UltraLabel336.Name = "UltraLabel336"
        Me.UltraLabel336.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel336.TabIndex = 320
        Me.UltraLabel336.Text = "Endpoint:"
        'pnlICONJMS
        Me.pnlICONJMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlICONJMS.Controls.Add(Me.chkICONUseInmateNumber)
        Me.pnlICONJMS.Controls.Add(Me.chkICONUseLocalID)
        Me.pnlICONJMS.Location = New System.Drawing.Point(400, 128)
        Me.pnlICONJMS.Name = "pnlICONJMS"
        Me.pnlICONJMS.Size = New System.Drawing.Size(304, 176)
        Me.pnlICONJMS.TabIndex = 335

        'chkICONUseInmateNumber
        appearance86.FontData.BoldAsString = "True"
        appearance86.FontData.Name = "Arial"
        appearance86.FontData.SizeInPoints = 10.0!
        appearance86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkICONUseInmateNumber.Appearance = appearance86
        Me.chkICONUseInmateNumber.BackColor = System.Drawing.Color.Transparent
        Me.chkICONUseInmateNumber.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkICONUseInmateNumber.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkICONUseInmateNumber.Location = New System.Drawing.Point(16, 32)
        Me.chkICONUseInmateNumber.Name = "chkICONUseInmateNumber"
        Me.chkICONUseInmateNumber.Size = New System.Drawing.Size(240, 20)
        Me.chkICONUseInmateNumber.TabIndex = 321
        Me.chkICONUseInmateNumber.Text = "Use Inmate Number:"
        'chkICONUseLocalID
        appearance87.FontData.BoldAsString = "True"
        appearance87.FontData.Name = "Arial"
        appearance87.FontData.SizeInPoints = 10.0!
        appearance87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkICONUseLocalID.Appearance = appearance87
        Me.chkICONUseLocalID.BackColor = System.Drawing.Color.Transparent
        Me.chkICONUseLocalID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkICONUseLocalID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkICONUseLocalID.Location = New System.Drawing.Point(16, 8)
        Me.chkICONUseLocalID.Name = "chkICONUseLocalID"
        Me.chkICONUseLocalID.Size = New System.Drawing.Size(240, 20)
        Me.chkICONUseLocalID.TabIndex = 320
        Me.chkICONUseLocalID.Text = "Use Local ID:"
        'pnlPoliceCentral2
        Me.pnlPoliceCentral2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPoliceCentral2.Controls.Add(Me.chkNewPoliceCentral2Format)
        Me.pnlPoliceCentral2.Controls.Add(Me.chkPoliceCentral2NoBalanceRelease)
        Me.pnlPoliceCentral2.Location = New System.Drawing.Point(400, 128)
        Me.pnlPoliceCentral2.Name = "pnlPoliceCentral2"
        Me.pnlPoliceCentral2.Size = New System.Drawing.Size(304, 176)
        Me.pnlPoliceCentral2.TabIndex = 344

        'chkNewPoliceCentral2Format
        appearance88.FontData.BoldAsString = "True"
        appearance88.FontData.Name = "Arial"
        appearance88.FontData.SizeInPoints = 10.0!
        appearance88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkNewPoliceCentral2Format.Appearance = appearance88
        Me.chkNewPoliceCentral2Format.BackColor = System.Drawing.Color.Transparent
        Me.chkNewPoliceCentral2Format.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNewPoliceCentral2Format.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNewPoliceCentral2Format.Location = New System.Drawing.Point(134, 48)
        Me.chkNewPoliceCentral2Format.Name = "chkNewPoliceCentral2Format"
        Me.chkNewPoliceCentral2Format.Size = New System.Drawing.Size(146, 20)
        Me.chkNewPoliceCentral2Format.TabIndex = 306
        Me.chkNewPoliceCentral2Format.TabStop = False
        Me.chkNewPoliceCentral2Format.Text = "New Format:"
        'chkPoliceCentral2NoBalanceRelease
        appearance89.FontData.BoldAsString = "True"
        appearance89.FontData.Name = "Arial"
        appearance89.FontData.SizeInPoints = 10.0!
        appearance89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPoliceCentral2NoBalanceRelease.Appearance = appearance89
        Me.chkPoliceCentral2NoBalanceRelease.BackColor = System.Drawing.Color.Transparent
        Me.chkPoliceCentral2NoBalanceRelease.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPoliceCentral2NoBalanceRelease.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPoliceCentral2NoBalanceRelease.Location = New System.Drawing.Point(24, 16)
        Me.chkPoliceCentral2NoBalanceRelease.Name = "chkPoliceCentral2NoBalanceRelease"
        Me.chkPoliceCentral2NoBalanceRelease.Size = New System.Drawing.Size(256, 20)
        Me.chkPoliceCentral2NoBalanceRelease.TabIndex = 305
        Me.chkPoliceCentral2NoBalanceRelease.Text = "No Balance Check on Release:"
        'pnlDSIEvolutionDirect
        Me.pnlDSIEvolutionDirect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

End Class
