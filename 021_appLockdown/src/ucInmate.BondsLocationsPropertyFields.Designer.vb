Partial Class ucInmate
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents gridBonds As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Bonds As libLockdown.TransactionList
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdNewBond As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbLocation1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbLocation2 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbLocation3 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbLocation4 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdContacts As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblSocialSecurity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSocialSecurity As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtDriversLicense As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblDriversLicense As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDOCNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblDOCNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdShowAllBonds As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picUnpaid As System.Windows.Forms.PictureBox
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBondAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents timBondUpdate As System.Windows.Forms.Timer
    Friend WithEvents lblSavings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents DsResidentProperty1 As clDatabase.dsResidentProperty
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnNewProperty As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gridProperty As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblView As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picViewTriangle As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents picResident As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents timLoadPicture As System.Windows.Forms.Timer
    Friend WithEvents cmbLoc3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLoc2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLoc1 As System.Windows.Forms.ComboBox
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents picBankAccount As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents gridJobs As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdNewJobAssignment As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
End Class
