Partial Class ucResBalancePrinting
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbListType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkBalanceByID As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentLocations As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmMinBalance As appLockdown.ucIntegerEdit
    Friend WithEvents nmMaxBalance As appLockdown.ucIntegerEdit
    Friend WithEvents chkUseBalanceLimits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents optSort As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkBalanceHousing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIndigents As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDebtLetters As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblOpenStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbQuickDates As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkSavings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents clbGroups As System.Windows.Forms.CheckedListBox
    Friend WithEvents timGroupExpand As System.Windows.Forms.Timer
    Friend WithEvents picIndigentDate As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents dtIndigentDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblGroups As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkScheduledPayments As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOutstandingDebt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentReleases As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtReleaseStart As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtReleaseEnd As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents chkWorkSignouts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtWorkEnd As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtWorkStart As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents chkResidentLevels As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUnpaidSignouts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtUnpaidStart As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtUnpaidEnd As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents chkHeldFunds As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDebtSSN As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblGroupOperation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkBalanceRoster As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentListJobs As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dtBalanceEnd As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents picBalanceDate As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkSPFuture As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel

End Class
