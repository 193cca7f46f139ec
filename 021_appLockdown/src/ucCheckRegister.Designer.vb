Partial Class ucCheckRegister
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents mnuAllDeposits As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatesAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatesCurrentMonth As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatesLast3Months As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatesLast12Months As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTransAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTransUnreconciled As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTransClearedTrans As System.Windows.Forms.MenuItem
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    Friend WithEvents lblRegisterBalance As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridDeposits As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdReconcile As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblView As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picViewTriangle As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents mnuReconciles As MenuItem
    Friend WithEvents mnuMyTransactions As MenuItem
    Friend WithEvents mnuAnyoneTransactions As MenuItem
    Friend WithEvents mnuToday As MenuItem
    Friend WithEvents lblTodayBalanceLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLastReconcileLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLastReconcile As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStartBalance As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStatementDiffLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStatementDiff As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStartBalanceLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInterestLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInterest As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblChecks As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDeductsLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDeposits As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblChecksLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDeducts As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDepositsLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblEndBalance As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblEndBalanceLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridChecks2 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents mnuSeparator1 As MenuItem
    Friend WithEvents mnuSeparator2 As MenuItem
    Friend WithEvents mnuSeparator3 As MenuItem
    Friend WithEvents lblReconcilingLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picReconciling As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents gridReconciles As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdUnvoid As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdVoid As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdRenumber As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Checks As libLockdown.TransactionList
    Friend WithEvents Deposits As libLockdown.TransactionList
    Friend WithEvents Reconciles As libLockdown.ReconcileList

    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents cmdReconcileRange As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdFindCheck As Infragistics.Win.Misc.UltraButton
End Class
