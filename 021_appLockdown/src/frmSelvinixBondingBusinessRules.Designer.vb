<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelvinixBondingBusinessRules
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelvinixBondingBusinessRules))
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
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel366 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSelvinixBusinessRulesFolder = New Infragistics.Win.Misc.UltraButton()
        Me.txtSelvinixBusinessRulesFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkCaseNumberIsNumeric = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbRules = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtRuleName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtCaseNumberPrefix = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtCaseNumberSuffix = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtCaseNumberLength = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtCaseNumberContains = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtChargeContains = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdAdd = New Infragistics.Win.Misc.UltraButton()
        Me.afBondAgency = New appLockdown.ucAccountFind()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPriority = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdDelete = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtSelvinixBusinessRulesFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCaseNumberIsNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRuleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseNumberPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseNumberSuffix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseNumberLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseNumberContains, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChargeContains, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.afBondAgency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(456, 378)
        Me.UltraLabel1.TabIndex = 463
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.Resources.check24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance2
        Me.cmdSave.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(128, 328)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 488
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.CmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(336, 328)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 489
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel366
        '
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel366.Appearance = Appearance4
        Me.UltraLabel366.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel366.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel366.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel366.Name = "UltraLabel366"
        Me.UltraLabel366.Size = New System.Drawing.Size(224, 24)
        Me.UltraLabel366.TabIndex = 468
        Me.UltraLabel366.Text = "Business Rules Folder:"
        '
        'cmdSelvinixBusinessRulesFolder
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance5.Image = resources.GetObject("Appearance5.Image")
        Me.cmdSelvinixBusinessRulesFolder.Appearance = Appearance5
        Me.cmdSelvinixBusinessRulesFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdSelvinixBusinessRulesFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.cmdSelvinixBusinessRulesFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelvinixBusinessRulesFolder.Location = New System.Drawing.Point(432, 8)
        Me.cmdSelvinixBusinessRulesFolder.Name = "cmdSelvinixBusinessRulesFolder"
        Me.cmdSelvinixBusinessRulesFolder.ShowFocusRect = False
        Me.cmdSelvinixBusinessRulesFolder.ShowOutline = False
        Me.cmdSelvinixBusinessRulesFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdSelvinixBusinessRulesFolder.TabIndex = 467
        Me.cmdSelvinixBusinessRulesFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSelvinixBusinessRulesFolder
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSelvinixBusinessRulesFolder.Appearance = Appearance6
        Me.txtSelvinixBusinessRulesFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSelvinixBusinessRulesFolder.Location = New System.Drawing.Point(240, 8)
        Me.txtSelvinixBusinessRulesFolder.Name = "txtSelvinixBusinessRulesFolder"
        Me.txtSelvinixBusinessRulesFolder.Size = New System.Drawing.Size(192, 19)
        Me.txtSelvinixBusinessRulesFolder.TabIndex = 466
        Me.txtSelvinixBusinessRulesFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance7
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 88)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel2.TabIndex = 469
        Me.UltraLabel2.Text = "Rule Name:"
        '
        'UltraLabel3
        '
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance8
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 112)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel3.TabIndex = 470
        Me.UltraLabel3.Text = "Case Number Prefix:"
        '
        'UltraLabel4
        '
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance9
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(8, 136)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel4.TabIndex = 471
        Me.UltraLabel4.Text = "Case Number Suffix:"
        '
        'UltraLabel5
        '
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel5.Appearance = Appearance10
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 160)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel5.TabIndex = 472
        Me.UltraLabel5.Text = "Case Number Length:"
        '
        'UltraLabel6
        '
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel6.Appearance = Appearance11
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 184)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel6.TabIndex = 473
        Me.UltraLabel6.Text = "Case Number Contains:"
        '
        'UltraLabel7
        '
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel7.Appearance = Appearance12
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(8, 208)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel7.TabIndex = 474
        Me.UltraLabel7.Text = "Charge Contains:"
        '
        'chkCaseNumberIsNumeric
        '
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 10.0!
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCaseNumberIsNumeric.Appearance = Appearance13
        Me.chkCaseNumberIsNumeric.BackColor = System.Drawing.Color.Transparent
        Me.chkCaseNumberIsNumeric.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCaseNumberIsNumeric.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCaseNumberIsNumeric.Location = New System.Drawing.Point(8, 256)
        Me.chkCaseNumberIsNumeric.Name = "chkCaseNumberIsNumeric"
        Me.chkCaseNumberIsNumeric.Size = New System.Drawing.Size(272, 20)
        Me.chkCaseNumberIsNumeric.TabIndex = 485
        Me.chkCaseNumberIsNumeric.Text = "Case Number Is Numeric:"
        '
        'cmbRules
        '
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbRules.Appearance = Appearance14
        Me.cmbRules.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.SystemColors.Control
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbRules.ButtonAppearance = Appearance15
        Me.cmbRules.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbRules.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRules.Location = New System.Drawing.Point(144, 48)
        Me.cmbRules.Name = "cmbRules"
        Me.cmbRules.Size = New System.Drawing.Size(304, 22)
        Me.cmbRules.TabIndex = 476
        Me.cmbRules.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel8
        '
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel8.Appearance = Appearance16
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(88, 48)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(48, 24)
        Me.UltraLabel8.TabIndex = 477
        Me.UltraLabel8.Text = "Rules:"
        '
        'txtRuleName
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtRuleName.Appearance = Appearance17
        Me.txtRuleName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtRuleName.Location = New System.Drawing.Point(168, 88)
        Me.txtRuleName.Name = "txtRuleName"
        Me.txtRuleName.Size = New System.Drawing.Size(192, 19)
        Me.txtRuleName.TabIndex = 478
        Me.txtRuleName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCaseNumberPrefix
        '
        Appearance18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCaseNumberPrefix.Appearance = Appearance18
        Me.txtCaseNumberPrefix.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCaseNumberPrefix.Location = New System.Drawing.Point(168, 112)
        Me.txtCaseNumberPrefix.Name = "txtCaseNumberPrefix"
        Me.txtCaseNumberPrefix.Size = New System.Drawing.Size(192, 19)
        Me.txtCaseNumberPrefix.TabIndex = 479
        Me.txtCaseNumberPrefix.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCaseNumberSuffix
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCaseNumberSuffix.Appearance = Appearance19
        Me.txtCaseNumberSuffix.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCaseNumberSuffix.Location = New System.Drawing.Point(168, 136)
        Me.txtCaseNumberSuffix.Name = "txtCaseNumberSuffix"
        Me.txtCaseNumberSuffix.Size = New System.Drawing.Size(192, 19)
        Me.txtCaseNumberSuffix.TabIndex = 480
        Me.txtCaseNumberSuffix.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCaseNumberLength
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCaseNumberLength.Appearance = Appearance20
        Me.txtCaseNumberLength.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCaseNumberLength.Location = New System.Drawing.Point(168, 160)
        Me.txtCaseNumberLength.Name = "txtCaseNumberLength"
        Me.txtCaseNumberLength.Size = New System.Drawing.Size(192, 19)
        Me.txtCaseNumberLength.TabIndex = 481
        Me.txtCaseNumberLength.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCaseNumberContains
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCaseNumberContains.Appearance = Appearance21
        Me.txtCaseNumberContains.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCaseNumberContains.Location = New System.Drawing.Point(168, 184)
        Me.txtCaseNumberContains.Name = "txtCaseNumberContains"
        Me.txtCaseNumberContains.Size = New System.Drawing.Size(192, 19)
        Me.txtCaseNumberContains.TabIndex = 482
        Me.txtCaseNumberContains.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtChargeContains
        '
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtChargeContains.Appearance = Appearance22
        Me.txtChargeContains.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtChargeContains.Location = New System.Drawing.Point(168, 208)
        Me.txtChargeContains.Name = "txtChargeContains"
        Me.txtChargeContains.Size = New System.Drawing.Size(192, 19)
        Me.txtChargeContains.TabIndex = 483
        Me.txtChargeContains.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance23.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance23.Image = My.Resources.Resources.add24
        Appearance23.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdAdd.Appearance = Appearance23
        Me.cmdAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdAdd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAdd.Location = New System.Drawing.Point(24, 328)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(96, 40)
        Me.cmdAdd.TabIndex = 487
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'afBondAgency
        '
        Me.afBondAgency.AllowAllIDSearches = True
        Appearance24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.afBondAgency.Appearance = Appearance24
        Me.afBondAgency.AutoSelectNextControl = True
        Me.afBondAgency.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.afBondAgency.ButtonAppearance = Appearance25
        Me.afBondAgency.ContextMenuDisabled = False
        Me.afBondAgency.DisplayInactive = False
        Me.afBondAgency.DisplayMerged = False
        Me.afBondAgency.ExcludeGiftCardFund = False
        Me.afBondAgency.ExcludeMergedAccounts = False
        Me.afBondAgency.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afBondAgency.FuzzySearch = False
        Me.afBondAgency.Location = New System.Drawing.Point(144, 280)
        Me.afBondAgency.Name = "afBondAgency"
        Me.afBondAgency.ShowBondSiteFunds = False
        Me.afBondAgency.ShowBondsmen = False
        Me.afBondAgency.ShowDebitFunds = False
        Me.afBondAgency.ShowEmployers = False
        Me.afBondAgency.ShowFullMenu = True
        Me.afBondAgency.ShowResidents = False
        Me.afBondAgency.ShowSiteFunds = False
        Me.afBondAgency.Size = New System.Drawing.Size(264, 22)
        Me.afBondAgency.TabIndex = 486
        Me.afBondAgency.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel9.Appearance = Appearance26
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(8, 280)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel9.TabIndex = 486
        Me.UltraLabel9.Text = "Agency:"
        '
        'txtPriority
        '
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtPriority.Appearance = Appearance27
        Me.txtPriority.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPriority.Location = New System.Drawing.Point(168, 232)
        Me.txtPriority.Name = "txtPriority"
        Me.txtPriority.Size = New System.Drawing.Size(192, 19)
        Me.txtPriority.TabIndex = 484
        Me.txtPriority.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel10
        '
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel10.Appearance = Appearance28
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(8, 232)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(160, 24)
        Me.UltraLabel10.TabIndex = 487
        Me.UltraLabel10.Text = "Priority:"
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance29.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance29.Image = My.Resources.Resources.forbidden24
        Appearance29.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdDelete.Appearance = Appearance29
        Me.cmdDelete.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDelete.Location = New System.Drawing.Point(232, 328)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(96, 40)
        Me.cmdDelete.TabIndex = 490
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmSelvinixBondingBusinessRules
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(456, 378)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.txtPriority)
        Me.Controls.Add(Me.UltraLabel10)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.afBondAgency)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.txtChargeContains)
        Me.Controls.Add(Me.txtCaseNumberContains)
        Me.Controls.Add(Me.txtCaseNumberLength)
        Me.Controls.Add(Me.txtCaseNumberSuffix)
        Me.Controls.Add(Me.txtCaseNumberPrefix)
        Me.Controls.Add(Me.txtRuleName)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.cmbRules)
        Me.Controls.Add(Me.chkCaseNumberIsNumeric)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel366)
        Me.Controls.Add(Me.cmdSelvinixBusinessRulesFolder)
        Me.Controls.Add(Me.txtSelvinixBusinessRulesFolder)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel1)
        Me.MaximizeBox = False
        Me.Name = "frmSelvinixBondingBusinessRules"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmSelvinixBondingBusinessRules"
        Me.TopMost = True
        CType(Me.txtSelvinixBusinessRulesFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCaseNumberIsNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRuleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseNumberPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseNumberSuffix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseNumberLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseNumberContains, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChargeContains, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.afBondAgency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriority, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel366 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSelvinixBusinessRulesFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSelvinixBusinessRulesFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbRules As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtRuleName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkCaseNumberIsNumeric As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtCaseNumberPrefix As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtCaseNumberSuffix As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtCaseNumberLength As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtCaseNumberContains As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtChargeContains As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents afBondAgency As appLockdown.ucAccountFind
    Friend WithEvents txtPriority As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdDelete As Infragistics.Win.Misc.UltraButton
End Class
