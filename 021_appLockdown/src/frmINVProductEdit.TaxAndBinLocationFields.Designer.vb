Partial Class frmINVProductEdit
    Inherits System.Windows.Forms.Form

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkTaxAllPricelists As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbPropertyGroup As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkTaxAllPriceLists2 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblTaxableAll1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTaxableAll2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTaxableAll3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTaxableAll4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkTaxAllPriceLists3 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTaxAllPriceLists4 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lnkEditLongDescription As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtBinLocation1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtBinLocation2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtBinLocation3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtBinLocation4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
