Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart21()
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
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'cmdCommissaryCashImportFolder
        '
        Me.cmdCommissaryCashImportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdCommissaryCashImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommissaryCashImportFolder.Location = New System.Drawing.Point(672, 1200)
        Me.cmdCommissaryCashImportFolder.Name = "cmdCommissaryCashImportFolder"
        Me.cmdCommissaryCashImportFolder.ShowFocusRect = False
        Me.cmdCommissaryCashImportFolder.ShowOutline = False
        Me.cmdCommissaryCashImportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdCommissaryCashImportFolder.TabIndex = 731
        Me.cmdCommissaryCashImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCommissaryCashImportFolder
        '
        Appearance47.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCommissaryCashImportFolder.Appearance = Appearance47
        Me.txtCommissaryCashImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCommissaryCashImportFolder.Location = New System.Drawing.Point(480, 1200)
        Me.txtCommissaryCashImportFolder.Name = "txtCommissaryCashImportFolder"
        Me.txtCommissaryCashImportFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtCommissaryCashImportFolder.TabIndex = 729
        Me.txtCommissaryCashImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkCommissaryCashEnabled
        '
        Appearance48.FontData.BoldAsString = "True"
        Appearance48.FontData.Name = "Arial"
        Appearance48.FontData.SizeInPoints = 10.0!
        Appearance48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCommissaryCashEnabled.Appearance = Appearance48
        Me.chkCommissaryCashEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkCommissaryCashEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCommissaryCashEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCommissaryCashEnabled.Location = New System.Drawing.Point(416, 1176)
        Me.chkCommissaryCashEnabled.Name = "chkCommissaryCashEnabled"
        Me.chkCommissaryCashEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkCommissaryCashEnabled.TabIndex = 728
        Me.chkCommissaryCashEnabled.Text = "Commissary Cash Interface:"
        '
        'cmbACECashlessImportFund
        '
        Appearance49.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbACECashlessImportFund.Appearance = Appearance49
        Me.cmbACECashlessImportFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance50.BackColor = System.Drawing.Color.White
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbACECashlessImportFund.ButtonAppearance = Appearance50
        Me.cmbACECashlessImportFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbACECashlessImportFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbACECashlessImportFund.Location = New System.Drawing.Point(480, 1144)
        Me.cmbACECashlessImportFund.Name = "cmbACECashlessImportFund"
        Me.cmbACECashlessImportFund.Size = New System.Drawing.Size(208, 22)
        Me.cmbACECashlessImportFund.TabIndex = 727
        Me.cmbACECashlessImportFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblACECashlessImportFund
        '
        Appearance51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblACECashlessImportFund.Appearance = Appearance51
        Me.lblACECashlessImportFund.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblACECashlessImportFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACECashlessImportFund.Location = New System.Drawing.Point(432, 1144)
        Me.lblACECashlessImportFund.Name = "lblACECashlessImportFund"
        Me.lblACECashlessImportFund.Size = New System.Drawing.Size(64, 24)
        Me.lblACECashlessImportFund.TabIndex = 726
        Me.lblACECashlessImportFund.Text = "Fund:"
        '
        'lblACECashlessExport
        '
        Appearance52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblACECashlessExport.Appearance = Appearance52
        Me.lblACECashlessExport.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblACECashlessExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACECashlessExport.Location = New System.Drawing.Point(424, 1120)
        Me.lblACECashlessExport.Name = "lblACECashlessExport"
        Me.lblACECashlessExport.Size = New System.Drawing.Size(96, 24)
        Me.lblACECashlessExport.TabIndex = 725
        Me.lblACECashlessExport.Text = "Export Folder:"
        '
        'txtACECashlessExport
        '
        Appearance53.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtACECashlessExport.Appearance = Appearance53
        Me.txtACECashlessExport.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtACECashlessExport.Location = New System.Drawing.Point(520, 1120)
        Me.txtACECashlessExport.Name = "txtACECashlessExport"
        Me.txtACECashlessExport.Size = New System.Drawing.Size(168, 22)
        Me.txtACECashlessExport.TabIndex = 724
        Me.txtACECashlessExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblACECashlessImport
        '
        Appearance54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblACECashlessImport.Appearance = Appearance54
        Me.lblACECashlessImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblACECashlessImport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACECashlessImport.Location = New System.Drawing.Point(424, 1096)
        Me.lblACECashlessImport.Name = "lblACECashlessImport"
        Me.lblACECashlessImport.Size = New System.Drawing.Size(96, 24)
        Me.lblACECashlessImport.TabIndex = 723
        Me.lblACECashlessImport.Text = "Import Folder:"
        '
        'txtACECashlessImport
        '
        Appearance55.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtACECashlessImport.Appearance = Appearance55
        Me.txtACECashlessImport.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtACECashlessImport.Location = New System.Drawing.Point(520, 1096)
        Me.txtACECashlessImport.Name = "txtACECashlessImport"
        Me.txtACECashlessImport.Size = New System.Drawing.Size(168, 22)
        Me.txtACECashlessImport.TabIndex = 722
        Me.txtACECashlessImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkEnableACECashless
        '
        Appearance56.FontData.BoldAsString = "True"
        Appearance56.FontData.Name = "Arial"
        Appearance56.FontData.SizeInPoints = 10.0!
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEnableACECashless.Appearance = Appearance56
        Me.chkEnableACECashless.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableACECashless.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkEnableACECashless.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnableACECashless.Location = New System.Drawing.Point(416, 1072)
        Me.chkEnableACECashless.Name = "chkEnableACECashless"
        Me.chkEnableACECashless.Size = New System.Drawing.Size(272, 20)
        Me.chkEnableACECashless.TabIndex = 721
        Me.chkEnableACECashless.Text = "ACE Cashless Interface:"
        '
        'UltraLabel283
        '
        Appearance57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel283.Appearance = Appearance57
        Me.UltraLabel283.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel283.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel283.Location = New System.Drawing.Point(416, 1040)
        Me.UltraLabel283.Name = "UltraLabel283"
        Me.UltraLabel283.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel283.TabIndex = 720
        Me.UltraLabel283.Text = "Path:"
        '
        'cmdReconcileImportPath
        '
        Appearance58.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance58.Image = My.Resources.Resources.folder16
        Me.cmdReconcileImportPath.Appearance = Appearance58
        Me.cmdReconcileImportPath.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdReconcileImportPath.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdReconcileImportPath.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReconcileImportPath.Location = New System.Drawing.Point(672, 1040)
        Me.cmdReconcileImportPath.Name = "cmdReconcileImportPath"
        Me.cmdReconcileImportPath.ShowFocusRect = False
        Me.cmdReconcileImportPath.ShowOutline = False
        Me.cmdReconcileImportPath.Size = New System.Drawing.Size(19, 22)
        Me.cmdReconcileImportPath.TabIndex = 719
        Me.cmdReconcileImportPath.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtReconcileImportPath
        '
        Appearance59.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtReconcileImportPath.Appearance = Appearance59
        Me.txtReconcileImportPath.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtReconcileImportPath.Location = New System.Drawing.Point(480, 1040)
        Me.txtReconcileImportPath.Name = "txtReconcileImportPath"
        Me.txtReconcileImportPath.Size = New System.Drawing.Size(192, 22)
        Me.txtReconcileImportPath.TabIndex = 718
        Me.txtReconcileImportPath.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel282
        '
        Appearance60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel282.Appearance = Appearance60
        Me.UltraLabel282.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel282.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel282.Location = New System.Drawing.Point(416, 992)
        Me.UltraLabel282.Name = "UltraLabel282"
        Me.UltraLabel282.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel282.TabIndex = 717
        Me.UltraLabel282.Text = "Reconcile Import:"
        '
        'cmbReconcileImport
        '
        Appearance61.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbReconcileImport.Appearance = Appearance61
        Me.cmbReconcileImport.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance62.BackColor = System.Drawing.Color.White
        Appearance62.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbReconcileImport.ButtonAppearance = Appearance62
        Me.cmbReconcileImport.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbReconcileImport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReconcileImport.Location = New System.Drawing.Point(416, 1016)
        Me.cmbReconcileImport.Name = "cmbReconcileImport"
        Me.cmbReconcileImport.Size = New System.Drawing.Size(272, 22)
        Me.cmbReconcileImport.TabIndex = 716
        Me.cmbReconcileImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkMoneyGramACHImport
        '
        Appearance63.FontData.BoldAsString = "True"
        Appearance63.FontData.Name = "Arial"
        Appearance63.FontData.SizeInPoints = 10.0!
        Appearance63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkMoneyGramACHImport.Appearance = Appearance63
        Me.chkMoneyGramACHImport.BackColor = System.Drawing.Color.Transparent
        Me.chkMoneyGramACHImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkMoneyGramACHImport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMoneyGramACHImport.Location = New System.Drawing.Point(72, 925)
        Me.chkMoneyGramACHImport.Name = "chkMoneyGramACHImport"
        Me.chkMoneyGramACHImport.Size = New System.Drawing.Size(256, 20)
        Me.chkMoneyGramACHImport.TabIndex = 715
        Me.chkMoneyGramACHImport.Text = "ACH Batch Import"
        '
        'cmbMoneyGramBillingFund
        '
        Appearance64.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbMoneyGramBillingFund.Appearance = Appearance64
        Me.cmbMoneyGramBillingFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance65.BackColor = System.Drawing.Color.White
        Appearance65.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance65.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbMoneyGramBillingFund.ButtonAppearance = Appearance65
        Me.cmbMoneyGramBillingFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbMoneyGramBillingFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMoneyGramBillingFund.Location = New System.Drawing.Point(152, 877)
        Me.cmbMoneyGramBillingFund.Name = "cmbMoneyGramBillingFund"
        Me.cmbMoneyGramBillingFund.Size = New System.Drawing.Size(176, 22)
        Me.cmbMoneyGramBillingFund.TabIndex = 714
        Me.cmbMoneyGramBillingFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel268
        '
        Appearance66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel268.Appearance = Appearance66
        Me.UltraLabel268.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel268.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel268.Location = New System.Drawing.Point(72, 877)
        Me.UltraLabel268.Name = "UltraLabel268"
        Me.UltraLabel268.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel268.TabIndex = 713
        Me.UltraLabel268.Text = "Fund:"
        '
        'chkUseBillingMethod
        '
        Appearance67.FontData.BoldAsString = "True"
        Appearance67.FontData.Name = "Arial"
        Appearance67.FontData.SizeInPoints = 10.0!
        Appearance67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkUseBillingMethod.Appearance = Appearance67
        Me.chkUseBillingMethod.BackColor = System.Drawing.Color.Transparent
        Me.chkUseBillingMethod.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseBillingMethod.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseBillingMethod.Location = New System.Drawing.Point(72, 901)
        Me.chkUseBillingMethod.Name = "chkUseBillingMethod"
        Me.chkUseBillingMethod.Size = New System.Drawing.Size(256, 20)
        Me.chkUseBillingMethod.TabIndex = 712
        Me.chkUseBillingMethod.Text = "Use Billing Method"
        '
        'cmbICSKioskFund
        '
        Appearance68.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbICSKioskFund.Appearance = Appearance68
        Me.cmbICSKioskFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance69.BackColor = System.Drawing.Color.White
        Appearance69.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance69.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbICSKioskFund.ButtonAppearance = Appearance69
        Me.cmbICSKioskFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbICSKioskFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbICSKioskFund.Location = New System.Drawing.Point(520, 944)
        Me.cmbICSKioskFund.Name = "cmbICSKioskFund"
        Me.cmbICSKioskFund.Size = New System.Drawing.Size(168, 22)
        Me.cmbICSKioskFund.TabIndex = 710
        Me.cmbICSKioskFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblICSKioskFund
        '
        Appearance70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblICSKioskFund.Appearance = Appearance70
        Me.lblICSKioskFund.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblICSKioskFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblICSKioskFund.Location = New System.Drawing.Point(416, 944)
        Me.lblICSKioskFund.Name = "lblICSKioskFund"
        Me.lblICSKioskFund.Size = New System.Drawing.Size(112, 24)
        Me.lblICSKioskFund.TabIndex = 711
        Me.lblICSKioskFund.Text = "ICS Kiosk Fund:"
        '
        'lblICSAgencyID
        '
        Appearance71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblICSAgencyID.Appearance = Appearance71
        Me.lblICSAgencyID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblICSAgencyID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblICSAgencyID.Location = New System.Drawing.Point(480, 968)
        Me.lblICSAgencyID.Name = "lblICSAgencyID"
        Me.lblICSAgencyID.Size = New System.Drawing.Size(104, 21)
        Me.lblICSAgencyID.TabIndex = 709
        Me.lblICSAgencyID.Text = "ICS Agency ID:"
        '
        'txtICSAgencyID
        '
        Appearance72.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtICSAgencyID.Appearance = Appearance72
        Me.txtICSAgencyID.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtICSAgencyID.Location = New System.Drawing.Point(592, 968)
        Me.txtICSAgencyID.Name = "txtICSAgencyID"
        Me.txtICSAgencyID.Size = New System.Drawing.Size(96, 22)
        Me.txtICSAgencyID.TabIndex = 708
        Me.txtICSAgencyID.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblICSKioskImport
        '
        Appearance73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblICSKioskImport.Appearance = Appearance73
        Me.lblICSKioskImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblICSKioskImport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblICSKioskImport.Location = New System.Drawing.Point(416, 920)
        Me.lblICSKioskImport.Name = "lblICSKioskImport"
        Me.lblICSKioskImport.Size = New System.Drawing.Size(64, 24)
        Me.lblICSKioskImport.TabIndex = 707
        Me.lblICSKioskImport.Text = "Import:"
        '
        'cmdICSKioskInterface
        '
        Appearance74.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance74.Image = My.Resources.Resources.folder16
        Me.cmdICSKioskInterface.Appearance = Appearance74
        Me.cmdICSKioskInterface.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdICSKioskInterface.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdICSKioskInterface.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdICSKioskInterface.Location = New System.Drawing.Point(672, 920)
        Me.cmdICSKioskInterface.Name = "cmdICSKioskInterface"
        Me.cmdICSKioskInterface.ShowFocusRect = False
        Me.cmdICSKioskInterface.ShowOutline = False
        Me.cmdICSKioskInterface.Size = New System.Drawing.Size(19, 22)
        Me.cmdICSKioskInterface.TabIndex = 706
        Me.cmdICSKioskInterface.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtICSKioskInterface
        '
        Appearance75.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtICSKioskInterface.Appearance = Appearance75
        Me.txtICSKioskInterface.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtICSKioskInterface.Location = New System.Drawing.Point(480, 920)
        Me.txtICSKioskInterface.Name = "txtICSKioskInterface"
        Me.txtICSKioskInterface.Size = New System.Drawing.Size(192, 22)
        Me.txtICSKioskInterface.TabIndex = 705
        Me.txtICSKioskInterface.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkICSKioskInterface
        '
        Appearance76.FontData.BoldAsString = "True"
        Appearance76.FontData.Name = "Arial"
        Appearance76.FontData.SizeInPoints = 10.0!
        Appearance76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkICSKioskInterface.Appearance = Appearance76
        Me.chkICSKioskInterface.BackColor = System.Drawing.Color.Transparent
        Me.chkICSKioskInterface.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkICSKioskInterface.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkICSKioskInterface.Location = New System.Drawing.Point(416, 896)
        Me.chkICSKioskInterface.Name = "chkICSKioskInterface"
        Me.chkICSKioskInterface.Size = New System.Drawing.Size(272, 20)
        Me.chkICSKioskInterface.TabIndex = 704
        Me.chkICSKioskInterface.Text = "ICS Kiosk Interface:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chkEncryptEmailConnectorTrafficV2)
        Me.Panel3.Controls.Add(Me.nmThreads)
        Me.Panel3.Controls.Add(Me.UltraLabel101)
        Me.Panel3.Controls.Add(Me.cmbEmailFund)
        Me.Panel3.Controls.Add(Me.UltraLabel267)
        Me.Panel3.Controls.Add(Me.txtEmailIPAddress)
        Me.Panel3.Controls.Add(Me.txtEmailPort)
        Me.Panel3.Controls.Add(Me.UltraLabel263)
        Me.Panel3.Controls.Add(Me.txtEmailCode)
        Me.Panel3.Controls.Add(Me.UltraLabel264)
        Me.Panel3.Controls.Add(Me.UltraLabel265)
        Me.Panel3.Controls.Add(Me.UltraLabel266)
        Me.Panel3.Location = New System.Drawing.Point(64, 975)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(288, 217)
        Me.Panel3.TabIndex = 703
        '
        'chkEncryptEmailConnectorTrafficV2
        '
        Appearance77.FontData.BoldAsString = "True"
        Appearance77.FontData.Name = "Arial"
        Appearance77.FontData.SizeInPoints = 10.0!
        Appearance77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEncryptEmailConnectorTrafficV2.Appearance = Appearance77
        Me.chkEncryptEmailConnectorTrafficV2.BackColor = System.Drawing.Color.Transparent
        Me.chkEncryptEmailConnectorTrafficV2.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkEncryptEmailConnectorTrafficV2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEncryptEmailConnectorTrafficV2.Location = New System.Drawing.Point(8, 195)
        Me.chkEncryptEmailConnectorTrafficV2.Name = "chkEncryptEmailConnectorTrafficV2"
        Me.chkEncryptEmailConnectorTrafficV2.Size = New System.Drawing.Size(264, 20)
        Me.chkEncryptEmailConnectorTrafficV2.TabIndex = 737
        Me.chkEncryptEmailConnectorTrafficV2.Text = "Encrypt Email Connector Traffic V2"
        '
        'nmThreads
        '
        Appearance78.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance78.ForeColor = System.Drawing.Color.Black
        Appearance78.TextHAlignAsString = "Right"
        Me.nmThreads.Appearance = Appearance78
        Me.nmThreads.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmThreads.CurrencyDisplay = False
        Me.nmThreads.DisplayZero = True
        Me.nmThreads.ForeColor = System.Drawing.Color.Black
        Me.nmThreads.Location = New System.Drawing.Point(96, 168)
        Me.nmThreads.MaxValue = 10.0R
        Me.nmThreads.MinValue = 1.0R
        Me.nmThreads.Name = "nmThreads"
        Me.nmThreads.Size = New System.Drawing.Size(40, 22)
        Me.nmThreads.TabIndex = 353
        Me.nmThreads.Text = "1"
        Me.nmThreads.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmThreads.Value = 1L
        '
        'UltraLabel101
        '
        Appearance79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel101.Appearance = Appearance79
        Me.UltraLabel101.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel101.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel101.Location = New System.Drawing.Point(8, 168)
        Me.UltraLabel101.Name = "UltraLabel101"
        Me.UltraLabel101.Size = New System.Drawing.Size(80, 22)
        Me.UltraLabel101.TabIndex = 352
        Me.UltraLabel101.Text = "Threads:"
        '
        'cmbEmailFund
        '
        Appearance80.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbEmailFund.Appearance = Appearance80
        Me.cmbEmailFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance81.BackColor = System.Drawing.Color.White
        Appearance81.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance81.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbEmailFund.ButtonAppearance = Appearance81
        Me.cmbEmailFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbEmailFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmailFund.Location = New System.Drawing.Point(96, 144)
        Me.cmbEmailFund.Name = "cmbEmailFund"
        Me.cmbEmailFund.Size = New System.Drawing.Size(176, 22)
        Me.cmbEmailFund.TabIndex = 351
        Me.cmbEmailFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel267
        '
        Appearance82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel267.Appearance = Appearance82
        Me.UltraLabel267.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel267.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel267.Location = New System.Drawing.Point(8, 144)
        Me.UltraLabel267.Name = "UltraLabel267"
        Me.UltraLabel267.Size = New System.Drawing.Size(96, 24)
        Me.UltraLabel267.TabIndex = 350
        Me.UltraLabel267.Text = "Email Fund:"
        '
        'txtEmailIPAddress
        '
        Appearance83.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEmailIPAddress.Appearance = Appearance83
        Me.txtEmailIPAddress.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEmailIPAddress.Location = New System.Drawing.Point(96, 96)
        Me.txtEmailIPAddress.Name = "txtEmailIPAddress"
        Me.txtEmailIPAddress.Size = New System.Drawing.Size(176, 22)
        Me.txtEmailIPAddress.TabIndex = 321
        Me.txtEmailIPAddress.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtEmailPort
        '
        Appearance84.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance84.ForeColor = System.Drawing.Color.Black
        Appearance84.TextHAlignAsString = "Right"
        Me.txtEmailPort.Appearance = Appearance84
        Me.txtEmailPort.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEmailPort.CurrencyDisplay = False
        Me.txtEmailPort.DisplayZero = True
        Me.txtEmailPort.ForeColor = System.Drawing.Color.Black
        Me.txtEmailPort.Location = New System.Drawing.Point(96, 120)
        Me.txtEmailPort.MaxValue = 99999.0R
        Me.txtEmailPort.MinValue = 0.0R
        Me.txtEmailPort.Name = "txtEmailPort"
        Me.txtEmailPort.Size = New System.Drawing.Size(56, 22)
        Me.txtEmailPort.TabIndex = 326
        Me.txtEmailPort.Text = "80"
        Me.txtEmailPort.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtEmailPort.Value = 80L
        '
        'UltraLabel263
        '
        Appearance85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel263.Appearance = Appearance85
        Me.UltraLabel263.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel263.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel263.Location = New System.Drawing.Point(8, 120)
        Me.UltraLabel263.Name = "UltraLabel263"
        Me.UltraLabel263.Size = New System.Drawing.Size(168, 21)
        Me.UltraLabel263.TabIndex = 325
        Me.UltraLabel263.Text = "Email Port:"
        '
        'txtEmailCode
        '
        Appearance86.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEmailCode.Appearance = Appearance86
        Me.txtEmailCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEmailCode.Location = New System.Drawing.Point(96, 72)
        Me.txtEmailCode.Name = "txtEmailCode"
        Me.txtEmailCode.Size = New System.Drawing.Size(176, 22)
        Me.txtEmailCode.TabIndex = 319
        Me.txtEmailCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel264
        '
        Appearance87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel264.Appearance = Appearance87
        Me.UltraLabel264.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel264.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel264.Location = New System.Drawing.Point(8, 96)
        Me.UltraLabel264.Name = "UltraLabel264"
        Me.UltraLabel264.Size = New System.Drawing.Size(168, 21)
        Me.UltraLabel264.TabIndex = 322
        Me.UltraLabel264.Text = "Server Addr:"
        '
        'UltraLabel265
        '
        Appearance88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel265.Appearance = Appearance88
        Me.UltraLabel265.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel265.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel265.Location = New System.Drawing.Point(8, 72)
        Me.UltraLabel265.Name = "UltraLabel265"
        Me.UltraLabel265.Size = New System.Drawing.Size(144, 21)
        Me.UltraLabel265.TabIndex = 320
        Me.UltraLabel265.Text = "Email Code:"
        '
        'UltraLabel266
        '
        Appearance89.ForeColor = System.Drawing.Color.Red
        Appearance89.TextHAlignAsString = "Center"
        Me.UltraLabel266.Appearance = Appearance89
        Me.UltraLabel266.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel266.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel266.Location = New System.Drawing.Point(24, 8)
        Me.UltraLabel266.Name = "UltraLabel266"
        Me.UltraLabel266.Size = New System.Drawing.Size(232, 64)
        Me.UltraLabel266.TabIndex = 324
        Me.UltraLabel266.Text = "WARNING:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Incorrectly changing these options will cause the email system to s" & _
            "top functioning."
        '
        'chkMDOCConvert
        '
        Appearance90.FontData.BoldAsString = "True"
        Appearance90.FontData.Name = "Arial"
        Appearance90.FontData.SizeInPoints = 10.0!
        Appearance90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkMDOCConvert.Appearance = Appearance90
        Me.chkMDOCConvert.BackColor = System.Drawing.Color.Transparent
        Me.chkMDOCConvert.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkMDOCConvert.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMDOCConvert.Location = New System.Drawing.Point(64, 949)
        Me.chkMDOCConvert.Name = "chkMDOCConvert"
        Me.chkMDOCConvert.Size = New System.Drawing.Size(264, 20)
        Me.chkMDOCConvert.TabIndex = 702
        Me.chkMDOCConvert.Text = "MS DOC Conversion:"
        '
        'UltraLabel24
        '
        Appearance91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel24.Appearance = Appearance91
        Me.UltraLabel24.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel24.Location = New System.Drawing.Point(632, 702)
        Me.UltraLabel24.Name = "UltraLabel24"
        Me.UltraLabel24.Size = New System.Drawing.Size(64, 22)
        Me.UltraLabel24.TabIndex = 701
        Me.UltraLabel24.Text = "Minute(s)"
        '
        'UltraLabel25
        '
        Appearance92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel25.Appearance = Appearance92
        Me.UltraLabel25.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel25.Location = New System.Drawing.Point(416, 702)
        Me.UltraLabel25.Name = "UltraLabel25"
        Me.UltraLabel25.Size = New System.Drawing.Size(192, 22)
        Me.UltraLabel25.TabIndex = 700
        Me.UltraLabel25.Text = "Only Import Files Older Than "
        '
        'nmWebDepositFileImportOlderThan
        '
        Appearance93.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance93.ForeColor = System.Drawing.Color.Black
        Appearance93.TextHAlignAsString = "Right"
        Me.nmWebDepositFileImportOlderThan.Appearance = Appearance93
        Me.nmWebDepositFileImportOlderThan.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmWebDepositFileImportOlderThan.CurrencyDisplay = False
        Me.nmWebDepositFileImportOlderThan.DisplayZero = True
        Me.nmWebDepositFileImportOlderThan.ForeColor = System.Drawing.Color.Black
        Me.nmWebDepositFileImportOlderThan.Location = New System.Drawing.Point(608, 702)
        Me.nmWebDepositFileImportOlderThan.MaxValue = 60.0R
        Me.nmWebDepositFileImportOlderThan.MinValue = 0.0R
        Me.nmWebDepositFileImportOlderThan.Name = "nmWebDepositFileImportOlderThan"
        Me.nmWebDepositFileImportOlderThan.Size = New System.Drawing.Size(24, 22)
        Me.nmWebDepositFileImportOlderThan.TabIndex = 699
        Me.nmWebDepositFileImportOlderThan.Text = "0"
        Me.nmWebDepositFileImportOlderThan.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmWebDepositFileImportOlderThan.Value = 0L
        '
        'chkIncludeNoMoneyReceipts
        '
        Appearance94.FontData.BoldAsString = "True"
        Appearance94.FontData.Name = "Arial"
        Appearance94.FontData.SizeInPoints = 10.0!
        Appearance94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkIncludeNoMoneyReceipts.Appearance = Appearance94
        Me.chkIncludeNoMoneyReceipts.BackColor = System.Drawing.Color.Transparent
        Me.chkIncludeNoMoneyReceipts.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIncludeNoMoneyReceipts.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeNoMoneyReceipts.Location = New System.Drawing.Point(72, 726)
        Me.chkIncludeNoMoneyReceipts.Name = "chkIncludeNoMoneyReceipts"
        Me.chkIncludeNoMoneyReceipts.Size = New System.Drawing.Size(256, 20)
        Me.chkIncludeNoMoneyReceipts.TabIndex = 698
        Me.chkIncludeNoMoneyReceipts.Text = "Include No Money Receipts:"
        '
        'cmbResidentExportRestrictionsExclude
        '
        Appearance95.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbResidentExportRestrictionsExclude.Appearance = Appearance95
        Me.cmbResidentExportRestrictionsExclude.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance96.BackColor = System.Drawing.Color.White
        Appearance96.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance96.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance96.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbResidentExportRestrictionsExclude.ButtonAppearance = Appearance96
        Me.cmbResidentExportRestrictionsExclude.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbResidentExportRestrictionsExclude.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbResidentExportRestrictionsExclude.Location = New System.Drawing.Point(152, 610)
        Me.cmbResidentExportRestrictionsExclude.Name = "cmbResidentExportRestrictionsExclude"
        Me.cmbResidentExportRestrictionsExclude.Size = New System.Drawing.Size(176, 22)
        Me.cmbResidentExportRestrictionsExclude.TabIndex = 697
        Me.cmbResidentExportRestrictionsExclude.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel40
        '
        Appearance97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel40.Appearance = Appearance97
        Me.UltraLabel40.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel40.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel40.Location = New System.Drawing.Point(72, 610)
        Me.UltraLabel40.Name = "UltraLabel40"
        Me.UltraLabel40.Size = New System.Drawing.Size(88, 16)
        Me.UltraLabel40.TabIndex = 696
        Me.UltraLabel40.Text = "Exclude:"
        '
        'chkJuvenileFacility
        '
        Appearance98.FontData.BoldAsString = "True"
        Appearance98.FontData.Name = "Arial"
        Appearance98.FontData.SizeInPoints = 10.0!
        Appearance98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkJuvenileFacility.Appearance = Appearance98
        Me.chkJuvenileFacility.BackColor = System.Drawing.Color.Transparent
        Me.chkJuvenileFacility.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkJuvenileFacility.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkJuvenileFacility.Location = New System.Drawing.Point(72, 691)
        Me.chkJuvenileFacility.Name = "chkJuvenileFacility"
        Me.chkJuvenileFacility.Size = New System.Drawing.Size(256, 20)
        Me.chkJuvenileFacility.TabIndex = 695
        Me.chkJuvenileFacility.Text = "Juvenile Facility:"
        '
    End Sub

End Class
