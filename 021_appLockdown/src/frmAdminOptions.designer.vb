Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents txtSiteName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtBackupFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdBackupFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdNewSite As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbSites As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtSiteCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel46 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkTrainingSite As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdSharedFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtSharedFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbActiveSites As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel54 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkActiveSiteToggle As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picActive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picInactive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmdBackupNow As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdRestore As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdDBImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdDBDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkDBBackupOnExit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdLicense As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picStationOnlyMaster As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmdDBShrink As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblSQLBrowser As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkDBBackupDaily As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDBBackupWarning As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblSimpleRecovery As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkInactiveBackups As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdArchive As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdRebuildIndexes As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdEditPriorities As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdInstallUpgradeService As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdInstallServerService As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblEnableTRSWR As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents cmdSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblCreateReceiptView As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFixBalances As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTransactionVoidImport As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
End Class
