Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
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
        '
        'pnlDSIEvolutionDirect
        '
        Me.pnlDSIEvolutionDirect.Controls.Add(Me.chkDSIOMSIgnoreTempRelease)
        Me.pnlDSIEvolutionDirect.Controls.Add(Me.chkDSIOMSUseExcludeExternal)
        Me.pnlDSIEvolutionDirect.Controls.Add(Me.txtDSIEvolutionDatabase)
        Me.pnlDSIEvolutionDirect.Controls.Add(Me.lblDSIEvolutionDatabase)
        Me.pnlDSIEvolutionDirect.Controls.Add(Me.lblDSIEvolutionPassword)
        Me.pnlDSIEvolutionDirect.Controls.Add(Me.lblDSIEvolutionUsername)
        Me.pnlDSIEvolutionDirect.Controls.Add(Me.txtDSIEvolutionUsername)
        Me.pnlDSIEvolutionDirect.Controls.Add(Me.txtDSIEvolutionPassword)
        Me.pnlDSIEvolutionDirect.Controls.Add(Me.txtDSIEvolutionServerName)
        Me.pnlDSIEvolutionDirect.Controls.Add(Me.lblDSIEvolutionServer)
        Me.pnlDSIEvolutionDirect.Controls.Add(Me.chkDSIEvolutionUseBookingID)
        Me.pnlDSIEvolutionDirect.Location = New System.Drawing.Point(400, 128)
        Me.pnlDSIEvolutionDirect.Name = "pnlDSIEvolutionDirect"
        Me.pnlDSIEvolutionDirect.Size = New System.Drawing.Size(304, 200)
        Me.pnlDSIEvolutionDirect.TabIndex = 332
        '
        'chkDSIOMSIgnoreTempRelease
        '
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 10.0!
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDSIOMSIgnoreTempRelease.Appearance = Appearance1
        Me.chkDSIOMSIgnoreTempRelease.BackColor = System.Drawing.Color.Transparent
        Me.chkDSIOMSIgnoreTempRelease.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDSIOMSIgnoreTempRelease.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDSIOMSIgnoreTempRelease.Location = New System.Drawing.Point(16, 152)
        Me.chkDSIOMSIgnoreTempRelease.Name = "chkDSIOMSIgnoreTempRelease"
        Me.chkDSIOMSIgnoreTempRelease.Size = New System.Drawing.Size(268, 20)
        Me.chkDSIOMSIgnoreTempRelease.TabIndex = 408
        Me.chkDSIOMSIgnoreTempRelease.Text = "Ignore Temp Release:"
        '
        'chkDSIOMSUseExcludeExternal
        '
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDSIOMSUseExcludeExternal.Appearance = Appearance2
        Me.chkDSIOMSUseExcludeExternal.BackColor = System.Drawing.Color.Transparent
        Me.chkDSIOMSUseExcludeExternal.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDSIOMSUseExcludeExternal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDSIOMSUseExcludeExternal.Location = New System.Drawing.Point(16, 132)
        Me.chkDSIOMSUseExcludeExternal.Name = "chkDSIOMSUseExcludeExternal"
        Me.chkDSIOMSUseExcludeExternal.Size = New System.Drawing.Size(268, 20)
        Me.chkDSIOMSUseExcludeExternal.TabIndex = 407
        Me.chkDSIOMSUseExcludeExternal.Text = "Use Exclude External:"
        '
        'txtDSIEvolutionDatabase
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDSIEvolutionDatabase.Appearance = Appearance3
        Me.txtDSIEvolutionDatabase.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDSIEvolutionDatabase.Location = New System.Drawing.Point(132, 84)
        Me.txtDSIEvolutionDatabase.Name = "txtDSIEvolutionDatabase"
        Me.txtDSIEvolutionDatabase.Size = New System.Drawing.Size(152, 22)
        Me.txtDSIEvolutionDatabase.TabIndex = 324
        '
        'lblDSIEvolutionDatabase
        '
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDSIEvolutionDatabase.Appearance = Appearance4
        Me.lblDSIEvolutionDatabase.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDSIEvolutionDatabase.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSIEvolutionDatabase.Location = New System.Drawing.Point(16, 84)
        Me.lblDSIEvolutionDatabase.Name = "lblDSIEvolutionDatabase"
        Me.lblDSIEvolutionDatabase.Size = New System.Drawing.Size(100, 22)
        Me.lblDSIEvolutionDatabase.TabIndex = 326
        Me.lblDSIEvolutionDatabase.Text = "Database:"
        '
        'lblDSIEvolutionPassword
        '
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDSIEvolutionPassword.Appearance = Appearance5
        Me.lblDSIEvolutionPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDSIEvolutionPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSIEvolutionPassword.Location = New System.Drawing.Point(16, 60)
        Me.lblDSIEvolutionPassword.Name = "lblDSIEvolutionPassword"
        Me.lblDSIEvolutionPassword.Size = New System.Drawing.Size(100, 22)
        Me.lblDSIEvolutionPassword.TabIndex = 325
        Me.lblDSIEvolutionPassword.Text = "Password:"
        '
        'lblDSIEvolutionUsername
        '
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDSIEvolutionUsername.Appearance = Appearance6
        Me.lblDSIEvolutionUsername.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDSIEvolutionUsername.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSIEvolutionUsername.Location = New System.Drawing.Point(16, 36)
        Me.lblDSIEvolutionUsername.Name = "lblDSIEvolutionUsername"
        Me.lblDSIEvolutionUsername.Size = New System.Drawing.Size(100, 22)
        Me.lblDSIEvolutionUsername.TabIndex = 324
        Me.lblDSIEvolutionUsername.Text = "Username:"
        '
        'txtDSIEvolutionUsername
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDSIEvolutionUsername.Appearance = Appearance7
        Me.txtDSIEvolutionUsername.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDSIEvolutionUsername.Location = New System.Drawing.Point(132, 36)
        Me.txtDSIEvolutionUsername.Name = "txtDSIEvolutionUsername"
        Me.txtDSIEvolutionUsername.Size = New System.Drawing.Size(152, 22)
        Me.txtDSIEvolutionUsername.TabIndex = 322
        Me.txtDSIEvolutionUsername.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtDSIEvolutionPassword
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDSIEvolutionPassword.Appearance = Appearance8
        Me.txtDSIEvolutionPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDSIEvolutionPassword.Location = New System.Drawing.Point(132, 60)
        Me.txtDSIEvolutionPassword.Name = "txtDSIEvolutionPassword"
        Me.txtDSIEvolutionPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDSIEvolutionPassword.Size = New System.Drawing.Size(152, 22)
        Me.txtDSIEvolutionPassword.TabIndex = 323
        Me.txtDSIEvolutionPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtDSIEvolutionServerName
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDSIEvolutionServerName.Appearance = Appearance9
        Me.txtDSIEvolutionServerName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDSIEvolutionServerName.Location = New System.Drawing.Point(132, 12)
        Me.txtDSIEvolutionServerName.Name = "txtDSIEvolutionServerName"
        Me.txtDSIEvolutionServerName.Size = New System.Drawing.Size(152, 22)
        Me.txtDSIEvolutionServerName.TabIndex = 321
        Me.txtDSIEvolutionServerName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblDSIEvolutionServer
        '
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDSIEvolutionServer.Appearance = Appearance10
        Me.lblDSIEvolutionServer.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDSIEvolutionServer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSIEvolutionServer.Location = New System.Drawing.Point(16, 12)
        Me.lblDSIEvolutionServer.Name = "lblDSIEvolutionServer"
        Me.lblDSIEvolutionServer.Size = New System.Drawing.Size(100, 22)
        Me.lblDSIEvolutionServer.TabIndex = 320
        Me.lblDSIEvolutionServer.Text = "Server Name:"
        '
        'chkDSIEvolutionUseBookingID
        '
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 10.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDSIEvolutionUseBookingID.Appearance = Appearance11
        Me.chkDSIEvolutionUseBookingID.BackColor = System.Drawing.Color.Transparent
        Me.chkDSIEvolutionUseBookingID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDSIEvolutionUseBookingID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDSIEvolutionUseBookingID.Location = New System.Drawing.Point(16, 112)
        Me.chkDSIEvolutionUseBookingID.Name = "chkDSIEvolutionUseBookingID"
        Me.chkDSIEvolutionUseBookingID.Size = New System.Drawing.Size(268, 20)
        Me.chkDSIEvolutionUseBookingID.TabIndex = 406
        Me.chkDSIEvolutionUseBookingID.Text = "Use Booking ID as Primary ID:"
        '
        'pnlTiburon2
        '
        Me.pnlTiburon2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTiburon2.Controls.Add(Me.chkTiburonEnableBirthyearPINs)
        Me.pnlTiburon2.Location = New System.Drawing.Point(400, 128)
        Me.pnlTiburon2.Name = "pnlTiburon2"
        Me.pnlTiburon2.Size = New System.Drawing.Size(304, 176)
        Me.pnlTiburon2.TabIndex = 345
        '
        'chkTiburonEnableBirthyearPINs
        '
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 10.0!
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTiburonEnableBirthyearPINs.Appearance = Appearance12
        Me.chkTiburonEnableBirthyearPINs.BackColor = System.Drawing.Color.Transparent
        Me.chkTiburonEnableBirthyearPINs.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkTiburonEnableBirthyearPINs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTiburonEnableBirthyearPINs.Location = New System.Drawing.Point(32, 16)
        Me.chkTiburonEnableBirthyearPINs.Name = "chkTiburonEnableBirthyearPINs"
        Me.chkTiburonEnableBirthyearPINs.Size = New System.Drawing.Size(248, 20)
        Me.chkTiburonEnableBirthyearPINs.TabIndex = 307
        Me.chkTiburonEnableBirthyearPINs.Text = "Enable Birthyear PINs:"
        '
        'pnlSunGardOSSIOptions
        '
        Me.pnlSunGardOSSIOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSunGardOSSIOptions.Controls.Add(Me.chkSunGardOSSIUseBookingID)
        Me.pnlSunGardOSSIOptions.Controls.Add(Me.chkSunGardOSSIAutoGeneratePINs)
        Me.pnlSunGardOSSIOptions.Controls.Add(Me.lblOSSINoImportLocation)
        Me.pnlSunGardOSSIOptions.Controls.Add(Me.txtOSSINoImportLocation)
        Me.pnlSunGardOSSIOptions.Controls.Add(Me.chkOSSINoImportLocation)
        Me.pnlSunGardOSSIOptions.Controls.Add(Me.chkSunGardOssiUpdateChangesOnly)
        Me.pnlSunGardOSSIOptions.Controls.Add(Me.chkSunGardOSSITrimLeadingZeros)
        Me.pnlSunGardOSSIOptions.Controls.Add(Me.chkSunGardOSSIUseLocalID)
        Me.pnlSunGardOSSIOptions.Controls.Add(Me.chkSunGardOSSIUseSSN)
        Me.pnlSunGardOSSIOptions.Location = New System.Drawing.Point(400, 128)
        Me.pnlSunGardOSSIOptions.Name = "pnlSunGardOSSIOptions"
        Me.pnlSunGardOSSIOptions.Size = New System.Drawing.Size(304, 208)
        Me.pnlSunGardOSSIOptions.TabIndex = 315
        '
        'chkSunGardOSSIUseBookingID
        '
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 10.0!
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSunGardOSSIUseBookingID.Appearance = Appearance13
        Me.chkSunGardOSSIUseBookingID.BackColor = System.Drawing.Color.Transparent
        Me.chkSunGardOSSIUseBookingID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSunGardOSSIUseBookingID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSunGardOSSIUseBookingID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunGardOSSIUseBookingID.Location = New System.Drawing.Point(20, 56)
        Me.chkSunGardOSSIUseBookingID.Name = "chkSunGardOSSIUseBookingID"
        Me.chkSunGardOSSIUseBookingID.Size = New System.Drawing.Size(264, 20)
        Me.chkSunGardOSSIUseBookingID.TabIndex = 315
        Me.chkSunGardOSSIUseBookingID.Text = "Use Booking ID:"
        '
        'chkSunGardOSSIAutoGeneratePINs
        '
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSunGardOSSIAutoGeneratePINs.Appearance = Appearance14
        Me.chkSunGardOSSIAutoGeneratePINs.BackColor = System.Drawing.Color.Transparent
        Me.chkSunGardOSSIAutoGeneratePINs.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSunGardOSSIAutoGeneratePINs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSunGardOSSIAutoGeneratePINs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunGardOSSIAutoGeneratePINs.Location = New System.Drawing.Point(20, 172)
        Me.chkSunGardOSSIAutoGeneratePINs.Name = "chkSunGardOSSIAutoGeneratePINs"
        Me.chkSunGardOSSIAutoGeneratePINs.Size = New System.Drawing.Size(264, 20)
        Me.chkSunGardOSSIAutoGeneratePINs.TabIndex = 314
        Me.chkSunGardOSSIAutoGeneratePINs.Text = "Auto Generate PINs:"
        '
        'lblOSSINoImportLocation
        '
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOSSINoImportLocation.Appearance = Appearance15
        Me.lblOSSINoImportLocation.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOSSINoImportLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOSSINoImportLocation.Location = New System.Drawing.Point(132, 148)
        Me.lblOSSINoImportLocation.Name = "lblOSSINoImportLocation"
        Me.lblOSSINoImportLocation.Size = New System.Drawing.Size(76, 24)
        Me.lblOSSINoImportLocation.TabIndex = 313
        Me.lblOSSINoImportLocation.Text = "Location:"
        '
        'txtOSSINoImportLocation
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtOSSINoImportLocation.Appearance = Appearance16
        Me.txtOSSINoImportLocation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtOSSINoImportLocation.Location = New System.Drawing.Point(212, 148)
        Me.txtOSSINoImportLocation.Name = "txtOSSINoImportLocation"
        Me.txtOSSINoImportLocation.Size = New System.Drawing.Size(72, 22)
        Me.txtOSSINoImportLocation.TabIndex = 312
        Me.txtOSSINoImportLocation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkOSSINoImportLocation
        '
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 10.0!
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkOSSINoImportLocation.Appearance = Appearance17
        Me.chkOSSINoImportLocation.BackColor = System.Drawing.Color.Transparent
        Me.chkOSSINoImportLocation.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkOSSINoImportLocation.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOSSINoImportLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOSSINoImportLocation.Location = New System.Drawing.Point(20, 128)
        Me.chkOSSINoImportLocation.Name = "chkOSSINoImportLocation"
        Me.chkOSSINoImportLocation.Size = New System.Drawing.Size(264, 20)
        Me.chkOSSINoImportLocation.TabIndex = 311
        Me.chkOSSINoImportLocation.Text = "No Import for Location:"
        '
        'chkSunGardOssiUpdateChangesOnly
        '
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 10.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSunGardOssiUpdateChangesOnly.Appearance = Appearance18
        Me.chkSunGardOssiUpdateChangesOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkSunGardOssiUpdateChangesOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSunGardOssiUpdateChangesOnly.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSunGardOssiUpdateChangesOnly.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunGardOssiUpdateChangesOnly.Location = New System.Drawing.Point(19, 100)
        Me.chkSunGardOssiUpdateChangesOnly.Name = "chkSunGardOssiUpdateChangesOnly"
        Me.chkSunGardOssiUpdateChangesOnly.Size = New System.Drawing.Size(264, 20)
        Me.chkSunGardOssiUpdateChangesOnly.TabIndex = 310
        Me.chkSunGardOssiUpdateChangesOnly.Text = "Update Changes Only:"
        '
        'chkSunGardOSSITrimLeadingZeros
        '
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 10.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSunGardOSSITrimLeadingZeros.Appearance = Appearance19
        Me.chkSunGardOSSITrimLeadingZeros.BackColor = System.Drawing.Color.Transparent
        Me.chkSunGardOSSITrimLeadingZeros.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSunGardOSSITrimLeadingZeros.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSunGardOSSITrimLeadingZeros.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunGardOSSITrimLeadingZeros.Location = New System.Drawing.Point(20, 80)
        Me.chkSunGardOSSITrimLeadingZeros.Name = "chkSunGardOSSITrimLeadingZeros"
        Me.chkSunGardOSSITrimLeadingZeros.Size = New System.Drawing.Size(264, 20)
        Me.chkSunGardOSSITrimLeadingZeros.TabIndex = 309
        Me.chkSunGardOSSITrimLeadingZeros.Text = "Trim Leading Zeros from ID:"
        '
        'chkSunGardOSSIUseLocalID
        '
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 10.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSunGardOSSIUseLocalID.Appearance = Appearance20
        Me.chkSunGardOSSIUseLocalID.BackColor = System.Drawing.Color.Transparent
        Me.chkSunGardOSSIUseLocalID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSunGardOSSIUseLocalID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSunGardOSSIUseLocalID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunGardOSSIUseLocalID.Location = New System.Drawing.Point(20, 32)
        Me.chkSunGardOSSIUseLocalID.Name = "chkSunGardOSSIUseLocalID"
        Me.chkSunGardOSSIUseLocalID.Size = New System.Drawing.Size(264, 20)
        Me.chkSunGardOSSIUseLocalID.TabIndex = 308
        Me.chkSunGardOSSIUseLocalID.Text = "Use Local ID:"
        '
        'chkSunGardOSSIUseSSN
        '
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 10.0!
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSunGardOSSIUseSSN.Appearance = Appearance21
        Me.chkSunGardOSSIUseSSN.BackColor = System.Drawing.Color.Transparent
        Me.chkSunGardOSSIUseSSN.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSunGardOSSIUseSSN.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSunGardOSSIUseSSN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunGardOSSIUseSSN.Location = New System.Drawing.Point(20, 8)
        Me.chkSunGardOSSIUseSSN.Name = "chkSunGardOSSIUseSSN"
        Me.chkSunGardOSSIUseSSN.Size = New System.Drawing.Size(264, 20)
        Me.chkSunGardOSSIUseSSN.TabIndex = 307
        Me.chkSunGardOSSIUseSSN.Text = "Use SSN For ID:"
        '
        'pnlVisionairRMS
        '
        Me.pnlVisionairRMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlVisionairRMS.Controls.Add(Me.chkVisionairRMSStripAAndJCAFromID)
        Me.pnlVisionairRMS.Controls.Add(Me.txtVisionAirRMSDatabase)
        Me.pnlVisionairRMS.Controls.Add(Me.lblVisionairRMSDatabase)
        Me.pnlVisionairRMS.Controls.Add(Me.lblVisionAirRMSPassword)
        Me.pnlVisionairRMS.Controls.Add(Me.lblVisionairRMSUser)
        Me.pnlVisionairRMS.Controls.Add(Me.txtVisionairRMSUser)
        Me.pnlVisionairRMS.Controls.Add(Me.txtVisionairRMSPassword)
        Me.pnlVisionairRMS.Controls.Add(Me.txtVisionAirRMSServerName)
        Me.pnlVisionairRMS.Controls.Add(Me.lblServerName)
        Me.pnlVisionairRMS.Location = New System.Drawing.Point(400, 128)
        Me.pnlVisionairRMS.Name = "pnlVisionairRMS"
        Me.pnlVisionairRMS.Size = New System.Drawing.Size(304, 200)
        Me.pnlVisionairRMS.TabIndex = 327
        '
        'chkVisionairRMSStripAAndJCAFromID
        '
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 10.0!
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkVisionairRMSStripAAndJCAFromID.Appearance = Appearance22
        Me.chkVisionairRMSStripAAndJCAFromID.BackColor = System.Drawing.Color.Transparent
        Me.chkVisionairRMSStripAAndJCAFromID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkVisionairRMSStripAAndJCAFromID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVisionairRMSStripAAndJCAFromID.Location = New System.Drawing.Point(16, 108)
        Me.chkVisionairRMSStripAAndJCAFromID.Name = "chkVisionairRMSStripAAndJCAFromID"
        Me.chkVisionairRMSStripAAndJCAFromID.Size = New System.Drawing.Size(264, 20)
        Me.chkVisionairRMSStripAAndJCAFromID.TabIndex = 346
        Me.chkVisionairRMSStripAAndJCAFromID.Text = "Strip 'A' and 'JCA' from ID:"
        '
        'txtVisionAirRMSDatabase
        '
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtVisionAirRMSDatabase.Appearance = Appearance23
        Me.txtVisionAirRMSDatabase.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtVisionAirRMSDatabase.Location = New System.Drawing.Point(132, 84)
        Me.txtVisionAirRMSDatabase.Name = "txtVisionAirRMSDatabase"
        Me.txtVisionAirRMSDatabase.Size = New System.Drawing.Size(152, 22)
        Me.txtVisionAirRMSDatabase.TabIndex = 324
        '
        'lblVisionairRMSDatabase
        '
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblVisionairRMSDatabase.Appearance = Appearance24
        Me.lblVisionairRMSDatabase.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblVisionairRMSDatabase.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisionairRMSDatabase.Location = New System.Drawing.Point(16, 84)
        Me.lblVisionairRMSDatabase.Name = "lblVisionairRMSDatabase"
        Me.lblVisionairRMSDatabase.Size = New System.Drawing.Size(100, 22)
        Me.lblVisionairRMSDatabase.TabIndex = 326
        Me.lblVisionairRMSDatabase.Text = "Database:"
        '
        'lblVisionAirRMSPassword
        '
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblVisionAirRMSPassword.Appearance = Appearance25
        Me.lblVisionAirRMSPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblVisionAirRMSPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisionAirRMSPassword.Location = New System.Drawing.Point(16, 60)
        Me.lblVisionAirRMSPassword.Name = "lblVisionAirRMSPassword"
        Me.lblVisionAirRMSPassword.Size = New System.Drawing.Size(100, 22)
        Me.lblVisionAirRMSPassword.TabIndex = 325
        Me.lblVisionAirRMSPassword.Text = "Password:"
        '
        'lblVisionairRMSUser
        '
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblVisionairRMSUser.Appearance = Appearance26
        Me.lblVisionairRMSUser.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblVisionairRMSUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisionairRMSUser.Location = New System.Drawing.Point(16, 36)
        Me.lblVisionairRMSUser.Name = "lblVisionairRMSUser"
        Me.lblVisionairRMSUser.Size = New System.Drawing.Size(100, 22)
        Me.lblVisionairRMSUser.TabIndex = 324
        Me.lblVisionairRMSUser.Text = "Username:"
        '
        'txtVisionairRMSUser
        '
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtVisionairRMSUser.Appearance = Appearance27
        Me.txtVisionairRMSUser.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtVisionairRMSUser.Location = New System.Drawing.Point(132, 36)
        Me.txtVisionairRMSUser.Name = "txtVisionairRMSUser"
        Me.txtVisionairRMSUser.Size = New System.Drawing.Size(152, 22)
        Me.txtVisionairRMSUser.TabIndex = 322
        Me.txtVisionairRMSUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtVisionairRMSPassword
        '
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtVisionairRMSPassword.Appearance = Appearance28
        Me.txtVisionairRMSPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtVisionairRMSPassword.Location = New System.Drawing.Point(132, 60)
        Me.txtVisionairRMSPassword.Name = "txtVisionairRMSPassword"
        Me.txtVisionairRMSPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtVisionairRMSPassword.Size = New System.Drawing.Size(152, 22)
        Me.txtVisionairRMSPassword.TabIndex = 323
        Me.txtVisionairRMSPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtVisionAirRMSServerName
        '
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtVisionAirRMSServerName.Appearance = Appearance29
        Me.txtVisionAirRMSServerName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtVisionAirRMSServerName.Location = New System.Drawing.Point(132, 12)
        Me.txtVisionAirRMSServerName.Name = "txtVisionAirRMSServerName"
        Me.txtVisionAirRMSServerName.Size = New System.Drawing.Size(152, 22)
        Me.txtVisionAirRMSServerName.TabIndex = 321
        Me.txtVisionAirRMSServerName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblServerName
        '
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblServerName.Appearance = Appearance30
        Me.lblServerName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblServerName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServerName.Location = New System.Drawing.Point(16, 12)
        Me.lblServerName.Name = "lblServerName"
        Me.lblServerName.Size = New System.Drawing.Size(100, 22)
        Me.lblServerName.TabIndex = 320
        Me.lblServerName.Text = "Server Name:"
        '
        'pnlPTS
        '
        Me.pnlPTS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPTS.Controls.Add(Me.UltraLabel427)
        Me.pnlPTS.Controls.Add(Me.txtPTSFacilityIdentifier)
        Me.pnlPTS.Location = New System.Drawing.Point(400, 128)
        Me.pnlPTS.Name = "pnlPTS"
        Me.pnlPTS.Size = New System.Drawing.Size(304, 176)
        Me.pnlPTS.TabIndex = 346
        '
        'UltraLabel427
        '
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel427.Appearance = Appearance31
        Me.UltraLabel427.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel427.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel427.Location = New System.Drawing.Point(16, 8)
        Me.UltraLabel427.Name = "UltraLabel427"
        Me.UltraLabel427.Size = New System.Drawing.Size(120, 24)
        Me.UltraLabel427.TabIndex = 348
        Me.UltraLabel427.Text = "Facility Identifier:"
        '
        'txtPTSFacilityIdentifier
        '
        Appearance32.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtPTSFacilityIdentifier.Appearance = Appearance32
        Me.txtPTSFacilityIdentifier.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPTSFacilityIdentifier.Location = New System.Drawing.Point(144, 8)
        Me.txtPTSFacilityIdentifier.Name = "txtPTSFacilityIdentifier"
        Me.txtPTSFacilityIdentifier.Size = New System.Drawing.Size(144, 22)
        Me.txtPTSFacilityIdentifier.TabIndex = 347
        Me.txtPTSFacilityIdentifier.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlPRITANIXOptions
        '
        Me.pnlPRITANIXOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPRITANIXOptions.Controls.Add(Me.UltraLabel255)
        Me.pnlPRITANIXOptions.Controls.Add(Me.txtPRITANIXFederalAgencies)
        Me.pnlPRITANIXOptions.Location = New System.Drawing.Point(400, 128)
        Me.pnlPRITANIXOptions.Name = "pnlPRITANIXOptions"
        Me.pnlPRITANIXOptions.Size = New System.Drawing.Size(304, 176)
        Me.pnlPRITANIXOptions.TabIndex = 321
        '
        'UltraLabel255
        '
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel255.Appearance = Appearance33
        Me.UltraLabel255.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel255.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel255.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel255.Name = "UltraLabel255"
        Me.UltraLabel255.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel255.TabIndex = 295
        Me.UltraLabel255.Text = "Federal Agencies"
        '
        'txtPRITANIXFederalAgencies
        '
        Appearance34.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtPRITANIXFederalAgencies.Appearance = Appearance34
        Me.txtPRITANIXFederalAgencies.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPRITANIXFederalAgencies.Location = New System.Drawing.Point(8, 56)
        Me.txtPRITANIXFederalAgencies.Multiline = True
        Me.txtPRITANIXFederalAgencies.Name = "txtPRITANIXFederalAgencies"
        Me.txtPRITANIXFederalAgencies.Size = New System.Drawing.Size(280, 64)
        Me.txtPRITANIXFederalAgencies.TabIndex = 294
        Me.txtPRITANIXFederalAgencies.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlNewWorldMSD
        '
        Me.pnlNewWorldMSD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNewWorldMSD.Controls.Add(Me.cmbNewWorldMSDUrinalysisFund)
        Me.pnlNewWorldMSD.Controls.Add(Me.UltraLabel45)
        Me.pnlNewWorldMSD.Controls.Add(Me.cmbNewWorldMSDIDCardFund)
        Me.pnlNewWorldMSD.Controls.Add(Me.UltraLabel43)
        Me.pnlNewWorldMSD.Controls.Add(Me.nmNewWorldMSDIDCardFee)
        Me.pnlNewWorldMSD.Controls.Add(Me.UltraLabel42)
        Me.pnlNewWorldMSD.Controls.Add(Me.nmNewWorldMSDUrinalysisFee)
        Me.pnlNewWorldMSD.Controls.Add(Me.UltraLabel41)
        Me.pnlNewWorldMSD.Controls.Add(Me.chkNewWorldMSDEnableBonding)
        Me.pnlNewWorldMSD.Controls.Add(Me.UltraLabel39)
        Me.pnlNewWorldMSD.Controls.Add(Me.txtNewWorldMSDBondingPath)
        Me.pnlNewWorldMSD.Controls.Add(Me.cmdNewWorldMSDBondingPath)
        Me.pnlNewWorldMSD.Location = New System.Drawing.Point(400, 128)
        Me.pnlNewWorldMSD.Name = "pnlNewWorldMSD"
        Me.pnlNewWorldMSD.Size = New System.Drawing.Size(304, 216)
        Me.pnlNewWorldMSD.TabIndex = 347
        '
        'cmbNewWorldMSDUrinalysisFund
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbNewWorldMSDUrinalysisFund.Appearance = Appearance35
        Me.cmbNewWorldMSDUrinalysisFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbNewWorldMSDUrinalysisFund.ButtonAppearance = Appearance36
        Me.cmbNewWorldMSDUrinalysisFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbNewWorldMSDUrinalysisFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNewWorldMSDUrinalysisFund.Location = New System.Drawing.Point(136, 64)
        Me.cmbNewWorldMSDUrinalysisFund.Name = "cmbNewWorldMSDUrinalysisFund"
        Me.cmbNewWorldMSDUrinalysisFund.Size = New System.Drawing.Size(160, 22)
        Me.cmbNewWorldMSDUrinalysisFund.TabIndex = 370
        Me.cmbNewWorldMSDUrinalysisFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel45
        '
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel45.Appearance = Appearance37
        Me.UltraLabel45.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel45.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel45.Location = New System.Drawing.Point(8, 64)
        Me.UltraLabel45.Name = "UltraLabel45"
        Me.UltraLabel45.Size = New System.Drawing.Size(120, 24)
        Me.UltraLabel45.TabIndex = 369
        Me.UltraLabel45.Text = "Urinalysis Fund:"
        '
        'cmbNewWorldMSDIDCardFund
        '
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbNewWorldMSDIDCardFund.Appearance = Appearance38
        Me.cmbNewWorldMSDIDCardFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbNewWorldMSDIDCardFund.ButtonAppearance = Appearance39
        Me.cmbNewWorldMSDIDCardFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbNewWorldMSDIDCardFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNewWorldMSDIDCardFund.Location = New System.Drawing.Point(136, 112)
        Me.cmbNewWorldMSDIDCardFund.Name = "cmbNewWorldMSDIDCardFund"
        Me.cmbNewWorldMSDIDCardFund.Size = New System.Drawing.Size(160, 22)
        Me.cmbNewWorldMSDIDCardFund.TabIndex = 368
        Me.cmbNewWorldMSDIDCardFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel43
        '
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel43.Appearance = Appearance40
        Me.UltraLabel43.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel43.Location = New System.Drawing.Point(8, 112)
        Me.UltraLabel43.Name = "UltraLabel43"
        Me.UltraLabel43.Size = New System.Drawing.Size(120, 24)
        Me.UltraLabel43.TabIndex = 367
        Me.UltraLabel43.Text = "ID Card Fund:"
        '
        'nmNewWorldMSDIDCardFee
        '
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance41.ForeColor = System.Drawing.Color.Black
        Appearance41.TextHAlignAsString = "Right"
        Me.nmNewWorldMSDIDCardFee.Appearance = Appearance41
        Me.nmNewWorldMSDIDCardFee.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmNewWorldMSDIDCardFee.CurrencyDisplay = True
        Me.nmNewWorldMSDIDCardFee.DisplayZero = False
        Me.nmNewWorldMSDIDCardFee.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmNewWorldMSDIDCardFee.ForeColor = System.Drawing.Color.Black
        Me.nmNewWorldMSDIDCardFee.Location = New System.Drawing.Point(152, 136)
        Me.nmNewWorldMSDIDCardFee.MaxValue = 100.0R
        Me.nmNewWorldMSDIDCardFee.MinValue = 0.0R
        Me.nmNewWorldMSDIDCardFee.Name = "nmNewWorldMSDIDCardFee"
        Me.nmNewWorldMSDIDCardFee.Size = New System.Drawing.Size(56, 22)
        Me.nmNewWorldMSDIDCardFee.TabIndex = 366
        Me.nmNewWorldMSDIDCardFee.Text = "$0.00"
        Me.nmNewWorldMSDIDCardFee.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmNewWorldMSDIDCardFee.Value = 0L
        '
        'UltraLabel42
        '
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel42.Appearance = Appearance42
        Me.UltraLabel42.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel42.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel42.Location = New System.Drawing.Point(24, 136)
        Me.UltraLabel42.Name = "UltraLabel42"
        Me.UltraLabel42.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel42.TabIndex = 365
        Me.UltraLabel42.Text = "ID Card Fee:"
        Me.UltraLabel42.UseMnemonic = False
        '
        'nmNewWorldMSDUrinalysisFee
        '
        Appearance43.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance43.ForeColor = System.Drawing.Color.Black
        Appearance43.TextHAlignAsString = "Right"
        Me.nmNewWorldMSDUrinalysisFee.Appearance = Appearance43
        Me.nmNewWorldMSDUrinalysisFee.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmNewWorldMSDUrinalysisFee.CurrencyDisplay = True
        Me.nmNewWorldMSDUrinalysisFee.DisplayZero = False
        Me.nmNewWorldMSDUrinalysisFee.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmNewWorldMSDUrinalysisFee.ForeColor = System.Drawing.Color.Black
        Me.nmNewWorldMSDUrinalysisFee.Location = New System.Drawing.Point(152, 88)
        Me.nmNewWorldMSDUrinalysisFee.MaxValue = 100.0R
        Me.nmNewWorldMSDUrinalysisFee.MinValue = 0.0R
        Me.nmNewWorldMSDUrinalysisFee.Name = "nmNewWorldMSDUrinalysisFee"
        Me.nmNewWorldMSDUrinalysisFee.Size = New System.Drawing.Size(56, 22)
        Me.nmNewWorldMSDUrinalysisFee.TabIndex = 364
        Me.nmNewWorldMSDUrinalysisFee.Text = "$0.00"
        Me.nmNewWorldMSDUrinalysisFee.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmNewWorldMSDUrinalysisFee.Value = 0L
        '
        'UltraLabel41
        '
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel41.Appearance = Appearance44
        Me.UltraLabel41.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel41.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel41.Location = New System.Drawing.Point(24, 88)
        Me.UltraLabel41.Name = "UltraLabel41"
        Me.UltraLabel41.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel41.TabIndex = 363
        Me.UltraLabel41.Text = "Urinalysis Fee:"
    End Sub
End Class
