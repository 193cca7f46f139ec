Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart24()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminOptions))
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab25 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab26 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab27 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab28 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab29 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab30 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel180.Size = New System.Drawing.Size(290, 95)
        Me.UltraLabel180.TabIndex = 1107
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance119.BackColor = System.Drawing.Color.White
        Appearance119.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance119.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance119.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance119.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdHelp.Appearance = Appearance119
        Me.cmdHelp.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(464, 484)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 171
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance120.BackColor = System.Drawing.Color.White
        Appearance120.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance120.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance120.Image = My.Resources.Resources.delete24
        Appearance120.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance120
        Me.CmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(632, 484)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 1
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance121.BackColor = System.Drawing.Color.White
        Appearance121.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance121.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance121.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance121.Image = My.Resources.Resources.check24
        Appearance121.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance121
        Me.cmdSave.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(296, 484)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(776, 475)
        Me.UltraTabControl1.TabIndex = 172
        Me.UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.MultiRowTabsPerRow
        UltraTab25.Key = "Database"
        UltraTab25.TabPage = Me.UltraTabPageControl4
        UltraTab25.Text = "Database"
        UltraTab26.TabPage = Me.UltraTabPageControl1
        UltraTab26.Text = "Conversion"
        UltraTab27.TabPage = Me.UltraTabPageControl2
        UltraTab27.Text = "LANDAVEL Interfaces"
        UltraTab28.TabPage = Me.UltraTabPageControl3
        UltraTab28.Text = "Charge Interfaces"
        UltraTab29.TabPage = Me.UltraTabPageControl5
        UltraTab29.Text = "Bonding Interfaces"
        UltraTab30.TabPage = Me.UltraTabPageControl6
        UltraTab30.Text = "Interfaces"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab25, UltraTab26, UltraTab27, UltraTab28, UltraTab29, UltraTab30})
        Me.UltraTabControl1.TabsPerRow = 7
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(772, 448)
        Appearance122.AlphaLevel = CType(125, Short)
        Appearance122.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance122.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalReversed
        Me.picStationOnlyMaster.Appearance = Appearance122
        Me.picStationOnlyMaster.BackColor = System.Drawing.Color.Transparent
        Me.picStationOnlyMaster.BorderShadowColor = System.Drawing.Color.Empty
        Me.picStationOnlyMaster.BorderShadowDepth = CType(0, Byte)
        Me.picStationOnlyMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picStationOnlyMaster.DrawBorderShadow = True
        Me.picStationOnlyMaster.Image = resources.GetObject("picStationOnlyMaster.Image")
        Me.picStationOnlyMaster.Location = New System.Drawing.Point(664, 416)
        Me.picStationOnlyMaster.Name = "picStationOnlyMaster"
        Me.picStationOnlyMaster.Size = New System.Drawing.Size(16, 16)
        Me.picStationOnlyMaster.TabIndex = 254
        Me.picStationOnlyMaster.Visible = False
        Me.cmdEditPriorities.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance123.TextHAlignAsString = "Center"
        Appearance123.TextVAlignAsString = "Middle"
        Me.cmdEditPriorities.Appearance = Appearance123
        Me.cmdEditPriorities.BackColorInternal = System.Drawing.Color.Transparent
        Me.cmdEditPriorities.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance124.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdEditPriorities.HotTrackAppearance = Appearance124
        Me.cmdEditPriorities.Location = New System.Drawing.Point(2, 510)
        Me.cmdEditPriorities.Name = "cmdEditPriorities"
        Me.cmdEditPriorities.Size = New System.Drawing.Size(88, 16)
        Me.cmdEditPriorities.TabIndex = 291
        Me.cmdEditPriorities.Text = "Edit Priorities"
        Me.cmdEditPriorities.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.txtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(8, 484)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(100, 22)
        Me.txtSearch.TabIndex = 292
        Me.cmdSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance125.BackColor = System.Drawing.Color.White
        Appearance125.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance125.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance125.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance125.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance125.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance125.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdSearch.Appearance = Appearance125
        Me.cmdSearch.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdSearch.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSearch.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdSearch.Location = New System.Drawing.Point(120, 477)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(80, 32)
        Me.cmdSearch.TabIndex = 294
        Me.cmdSearch.Text = "Search"
        Me.cmdSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.lblHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance126.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance126.TextHAlignAsString = "Center"
        Appearance126.TextVAlignAsString = "Middle"
        Me.lblHistory.Appearance = Appearance126
        Me.lblHistory.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHistory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance127.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblHistory.HotTrackAppearance = Appearance127
        Me.lblHistory.Location = New System.Drawing.Point(113, 510)
        Me.lblHistory.Name = "lblHistory"
        Me.lblHistory.Size = New System.Drawing.Size(88, 16)
        Me.lblHistory.TabIndex = 296
        Me.lblHistory.Text = "History"
        Me.lblHistory.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Appearance128.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtPostingDetailExportFolder.Appearance = Appearance128
        Me.txtPostingDetailExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPostingDetailExportFolder.Location = New System.Drawing.Point(486, 3650)
        Me.txtPostingDetailExportFolder.Name = "txtPostingDetailExportFolder"
        Me.txtPostingDetailExportFolder.Size = New System.Drawing.Size(178, 22)
        Me.txtPostingDetailExportFolder.TabIndex = 1003
        Me.txtPostingDetailExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance129.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance129.Image = My.Resources.Resources.folder16
        Me.cmdPostingDetailExportFolder.Appearance = Appearance129
        Me.cmdPostingDetailExportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdPostingDetailExportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdPostingDetailExportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPostingDetailExportFolder.Location = New System.Drawing.Point(664, 3650)
        Me.cmdPostingDetailExportFolder.Name = "cmdPostingDetailExportFolder"
        Me.cmdPostingDetailExportFolder.ShowFocusRect = False
        Me.cmdPostingDetailExportFolder.ShowOutline = False
        Me.cmdPostingDetailExportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdPostingDetailExportFolder.TabIndex = 1004
        Me.cmdPostingDetailExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance130.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel185.Appearance = Appearance130
        Me.UltraLabel185.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel185.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel185.Location = New System.Drawing.Point(419, 3650)
        Me.UltraLabel185.Name = "UltraLabel185"
        Me.UltraLabel185.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel185.TabIndex = 1005
        Me.UltraLabel185.Text = "Folder:"
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(776, 529)
        Me.Controls.Add(Me.lblHistory)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.cmdEditPriorities)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.picStationOnlyMaster)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAdminOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.nmMaxResidentPurchaseAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnableBondVoiding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSQLStatUpdateFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSQLStatsUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseSecureFileDialog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServerSharedFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOffsiteBackupFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoOffsiteBackup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartnerCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHideTimerExceptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactiveBackups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDBBackupWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDBBackupDaily, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActiveSiteToggle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbActiveSites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSharedFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTrainingSite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiteCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBackupFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDBBackupOnExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.txtImportChecksFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbImportDebtFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImportDebtFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConversionFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResidentImportFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.chkAutoBillOnBookin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJailTrackerBonding.ResumeLayout(False)
        Me.pnlJailTrackerBonding.PerformLayout()
        CType(Me.txtJailTrackerBondImportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJailTrackerDefaultAgency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJailTracker.ResumeLayout(False)
        Me.pnlJailTracker.PerformLayout()
        CType(Me.chkJailTrackerUsePhoneOrderID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJailTrackerLocationCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkJailTrackerAutoGeneratePIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJailTrackerFeeComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmJailTrackerFeeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJailTrackerFeeFund, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJailTrackerV2.ResumeLayout(False)
        Me.pnlJailTrackerV2.PerformLayout()
        CType(Me.chkJailTrackerV2UsePhoneOrderID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJailTrackerV2LocationCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkJailTrackerV2AutoGeneratePIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJailTrackerV2BookingRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJailTrackerV2HousingRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnableClosingWithBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnableClosing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProcessLANDAVELInService, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEIS.ResumeLayout(False)
        CType(Me.chkEISAllowAdmitsOnMinors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWVIMIS.ResumeLayout(False)
        Me.pnlWVIMIS.PerformLayout()
        CType(Me.txtWVIMISFacilityCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEagleOptions.ResumeLayout(False)
        CType(Me.chkEagleResidentsOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSwapGoldenEagleIDs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEagleDisableOnImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseEagleSO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlQuanerenOptions.ResumeLayout(False)
        Me.pnlQuanerenOptions.PerformLayout()
        CType(Me.txtErrorEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuanerenTicket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuanerenGenMerch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuanerenTV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuanerenCable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuanerenHaircut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOdysseyInterface.ResumeLayout(False)
        Me.pnlOdysseyInterface.PerformLayout()
        CType(Me.txtOdysseySiteCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOdysseyEndpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWeltarex.ResumeLayout(False)
        Me.pnlWeltarex.PerformLayout()
        CType(Me.txtPhotoEndpoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWeltarexInterfaceEndpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlILEADS.ResumeLayout(False)
        CType(Me.chkILEADSEnableBondingInterface, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOSSIWithBilling.ResumeLayout(False)
        Me.pnlOSSIWithBilling.PerformLayout()
        CType(Me.cmbOSSIBillingFund, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWITSOptions.ResumeLayout(False)
        Me.pnlWITSOptions.PerformLayout()
        CType(Me.chkWITSExpandedBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWITSImportCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmWITSForceBalance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJailManagement2k.ResumeLayout(False)
        Me.pnlJailManagement2k.PerformLayout()
        CType(Me.txtJailManagement2kFacilityID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEmergitech.ResumeLayout(False)
        CType(Me.chkEmergitechRefID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVisionAirOptions.ResumeLayout(False)
        CType(Me.chkVisionAirStripJCA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSmartOptions.ResumeLayout(False)
        CType(Me.chkSmartRefID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOSSIDirect.ResumeLayout(False)
        Me.pnlOSSIDirect.PerformLayout()
        CType(Me.txtOSSIDirectDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOSSIDirectUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOSSIDirectPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOSSIDirectServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOSSIDirectBondingEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBratevioDirect.ResumeLayout(False)
        Me.pnlBratevioDirect.PerformLayout()
        CType(Me.txtBratevioDirectFacilityCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBratevioDirectUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBratevioDirectPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBratevioDirectServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSouthernSoftware.ResumeLayout(False)
        CType(Me.chkSouthernSoftwareUseInmateNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSouthernSoftwarePinImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSmartCop.ResumeLayout(False)
        CType(Me.chkSmartCopEnableBonding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlZuercherWS.ResumeLayout(False)
        Me.pnlZuercherWS.PerformLayout()
        CType(Me.txtZuercherWSUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZuercherWSPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZuercherWSEndpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlICONJMS.ResumeLayout(False)
        CType(Me.chkICONUseInmateNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkICONUseLocalID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPoliceCentral2.ResumeLayout(False)
        CType(Me.chkNewPoliceCentral2Format, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPoliceCentral2NoBalanceRelease, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDSIEvolutionDirect.ResumeLayout(False)
        Me.pnlDSIEvolutionDirect.PerformLayout()
        CType(Me.chkDSIOMSIgnoreTempRelease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDSIOMSUseExcludeExternal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDSIEvolutionDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDSIEvolutionUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDSIEvolutionPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDSIEvolutionServerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDSIEvolutionUseBookingID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTiburon2.ResumeLayout(False)
        CType(Me.chkTiburonEnableBirthyearPINs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSunGardOSSIOptions.ResumeLayout(False)
        Me.pnlSunGardOSSIOptions.PerformLayout()
        CType(Me.chkSunGardOSSIUseBookingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSunGardOSSIAutoGeneratePINs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOSSINoImportLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOSSINoImportLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSunGardOssiUpdateChangesOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSunGardOSSITrimLeadingZeros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSunGardOSSIUseLocalID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSunGardOSSIUseSSN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVisionairRMS.ResumeLayout(False)
        Me.pnlVisionairRMS.PerformLayout()
        CType(Me.chkVisionairRMSStripAAndJCAFromID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVisionAirRMSDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVisionairRMSUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVisionairRMSPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVisionAirRMSServerName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPTS.ResumeLayout(False)
        Me.pnlPTS.PerformLayout()
        CType(Me.txtPTSFacilityIdentifier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPRITANIXOptions.ResumeLayout(False)
        Me.pnlPRITANIXOptions.PerformLayout()
        CType(Me.txtPRITANIXFederalAgencies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNewWorldMSD.ResumeLayout(False)
        Me.pnlNewWorldMSD.PerformLayout()
        CType(Me.cmbNewWorldMSDUrinalysisFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNewWorldMSDIDCardFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmNewWorldMSDIDCardFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmNewWorldMSDUrinalysisFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNewWorldMSDEnableBonding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewWorldMSDBondingPath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSpillmanWS.ResumeLayout(False)
        Me.pnlSpillmanWS.PerformLayout()
        CType(Me.chkSpillmanWSEnableAutoCloses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWSLocationDelimiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWSUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWSPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWSEndpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWellaTec.ResumeLayout(False)
        CType(Me.chkWellaTecUsePins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWellaTecCloseAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBluHorse.ResumeLayout(False)
        Me.pnlBluHorse.PerformLayout()
        CType(Me.cmbBluHorseProcessingFeeFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmBluHorseProcessingFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBluHorseHousingRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBluHorseWeekenderRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBluhorseContractRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBluhorseDiabeticRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSouthernSoftwareSync.ResumeLayout(False)
        Me.pnlSouthernSoftwareSync.PerformLayout()
        CType(Me.chkSSDisregardBalanceClosing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSouthernSoftwareSyncUseLocalID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSouthernSoftwareSyncDefaultBondAgency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDSIOptions.ResumeLayout(False)
        Me.pnlDSIOptions.PerformLayout()
        CType(Me.chkDSIRemoveDashes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDSINoHousingRelease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDSIRBExcludeLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDSIUseRBExclude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDSIImportStation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDSIPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDSIUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDSIServerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDSIImportBalances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDSIImportInactiveResidents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGardeNixGenericLANDAVEL.ResumeLayout(False)
        Me.pnlGardeNixGenericLANDAVEL.PerformLayout()
        CType(Me.txtGardeNixPerDiemFeeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGardeNixPerDiemFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGardeNixBookingFeeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGardeNixBookingFeeFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGardeNixMedRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLegacy.ResumeLayout(False)
        CType(Me.chkLegacyStripLeadingZeroes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRALSAVIA.ResumeLayout(False)
        CType(Me.chkRALSAVIAImportPhonePIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWise.ResumeLayout(False)
        CType(Me.chkWiseDisableBalanceCheck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWings.ResumeLayout(False)
        CType(Me.chkWingsEnableCloses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSpillmanWS46.ResumeLayout(False)
        Me.pnlSpillmanWS46.PerformLayout()
        CType(Me.chkSpillmanWS46UseBookingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSpillmanWS46UpdateOffsetInMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ttxtSpillmanWS46EnableAutoCloses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWS46LocationDelimiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWS46Username, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWS46Endpoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWS46Password, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDRABEVOBulkOMSJMS.ResumeLayout(False)
        Me.pnlDRABEVOBulkOMSJMS.PerformLayout()
        CType(Me.cmbDRABEVOBulkOMSJMSSecondary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDRABEVOBulkOMSJMSPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDRABEVOBulkOMSJMSAutoClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDRABEVOBulkOMSJMSUsePhoneOrderID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDRABEVOBulkOMSJMSCloseZeroBalance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEvtarixZuercherInterface.ResumeLayout(False)
        Me.pnlBluHorseBonding.ResumeLayout(False)
        Me.pnlBluHorseBonding.PerformLayout()
        CType(Me.cmbBluhorseDefaultBondAgency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBluHorseBondingEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBluHorseBondingFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlXJail.ResumeLayout(False)
        Me.pnlXJail.PerformLayout()
        CType(Me.chkEnableBillingCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbXJailInmateWorkerRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXJailBookinDateBilling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXJailDelayedReopen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmXJailHygieneFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbXJailHygieneFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXJailAgencyInList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXJailConfineCodeInList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXJailConfineCodeList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXJailAgencyList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdXJailFeeFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXJailImportPIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSolnotra.ResumeLayout(False)
        CType(Me.chkSolnotraLANDAVELCloseZeroBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSolnotraLANDAVELAutoClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEForceLANDAVEL.ResumeLayout(False)
        Me.pnlEForceLANDAVEL.PerformLayout()
        CType(Me.txtEForcePassKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEForceEndPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTac10.ResumeLayout(False)
        Me.pnlTac10.PerformLayout()
        CType(Me.txtTac10Instance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTac10ServerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTac10DBPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTac10DBUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTac10Database, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHDI.ResumeLayout(False)
        Me.pnlHDI.PerformLayout()
        CType(Me.txtHDIEndpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSpillmanWS62Plus.ResumeLayout(False)
        Me.pnlSpillmanWS62Plus.PerformLayout()
        CType(Me.chkSpillmanWS62PlusUseCurrentBooking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSpillmanWS62PlusCreatePhoneOrderID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSpillmanWS62PlusEnableAutoCloses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWS62PlusLocationDelimiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWS62PlusUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWS62PlusPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpillmanWS62PlusEndpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGenericLANDAVEL.ResumeLayout(False)
        Me.pnlGenericLANDAVEL.PerformLayout()
        CType(Me.txtGenericLANDAVELPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGenericLANDAVELUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGenericLANDAVELTemplatePath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGenericBlockPostingBalanceImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSelvinixOptions.ResumeLayout(False)
        Me.pnlSelvinixOptions.PerformLayout()
        CType(Me.cmbSelvinixNoPhoneRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSelvinixNoVisiationRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSelvinixNoCommissaryRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelvinixBondingInterface, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSelvinixInterfacePassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSelvinixInterfaceUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSelvinixInterfaceServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        CType(Me.chkExportPostingDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOnsiteInvExportAltSiteCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOnsiteInvExportFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOnsiteInvExportRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOnsiteInvExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnsiteInvExportbyRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWebServiceFileTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFIPBatchSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFIPFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMoneyGramV2Password, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyGramV2ResidentExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucMoneyGramV2FeeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMoneyGramV2FeeFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPostingDetailFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMoneyGramV2Fund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyGramV2AllowClosedAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMoneyGramDepositV2Path, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyGramDepositV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmWesternUnionWebFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWesternUnionWebFeeFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWesternUnionWebFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWUDIAllowDepositsToClosedAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmWesternUnionDepositFeeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWesternUnionDepositFeeFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWesternUnionDepositFileFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCactasBookingExportToken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLockdownServiceProxyUsesHttps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLockdownProxyPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLockdownProxyEndpoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCorrecTekBillingFundID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCorrecTekBillingFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCorrecTekBillingImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCactasExportToken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCactasExportURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnableCactasExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResidentXMLExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnableWebsiteExports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBondXMLExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXMLBondExportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebDepositFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWebDepositsUseService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIssueExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIssueExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVisitScheduleFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitScheduleExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCalendarEventFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCalendarEventExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbResidentExportRestrictionsSensitiveID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTFGenericBillingPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTFGenericBillingUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTFGenericBillingTemplatePath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnableTFGenericBillingInterface, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEliorOutsideInsideExcludeRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmEliorOutsideInsideExportFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEliorOutsideInsideExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEliorOutsideInsideExportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnableAccountForfeitureExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBellanexBillImportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBellanexBillImportFundID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBellanexBillImportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPeltaviaBondImportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPeltaviaBondImportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFenmenixBondImportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFenmenixBondImportEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXLSTemplateLocationSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbELVODEXOrderExportFileType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXLSOrderExportFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXLSTemplateLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXLSOrderDetailExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkJPayV2Interface, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDRABEVOSeparateEMPaymentsEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBRISANEXCanteenPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBRISANEXCanteenUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBRISANEXCanteenEndpoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBRISANEXCanteenEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCalrevelRealTimeFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCalrevelRealTimeEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDRABEVOExportFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDRABEVODepositFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDRABEVOFacilityCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDRABEVOResidentExportFolderLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDRABEVODepositImportFolderLocation, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

End Class
