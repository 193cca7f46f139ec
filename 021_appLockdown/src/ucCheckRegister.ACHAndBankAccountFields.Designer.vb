Partial Class ucCheckRegister
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents cmdSplitDeposit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblImportStatement As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents mnuACHs As MenuItem
    Friend WithEvents gridACHs As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
