Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminOptions))
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'lblFixBalances
        '
        Appearance49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance49.TextHAlignAsString = "Center"
        Appearance49.TextVAlignAsString = "Middle"
        Me.lblFixBalances.Appearance = Appearance49
        Me.lblFixBalances.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFixBalances.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblFixBalances.HotTrackAppearance = Appearance50
        Me.lblFixBalances.Location = New System.Drawing.Point(552, 320)
        Me.lblFixBalances.Name = "lblFixBalances"
        Me.lblFixBalances.Size = New System.Drawing.Size(176, 16)
        Me.lblFixBalances.TabIndex = 356
        Me.lblFixBalances.Text = "Reconcile Account Balances"
        Me.lblFixBalances.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblCreateReceiptView
        '
        Appearance51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance51.TextHAlignAsString = "Center"
        Appearance51.TextVAlignAsString = "Middle"
        Me.lblCreateReceiptView.Appearance = Appearance51
        Me.lblCreateReceiptView.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCreateReceiptView.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblCreateReceiptView.HotTrackAppearance = Appearance52
        Me.lblCreateReceiptView.Location = New System.Drawing.Point(576, 304)
        Me.lblCreateReceiptView.Name = "lblCreateReceiptView"
        Me.lblCreateReceiptView.Size = New System.Drawing.Size(128, 16)
        Me.lblCreateReceiptView.TabIndex = 355
        Me.lblCreateReceiptView.Text = "Create Receipt View"
        Me.lblCreateReceiptView.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblEnableTRSWR
        '
        Appearance53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance53.TextHAlignAsString = "Center"
        Appearance53.TextVAlignAsString = "Middle"
        Me.lblEnableTRSWR.Appearance = Appearance53
        Me.lblEnableTRSWR.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEnableTRSWR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblEnableTRSWR.HotTrackAppearance = Appearance54
        Me.lblEnableTRSWR.Location = New System.Drawing.Point(548, 352)
        Me.lblEnableTRSWR.Name = "lblEnableTRSWR"
        Me.lblEnableTRSWR.Size = New System.Drawing.Size(184, 16)
        Me.lblEnableTRSWR.TabIndex = 354
        Me.lblEnableTRSWR.Text = "Enable TRSWR"
        Me.lblEnableTRSWR.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdInstallServerService
        '
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance55.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance55.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdInstallServerService.Appearance = Appearance55
        Me.cmdInstallServerService.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdInstallServerService.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdInstallServerService.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInstallServerService.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdInstallServerService.Location = New System.Drawing.Point(536, 224)
        Me.cmdInstallServerService.Name = "cmdInstallServerService"
        Me.cmdInstallServerService.Size = New System.Drawing.Size(208, 40)
        Me.cmdInstallServerService.TabIndex = 329
        Me.cmdInstallServerService.Text = "Install Server Service"
        Me.cmdInstallServerService.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdInstallUpgradeService
        '
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance56.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance56.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdInstallUpgradeService.Appearance = Appearance56
        Me.cmdInstallUpgradeService.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdInstallUpgradeService.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdInstallUpgradeService.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInstallUpgradeService.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdInstallUpgradeService.Location = New System.Drawing.Point(536, 176)
        Me.cmdInstallUpgradeService.Name = "cmdInstallUpgradeService"
        Me.cmdInstallUpgradeService.Size = New System.Drawing.Size(208, 40)
        Me.cmdInstallUpgradeService.TabIndex = 328
        Me.cmdInstallUpgradeService.Text = "Install Upgrade Service"
        Me.cmdInstallUpgradeService.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdRebuildIndexes
        '
        Appearance57.BackColor = System.Drawing.Color.White
        Appearance57.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance57.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance57.Image = CType(resources.GetObject("Appearance49.Image"), Object)
        Appearance57.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdRebuildIndexes.Appearance = Appearance57
        Me.cmdRebuildIndexes.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdRebuildIndexes.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdRebuildIndexes.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.cmdRebuildIndexes.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdRebuildIndexes.Location = New System.Drawing.Point(346, 344)
        Me.cmdRebuildIndexes.Name = "cmdRebuildIndexes"
        Me.cmdRebuildIndexes.Size = New System.Drawing.Size(112, 40)
        Me.cmdRebuildIndexes.TabIndex = 285
        Me.cmdRebuildIndexes.Text = "Rebuild Indexes"
        Me.cmdRebuildIndexes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdArchive
        '
        Appearance58.BackColor = System.Drawing.Color.White
        Appearance58.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance58.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance58.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        Appearance58.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdArchive.Appearance = Appearance58
        Me.cmdArchive.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdArchive.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdArchive.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdArchive.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdArchive.Location = New System.Drawing.Point(226, 344)
        Me.cmdArchive.Name = "cmdArchive"
        Me.cmdArchive.Size = New System.Drawing.Size(112, 40)
        Me.cmdArchive.TabIndex = 284
        Me.cmdArchive.Text = "Archive"
        Me.cmdArchive.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkInactiveBackups
        '
        Appearance59.FontData.BoldAsString = "True"
        Appearance59.FontData.Name = "Arial"
        Appearance59.FontData.SizeInPoints = 10.0!
        Appearance59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkInactiveBackups.Appearance = Appearance59
        Me.chkInactiveBackups.BackColor = System.Drawing.Color.Transparent
        Me.chkInactiveBackups.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInactiveBackups.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInactiveBackups.Location = New System.Drawing.Point(536, 96)
        Me.chkInactiveBackups.Name = "chkInactiveBackups"
        Me.chkInactiveBackups.Size = New System.Drawing.Size(216, 20)
        Me.chkInactiveBackups.TabIndex = 283
        Me.chkInactiveBackups.Text = "Backup When Inactive"
        '
        'lblSimpleRecovery
        '
        Appearance60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance60.TextHAlignAsString = "Center"
        Appearance60.TextVAlignAsString = "Middle"
        Me.lblSimpleRecovery.Appearance = Appearance60
        Me.lblSimpleRecovery.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSimpleRecovery.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblSimpleRecovery.HotTrackAppearance = Appearance61
        Me.lblSimpleRecovery.Location = New System.Drawing.Point(588, 272)
        Me.lblSimpleRecovery.Name = "lblSimpleRecovery"
        Me.lblSimpleRecovery.Size = New System.Drawing.Size(104, 16)
        Me.lblSimpleRecovery.TabIndex = 280
        Me.lblSimpleRecovery.Text = "Simple Recovery"
        Me.lblSimpleRecovery.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkDBBackupWarning
        '
        Appearance62.FontData.BoldAsString = "True"
        Appearance62.FontData.Name = "Arial"
        Appearance62.FontData.SizeInPoints = 10.0!
        Appearance62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDBBackupWarning.Appearance = Appearance62
        Me.chkDBBackupWarning.BackColor = System.Drawing.Color.Transparent
        Me.chkDBBackupWarning.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDBBackupWarning.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDBBackupWarning.Location = New System.Drawing.Point(536, 72)
        Me.chkDBBackupWarning.Name = "chkDBBackupWarning"
        Me.chkDBBackupWarning.Size = New System.Drawing.Size(216, 20)
        Me.chkDBBackupWarning.TabIndex = 279
        Me.chkDBBackupWarning.Text = "Backup Failure Warning:"
        '
        'chkDBBackupDaily
        '
        Appearance63.FontData.BoldAsString = "True"
        Appearance63.FontData.Name = "Arial"
        Appearance63.FontData.SizeInPoints = 10.0!
        Appearance63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDBBackupDaily.Appearance = Appearance63
        Me.chkDBBackupDaily.BackColor = System.Drawing.Color.Transparent
        Me.chkDBBackupDaily.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDBBackupDaily.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDBBackupDaily.Location = New System.Drawing.Point(536, 48)
        Me.chkDBBackupDaily.Name = "chkDBBackupDaily"
        Me.chkDBBackupDaily.Size = New System.Drawing.Size(216, 20)
        Me.chkDBBackupDaily.TabIndex = 278
        Me.chkDBBackupDaily.Text = "Backup Site Daily:"
        '
        'lblSQLBrowser
        '
        Appearance64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance64.TextHAlignAsString = "Center"
        Appearance64.TextVAlignAsString = "Middle"
        Me.lblSQLBrowser.Appearance = Appearance64
        Me.lblSQLBrowser.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSQLBrowser.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblSQLBrowser.HotTrackAppearance = Appearance65
        Me.lblSQLBrowser.Location = New System.Drawing.Point(588, 288)
        Me.lblSQLBrowser.Name = "lblSQLBrowser"
        Me.lblSQLBrowser.Size = New System.Drawing.Size(104, 16)
        Me.lblSQLBrowser.TabIndex = 277
        Me.lblSQLBrowser.Text = "SQL Browser"
        Me.lblSQLBrowser.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdDBShrink
        '
        Appearance66.BackColor = System.Drawing.Color.White
        Appearance66.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance66.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance66.Image = CType(resources.GetObject("Appearance58.Image"), Object)
        Appearance66.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdDBShrink.Appearance = Appearance66
        Me.cmdDBShrink.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdDBShrink.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdDBShrink.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDBShrink.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDBShrink.Location = New System.Drawing.Point(226, 304)
        Me.cmdDBShrink.Name = "cmdDBShrink"
        Me.cmdDBShrink.Size = New System.Drawing.Size(112, 40)
        Me.cmdDBShrink.TabIndex = 253
        Me.cmdDBShrink.Text = "Shrink"
        Me.cmdDBShrink.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdDBDelete
        '
        Appearance67.BackColor = System.Drawing.Color.White
        Appearance67.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance67.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance67.Image = CType(resources.GetObject("Appearance59.Image"), Object)
        Appearance67.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdDBDelete.Appearance = Appearance67
        Me.cmdDBDelete.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdDBDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdDBDelete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDBDelete.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDBDelete.Location = New System.Drawing.Point(346, 304)
        Me.cmdDBDelete.Name = "cmdDBDelete"
        Me.cmdDBDelete.Size = New System.Drawing.Size(112, 40)
        Me.cmdDBDelete.TabIndex = 10
        Me.cmdDBDelete.Text = "Delete"
        Me.cmdDBDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdNewSite
        '
        Appearance68.BackColor = System.Drawing.Color.White
        Appearance68.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance68.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance68.Image = CType(resources.GetObject("Appearance60.Image"), Object)
        Appearance68.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdNewSite.Appearance = Appearance68
        Me.cmdNewSite.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdNewSite.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdNewSite.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewSite.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNewSite.Location = New System.Drawing.Point(226, 224)
        Me.cmdNewSite.Name = "cmdNewSite"
        Me.cmdNewSite.Size = New System.Drawing.Size(112, 40)
        Me.cmdNewSite.TabIndex = 8
        Me.cmdNewSite.Text = "New Site"
        Me.cmdNewSite.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdDBImport
        '
        Appearance69.BackColor = System.Drawing.Color.White
        Appearance69.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance69.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance69.Image = CType(resources.GetObject("Appearance61.Image"), Object)
        Appearance69.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdDBImport.Appearance = Appearance69
        Me.cmdDBImport.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdDBImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdDBImport.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDBImport.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDBImport.Location = New System.Drawing.Point(346, 264)
        Me.cmdDBImport.Name = "cmdDBImport"
        Me.cmdDBImport.Size = New System.Drawing.Size(112, 40)
        Me.cmdDBImport.TabIndex = 9
        Me.cmdDBImport.Text = "Import"
        Me.cmdDBImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdRestore
        '
        Appearance70.BackColor = System.Drawing.Color.White
        Appearance70.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance70.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance70.Image = CType(resources.GetObject("Appearance62.Image"), Object)
        Appearance70.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdRestore.Appearance = Appearance70
        Me.cmdRestore.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdRestore.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdRestore.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestore.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdRestore.Location = New System.Drawing.Point(346, 224)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(112, 40)
        Me.cmdRestore.TabIndex = 7
        Me.cmdRestore.Text = "Restore"
        Me.cmdRestore.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdBackupNow
        '
        Appearance71.BackColor = System.Drawing.Color.White
        Appearance71.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance71.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance71.Image = CType(resources.GetObject("Appearance63.Image"), Object)
        Appearance71.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdBackupNow.Appearance = Appearance71
        Me.cmdBackupNow.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdBackupNow.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdBackupNow.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBackupNow.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdBackupNow.Location = New System.Drawing.Point(226, 264)
        Me.cmdBackupNow.Name = "cmdBackupNow"
        Me.cmdBackupNow.Size = New System.Drawing.Size(112, 40)
        Me.cmdBackupNow.TabIndex = 6
        Me.cmdBackupNow.Text = "Backup"
        Me.cmdBackupNow.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picInactive
        '
        Me.picInactive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picInactive.Image = CType(resources.GetObject("picInactive.Image"), Object)
        Me.picInactive.Location = New System.Drawing.Point(47, 232)
        Me.picInactive.Name = "picInactive"
        Me.picInactive.Size = New System.Drawing.Size(16, 16)
        Me.picInactive.TabIndex = 222
        Me.picInactive.Visible = False
        '
        'picActive
        '
        Me.picActive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picActive.Image = CType(resources.GetObject("picActive.Image"), Object)
        Me.picActive.Location = New System.Drawing.Point(23, 232)
        Me.picActive.Name = "picActive"
        Me.picActive.Size = New System.Drawing.Size(16, 16)
        Me.picActive.TabIndex = 221
        Me.picActive.Visible = False
        '
        'chkActiveSiteToggle
        '
        Appearance72.FontData.BoldAsString = "True"
        Appearance72.FontData.Name = "Arial"
        Appearance72.FontData.SizeInPoints = 10.0!
        Appearance72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkActiveSiteToggle.Appearance = Appearance72
        Me.chkActiveSiteToggle.BackColor = System.Drawing.Color.Transparent
        Me.chkActiveSiteToggle.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkActiveSiteToggle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkActiveSiteToggle.Location = New System.Drawing.Point(458, 144)
        Me.chkActiveSiteToggle.Name = "chkActiveSiteToggle"
        Me.chkActiveSiteToggle.Size = New System.Drawing.Size(16, 20)
        Me.chkActiveSiteToggle.TabIndex = 213
        Me.chkActiveSiteToggle.TabStop = False
        '
        'UltraLabel54
        '
        Appearance73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel54.Appearance = Appearance73
        Me.UltraLabel54.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel54.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel54.Location = New System.Drawing.Point(58, 144)
        Me.UltraLabel54.Name = "UltraLabel54"
        Me.UltraLabel54.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel54.TabIndex = 212
        Me.UltraLabel54.Text = "Active Sites:"
        '
        'cmbActiveSites
        '
        Appearance74.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbActiveSites.Appearance = Appearance74
        Me.cmbActiveSites.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance75.BackColor = System.Drawing.Color.White
        Appearance75.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance75.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance75.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbActiveSites.ButtonAppearance = Appearance75
        Me.cmbActiveSites.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbActiveSites.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbActiveSites.Location = New System.Drawing.Point(226, 144)
        Me.cmbActiveSites.Name = "cmbActiveSites"
        Me.cmbActiveSites.Size = New System.Drawing.Size(232, 22)
        Me.cmbActiveSites.TabIndex = 5
        Me.cmbActiveSites.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSharedFolder
        '
        Appearance76.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance76.Image = CType(resources.GetObject("Appearance68.Image"), Object)
        Me.cmdSharedFolder.Appearance = Appearance76
        Me.cmdSharedFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdSharedFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.cmdSharedFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSharedFolder.Location = New System.Drawing.Point(458, 120)
        Me.cmdSharedFolder.Name = "cmdSharedFolder"
        Me.cmdSharedFolder.ShowFocusRect = False
        Me.cmdSharedFolder.ShowOutline = False
        Me.cmdSharedFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdSharedFolder.TabIndex = 210
        Me.cmdSharedFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSharedFolder
        '
        Appearance77.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSharedFolder.Appearance = Appearance77
        Me.txtSharedFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSharedFolder.Location = New System.Drawing.Point(226, 120)
        Me.txtSharedFolder.Name = "txtSharedFolder"
        Me.txtSharedFolder.Size = New System.Drawing.Size(232, 22)
        Me.txtSharedFolder.TabIndex = 4
        Me.txtSharedFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance78
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(58, 120)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel1.TabIndex = 209
        Me.UltraLabel1.Text = "Station Shared Folder:"
        '
        'chkTrainingSite
        '
        Appearance79.FontData.BoldAsString = "True"
        Appearance79.FontData.Name = "Arial"
        Appearance79.FontData.SizeInPoints = 10.0!
        Appearance79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTrainingSite.Appearance = Appearance79
        Me.chkTrainingSite.BackColor = System.Drawing.Color.Transparent
        Me.chkTrainingSite.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkTrainingSite.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTrainingSite.Location = New System.Drawing.Point(58, 96)
        Me.chkTrainingSite.Name = "chkTrainingSite"
        Me.chkTrainingSite.Size = New System.Drawing.Size(180, 20)
        Me.chkTrainingSite.TabIndex = 3
        Me.chkTrainingSite.Text = "Training Site:"
        '
        'txtSiteCode
        '
        Appearance80.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSiteCode.Appearance = Appearance80
        Me.txtSiteCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSiteCode.Location = New System.Drawing.Point(226, 48)
        Me.txtSiteCode.Name = "txtSiteCode"
        Me.txtSiteCode.Size = New System.Drawing.Size(232, 22)
        Me.txtSiteCode.TabIndex = 1
        Me.txtSiteCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel46
        '
        Appearance81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel46.Appearance = Appearance81
        Me.UltraLabel46.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel46.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel46.Location = New System.Drawing.Point(58, 48)
        Me.UltraLabel46.Name = "UltraLabel46"
        Me.UltraLabel46.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel46.TabIndex = 206
        Me.UltraLabel46.Text = "Current Site Code:"
        '
        'UltraLabel22
        '
        Appearance82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel22.Appearance = Appearance82
        Me.UltraLabel22.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel22.Location = New System.Drawing.Point(58, 72)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel22.TabIndex = 205
        Me.UltraLabel22.Text = "Default Site:"
        '
        'cmbSites
        '
        Appearance83.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSites.Appearance = Appearance83
        Me.cmbSites.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance84.BackColor = System.Drawing.Color.White
        Appearance84.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance84.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSites.ButtonAppearance = Appearance84
        Me.cmbSites.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbSites.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSites.Location = New System.Drawing.Point(226, 72)
        Me.cmbSites.Name = "cmbSites"
        Me.cmbSites.Size = New System.Drawing.Size(232, 22)
        Me.cmbSites.TabIndex = 2
        Me.cmbSites.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdBackupFolder
        '
        Appearance85.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance85.Image = CType(resources.GetObject("Appearance77.Image"), Object)
        Me.cmdBackupFolder.Appearance = Appearance85
        Me.cmdBackupFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdBackupFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.cmdBackupFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBackupFolder.Location = New System.Drawing.Point(458, 416)
        Me.cmdBackupFolder.Name = "cmdBackupFolder"
        Me.cmdBackupFolder.ShowFocusRect = False
        Me.cmdBackupFolder.ShowOutline = False
        Me.cmdBackupFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdBackupFolder.TabIndex = 171
        Me.cmdBackupFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdBackupFolder.Visible = False
        '
        'txtBackupFolder
        '
        Appearance86.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBackupFolder.Appearance = Appearance86
        Me.txtBackupFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBackupFolder.Location = New System.Drawing.Point(226, 416)
        Me.txtBackupFolder.Name = "txtBackupFolder"
        Me.txtBackupFolder.Size = New System.Drawing.Size(232, 22)
        Me.txtBackupFolder.TabIndex = 11
        Me.txtBackupFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel17
        '
        Appearance87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel17.Appearance = Appearance87
        Me.UltraLabel17.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel17.Location = New System.Drawing.Point(58, 416)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel17.TabIndex = 169
        Me.UltraLabel17.Text = "Server Backup Folder:"
        '
        'txtSiteName
        '
        Appearance88.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSiteName.Appearance = Appearance88
        Me.txtSiteName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSiteName.Location = New System.Drawing.Point(226, 24)
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.Size = New System.Drawing.Size(232, 22)
        Me.txtSiteName.TabIndex = 0
        Me.txtSiteName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Appearance89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel5.Appearance = Appearance89
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(58, 24)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel5.TabIndex = 163
        Me.UltraLabel5.Text = "Current Site Name:"
        '
        'chkDBBackupOnExit
        '
        Appearance90.FontData.BoldAsString = "True"
        Appearance90.FontData.Name = "Arial"
        Appearance90.FontData.SizeInPoints = 10.0!
        Appearance90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDBBackupOnExit.Appearance = Appearance90
        Me.chkDBBackupOnExit.BackColor = System.Drawing.Color.Transparent
        Me.chkDBBackupOnExit.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDBBackupOnExit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDBBackupOnExit.Location = New System.Drawing.Point(536, 24)
        Me.chkDBBackupOnExit.Name = "chkDBBackupOnExit"
        Me.chkDBBackupOnExit.Size = New System.Drawing.Size(216, 20)
        Me.chkDBBackupOnExit.TabIndex = 7
        Me.chkDBBackupOnExit.Text = "Backup Site on Exit:"
        '
        'cmdLicense
        '
        Appearance91.BackColor = System.Drawing.Color.White
        Appearance91.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance91.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance91.Image = CType(resources.GetObject("Appearance83.Image"), Object)
        Appearance91.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdLicense.Appearance = Appearance91
        Me.cmdLicense.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdLicense.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdLicense.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLicense.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLicense.Location = New System.Drawing.Point(632, 435)
        Me.cmdLicense.Name = "cmdLicense"
        Me.cmdLicense.Size = New System.Drawing.Size(112, 40)
        Me.cmdLicense.TabIndex = 252
        Me.cmdLicense.Text = "License"
        Me.cmdLicense.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel21
        '
        Appearance92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel21.Appearance = Appearance92
        Me.UltraLabel21.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel21.Location = New System.Drawing.Point(57, 473)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(96, 22)
        Me.UltraLabel21.TabIndex = 360
        Me.UltraLabel21.Text = "Partner Code:"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblConvertBankAccount)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFixInmateStatusTransactions)
        Me.UltraTabPageControl1.Controls.Add(Me.lblCustomResidentImport)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel84)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel87)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel86)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdImportChecks)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel85)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdChecksImportFileChoose)
        Me.UltraTabPageControl1.Controls.Add(Me.txtImportChecksFile)
        Me.UltraTabPageControl1.Controls.Add(Me.cmbImportDebtFund)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel82)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdImportDebt)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel81)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdImportDebtFileSelect)
        Me.UltraTabPageControl1.Controls.Add(Me.txtImportDebtFile)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdImportResidents)
        Me.UltraTabPageControl1.Controls.Add(Me.cmbConversionFormat)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel79)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel80)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdResidentImportFileChoose)
        Me.UltraTabPageControl1.Controls.Add(Me.txtResidentImportFile)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel83)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel88)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel89)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(772, 448)
        '
        'lblConvertBankAccount
        '
        Appearance93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance93.TextHAlignAsString = "Center"
        Appearance93.TextVAlignAsString = "Middle"
        Me.lblConvertBankAccount.Appearance = Appearance93
        Me.lblConvertBankAccount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblConvertBankAccount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblConvertBankAccount.HotTrackAppearance = Appearance94
        Me.lblConvertBankAccount.Location = New System.Drawing.Point(616, 384)
        Me.lblConvertBankAccount.Name = "lblConvertBankAccount"
        Me.lblConvertBankAccount.Size = New System.Drawing.Size(152, 16)
        Me.lblConvertBankAccount.TabIndex = 356
        Me.lblConvertBankAccount.Text = "Bank Account Conversion"
        Me.lblConvertBankAccount.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblFixInmateStatusTransactions
        '
        Appearance95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance95.TextHAlignAsString = "Center"
        Appearance95.TextVAlignAsString = "Middle"
        Me.lblFixInmateStatusTransactions.Appearance = Appearance95
        Me.lblFixInmateStatusTransactions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFixInmateStatusTransactions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblFixInmateStatusTransactions.HotTrackAppearance = Appearance96
        Me.lblFixInmateStatusTransactions.Location = New System.Drawing.Point(632, 408)
        Me.lblFixInmateStatusTransactions.Name = "lblFixInmateStatusTransactions"
        Me.lblFixInmateStatusTransactions.Size = New System.Drawing.Size(136, 16)
    End Sub
End Class
