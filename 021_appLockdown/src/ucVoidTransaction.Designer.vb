Partial Class ucVoidTransaction
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblView As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents mnuInvoiceBills As System.Windows.Forms.MenuItem
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdFix As Infragistics.Win.Misc.UltraButton
    Friend WithEvents mnuCashDisburse As System.Windows.Forms.MenuItem
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Transactions As libLockdown.TransactionList
    Friend WithEvents txtOrigNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblReceiptNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblReceiptLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCheckNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCheckLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidByLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidBy As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidToLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtReceiptBack As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCommentLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents mnuOpens As System.Windows.Forms.MenuItem
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents picFilter As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picPrintList As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents mnuSpecifyDates As System.Windows.Forms.MenuItem
    Friend WithEvents cmdRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents mnuReleases As System.Windows.Forms.MenuItem
    Friend WithEvents mnuACHs As System.Windows.Forms.MenuItem
    Friend WithEvents lblTransferred As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTransferredLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtVoidComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblMoreInformation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblVoidCommentLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDepositorLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDepositor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCashDrawerLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCashDrawer As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFullDateLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFullDate As Infragistics.Win.Misc.UltraLabel
End Class
