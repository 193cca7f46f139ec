Partial Class frmINVPriceListEdit
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTaxRate2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtTaxRate As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblTaxRate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblIndigents As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Products As libLockdown.ProductList
    Friend WithEvents chkSell As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAuto As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblVendorPricing As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbUsers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkTax2 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTax3 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTax4 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblWeights As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSellWeb As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSearch As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTextEditor1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSearch As Infragistics.Win.Misc.UltraLabel
End Class
