Partial Class ucTransactionList
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblUserName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtOrigNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblReceiptNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblReceiptLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtReceiptBack As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Transactions As libLockdown.TransactionList
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents mnuPayments As System.Windows.Forms.MenuItem
    Friend WithEvents FaceBox As System.Windows.Forms.PictureBox
    Friend WithEvents IDBox As System.Windows.Forms.PictureBox
    Friend WithEvents txtVoidComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblTransferred As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTransferredLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMoreInformation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDepositorLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDepositor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCashDrawerLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCashDrawer As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFullDateLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFullDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblVoidCommentLabel As Infragistics.Win.Misc.UltraLabel
End Class
