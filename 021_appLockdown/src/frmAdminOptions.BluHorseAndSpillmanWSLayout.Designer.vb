Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbBluHorseWeekenderRestriction As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel132 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBluhorseContractRestriction As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel407 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBluhorseDiabeticRestriction As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel406 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlSouthernSoftwareSync As System.Windows.Forms.Panel
    Friend WithEvents chkSSDisregardBalanceClosing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSouthernSoftwareSyncUseLocalID As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbSouthernSoftwareSyncDefaultBondAgency As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel310 As Infragistics.Win.Misc.UltraLabel

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminOptions))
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
        Me.UltraLabel41.UseMnemonic = False
        '
        'chkNewWorldMSDEnableBonding
        '
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 10.0!
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkNewWorldMSDEnableBonding.Appearance = Appearance1
        Me.chkNewWorldMSDEnableBonding.BackColor = System.Drawing.Color.Transparent
        Me.chkNewWorldMSDEnableBonding.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNewWorldMSDEnableBonding.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNewWorldMSDEnableBonding.Location = New System.Drawing.Point(8, 8)
        Me.chkNewWorldMSDEnableBonding.Name = "chkNewWorldMSDEnableBonding"
        Me.chkNewWorldMSDEnableBonding.Size = New System.Drawing.Size(264, 20)
        Me.chkNewWorldMSDEnableBonding.TabIndex = 349
        Me.chkNewWorldMSDEnableBonding.Text = "Enable Bonding:"
        '
        'UltraLabel39
        '
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel39.Appearance = Appearance2
        Me.UltraLabel39.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel39.Location = New System.Drawing.Point(8, 32)
        Me.UltraLabel39.Name = "UltraLabel39"
        Me.UltraLabel39.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel39.TabIndex = 295
        Me.UltraLabel39.Text = "Import Folder:"
        '
        'txtNewWorldMSDBondingPath
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtNewWorldMSDBondingPath.Appearance = Appearance3
        Me.txtNewWorldMSDBondingPath.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtNewWorldMSDBondingPath.Location = New System.Drawing.Point(112, 32)
        Me.txtNewWorldMSDBondingPath.Name = "txtNewWorldMSDBondingPath"
        Me.txtNewWorldMSDBondingPath.Size = New System.Drawing.Size(168, 22)
        Me.txtNewWorldMSDBondingPath.TabIndex = 294
        Me.txtNewWorldMSDBondingPath.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdNewWorldMSDBondingPath
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance4.Image = resources.GetObject("Appearance273.Image")
        Me.cmdNewWorldMSDBondingPath.Appearance = Appearance4
        Me.cmdNewWorldMSDBondingPath.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdNewWorldMSDBondingPath.ButtonStyle = CType(3, Infragistics.Win.UIElementButtonStyle)
        Me.cmdNewWorldMSDBondingPath.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewWorldMSDBondingPath.Location = New System.Drawing.Point(280, 32)
        Me.cmdNewWorldMSDBondingPath.Name = "cmdNewWorldMSDBondingPath"
        Me.cmdNewWorldMSDBondingPath.ShowFocusRect = False
        Me.cmdNewWorldMSDBondingPath.ShowOutline = False
        Me.cmdNewWorldMSDBondingPath.Size = New System.Drawing.Size(19, 22)
        Me.cmdNewWorldMSDBondingPath.TabIndex = 348
        Me.cmdNewWorldMSDBondingPath.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlSpillmanWS
        '
        Me.pnlSpillmanWS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSpillmanWS.Controls.Add(Me.chkSpillmanWSEnableAutoCloses)
        Me.pnlSpillmanWS.Controls.Add(Me.txtSpillmanWSLocationDelimiter)
        Me.pnlSpillmanWS.Controls.Add(Me.lblSpillmanWSLocationDesignator)
        Me.pnlSpillmanWS.Controls.Add(Me.txtSpillmanWSUserName)
        Me.pnlSpillmanWS.Controls.Add(Me.lblSpillmanWSUserName)
        Me.pnlSpillmanWS.Controls.Add(Me.txtSpillmanWSPassword)
        Me.pnlSpillmanWS.Controls.Add(Me.lblSpillmanWSPassword)
        Me.pnlSpillmanWS.Controls.Add(Me.txtSpillmanWSEndpoint)
        Me.pnlSpillmanWS.Controls.Add(Me.lblSpillmanWSEndpoint)
        Me.pnlSpillmanWS.Location = New System.Drawing.Point(400, 128)
        Me.pnlSpillmanWS.Name = "pnlSpillmanWS"
        Me.pnlSpillmanWS.Size = New System.Drawing.Size(304, 200)
        Me.pnlSpillmanWS.TabIndex = 331
        '
        'chkSpillmanWSEnableAutoCloses
        '
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 10.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSpillmanWSEnableAutoCloses.Appearance = Appearance5
        Me.chkSpillmanWSEnableAutoCloses.BackColor = System.Drawing.Color.Transparent
        Me.chkSpillmanWSEnableAutoCloses.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSpillmanWSEnableAutoCloses.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSpillmanWSEnableAutoCloses.Location = New System.Drawing.Point(20, 120)
        Me.chkSpillmanWSEnableAutoCloses.Name = "chkSpillmanWSEnableAutoCloses"
        Me.chkSpillmanWSEnableAutoCloses.Size = New System.Drawing.Size(264, 20)
        Me.chkSpillmanWSEnableAutoCloses.TabIndex = 325
        Me.chkSpillmanWSEnableAutoCloses.Text = "Enable Auto Closes:"
        '
        'txtSpillmanWSLocationDelimiter
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWSLocationDelimiter.Appearance = Appearance6
        Me.txtSpillmanWSLocationDelimiter.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWSLocationDelimiter.Location = New System.Drawing.Point(232, 96)
        Me.txtSpillmanWSLocationDelimiter.Name = "txtSpillmanWSLocationDelimiter"
        Me.txtSpillmanWSLocationDelimiter.Size = New System.Drawing.Size(52, 22)
        Me.txtSpillmanWSLocationDelimiter.TabIndex = 324
        Me.txtSpillmanWSLocationDelimiter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSpillmanWSLocationDesignator
        '
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSpillmanWSLocationDesignator.Appearance = Appearance7
        Me.lblSpillmanWSLocationDesignator.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSpillmanWSLocationDesignator.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpillmanWSLocationDesignator.Location = New System.Drawing.Point(18, 96)
        Me.lblSpillmanWSLocationDesignator.Name = "lblSpillmanWSLocationDesignator"
        Me.lblSpillmanWSLocationDesignator.Size = New System.Drawing.Size(206, 20)
        Me.lblSpillmanWSLocationDesignator.TabIndex = 326
        Me.lblSpillmanWSLocationDesignator.Text = "Location Designation Delimiter:"
        '
        'txtSpillmanWSUserName
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWSUserName.Appearance = Appearance8
        Me.txtSpillmanWSUserName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWSUserName.Location = New System.Drawing.Point(120, 40)
        Me.txtSpillmanWSUserName.Name = "txtSpillmanWSUserName"
        Me.txtSpillmanWSUserName.Size = New System.Drawing.Size(164, 22)
        Me.txtSpillmanWSUserName.TabIndex = 322
        Me.txtSpillmanWSUserName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSpillmanWSUserName
        '
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSpillmanWSUserName.Appearance = Appearance9
        Me.lblSpillmanWSUserName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSpillmanWSUserName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpillmanWSUserName.Location = New System.Drawing.Point(16, 40)
        Me.lblSpillmanWSUserName.Name = "lblSpillmanWSUserName"
        Me.lblSpillmanWSUserName.Size = New System.Drawing.Size(100, 22)
        Me.lblSpillmanWSUserName.TabIndex = 324
        Me.lblSpillmanWSUserName.Text = "User Name:"
        '
        'txtSpillmanWSPassword
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWSPassword.Appearance = Appearance10
        Me.txtSpillmanWSPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWSPassword.Location = New System.Drawing.Point(120, 68)
        Me.txtSpillmanWSPassword.Name = "txtSpillmanWSPassword"
        Me.txtSpillmanWSPassword.PasswordChar = "*"c
        Me.txtSpillmanWSPassword.Size = New System.Drawing.Size(164, 22)
        Me.txtSpillmanWSPassword.TabIndex = 323
        Me.txtSpillmanWSPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSpillmanWSPassword
        '
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSpillmanWSPassword.Appearance = Appearance11
        Me.lblSpillmanWSPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSpillmanWSPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpillmanWSPassword.Location = New System.Drawing.Point(17, 68)
        Me.lblSpillmanWSPassword.Name = "lblSpillmanWSPassword"
        Me.lblSpillmanWSPassword.Size = New System.Drawing.Size(100, 22)
        Me.lblSpillmanWSPassword.TabIndex = 322
        Me.lblSpillmanWSPassword.Text = "Password:"
        '
        'txtSpillmanWSEndpoint
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWSEndpoint.Appearance = Appearance12
        Me.txtSpillmanWSEndpoint.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWSEndpoint.Location = New System.Drawing.Point(120, 12)
        Me.txtSpillmanWSEndpoint.Name = "txtSpillmanWSEndpoint"
        Me.txtSpillmanWSEndpoint.Size = New System.Drawing.Size(164, 22)
        Me.txtSpillmanWSEndpoint.TabIndex = 321
        Me.txtSpillmanWSEndpoint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSpillmanWSEndpoint
        '
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSpillmanWSEndpoint.Appearance = Appearance13
        Me.lblSpillmanWSEndpoint.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSpillmanWSEndpoint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpillmanWSEndpoint.Location = New System.Drawing.Point(16, 12)
        Me.lblSpillmanWSEndpoint.Name = "lblSpillmanWSEndpoint"
        Me.lblSpillmanWSEndpoint.Size = New System.Drawing.Size(100, 22)
        Me.lblSpillmanWSEndpoint.TabIndex = 320
        Me.lblSpillmanWSEndpoint.Text = "Endpoint:"
        '
        'pnlWellaTec
        '
        Me.pnlWellaTec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWellaTec.Controls.Add(Me.chkWellaTecUsePins)
        Me.pnlWellaTec.Controls.Add(Me.chkWellaTecCloseAccounts)
        Me.pnlWellaTec.Location = New System.Drawing.Point(400, 128)
        Me.pnlWellaTec.Name = "pnlWellaTec"
        Me.pnlWellaTec.Size = New System.Drawing.Size(304, 176)
        Me.pnlWellaTec.TabIndex = 345
        '
        'chkWellaTecUsePins
        '
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWellaTecUsePins.Appearance = Appearance14
        Me.chkWellaTecUsePins.BackColor = System.Drawing.Color.Transparent
        Me.chkWellaTecUsePins.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWellaTecUsePins.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWellaTecUsePins.Location = New System.Drawing.Point(170, 48)
        Me.chkWellaTecUsePins.Name = "chkWellaTecUsePins"
        Me.chkWellaTecUsePins.Size = New System.Drawing.Size(110, 20)
        Me.chkWellaTecUsePins.TabIndex = 306
        Me.chkWellaTecUsePins.Text = "Use Pins:"
        '
        'chkWellaTecCloseAccounts
        '
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 10.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWellaTecCloseAccounts.Appearance = Appearance15
        Me.chkWellaTecCloseAccounts.BackColor = System.Drawing.Color.Transparent
        Me.chkWellaTecCloseAccounts.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWellaTecCloseAccounts.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWellaTecCloseAccounts.Location = New System.Drawing.Point(128, 16)
        Me.chkWellaTecCloseAccounts.Name = "chkWellaTecCloseAccounts"
        Me.chkWellaTecCloseAccounts.Size = New System.Drawing.Size(152, 20)
        Me.chkWellaTecCloseAccounts.TabIndex = 305
        Me.chkWellaTecCloseAccounts.Text = "Close Accounts:"
        '
        'pnlBluHorse
        '
        Me.pnlBluHorse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBluHorse.Controls.Add(Me.UltraLabel137)
        Me.pnlBluHorse.Controls.Add(Me.cmbBluHorseProcessingFeeFund)
        Me.pnlBluHorse.Controls.Add(Me.UltraLabel133)
        Me.pnlBluHorse.Controls.Add(Me.nmBluHorseProcessingFee)
        Me.pnlBluHorse.Controls.Add(Me.cmbBluHorseHousingRestriction)
        Me.pnlBluHorse.Controls.Add(Me.UltraLabel131)
        Me.pnlBluHorse.Controls.Add(Me.cmbBluHorseWeekenderRestriction)
        Me.pnlBluHorse.Controls.Add(Me.UltraLabel132)
        Me.pnlBluHorse.Controls.Add(Me.cmbBluhorseContractRestriction)
        Me.pnlBluHorse.Controls.Add(Me.UltraLabel407)
        Me.pnlBluHorse.Controls.Add(Me.cmbBluhorseDiabeticRestriction)
        Me.pnlBluHorse.Controls.Add(Me.UltraLabel406)
        Me.pnlBluHorse.Location = New System.Drawing.Point(400, 128)
        Me.pnlBluHorse.Name = "pnlBluHorse"
        Me.pnlBluHorse.Size = New System.Drawing.Size(304, 272)
        Me.pnlBluHorse.TabIndex = 340
        '
        'UltraLabel137
        '
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel137.Appearance = Appearance16
        Me.UltraLabel137.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel137.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel137.Location = New System.Drawing.Point(0, 104)
        Me.UltraLabel137.Name = "UltraLabel137"
        Me.UltraLabel137.Size = New System.Drawing.Size(144, 24)
        Me.UltraLabel137.TabIndex = 324
        Me.UltraLabel137.Text = "Proc. Fee Fund:"
        '
        'cmbBluHorseProcessingFeeFund
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBluHorseProcessingFeeFund.Appearance = Appearance17
        Me.cmbBluHorseProcessingFeeFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBluHorseProcessingFeeFund.ButtonAppearance = Appearance18
        Me.cmbBluHorseProcessingFeeFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBluHorseProcessingFeeFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBluHorseProcessingFeeFund.Location = New System.Drawing.Point(144, 104)
        Me.cmbBluHorseProcessingFeeFund.Name = "cmbBluHorseProcessingFeeFund"
        Me.cmbBluHorseProcessingFeeFund.Size = New System.Drawing.Size(144, 22)
        Me.cmbBluHorseProcessingFeeFund.TabIndex = 323
        Me.cmbBluHorseProcessingFeeFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel133
        '
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel133.Appearance = Appearance19
        Me.UltraLabel133.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel133.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel133.Location = New System.Drawing.Point(0, 128)
        Me.UltraLabel133.Name = "UltraLabel133"
        Me.UltraLabel133.Size = New System.Drawing.Size(192, 24)
        Me.UltraLabel133.TabIndex = 322
        Me.UltraLabel133.Text = "County Processing Fee:"
        '
        'nmBluHorseProcessingFee
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance20.ForeColor = System.Drawing.Color.Black
        Appearance20.TextHAlignAsString = "Right"
        Me.nmBluHorseProcessingFee.Appearance = Appearance20
        Me.nmBluHorseProcessingFee.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmBluHorseProcessingFee.CurrencyDisplay = True
        Me.nmBluHorseProcessingFee.DisplayZero = False
        Me.nmBluHorseProcessingFee.ForeColor = System.Drawing.Color.Black
        Me.nmBluHorseProcessingFee.Location = New System.Drawing.Point(208, 128)
        Me.nmBluHorseProcessingFee.MaxValue = 1000000.0R
        Me.nmBluHorseProcessingFee.MinValue = 0.0R
        Me.nmBluHorseProcessingFee.Name = "nmBluHorseProcessingFee"
        Me.nmBluHorseProcessingFee.Size = New System.Drawing.Size(72, 22)
        Me.nmBluHorseProcessingFee.TabIndex = 321
        Me.nmBluHorseProcessingFee.Text = "$0.00"
        Me.nmBluHorseProcessingFee.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmBluHorseProcessingFee.Value = CType(0, Long)
        '
        'cmbBluHorseHousingRestriction
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBluHorseHousingRestriction.Appearance = Appearance21
        Me.cmbBluHorseHousingRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBluHorseHousingRestriction.ButtonAppearance = Appearance22
        Me.cmbBluHorseHousingRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBluHorseHousingRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBluHorseHousingRestriction.Location = New System.Drawing.Point(112, 80)
        Me.cmbBluHorseHousingRestriction.Name = "cmbBluHorseHousingRestriction"
        Me.cmbBluHorseHousingRestriction.Size = New System.Drawing.Size(176, 22)
        Me.cmbBluHorseHousingRestriction.TabIndex = 320
        Me.cmbBluHorseHousingRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel131
        '
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel131.Appearance = Appearance23
        Me.UltraLabel131.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel131.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel131.Location = New System.Drawing.Point(0, 80)
        Me.UltraLabel131.Name = "UltraLabel131"
        Me.UltraLabel131.Size = New System.Drawing.Size(112, 24)
        Me.UltraLabel131.TabIndex = 319
        Me.UltraLabel131.Text = "Housing Rest.:"
        '
        'cmbBluHorseWeekenderRestriction
        '
        Appearance24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBluHorseWeekenderRestriction.Appearance = Appearance24
        Me.cmbBluHorseWeekenderRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBluHorseWeekenderRestriction.ButtonAppearance = Appearance25
        Me.cmbBluHorseWeekenderRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBluHorseWeekenderRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBluHorseWeekenderRestriction.Location = New System.Drawing.Point(112, 56)
        Me.cmbBluHorseWeekenderRestriction.Name = "cmbBluHorseWeekenderRestriction"
        Me.cmbBluHorseWeekenderRestriction.Size = New System.Drawing.Size(176, 22)
        Me.cmbBluHorseWeekenderRestriction.TabIndex = 318
        Me.cmbBluHorseWeekenderRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel132
        '
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel132.Appearance = Appearance26
        Me.UltraLabel132.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel132.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel132.Location = New System.Drawing.Point(0, 56)
        Me.UltraLabel132.Name = "UltraLabel132"
        Me.UltraLabel132.Size = New System.Drawing.Size(120, 24)
        Me.UltraLabel132.TabIndex = 317
        Me.UltraLabel132.Text = "Weekender Rest.:"
        '
        'cmbBluhorseContractRestriction
        '
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBluhorseContractRestriction.Appearance = Appearance27
        Me.cmbBluhorseContractRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBluhorseContractRestriction.ButtonAppearance = Appearance28
        Me.cmbBluhorseContractRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBluhorseContractRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBluhorseContractRestriction.Location = New System.Drawing.Point(112, 32)
        Me.cmbBluhorseContractRestriction.Name = "cmbBluhorseContractRestriction"
        Me.cmbBluhorseContractRestriction.Size = New System.Drawing.Size(176, 22)
        Me.cmbBluhorseContractRestriction.TabIndex = 316
        Me.cmbBluhorseContractRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel407
        '
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel407.Appearance = Appearance29
        Me.UltraLabel407.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel407.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel407.Location = New System.Drawing.Point(0, 32)
        Me.UltraLabel407.Name = "UltraLabel407"
        Me.UltraLabel407.Size = New System.Drawing.Size(112, 24)
        Me.UltraLabel407.TabIndex = 315
        Me.UltraLabel407.Text = "Contract Rest.:"
        '
        'cmbBluhorseDiabeticRestriction
        '
        Appearance30.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBluhorseDiabeticRestriction.Appearance = Appearance30
        Me.cmbBluhorseDiabeticRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBluhorseDiabeticRestriction.ButtonAppearance = Appearance31
        Me.cmbBluhorseDiabeticRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBluhorseDiabeticRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBluhorseDiabeticRestriction.Location = New System.Drawing.Point(112, 8)
        Me.cmbBluhorseDiabeticRestriction.Name = "cmbBluhorseDiabeticRestriction"
        Me.cmbBluhorseDiabeticRestriction.Size = New System.Drawing.Size(176, 22)
        Me.cmbBluhorseDiabeticRestriction.TabIndex = 314
        Me.cmbBluhorseDiabeticRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel406
        '
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel406.Appearance = Appearance32
        Me.UltraLabel406.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel406.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel406.Location = New System.Drawing.Point(0, 8)
        Me.UltraLabel406.Name = "UltraLabel406"
        Me.UltraLabel406.Size = New System.Drawing.Size(112, 24)
        Me.UltraLabel406.TabIndex = 313
        Me.UltraLabel406.Text = "Diabetic Rest.:"
        '
        'pnlSouthernSoftwareSync
        '
        Me.pnlSouthernSoftwareSync.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSouthernSoftwareSync.Controls.Add(Me.chkSSDisregardBalanceClosing)
        Me.pnlSouthernSoftwareSync.Controls.Add(Me.chkSouthernSoftwareSyncUseLocalID)
        Me.pnlSouthernSoftwareSync.Controls.Add(Me.cmbSouthernSoftwareSyncDefaultBondAgency)
        Me.pnlSouthernSoftwareSync.Controls.Add(Me.UltraLabel310)
        Me.pnlSouthernSoftwareSync.Location = New System.Drawing.Point(400, 128)
        Me.pnlSouthernSoftwareSync.Name = "pnlSouthernSoftwareSync"
        Me.pnlSouthernSoftwareSync.Size = New System.Drawing.Size(304, 176)
        Me.pnlSouthernSoftwareSync.TabIndex = 334
        '
        'chkSSDisregardBalanceClosing
        '
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.FontData.Name = "Arial"
        Appearance33.FontData.SizeInPoints = 10.0!
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSSDisregardBalanceClosing.Appearance = Appearance33
        Me.chkSSDisregardBalanceClosing.BackColor = System.Drawing.Color.Transparent
        Me.chkSSDisregardBalanceClosing.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSSDisregardBalanceClosing.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSSDisregardBalanceClosing.Location = New System.Drawing.Point(16, 88)
        Me.chkSSDisregardBalanceClosing.Name = "chkSSDisregardBalanceClosing"
        Me.chkSSDisregardBalanceClosing.Size = New System.Drawing.Size(240, 20)
        Me.chkSSDisregardBalanceClosing.TabIndex = 321
        Me.chkSSDisregardBalanceClosing.Text = "Disregard Balance on Close:"
        '
        'chkSouthernSoftwareSyncUseLocalID
        '
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.FontData.Name = "Arial"
        Appearance34.FontData.SizeInPoints = 10.0!
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSouthernSoftwareSyncUseLocalID.Appearance = Appearance34
        Me.chkSouthernSoftwareSyncUseLocalID.BackColor = System.Drawing.Color.Transparent
        Me.chkSouthernSoftwareSyncUseLocalID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSouthernSoftwareSyncUseLocalID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSouthernSoftwareSyncUseLocalID.Location = New System.Drawing.Point(16, 64)
        Me.chkSouthernSoftwareSyncUseLocalID.Name = "chkSouthernSoftwareSyncUseLocalID"
        Me.chkSouthernSoftwareSyncUseLocalID.Size = New System.Drawing.Size(240, 20)
        Me.chkSouthernSoftwareSyncUseLocalID.TabIndex = 320
        Me.chkSouthernSoftwareSyncUseLocalID.Text = "Use Local ID:"
        '
        'cmbSouthernSoftwareSyncDefaultBondAgency
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSouthernSoftwareSyncDefaultBondAgency.Appearance = Appearance35
        Me.cmbSouthernSoftwareSyncDefaultBondAgency.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSouthernSoftwareSyncDefaultBondAgency.ButtonAppearance = Appearance36
        Me.cmbSouthernSoftwareSyncDefaultBondAgency.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbSouthernSoftwareSyncDefaultBondAgency.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSouthernSoftwareSyncDefaultBondAgency.Location = New System.Drawing.Point(16, 32)
        Me.cmbSouthernSoftwareSyncDefaultBondAgency.Name = "cmbSouthernSoftwareSyncDefaultBondAgency"
        Me.cmbSouthernSoftwareSyncDefaultBondAgency.Size = New System.Drawing.Size(240, 22)
        Me.cmbSouthernSoftwareSyncDefaultBondAgency.TabIndex = 221
        Me.cmbSouthernSoftwareSyncDefaultBondAgency.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel310
        '
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel310.Appearance = Appearance37
        Me.UltraLabel310.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel310.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel310.Location = New System.Drawing.Point(16, 8)
        Me.UltraLabel310.Name = "UltraLabel310"
        Me.UltraLabel310.Size = New System.Drawing.Size(176, 24)
        Me.UltraLabel310.TabIndex = 220
        Me.UltraLabel310.Text = "Default Bond Agency:"
        '
        'pnlDSIOptions
        '
        Me.pnlDSIOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDSIOptions.Controls.Add(Me.chkDSIRemoveDashes)
        Me.pnlDSIOptions.Controls.Add(Me.chkDSINoHousingRelease)
        Me.pnlDSIOptions.Controls.Add(Me.nmDSIRBExcludeLevel)
        Me.pnlDSIOptions.Controls.Add(Me.UltraLabel256)
        Me.pnlDSIOptions.Controls.Add(Me.chkDSIUseRBExclude)
        Me.pnlDSIOptions.Controls.Add(Me.picStationOnly23)
        Me.pnlDSIOptions.Controls.Add(Me.chkDSIImportStation)
        Me.pnlDSIOptions.Controls.Add(Me.UltraLabel163)
        Me.pnlDSIOptions.Controls.Add(Me.UltraLabel164)
        Me.pnlDSIOptions.Controls.Add(Me.txtDSIPassword)
        Me.pnlDSIOptions.Controls.Add(Me.txtDSIUserName)
        Me.pnlDSIOptions.Controls.Add(Me.txtDSIServerName)
        Me.pnlDSIOptions.Controls.Add(Me.UltraLabel165)
        Me.pnlDSIOptions.Controls.Add(Me.lblDSIImportBalances)
        Me.pnlDSIOptions.Controls.Add(Me.chkDSIImportBalances)
        Me.pnlDSIOptions.Controls.Add(Me.chkDSIImportInactiveResidents)
        Me.pnlDSIOptions.Location = New System.Drawing.Point(400, 128)
        Me.pnlDSIOptions.Name = "pnlDSIOptions"
        Me.pnlDSIOptions.Size = New System.Drawing.Size(304, 232)
        Me.pnlDSIOptions.TabIndex = 314
        '
        'chkDSIRemoveDashes
        '
        Appearance38.FontData.BoldAsString = "True"
        Appearance38.FontData.Name = "Arial"
        Appearance38.FontData.SizeInPoints = 10.0!
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDSIRemoveDashes.Appearance = Appearance38
        Me.chkDSIRemoveDashes.BackColor = System.Drawing.Color.Transparent
        Me.chkDSIRemoveDashes.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDSIRemoveDashes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDSIRemoveDashes.Location = New System.Drawing.Point(12, 168)
        Me.chkDSIRemoveDashes.Name = "chkDSIRemoveDashes"
        Me.chkDSIRemoveDashes.Size = New System.Drawing.Size(268, 20)
        Me.chkDSIRemoveDashes.TabIndex = 335
        Me.chkDSIRemoveDashes.Text = "Remove Dashes from Resident ID:"
        '
        'chkDSINoHousingRelease
        '
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.FontData.Name = "Arial"
        Appearance39.FontData.SizeInPoints = 10.0!
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDSINoHousingRelease.Appearance = Appearance39
        Me.chkDSINoHousingRelease.BackColor = System.Drawing.Color.Transparent
        Me.chkDSINoHousingRelease.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDSINoHousingRelease.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDSINoHousingRelease.Location = New System.Drawing.Point(12, 148)
        Me.chkDSINoHousingRelease.Name = "chkDSINoHousingRelease"
        Me.chkDSINoHousingRelease.Size = New System.Drawing.Size(268, 20)
        Me.chkDSINoHousingRelease.TabIndex = 334
        Me.chkDSINoHousingRelease.Text = "Resident Release On No Housing:"
        '
        'nmDSIRBExcludeLevel
        '
        Appearance40.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance40.ForeColor = System.Drawing.Color.Black
        Appearance40.TextHAlignAsString = "Right"
        Me.nmDSIRBExcludeLevel.Appearance = Appearance40
        Me.nmDSIRBExcludeLevel.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmDSIRBExcludeLevel.CurrencyDisplay = False
        Me.nmDSIRBExcludeLevel.DisplayZero = True
        Me.nmDSIRBExcludeLevel.ForeColor = System.Drawing.Color.Black
        Me.nmDSIRBExcludeLevel.Location = New System.Drawing.Point(132, 103)
        Me.nmDSIRBExcludeLevel.MaxValue = 999999.0R
        Me.nmDSIRBExcludeLevel.MinValue = 1.0R
        Me.nmDSIRBExcludeLevel.Name = "nmDSIRBExcludeLevel"
        Me.nmDSIRBExcludeLevel.Size = New System.Drawing.Size(72, 22)
        Me.nmDSIRBExcludeLevel.TabIndex = 333
        Me.nmDSIRBExcludeLevel.Text = "1"
        Me.nmDSIRBExcludeLevel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmDSIRBExcludeLevel.Value = CType(1, Long)
        '
        'UltraLabel256
        '
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel256.Appearance = Appearance41
        Me.UltraLabel256.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel256.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel256.Location = New System.Drawing.Point(16, 106)
        Me.UltraLabel256.Name = "UltraLabel256"
        Me.UltraLabel256.Size = New System.Drawing.Size(100, 20)
        Me.UltraLabel256.TabIndex = 332
        Me.UltraLabel256.Text = "Level"
        '
        'chkDSIUseRBExclude
        '
        Appearance42.FontData.BoldAsString = "True"
        Appearance42.FontData.Name = "Arial"
        Appearance42.FontData.SizeInPoints = 10.0!
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDSIUseRBExclude.Appearance = Appearance42
        Me.chkDSIUseRBExclude.BackColor = System.Drawing.Color.Transparent
        Me.chkDSIUseRBExclude.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDSIUseRBExclude.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDSIUseRBExclude.Location = New System.Drawing.Point(12, 84)
        Me.chkDSIUseRBExclude.Name = "chkDSIUseRBExclude"
        Me.chkDSIUseRBExclude.Size = New System.Drawing.Size(268, 20)
        Me.chkDSIUseRBExclude.TabIndex = 330
        Me.chkDSIUseRBExclude.Text = "Use RB Exclude"
        '
        'picStationOnly23
        '
        Appearance43.AlphaLevel = CType(125, Short)
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picStationOnly23.Appearance = Appearance43
        Me.picStationOnly23.BackColor = System.Drawing.Color.Transparent
        Me.picStationOnly23.BorderShadowColor = System.Drawing.Color.Empty
        Me.picStationOnly23.BorderShadowDepth = CType(0, Byte)
        Me.picStationOnly23.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picStationOnly23.DrawBorderShadow = True
        Me.picStationOnly23.Location = New System.Drawing.Point(284, 128)
        Me.picStationOnly23.Name = "picStationOnly23"
        Me.picStationOnly23.Size = New System.Drawing.Size(16, 16)
        Me.picStationOnly23.TabIndex = 329
        '
        'chkDSIImportStation
        '
        Appearance44.FontData.BoldAsString = "True"
        Appearance44.FontData.Name = "Arial"
        Appearance44.FontData.SizeInPoints = 10.0!
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDSIImportStation.Appearance = Appearance44
        Me.chkDSIImportStation.BackColor = System.Drawing.Color.Transparent
        Me.chkDSIImportStation.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDSIImportStation.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDSIImportStation.Location = New System.Drawing.Point(12, 128)
        Me.chkDSIImportStation.Name = "chkDSIImportStation"
        Me.chkDSIImportStation.Size = New System.Drawing.Size(268, 20)
        Me.chkDSIImportStation.TabIndex = 328
        Me.chkDSIImportStation.Text = "This Station Imports Residents:"
        '
        'UltraLabel163
        '
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel163.Appearance = Appearance45
        Me.UltraLabel163.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel163.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel163.Location = New System.Drawing.Point(16, 60)
        Me.UltraLabel163.Name = "UltraLabel163"
        Me.UltraLabel163.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel163.TabIndex = 325
        Me.UltraLabel163.Text = "Password:"
        '
        'UltraLabel164
        '
        Appearance46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel164.Appearance = Appearance46
        Me.UltraLabel164.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel164.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel164.Location = New System.Drawing.Point(16, 36)
        Me.UltraLabel164.Name = "UltraLabel164"
        Me.UltraLabel164.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel164.TabIndex = 324
        Me.UltraLabel164.Text = "Username:"
        '
        'txtDSIPassword
        '
        Appearance47.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDSIPassword.Appearance = Appearance47
        Me.txtDSIPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDSIPassword.Location = New System.Drawing.Point(132, 60)
        Me.txtDSIPassword.Name = "txtDSIPassword"
        Me.txtDSIPassword.PasswordChar = "*"c
        Me.txtDSIPassword.Size = New System.Drawing.Size(152, 22)
        Me.txtDSIPassword.TabIndex = 323
        Me.txtDSIPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtDSIUserName
        '
        Appearance48.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDSIUserName.Appearance = Appearance48
        Me.txtDSIUserName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDSIUserName.Location = New System.Drawing.Point(132, 36)
        Me.txtDSIUserName.Name = "txtDSIUserName"
        Me.txtDSIUserName.Size = New System.Drawing.Size(152, 22)
        Me.txtDSIUserName.TabIndex = 322
        Me.txtDSIUserName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtDSIServerName
        '
        Appearance49.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDSIServerName.Appearance = Appearance49
    End Sub
End Class
