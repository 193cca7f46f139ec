Partial Class ucRestriction
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents war As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblSSN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblAddNewRestriction As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAutoAssign As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkManualAssign As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmManualAssignDays As ucIntegerEdit
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbRestrictions As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmdCreateNewRestriction As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblHide As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDelete As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridProducts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents gridGroups As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents udsTotals As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents gridTotals As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents gridRules As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdDeleteRule As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdNewRule As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtRuleFieldHelp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbPeriodType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents timStart As System.Windows.Forms.Timer
    Friend WithEvents timRefresh As System.Windows.Forms.Timer
    Friend WithEvents chkPretax As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkRPTAssignments As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkScanReject As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkMonday As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkTuesday As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
