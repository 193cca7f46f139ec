Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart22()
        Dim Appearance3534 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3535 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3536 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3537 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3538 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3539 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3540 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3541 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3542 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3543 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3544 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3545 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3546 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3547 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3548 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3549 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3550 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3551 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3552 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3553 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3554 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3555 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3556 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3557 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3558 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3559 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3560 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3561 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3562 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3563 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3564 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3565 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3566 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3567 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3568 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3569 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3570 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3571 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3572 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3573 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3574 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3575 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3576 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3577 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3578 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3579 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3580 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'chkCacheRestrictionAccount
        '
        Appearance3534.FontData.BoldAsString = "True"
        Appearance3534.FontData.Name = "Arial"
        Appearance3534.FontData.SizeInPoints = 10.0!
        Appearance3534.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCacheRestrictionAccount.Appearance = Appearance3534
        Me.chkCacheRestrictionAccount.BackColor = System.Drawing.Color.Transparent
        Me.chkCacheRestrictionAccount.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCacheRestrictionAccount.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCacheRestrictionAccount.Location = New System.Drawing.Point(72, 657)
        Me.chkCacheRestrictionAccount.Name = "chkCacheRestrictionAccount"
        Me.chkCacheRestrictionAccount.Size = New System.Drawing.Size(256, 20)
        Me.chkCacheRestrictionAccount.TabIndex = 694
        Me.chkCacheRestrictionAccount.Text = "Cache Restriction Accounts"
        '
        'chkResidentXMLUsePhoneOrderID
        '
        Appearance3535.FontData.BoldAsString = "True"
        Appearance3535.FontData.Name = "Arial"
        Appearance3535.FontData.SizeInPoints = 10.0!
        Appearance3535.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkResidentXMLUsePhoneOrderID.Appearance = Appearance3535
        Me.chkResidentXMLUsePhoneOrderID.BackColor = System.Drawing.Color.Transparent
        Me.chkResidentXMLUsePhoneOrderID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkResidentXMLUsePhoneOrderID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkResidentXMLUsePhoneOrderID.Location = New System.Drawing.Point(72, 674)
        Me.chkResidentXMLUsePhoneOrderID.Name = "chkResidentXMLUsePhoneOrderID"
        Me.chkResidentXMLUsePhoneOrderID.Size = New System.Drawing.Size(256, 20)
        Me.chkResidentXMLUsePhoneOrderID.TabIndex = 693
        Me.chkResidentXMLUsePhoneOrderID.Text = "Use Phone Order ID:"
        '
        'chkWebDepositsServerConfirmation
        '
        Appearance3536.FontData.BoldAsString = "True"
        Appearance3536.FontData.Name = "Arial"
        Appearance3536.FontData.SizeInPoints = 10.0!
        Appearance3536.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWebDepositsServerConfirmation.Appearance = Appearance3536
        Me.chkWebDepositsServerConfirmation.BackColor = System.Drawing.Color.Transparent
        Me.chkWebDepositsServerConfirmation.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWebDepositsServerConfirmation.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWebDepositsServerConfirmation.Location = New System.Drawing.Point(424, 724)
        Me.chkWebDepositsServerConfirmation.Name = "chkWebDepositsServerConfirmation"
        Me.chkWebDepositsServerConfirmation.Size = New System.Drawing.Size(264, 20)
        Me.chkWebDepositsServerConfirmation.TabIndex = 692
        Me.chkWebDepositsServerConfirmation.Text = "Server Confirmation:"
        '
        'UltraLabel337
        '
        Appearance3537.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel337.Appearance = Appearance3537
        Me.UltraLabel337.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel337.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel337.Location = New System.Drawing.Point(424, 592)
        Me.UltraLabel337.Name = "UltraLabel337"
        Me.UltraLabel337.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel337.TabIndex = 691
        Me.UltraLabel337.Text = "Export:"
        '
        'cmdExternalBillingInterfaceExportFolder
        '
        Appearance3538.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3538.Image = Global.appLockdown.My.Resources.Resources.folder16
        Me.cmdExternalBillingInterfaceExportFolder.Appearance = Appearance3538
        Me.cmdExternalBillingInterfaceExportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdExternalBillingInterfaceExportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdExternalBillingInterfaceExportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExternalBillingInterfaceExportFolder.Location = New System.Drawing.Point(672, 592)
        Me.cmdExternalBillingInterfaceExportFolder.Name = "cmdExternalBillingInterfaceExportFolder"
        Me.cmdExternalBillingInterfaceExportFolder.ShowFocusRect = False
        Me.cmdExternalBillingInterfaceExportFolder.ShowOutline = False
        Me.cmdExternalBillingInterfaceExportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdExternalBillingInterfaceExportFolder.TabIndex = 690
        Me.cmdExternalBillingInterfaceExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtExternalBillingInterfaceExportFolder
        '
        Appearance3539.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtExternalBillingInterfaceExportFolder.Appearance = Appearance3539
        Me.txtExternalBillingInterfaceExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtExternalBillingInterfaceExportFolder.Location = New System.Drawing.Point(480, 592)
        Me.txtExternalBillingInterfaceExportFolder.Name = "txtExternalBillingInterfaceExportFolder"
        Me.txtExternalBillingInterfaceExportFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtExternalBillingInterfaceExportFolder.TabIndex = 689
        Me.txtExternalBillingInterfaceExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel338
        '
        Appearance3540.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel338.Appearance = Appearance3540
        Me.UltraLabel338.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel338.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel338.Location = New System.Drawing.Point(424, 568)
        Me.UltraLabel338.Name = "UltraLabel338"
        Me.UltraLabel338.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel338.TabIndex = 688
        Me.UltraLabel338.Text = "Import:"
        '
        'cmdExternalBillingInterfaceImportFolder
        '
        Appearance3541.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3541.Image = Global.appLockdown.My.Resources.Resources.folder16
        Me.cmdExternalBillingInterfaceImportFolder.Appearance = Appearance3541
        Me.cmdExternalBillingInterfaceImportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdExternalBillingInterfaceImportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdExternalBillingInterfaceImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExternalBillingInterfaceImportFolder.Location = New System.Drawing.Point(672, 568)
        Me.cmdExternalBillingInterfaceImportFolder.Name = "cmdExternalBillingInterfaceImportFolder"
        Me.cmdExternalBillingInterfaceImportFolder.ShowFocusRect = False
        Me.cmdExternalBillingInterfaceImportFolder.ShowOutline = False
        Me.cmdExternalBillingInterfaceImportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdExternalBillingInterfaceImportFolder.TabIndex = 687
        Me.cmdExternalBillingInterfaceImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtExternalBillingInterfaceImportFolder
        '
        Appearance3542.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtExternalBillingInterfaceImportFolder.Appearance = Appearance3542
        Me.txtExternalBillingInterfaceImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtExternalBillingInterfaceImportFolder.Location = New System.Drawing.Point(480, 568)
        Me.txtExternalBillingInterfaceImportFolder.Name = "txtExternalBillingInterfaceImportFolder"
        Me.txtExternalBillingInterfaceImportFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtExternalBillingInterfaceImportFolder.TabIndex = 686
        Me.txtExternalBillingInterfaceImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkExternalBillingInterfaceEnabled
        '
        Appearance3543.FontData.BoldAsString = "True"
        Appearance3543.FontData.Name = "Arial"
        Appearance3543.FontData.SizeInPoints = 10.0!
        Appearance3543.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkExternalBillingInterfaceEnabled.Appearance = Appearance3543
        Me.chkExternalBillingInterfaceEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkExternalBillingInterfaceEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkExternalBillingInterfaceEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExternalBillingInterfaceEnabled.Location = New System.Drawing.Point(424, 544)
        Me.chkExternalBillingInterfaceEnabled.Name = "chkExternalBillingInterfaceEnabled"
        Me.chkExternalBillingInterfaceEnabled.Size = New System.Drawing.Size(264, 20)
        Me.chkExternalBillingInterfaceEnabled.TabIndex = 685
        Me.chkExternalBillingInterfaceEnabled.Text = "External Billing Interface"
        '
        'UltraLabel333
        '
        Appearance3544.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel333.Appearance = Appearance3544
        Me.UltraLabel333.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel333.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel333.Location = New System.Drawing.Point(72, 472)
        Me.UltraLabel333.Name = "UltraLabel333"
        Me.UltraLabel333.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel333.TabIndex = 684
        Me.UltraLabel333.Text = "Folder:"
        '
        'cmdGenericDepositInterfaceFolder
        '
        Appearance3545.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3545.Image = Global.appLockdown.My.Resources.Resources.folder16
        Me.cmdGenericDepositInterfaceFolder.Appearance = Appearance3545
        Me.cmdGenericDepositInterfaceFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdGenericDepositInterfaceFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdGenericDepositInterfaceFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGenericDepositInterfaceFolder.Location = New System.Drawing.Point(328, 472)
        Me.cmdGenericDepositInterfaceFolder.Name = "cmdGenericDepositInterfaceFolder"
        Me.cmdGenericDepositInterfaceFolder.ShowFocusRect = False
        Me.cmdGenericDepositInterfaceFolder.ShowOutline = False
        Me.cmdGenericDepositInterfaceFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdGenericDepositInterfaceFolder.TabIndex = 683
        Me.cmdGenericDepositInterfaceFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtGenericDepositInterface
        '
        Appearance3546.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtGenericDepositInterface.Appearance = Appearance3546
        Me.txtGenericDepositInterface.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtGenericDepositInterface.Location = New System.Drawing.Point(128, 472)
        Me.txtGenericDepositInterface.Name = "txtGenericDepositInterface"
        Me.txtGenericDepositInterface.Size = New System.Drawing.Size(200, 22)
        Me.txtGenericDepositInterface.TabIndex = 682
        Me.txtGenericDepositInterface.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkGenericDepositInterfaceEnabled
        '
        Appearance3547.FontData.BoldAsString = "True"
        Appearance3547.FontData.Name = "Arial"
        Appearance3547.FontData.SizeInPoints = 10.0!
        Appearance3547.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkGenericDepositInterfaceEnabled.Appearance = Appearance3547
        Me.chkGenericDepositInterfaceEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkGenericDepositInterfaceEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkGenericDepositInterfaceEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGenericDepositInterfaceEnabled.Location = New System.Drawing.Point(64, 448)
        Me.chkGenericDepositInterfaceEnabled.Name = "chkGenericDepositInterfaceEnabled"
        Me.chkGenericDepositInterfaceEnabled.Size = New System.Drawing.Size(264, 20)
        Me.chkGenericDepositInterfaceEnabled.TabIndex = 681
        Me.chkGenericDepositInterfaceEnabled.Text = "Generic Deposit Interface:"
        '
        'cmbResidentExportRestrictions
        '
        Appearance3548.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbResidentExportRestrictions.Appearance = Appearance3548
        Me.cmbResidentExportRestrictions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3549.BackColor = System.Drawing.Color.White
        Appearance3549.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3549.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3549.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbResidentExportRestrictions.ButtonAppearance = Appearance3549
        Me.cmbResidentExportRestrictions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbResidentExportRestrictions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbResidentExportRestrictions.Location = New System.Drawing.Point(152, 586)
        Me.cmbResidentExportRestrictions.Name = "cmbResidentExportRestrictions"
        Me.cmbResidentExportRestrictions.Size = New System.Drawing.Size(176, 22)
        Me.cmbResidentExportRestrictions.TabIndex = 680
        Me.cmbResidentExportRestrictions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel299
        '
        Appearance3550.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel299.Appearance = Appearance3550
        Me.UltraLabel299.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel299.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel299.Location = New System.Drawing.Point(72, 586)
        Me.UltraLabel299.Name = "UltraLabel299"
        Me.UltraLabel299.Size = New System.Drawing.Size(88, 16)
        Me.UltraLabel299.TabIndex = 679
        Me.UltraLabel299.Text = "Include:"
        '
        'ChkPhoneTellBond
        '
        Appearance3551.FontData.BoldAsString = "True"
        Appearance3551.FontData.Name = "Arial"
        Appearance3551.FontData.SizeInPoints = 10.0!
        Appearance3551.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkPhoneTellBond.Appearance = Appearance3551
        Me.ChkPhoneTellBond.BackColor = System.Drawing.Color.Transparent
        Me.ChkPhoneTellBond.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkPhoneTellBond.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPhoneTellBond.Location = New System.Drawing.Point(72, 708)
        Me.ChkPhoneTellBond.Name = "ChkPhoneTellBond"
        Me.ChkPhoneTellBond.Size = New System.Drawing.Size(256, 20)
        Me.ChkPhoneTellBond.TabIndex = 678
        Me.ChkPhoneTellBond.Text = "Phone Teller Bonding:"
        '
        'lblMoneyGramDepositFolder
        '
        Appearance3552.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblMoneyGramDepositFolder.Appearance = Appearance3552
        Me.lblMoneyGramDepositFolder.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMoneyGramDepositFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoneyGramDepositFolder.Location = New System.Drawing.Point(72, 853)
        Me.lblMoneyGramDepositFolder.Name = "lblMoneyGramDepositFolder"
        Me.lblMoneyGramDepositFolder.Size = New System.Drawing.Size(56, 24)
        Me.lblMoneyGramDepositFolder.TabIndex = 673
        Me.lblMoneyGramDepositFolder.Text = "Folder:"
        '
        'cmdMoneyGramDepositIO
        '
        Appearance3553.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3553.Image = Global.appLockdown.My.Resources.Resources.folder16
        Me.cmdMoneyGramDepositIO.Appearance = Appearance3553
        Me.cmdMoneyGramDepositIO.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdMoneyGramDepositIO.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdMoneyGramDepositIO.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMoneyGramDepositIO.Location = New System.Drawing.Point(328, 853)
        Me.cmdMoneyGramDepositIO.Name = "cmdMoneyGramDepositIO"
        Me.cmdMoneyGramDepositIO.ShowFocusRect = False
        Me.cmdMoneyGramDepositIO.ShowOutline = False
        Me.cmdMoneyGramDepositIO.Size = New System.Drawing.Size(19, 22)
        Me.cmdMoneyGramDepositIO.TabIndex = 672
        Me.cmdMoneyGramDepositIO.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtMoneyGramDepositIO
        '
        Appearance3554.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtMoneyGramDepositIO.Appearance = Appearance3554
        Me.txtMoneyGramDepositIO.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMoneyGramDepositIO.Location = New System.Drawing.Point(128, 853)
        Me.txtMoneyGramDepositIO.Name = "txtMoneyGramDepositIO"
        Me.txtMoneyGramDepositIO.Size = New System.Drawing.Size(200, 22)
        Me.txtMoneyGramDepositIO.TabIndex = 671
        Me.txtMoneyGramDepositIO.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkMoneyGramDepositIOEnabled
        '
        Appearance3555.FontData.BoldAsString = "True"
        Appearance3555.FontData.Name = "Arial"
        Appearance3555.FontData.SizeInPoints = 10.0!
        Appearance3555.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkMoneyGramDepositIOEnabled.Appearance = Appearance3555
        Me.chkMoneyGramDepositIOEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkMoneyGramDepositIOEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkMoneyGramDepositIOEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMoneyGramDepositIOEnabled.Location = New System.Drawing.Point(64, 830)
        Me.chkMoneyGramDepositIOEnabled.Name = "chkMoneyGramDepositIOEnabled"
        Me.chkMoneyGramDepositIOEnabled.Size = New System.Drawing.Size(264, 20)
        Me.chkMoneyGramDepositIOEnabled.TabIndex = 670
        Me.chkMoneyGramDepositIOEnabled.Text = "MoneyGram Deposit Interface:"
        '
        'UltraLabel259
        '
        Appearance3556.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel259.Appearance = Appearance3556
        Me.UltraLabel259.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel259.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel259.Location = New System.Drawing.Point(424, 856)
        Me.UltraLabel259.Name = "UltraLabel259"
        Me.UltraLabel259.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel259.TabIndex = 669
        Me.UltraLabel259.Text = "Folder:"
        '
        'cmdWesternUnionResExportPath
        '
        Appearance3557.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3557.Image = Global.appLockdown.My.Resources.Resources.folder16
        Me.cmdWesternUnionResExportPath.Appearance = Appearance3557
        Me.cmdWesternUnionResExportPath.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdWesternUnionResExportPath.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdWesternUnionResExportPath.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWesternUnionResExportPath.Location = New System.Drawing.Point(672, 856)
        Me.cmdWesternUnionResExportPath.Name = "cmdWesternUnionResExportPath"
        Me.cmdWesternUnionResExportPath.ShowFocusRect = False
        Me.cmdWesternUnionResExportPath.ShowOutline = False
        Me.cmdWesternUnionResExportPath.Size = New System.Drawing.Size(19, 22)
        Me.cmdWesternUnionResExportPath.TabIndex = 668
        Me.cmdWesternUnionResExportPath.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtWesternUnionResidentExportPath
        '
        Appearance3558.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtWesternUnionResidentExportPath.Appearance = Appearance3558
        Me.txtWesternUnionResidentExportPath.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWesternUnionResidentExportPath.Location = New System.Drawing.Point(480, 856)
        Me.txtWesternUnionResidentExportPath.Name = "txtWesternUnionResidentExportPath"
        Me.txtWesternUnionResidentExportPath.Size = New System.Drawing.Size(192, 22)
        Me.txtWesternUnionResidentExportPath.TabIndex = 667
        Me.txtWesternUnionResidentExportPath.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkWesternUnionResidentExport
        '
        Appearance3559.FontData.BoldAsString = "True"
        Appearance3559.FontData.Name = "Arial"
        Appearance3559.FontData.SizeInPoints = 10.0!
        Appearance3559.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWesternUnionResidentExport.Appearance = Appearance3559
        Me.chkWesternUnionResidentExport.BackColor = System.Drawing.Color.Transparent
        Me.chkWesternUnionResidentExport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWesternUnionResidentExport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWesternUnionResidentExport.Location = New System.Drawing.Point(416, 832)
        Me.chkWesternUnionResidentExport.Name = "chkWesternUnionResidentExport"
        Me.chkWesternUnionResidentExport.Size = New System.Drawing.Size(264, 20)
        Me.chkWesternUnionResidentExport.TabIndex = 666
        Me.chkWesternUnionResidentExport.Text = "Western Union Resident Export"
        '
        'UltraLabel260
        '
        Appearance3560.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel260.Appearance = Appearance3560
        Me.UltraLabel260.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel260.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel260.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel260.Location = New System.Drawing.Point(408, 824)
        Me.UltraLabel260.Name = "UltraLabel260"
        Me.UltraLabel260.Size = New System.Drawing.Size(296, 64)
        Me.UltraLabel260.TabIndex = 665
        '
        'UltraLabel244
        '
        Appearance3561.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel244.Appearance = Appearance3561
        Me.UltraLabel244.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel244.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel244.Location = New System.Drawing.Point(440, 464)
        Me.UltraLabel244.Name = "UltraLabel244"
        Me.UltraLabel244.Size = New System.Drawing.Size(40, 24)
        Me.UltraLabel244.TabIndex = 661
        Me.UltraLabel244.Text = "LOP:"
        '
        'cmbWVCalrevelLOPRestriction
        '
        Appearance3562.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbWVCalrevelLOPRestriction.Appearance = Appearance3562
        Me.cmbWVCalrevelLOPRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3563.BackColor = System.Drawing.Color.White
        Appearance3563.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3563.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3563.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbWVCalrevelLOPRestriction.ButtonAppearance = Appearance3563
        Me.cmbWVCalrevelLOPRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbWVCalrevelLOPRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWVCalrevelLOPRestriction.Location = New System.Drawing.Point(480, 464)
        Me.cmbWVCalrevelLOPRestriction.Name = "cmbWVCalrevelLOPRestriction"
        Me.cmbWVCalrevelLOPRestriction.Size = New System.Drawing.Size(211, 22)
        Me.cmbWVCalrevelLOPRestriction.TabIndex = 660
        Me.cmbWVCalrevelLOPRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel243
        '
        Appearance3564.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel243.Appearance = Appearance3564
        Me.UltraLabel243.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel243.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel243.Location = New System.Drawing.Point(416, 797)
        Me.UltraLabel243.Name = "UltraLabel243"
        Me.UltraLabel243.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel243.TabIndex = 659
        Me.UltraLabel243.Text = "Import:"
        '
        'cmdWVCalrevelImportBrowse
        '
        Appearance3565.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3565.Image = Global.appLockdown.My.Resources.Resources.folder16
        Me.cmdWVCalrevelImportBrowse.Appearance = Appearance3565
        Me.cmdWVCalrevelImportBrowse.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdWVCalrevelImportBrowse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdWVCalrevelImportBrowse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWVCalrevelImportBrowse.Location = New System.Drawing.Point(672, 797)
        Me.cmdWVCalrevelImportBrowse.Name = "cmdWVCalrevelImportBrowse"
        Me.cmdWVCalrevelImportBrowse.ShowFocusRect = False
        Me.cmdWVCalrevelImportBrowse.ShowOutline = False
        Me.cmdWVCalrevelImportBrowse.Size = New System.Drawing.Size(19, 22)
        Me.cmdWVCalrevelImportBrowse.TabIndex = 658
        Me.cmdWVCalrevelImportBrowse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtWVCalrevelImportFolder
        '
        Appearance3566.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtWVCalrevelImportFolder.Appearance = Appearance3566
        Me.txtWVCalrevelImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWVCalrevelImportFolder.Location = New System.Drawing.Point(480, 797)
        Me.txtWVCalrevelImportFolder.Name = "txtWVCalrevelImportFolder"
        Me.txtWVCalrevelImportFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtWVCalrevelImportFolder.TabIndex = 657
        Me.txtWVCalrevelImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkWVCalrevelCommissary
        '
        Appearance3567.FontData.BoldAsString = "True"
        Appearance3567.FontData.Name = "Arial"
        Appearance3567.FontData.SizeInPoints = 10.0!
        Appearance3567.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWVCalrevelCommissary.Appearance = Appearance3567
        Me.chkWVCalrevelCommissary.BackColor = System.Drawing.Color.Transparent
        Me.chkWVCalrevelCommissary.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWVCalrevelCommissary.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWVCalrevelCommissary.Location = New System.Drawing.Point(416, 773)
        Me.chkWVCalrevelCommissary.Name = "chkWVCalrevelCommissary"
        Me.chkWVCalrevelCommissary.Size = New System.Drawing.Size(272, 20)
        Me.chkWVCalrevelCommissary.TabIndex = 656
        Me.chkWVCalrevelCommissary.Text = "WV Calrevel Financial:"
        '
        'chkADOCInterface
        '
        Appearance3568.FontData.BoldAsString = "True"
        Appearance3568.FontData.Name = "Arial"
        Appearance3568.FontData.SizeInPoints = 10.0!
        Appearance3568.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkADOCInterface.Appearance = Appearance3568
        Me.chkADOCInterface.BackColor = System.Drawing.Color.Transparent
        Me.chkADOCInterface.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkADOCInterface.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkADOCInterface.Location = New System.Drawing.Point(416, 749)
        Me.chkADOCInterface.Name = "chkADOCInterface"
        Me.chkADOCInterface.Size = New System.Drawing.Size(272, 20)
        Me.chkADOCInterface.TabIndex = 655
        Me.chkADOCInterface.Text = "ADOC Commissary Interface:"
        '
        'chkWebDepositsEnable
        '
        Appearance3569.FontData.BoldAsString = "True"
        Appearance3569.FontData.Name = "Arial"
        Appearance3569.FontData.SizeInPoints = 10.0!
        Appearance3569.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWebDepositsEnable.Appearance = Appearance3569
        Me.chkWebDepositsEnable.BackColor = System.Drawing.Color.Transparent
        Me.chkWebDepositsEnable.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWebDepositsEnable.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWebDepositsEnable.Location = New System.Drawing.Point(416, 641)
        Me.chkWebDepositsEnable.Name = "chkWebDepositsEnable"
        Me.chkWebDepositsEnable.Size = New System.Drawing.Size(272, 20)
        Me.chkWebDepositsEnable.TabIndex = 654
        Me.chkWebDepositsEnable.Text = "Enable Web Deposits"
        '
        'chkResidentXMLExport
        '
        Appearance3570.FontData.BoldAsString = "True"
        Appearance3570.FontData.Name = "Arial"
        Appearance3570.FontData.SizeInPoints = 10.0!
        Appearance3570.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkResidentXMLExport.Appearance = Appearance3570
        Me.chkResidentXMLExport.BackColor = System.Drawing.Color.Transparent
        Me.chkResidentXMLExport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkResidentXMLExport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkResidentXMLExport.Location = New System.Drawing.Point(64, 544)
        Me.chkResidentXMLExport.Name = "chkResidentXMLExport"
        Me.chkResidentXMLExport.Size = New System.Drawing.Size(264, 20)
        Me.chkResidentXMLExport.TabIndex = 650
        Me.chkResidentXMLExport.Text = "Resident Export:"
        '
        'UltraLabel49
        '
        Appearance3571.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel49.Appearance = Appearance3571
        Me.UltraLabel49.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel49.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel49.Location = New System.Drawing.Point(72, 520)
        Me.UltraLabel49.Name = "UltraLabel49"
        Me.UltraLabel49.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel49.TabIndex = 649
        Me.UltraLabel49.Text = "Folder:"
        '
        'cmdCanteenResidentExportFolder
        '
        Appearance3572.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3572.Image = Global.appLockdown.My.Resources.Resources.folder16
        Me.cmdCanteenResidentExportFolder.Appearance = Appearance3572
        Me.cmdCanteenResidentExportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdCanteenResidentExportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdCanteenResidentExportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCanteenResidentExportFolder.Location = New System.Drawing.Point(328, 520)
        Me.cmdCanteenResidentExportFolder.Name = "cmdCanteenResidentExportFolder"
        Me.cmdCanteenResidentExportFolder.ShowFocusRect = False
        Me.cmdCanteenResidentExportFolder.ShowOutline = False
        Me.cmdCanteenResidentExportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdCanteenResidentExportFolder.TabIndex = 648
        Me.cmdCanteenResidentExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCanteenResidentExportFolder
        '
        Appearance3573.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCanteenResidentExportFolder.Appearance = Appearance3573
        Me.txtCanteenResidentExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCanteenResidentExportFolder.Location = New System.Drawing.Point(128, 520)
        Me.txtCanteenResidentExportFolder.Name = "txtCanteenResidentExportFolder"
        Me.txtCanteenResidentExportFolder.Size = New System.Drawing.Size(200, 22)
        Me.txtCanteenResidentExportFolder.TabIndex = 647
        Me.txtCanteenResidentExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkCanteenResidentExport
        '
        Appearance3574.FontData.BoldAsString = "True"
        Appearance3574.FontData.Name = "Arial"
        Appearance3574.FontData.SizeInPoints = 10.0!
        Appearance3574.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCanteenResidentExport.Appearance = Appearance3574
        Me.chkCanteenResidentExport.BackColor = System.Drawing.Color.Transparent
        Me.chkCanteenResidentExport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCanteenResidentExport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCanteenResidentExport.Location = New System.Drawing.Point(64, 496)
        Me.chkCanteenResidentExport.Name = "chkCanteenResidentExport"
        Me.chkCanteenResidentExport.Size = New System.Drawing.Size(264, 20)
        Me.chkCanteenResidentExport.TabIndex = 646
        Me.chkCanteenResidentExport.Text = "Canteen Resident Export:"
        '
        'chkEnableCalrevelDeposit
        '
        Appearance3575.FontData.BoldAsString = "True"
        Appearance3575.FontData.Name = "Arial"
        Appearance3575.FontData.SizeInPoints = 10.0!
        Appearance3575.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEnableCalrevelDeposit.Appearance = Appearance3575
        Me.chkEnableCalrevelDeposit.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableCalrevelDeposit.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkEnableCalrevelDeposit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnableCalrevelDeposit.Location = New System.Drawing.Point(416, 618)
        Me.chkEnableCalrevelDeposit.Name = "chkEnableCalrevelDeposit"
        Me.chkEnableCalrevelDeposit.Size = New System.Drawing.Size(272, 20)
        Me.chkEnableCalrevelDeposit.TabIndex = 645
        Me.chkEnableCalrevelDeposit.Text = "Enable Calrevel Deposit Interface"
        '
        'UltraLabel235
        '
        Appearance3576.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel235.Appearance = Appearance3576
        Me.UltraLabel235.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel235.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel235.Location = New System.Drawing.Point(426, 440)
        Me.UltraLabel235.Name = "UltraLabel235"
        Me.UltraLabel235.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel235.TabIndex = 644
        Me.UltraLabel235.Text = "Export:"
        '
        'cmdWVCommissaryExportBrowse
        '
        Appearance3577.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3577.Image = Global.appLockdown.My.Resources.Resources.folder16
        Me.cmdWVCommissaryExportBrowse.Appearance = Appearance3577
        Me.cmdWVCommissaryExportBrowse.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdWVCommissaryExportBrowse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdWVCommissaryExportBrowse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWVCommissaryExportBrowse.Location = New System.Drawing.Point(674, 440)
        Me.cmdWVCommissaryExportBrowse.Name = "cmdWVCommissaryExportBrowse"
        Me.cmdWVCommissaryExportBrowse.ShowFocusRect = False
        Me.cmdWVCommissaryExportBrowse.ShowOutline = False
        Me.cmdWVCommissaryExportBrowse.Size = New System.Drawing.Size(19, 22)
        Me.cmdWVCommissaryExportBrowse.TabIndex = 643
        Me.cmdWVCommissaryExportBrowse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtWVCommissaryExportFolder
        '
        Appearance3578.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtWVCommissaryExportFolder.Appearance = Appearance3578
        Me.txtWVCommissaryExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWVCommissaryExportFolder.Location = New System.Drawing.Point(482, 440)
        Me.txtWVCommissaryExportFolder.Name = "txtWVCommissaryExportFolder"
        Me.txtWVCommissaryExportFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtWVCommissaryExportFolder.TabIndex = 642
        Me.txtWVCommissaryExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkDeactivateProductsOnImport
        '
        Appearance3579.FontData.BoldAsString = "True"
        Appearance3579.FontData.Name = "Arial"
        Appearance3579.FontData.SizeInPoints = 10.0!
        Appearance3579.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDeactivateProductsOnImport.Appearance = Appearance3579
        Me.chkDeactivateProductsOnImport.BackColor = System.Drawing.Color.Transparent
        Me.chkDeactivateProductsOnImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDeactivateProductsOnImport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDeactivateProductsOnImport.Location = New System.Drawing.Point(484, 64)
        Me.chkDeactivateProductsOnImport.Name = "chkDeactivateProductsOnImport"
        Me.chkDeactivateProductsOnImport.Size = New System.Drawing.Size(208, 20)
        Me.chkDeactivateProductsOnImport.TabIndex = 585
        Me.chkDeactivateProductsOnImport.Text = "Allow Product Deactivation:"
        '
        'chkLOFTSUseFacilityCode
        '
        Appearance3580.FontData.BoldAsString = "True"
        Appearance3580.FontData.Name = "Arial"
        Appearance3580.FontData.SizeInPoints = 10.0!
        Appearance3580.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLOFTSUseFacilityCode.Appearance = Appearance3580
        Me.chkLOFTSUseFacilityCode.BackColor = System.Drawing.Color.Transparent
        Me.chkLOFTSUseFacilityCode.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkLOFTSUseFacilityCode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLOFTSUseFacilityCode.Location = New System.Drawing.Point(90, 136)
        Me.chkLOFTSUseFacilityCode.Name = "chkLOFTSUseFacilityCode"
        Me.chkLOFTSUseFacilityCode.Size = New System.Drawing.Size(240, 20)
        Me.chkLOFTSUseFacilityCode.TabIndex = 584
        Me.chkLOFTSUseFacilityCode.Text = "Use Facility Code as Site Code:"
    End Sub

End Class
