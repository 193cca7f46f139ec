Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminOptions))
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
        CType(Me.txtExternalBillingInterfaceExportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExternalBillingInterfaceImportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExternalBillingInterfaceEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGenericDepositInterface, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGenericDepositInterfaceEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbResidentExportRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkPhoneTellBond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMoneyGramDepositIO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMoneyGramDepositIOEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWesternUnionResidentExportPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWesternUnionResidentExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWVCalrevelLOPRestriction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWVCalrevelImportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWVCalrevelCommissary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkADOCInterface, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWebDepositsEnable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentXMLExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCanteenResidentExportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCanteenResidentExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEnableCalrevelDeposit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWVCommissaryExportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDeactivateProductsOnImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLOFTSUseFacilityCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDisableExpect100Continue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllow4DigitSku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPOExportFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWVCommissaryImportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWVCommissaryInterface, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepositImportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentDepositImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrevatekDepositFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrevatekDepositInterface, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProxyDomain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProxyPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProxyUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProxyPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProxyServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPOExportVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPOReceiptExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPOExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReviewPOReceiptImports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnsitePriceSync, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVendorProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProductPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWarehousePassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWarehouseCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFileTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.txtPostingDetailExportFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.AutoScroll = True
        Me.UltraTabPageControl4.Controls.Add(Me.lblMaxResdientPurchaseAmountEdit)
        Me.UltraTabPageControl4.Controls.Add(Me.nmMaxResidentPurchaseAmount)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel171)
        Me.UltraTabPageControl4.Controls.Add(Me.chkEnableBondVoiding)
        Me.UltraTabPageControl4.Controls.Add(Me.txtSQLStatUpdateFrequency)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel166)
        Me.UltraTabPageControl4.Controls.Add(Me.chkSQLStatsUpdate)
        Me.UltraTabPageControl4.Controls.Add(Me.chkUseSecureFileDialog)
        Me.UltraTabPageControl4.Controls.Add(Me.chkIsServer)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdServerSharedFolder)
        Me.UltraTabPageControl4.Controls.Add(Me.txtServerSharedFolder)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel129)
        Me.UltraTabPageControl4.Controls.Add(Me.lblClearPendingCashloads)
        Me.UltraTabPageControl4.Controls.Add(Me.lblPurgeSharedDocs)
        Me.UltraTabPageControl4.Controls.Add(Me.lnkTestUpload)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdOffsiteBackupFolder)
        Me.UltraTabPageControl4.Controls.Add(Me.txtOffsiteBackupFolder)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel119)
        Me.UltraTabPageControl4.Controls.Add(Me.lnkAutoBackupStatus)
        Me.UltraTabPageControl4.Controls.Add(Me.chkAutoOffsiteBackup)
        Me.UltraTabPageControl4.Controls.Add(Me.chkAutoUpdate)
        Me.UltraTabPageControl4.Controls.Add(Me.picPriorityNoneMaster)
        Me.UltraTabPageControl4.Controls.Add(Me.picPriorityFacilityMaster)
        Me.UltraTabPageControl4.Controls.Add(Me.picPriorityUserMaster)
        Me.UltraTabPageControl4.Controls.Add(Me.picPriorityStationMaster)
        Me.UltraTabPageControl4.Controls.Add(Me.picPriorityGlobalMaster)
        Me.UltraTabPageControl4.Controls.Add(Me.lblSettingsRestore)
        Me.UltraTabPageControl4.Controls.Add(Me.lblEditPartnerCode)
        Me.UltraTabPageControl4.Controls.Add(Me.txtPartnerCode)
        Me.UltraTabPageControl4.Controls.Add(Me.chkHideTimerExceptions)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdInstallEmailService)
        Me.UltraTabPageControl4.Controls.Add(Me.lblTransactionVoidImport)
        Me.UltraTabPageControl4.Controls.Add(Me.lblFixBalances)
        Me.UltraTabPageControl4.Controls.Add(Me.lblCreateReceiptView)
        Me.UltraTabPageControl4.Controls.Add(Me.lblEnableTRSWR)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdInstallServerService)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdInstallUpgradeService)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdRebuildIndexes)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdArchive)
        Me.UltraTabPageControl4.Controls.Add(Me.chkInactiveBackups)
        Me.UltraTabPageControl4.Controls.Add(Me.lblSimpleRecovery)
        Me.UltraTabPageControl4.Controls.Add(Me.chkDBBackupWarning)
        Me.UltraTabPageControl4.Controls.Add(Me.chkDBBackupDaily)
        Me.UltraTabPageControl4.Controls.Add(Me.lblSQLBrowser)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDBShrink)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDBDelete)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdNewSite)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDBImport)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdRestore)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdBackupNow)
        Me.UltraTabPageControl4.Controls.Add(Me.picInactive)
        Me.UltraTabPageControl4.Controls.Add(Me.picActive)
        Me.UltraTabPageControl4.Controls.Add(Me.chkActiveSiteToggle)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel54)
        Me.UltraTabPageControl4.Controls.Add(Me.cmbActiveSites)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdSharedFolder)
        Me.UltraTabPageControl4.Controls.Add(Me.txtSharedFolder)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl4.Controls.Add(Me.chkTrainingSite)
        Me.UltraTabPageControl4.Controls.Add(Me.txtSiteCode)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel46)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel22)
        Me.UltraTabPageControl4.Controls.Add(Me.cmbSites)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdBackupFolder)
        Me.UltraTabPageControl4.Controls.Add(Me.txtBackupFolder)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel17)
        Me.UltraTabPageControl4.Controls.Add(Me.txtSiteName)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl4.Controls.Add(Me.chkDBBackupOnExit)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdLicense)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel21)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(772, 448)
        '
        'lblMaxResdientPurchaseAmountEdit
        '
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblMaxResdientPurchaseAmountEdit.Appearance = Appearance1
        Me.lblMaxResdientPurchaseAmountEdit.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMaxResdientPurchaseAmountEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblMaxResdientPurchaseAmountEdit.HotTrackAppearance = Appearance2
        Me.lblMaxResdientPurchaseAmountEdit.Location = New System.Drawing.Point(635, 512)
        Me.lblMaxResdientPurchaseAmountEdit.Name = "lblMaxResdientPurchaseAmountEdit"
        Me.lblMaxResdientPurchaseAmountEdit.Size = New System.Drawing.Size(46, 24)
        Me.lblMaxResdientPurchaseAmountEdit.TabIndex = 607
        Me.lblMaxResdientPurchaseAmountEdit.Text = "Edit"
        Me.lblMaxResdientPurchaseAmountEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'nmMaxResidentPurchaseAmount
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.Black
        Appearance3.TextHAlignAsString = "Right"
        Me.nmMaxResidentPurchaseAmount.Appearance = Appearance3
        Me.nmMaxResidentPurchaseAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMaxResidentPurchaseAmount.CurrencyDisplay = False
        Me.nmMaxResidentPurchaseAmount.DisplayZero = False
        Me.nmMaxResidentPurchaseAmount.Enabled = False
        Me.nmMaxResidentPurchaseAmount.ForeColor = System.Drawing.Color.Black
        Me.nmMaxResidentPurchaseAmount.Location = New System.Drawing.Point(565, 512)
        Me.nmMaxResidentPurchaseAmount.MaxValue = 1000000.0R
        Me.nmMaxResidentPurchaseAmount.MinValue = 1.0R
        Me.nmMaxResidentPurchaseAmount.Name = "nmMaxResidentPurchaseAmount"
        Me.nmMaxResidentPurchaseAmount.Size = New System.Drawing.Size(64, 22)
        Me.nmMaxResidentPurchaseAmount.TabIndex = 605
        Me.nmMaxResidentPurchaseAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMaxResidentPurchaseAmount.Value = 0L
        '
        'UltraLabel171
        '
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel171.Appearance = Appearance4
        Me.UltraLabel171.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel171.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel171.Location = New System.Drawing.Point(346, 515)
        Me.UltraLabel171.Name = "UltraLabel171"
        Me.UltraLabel171.Size = New System.Drawing.Size(213, 19)
        Me.UltraLabel171.TabIndex = 606
        Me.UltraLabel171.Text = "Max Resident Purchase Amount:"
        '
        'chkEnableBondVoiding
        '
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 10.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEnableBondVoiding.Appearance = Appearance5
        Me.chkEnableBondVoiding.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableBondVoiding.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkEnableBondVoiding.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnableBondVoiding.Location = New System.Drawing.Point(58, 566)
        Me.chkEnableBondVoiding.Name = "chkEnableBondVoiding"
        Me.chkEnableBondVoiding.Size = New System.Drawing.Size(264, 20)
        Me.chkEnableBondVoiding.TabIndex = 386
        Me.chkEnableBondVoiding.Text = "Enable Bond Voiding"
        '
        'txtSQLStatUpdateFrequency
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSQLStatUpdateFrequency.Appearance = Appearance6
        Me.txtSQLStatUpdateFrequency.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSQLStatUpdateFrequency.Location = New System.Drawing.Point(592, 540)
        Me.txtSQLStatUpdateFrequency.Name = "txtSQLStatUpdateFrequency"
        Me.txtSQLStatUpdateFrequency.Size = New System.Drawing.Size(30, 22)
        Me.txtSQLStatUpdateFrequency.TabIndex = 385
        Me.txtSQLStatUpdateFrequency.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel166
        '
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel166.Appearance = Appearance7
        Me.UltraLabel166.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel166.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel166.Location = New System.Drawing.Point(346, 540)
        Me.UltraLabel166.Name = "UltraLabel166"
        Me.UltraLabel166.Size = New System.Drawing.Size(240, 24)
        Me.UltraLabel166.TabIndex = 384
        Me.UltraLabel166.Text = "SQL Stats Update Frequency (Days):"
        '
        'chkSQLStatsUpdate
        '
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Arial"
        Appearance8.FontData.SizeInPoints = 10.0!
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSQLStatsUpdate.Appearance = Appearance8
        Me.chkSQLStatsUpdate.BackColor = System.Drawing.Color.Transparent
        Me.chkSQLStatsUpdate.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSQLStatsUpdate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSQLStatsUpdate.Location = New System.Drawing.Point(58, 544)
        Me.chkSQLStatsUpdate.Name = "chkSQLStatsUpdate"
        Me.chkSQLStatsUpdate.Size = New System.Drawing.Size(264, 20)
        Me.chkSQLStatsUpdate.TabIndex = 383
        Me.chkSQLStatsUpdate.Text = "SQL Stats Update"
        '
        'chkUseSecureFileDialog
        '
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Arial"
        Appearance9.FontData.SizeInPoints = 10.0!
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkUseSecureFileDialog.Appearance = Appearance9
        Me.chkUseSecureFileDialog.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSecureFileDialog.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseSecureFileDialog.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseSecureFileDialog.Location = New System.Drawing.Point(58, 522)
        Me.chkUseSecureFileDialog.Name = "chkUseSecureFileDialog"
        Me.chkUseSecureFileDialog.Size = New System.Drawing.Size(264, 20)
        Me.chkUseSecureFileDialog.TabIndex = 382
        Me.chkUseSecureFileDialog.Text = "Use Secure File Dialog"
        '
        'chkIsServer
        '
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 10.0!
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkIsServer.Appearance = Appearance10
        Me.chkIsServer.BackColor = System.Drawing.Color.Transparent
        Me.chkIsServer.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIsServer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsServer.Location = New System.Drawing.Point(58, 500)
        Me.chkIsServer.Name = "chkIsServer"
        Me.chkIsServer.Size = New System.Drawing.Size(264, 20)
        Me.chkIsServer.TabIndex = 381
        Me.chkIsServer.Text = "This Machine is the Server"
        '
        'cmdServerSharedFolder
        '
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Me.cmdServerSharedFolder.Appearance = Appearance11
        Me.cmdServerSharedFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdServerSharedFolder.ButtonStyle = CType(3, Infragistics.Win.UIElementButtonStyle)
        Me.cmdServerSharedFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdServerSharedFolder.Location = New System.Drawing.Point(457, 389)
        Me.cmdServerSharedFolder.Name = "cmdServerSharedFolder"
        Me.cmdServerSharedFolder.ShowFocusRect = False
        Me.cmdServerSharedFolder.ShowOutline = False
        Me.cmdServerSharedFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdServerSharedFolder.TabIndex = 379
        Me.cmdServerSharedFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtServerSharedFolder
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtServerSharedFolder.Appearance = Appearance12
        Me.txtServerSharedFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtServerSharedFolder.Location = New System.Drawing.Point(225, 389)
        Me.txtServerSharedFolder.Name = "txtServerSharedFolder"
        Me.txtServerSharedFolder.Size = New System.Drawing.Size(232, 22)
        Me.txtServerSharedFolder.TabIndex = 377
        Me.txtServerSharedFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel129
        '
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel129.Appearance = Appearance13
        Me.UltraLabel129.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel129.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel129.Location = New System.Drawing.Point(57, 389)
        Me.UltraLabel129.Name = "UltraLabel129"
        Me.UltraLabel129.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel129.TabIndex = 378
        Me.UltraLabel129.Text = "Server Shared Folder:"
        '
        'lblClearPendingCashloads
        '
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance14.TextHAlignAsString = "Center"
        Appearance14.TextVAlignAsString = "Middle"
        Me.lblClearPendingCashloads.Appearance = Appearance14
        Me.lblClearPendingCashloads.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblClearPendingCashloads.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblClearPendingCashloads.HotTrackAppearance = Appearance15
        Me.lblClearPendingCashloads.Location = New System.Drawing.Point(548, 400)
        Me.lblClearPendingCashloads.Name = "lblClearPendingCashloads"
        Me.lblClearPendingCashloads.Size = New System.Drawing.Size(184, 16)
        Me.lblClearPendingCashloads.TabIndex = 376
        Me.lblClearPendingCashloads.Text = "Clear Pending Cash Loads"
        Me.lblClearPendingCashloads.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblPurgeSharedDocs
        '
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance16.TextHAlignAsString = "Center"
        Appearance16.TextVAlignAsString = "Middle"
        Me.lblPurgeSharedDocs.Appearance = Appearance16
        Me.lblPurgeSharedDocs.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPurgeSharedDocs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPurgeSharedDocs.HotTrackAppearance = Appearance17
        Me.lblPurgeSharedDocs.Location = New System.Drawing.Point(548, 384)
        Me.lblPurgeSharedDocs.Name = "lblPurgeSharedDocs"
        Me.lblPurgeSharedDocs.Size = New System.Drawing.Size(184, 16)
        Me.lblPurgeSharedDocs.TabIndex = 376
        Me.lblPurgeSharedDocs.Text = "Purge Shared Docs"
        Me.lblPurgeSharedDocs.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lnkTestUpload
        '
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance18.TextHAlignAsString = "Center"
        Appearance18.TextVAlignAsString = "Middle"
        Me.lnkTestUpload.Appearance = Appearance18
        Me.lnkTestUpload.BackColorInternal = System.Drawing.Color.Transparent
        Me.lnkTestUpload.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkTestUpload.HotTrackAppearance = Appearance19
        Me.lnkTestUpload.Location = New System.Drawing.Point(346, 198)
        Me.lnkTestUpload.Name = "lnkTestUpload"
        Me.lnkTestUpload.Size = New System.Drawing.Size(104, 16)
        Me.lnkTestUpload.TabIndex = 375
        Me.lnkTestUpload.Text = "Test Upload"
        Me.lnkTestUpload.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lnkTestUpload.Visible = False
        '
        'cmdOffsiteBackupFolder
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance20.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Me.cmdOffsiteBackupFolder.Appearance = Appearance20
        Me.cmdOffsiteBackupFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdOffsiteBackupFolder.ButtonStyle = CType(3, Infragistics.Win.UIElementButtonStyle)
        Me.cmdOffsiteBackupFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOffsiteBackupFolder.Location = New System.Drawing.Point(458, 444)
        Me.cmdOffsiteBackupFolder.Name = "cmdOffsiteBackupFolder"
        Me.cmdOffsiteBackupFolder.ShowFocusRect = False
        Me.cmdOffsiteBackupFolder.ShowOutline = False
        Me.cmdOffsiteBackupFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdOffsiteBackupFolder.TabIndex = 374
        Me.cmdOffsiteBackupFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtOffsiteBackupFolder
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtOffsiteBackupFolder.Appearance = Appearance21
        Me.txtOffsiteBackupFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtOffsiteBackupFolder.Location = New System.Drawing.Point(226, 444)
        Me.txtOffsiteBackupFolder.Name = "txtOffsiteBackupFolder"
        Me.txtOffsiteBackupFolder.Size = New System.Drawing.Size(232, 22)
        Me.txtOffsiteBackupFolder.TabIndex = 372
        Me.txtOffsiteBackupFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel119
        '
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel119.Appearance = Appearance22
        Me.UltraLabel119.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel119.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel119.Location = New System.Drawing.Point(58, 444)
        Me.UltraLabel119.Name = "UltraLabel119"
        Me.UltraLabel119.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel119.TabIndex = 373
        Me.UltraLabel119.Text = "Offsite Backup Folder:"
        '
        'lnkAutoBackupStatus
        '
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance23.TextHAlignAsString = "Center"
        Appearance23.TextVAlignAsString = "Middle"
        Me.lnkAutoBackupStatus.Appearance = Appearance23
        Me.lnkAutoBackupStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lnkAutoBackupStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkAutoBackupStatus.HotTrackAppearance = Appearance24
        Me.lnkAutoBackupStatus.Location = New System.Drawing.Point(244, 198)
        Me.lnkAutoBackupStatus.Name = "lnkAutoBackupStatus"
        Me.lnkAutoBackupStatus.Size = New System.Drawing.Size(104, 16)
        Me.lnkAutoBackupStatus.TabIndex = 371
        Me.lnkAutoBackupStatus.Text = "Backup Status"
        Me.lnkAutoBackupStatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkAutoOffsiteBackup
        '
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 10.0!
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAutoOffsiteBackup.Appearance = Appearance25
        Me.chkAutoOffsiteBackup.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoOffsiteBackup.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAutoOffsiteBackup.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoOffsiteBackup.Enabled = False
        Me.chkAutoOffsiteBackup.Location = New System.Drawing.Point(58, 196)
        Me.chkAutoOffsiteBackup.Name = "chkAutoOffsiteBackup"
        Me.chkAutoOffsiteBackup.Size = New System.Drawing.Size(180, 20)
        Me.chkAutoOffsiteBackup.TabIndex = 370
        Me.chkAutoOffsiteBackup.Text = "Auto Offsite Backup:"
        '
        'chkAutoUpdate
        '
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 10.0!
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAutoUpdate.Appearance = Appearance26
        Me.chkAutoUpdate.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoUpdate.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAutoUpdate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoUpdate.Location = New System.Drawing.Point(58, 172)
        Me.chkAutoUpdate.Name = "chkAutoUpdate"
        Me.chkAutoUpdate.Size = New System.Drawing.Size(180, 20)
        Me.chkAutoUpdate.TabIndex = 369
        Me.chkAutoUpdate.Text = "Auto Update Lockdown:"
        '
        'picPriorityNoneMaster
        '
        Appearance27.AlphaLevel = CType(125, Short)
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.picPriorityNoneMaster.Appearance = Appearance27
        Me.picPriorityNoneMaster.BackColor = System.Drawing.Color.Transparent
        Me.picPriorityNoneMaster.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPriorityNoneMaster.BorderShadowDepth = CType(0, Byte)
        Me.picPriorityNoneMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picPriorityNoneMaster.DrawBorderShadow = True
        Me.picPriorityNoneMaster.Image = CType(resources.GetObject("picPriorityNoneMaster.Image"), Object)
        Me.picPriorityNoneMaster.ImageTransparentColor = System.Drawing.Color.White
        Me.picPriorityNoneMaster.Location = New System.Drawing.Point(8, 344)
        Me.picPriorityNoneMaster.Name = "picPriorityNoneMaster"
        Me.picPriorityNoneMaster.Size = New System.Drawing.Size(16, 16)
        Me.picPriorityNoneMaster.TabIndex = 368
        Me.picPriorityNoneMaster.Visible = False
        '
        'picPriorityFacilityMaster
        '
        Appearance28.AlphaLevel = CType(125, Short)
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.picPriorityFacilityMaster.Appearance = Appearance28
        Me.picPriorityFacilityMaster.BackColor = System.Drawing.Color.Transparent
        Me.picPriorityFacilityMaster.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPriorityFacilityMaster.BorderShadowDepth = CType(0, Byte)
        Me.picPriorityFacilityMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picPriorityFacilityMaster.DrawBorderShadow = True
        Me.picPriorityFacilityMaster.Image = CType(resources.GetObject("picPriorityFacilityMaster.Image"), Object)
        Me.picPriorityFacilityMaster.ImageTransparentColor = System.Drawing.Color.White
        Me.picPriorityFacilityMaster.Location = New System.Drawing.Point(128, 344)
        Me.picPriorityFacilityMaster.Name = "picPriorityFacilityMaster"
        Me.picPriorityFacilityMaster.Size = New System.Drawing.Size(16, 16)
        Me.picPriorityFacilityMaster.TabIndex = 367
        Me.picPriorityFacilityMaster.Visible = False
        '
        'picPriorityUserMaster
        '
        Appearance29.AlphaLevel = CType(125, Short)
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.picPriorityUserMaster.Appearance = Appearance29
        Me.picPriorityUserMaster.BackColor = System.Drawing.Color.Transparent
        Me.picPriorityUserMaster.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPriorityUserMaster.BorderShadowDepth = CType(0, Byte)
        Me.picPriorityUserMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picPriorityUserMaster.DrawBorderShadow = True
        Me.picPriorityUserMaster.Image = CType(resources.GetObject("picPriorityUserMaster.Image"), Object)
        Me.picPriorityUserMaster.ImageTransparentColor = System.Drawing.Color.White
        Me.picPriorityUserMaster.Location = New System.Drawing.Point(72, 344)
        Me.picPriorityUserMaster.Name = "picPriorityUserMaster"
        Me.picPriorityUserMaster.Size = New System.Drawing.Size(16, 16)
        Me.picPriorityUserMaster.TabIndex = 366
        Me.picPriorityUserMaster.Visible = False
        '
        'picPriorityStationMaster
        '
        Appearance30.AlphaLevel = CType(125, Short)
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.picPriorityStationMaster.Appearance = Appearance30
        Me.picPriorityStationMaster.BackColor = System.Drawing.Color.Transparent
        Me.picPriorityStationMaster.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPriorityStationMaster.BorderShadowDepth = CType(0, Byte)
        Me.picPriorityStationMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picPriorityStationMaster.DrawBorderShadow = True
        Me.picPriorityStationMaster.Image = CType(resources.GetObject("picPriorityStationMaster.Image"), Object)
        Me.picPriorityStationMaster.ImageTransparentColor = System.Drawing.Color.White
        Me.picPriorityStationMaster.Location = New System.Drawing.Point(96, 304)
        Me.picPriorityStationMaster.Name = "picPriorityStationMaster"
        Me.picPriorityStationMaster.Size = New System.Drawing.Size(16, 16)
        Me.picPriorityStationMaster.TabIndex = 365
        Me.picPriorityStationMaster.Visible = False
        '
        'picPriorityGlobalMaster
        '
        Appearance31.AlphaLevel = CType(125, Short)
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.picPriorityGlobalMaster.Appearance = Appearance31
        Me.picPriorityGlobalMaster.BackColor = System.Drawing.Color.Transparent
        Me.picPriorityGlobalMaster.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPriorityGlobalMaster.BorderShadowDepth = CType(0, Byte)
        Me.picPriorityGlobalMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picPriorityGlobalMaster.DrawBorderShadow = True
        Me.picPriorityGlobalMaster.Image = CType(resources.GetObject("picPriorityGlobalMaster.Image"), Object)
        Me.picPriorityGlobalMaster.ImageTransparentColor = System.Drawing.Color.White
        Me.picPriorityGlobalMaster.Location = New System.Drawing.Point(40, 304)
        Me.picPriorityGlobalMaster.Name = "picPriorityGlobalMaster"
        Me.picPriorityGlobalMaster.Size = New System.Drawing.Size(16, 16)
        Me.picPriorityGlobalMaster.TabIndex = 364
        Me.picPriorityGlobalMaster.Visible = False
        '
        'lblSettingsRestore
        '
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance32.TextHAlignAsString = "Center"
        Appearance32.TextVAlignAsString = "Middle"
        Me.lblSettingsRestore.Appearance = Appearance32
        Me.lblSettingsRestore.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSettingsRestore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblSettingsRestore.HotTrackAppearance = Appearance33
        Me.lblSettingsRestore.Location = New System.Drawing.Point(548, 368)
        Me.lblSettingsRestore.Name = "lblSettingsRestore"
        Me.lblSettingsRestore.Size = New System.Drawing.Size(184, 16)
        Me.lblSettingsRestore.TabIndex = 363
        Me.lblSettingsRestore.Text = "Settings Restore"
        Me.lblSettingsRestore.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblEditPartnerCode
        '
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance34.TextHAlignAsString = "Center"
        Appearance34.TextVAlignAsString = "Middle"
        Me.lblEditPartnerCode.Appearance = Appearance34
        Me.lblEditPartnerCode.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEditPartnerCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblEditPartnerCode.HotTrackAppearance = Appearance35
        Me.lblEditPartnerCode.Location = New System.Drawing.Point(399, 473)
        Me.lblEditPartnerCode.Name = "lblEditPartnerCode"
        Me.lblEditPartnerCode.Size = New System.Drawing.Size(45, 16)
        Me.lblEditPartnerCode.TabIndex = 362
        Me.lblEditPartnerCode.Text = "Edit"
        Me.lblEditPartnerCode.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtPartnerCode
        '
        Appearance36.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtPartnerCode.Appearance = Appearance36
        Me.txtPartnerCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPartnerCode.Enabled = False
        Me.txtPartnerCode.Location = New System.Drawing.Point(159, 473)
        Me.txtPartnerCode.Name = "txtPartnerCode"
        Me.txtPartnerCode.Size = New System.Drawing.Size(232, 22)
        Me.txtPartnerCode.TabIndex = 361
        Me.txtPartnerCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkHideTimerExceptions
        '
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.FontData.Name = "Arial"
        Appearance37.FontData.SizeInPoints = 10.0!
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkHideTimerExceptions.Appearance = Appearance37
        Me.chkHideTimerExceptions.BackColor = System.Drawing.Color.Transparent
        Me.chkHideTimerExceptions.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHideTimerExceptions.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHideTimerExceptions.Location = New System.Drawing.Point(7, 264)
        Me.chkHideTimerExceptions.Name = "chkHideTimerExceptions"
        Me.chkHideTimerExceptions.Size = New System.Drawing.Size(192, 20)
        Me.chkHideTimerExceptions.TabIndex = 359
        Me.chkHideTimerExceptions.Text = "Hide Timer Exceptions"
        '
        'cmdInstallEmailService
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance38.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance38.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdInstallEmailService.Appearance = Appearance38
        Me.cmdInstallEmailService.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdInstallEmailService.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdInstallEmailService.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInstallEmailService.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdInstallEmailService.Location = New System.Drawing.Point(536, 128)
        Me.cmdInstallEmailService.Name = "cmdInstallEmailService"
        Me.cmdInstallEmailService.Size = New System.Drawing.Size(208, 40)
        Me.cmdInstallEmailService.TabIndex = 358
        Me.cmdInstallEmailService.Text = "Install Email Service"
        Me.cmdInstallEmailService.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTransactionVoidImport
        '
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance39.TextHAlignAsString = "Center"
        Appearance39.TextVAlignAsString = "Middle"
        Me.lblTransactionVoidImport.Appearance = Appearance39
        Me.lblTransactionVoidImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTransactionVoidImport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblTransactionVoidImport.HotTrackAppearance = Appearance40
        Me.lblTransactionVoidImport.Location = New System.Drawing.Point(552, 336)
        Me.lblTransactionVoidImport.Name = "lblTransactionVoidImport"
        Me.lblTransactionVoidImport.Size = New System.Drawing.Size(176, 16)
        Me.lblTransactionVoidImport.TabIndex = 357
        Me.lblTransactionVoidImport.Text = "Transaction Void Import"
        Me.lblTransactionVoidImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    End Sub
End Class
