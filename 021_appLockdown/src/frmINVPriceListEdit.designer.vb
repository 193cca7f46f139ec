Partial Class frmINVPriceListEdit
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents gridProducts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSaveMultiple As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdAutoFill As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbMarkupMethod As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkTax As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSellVend As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSeparateExemptions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents timLoadGrid As System.Windows.Forms.Timer
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCommissionCalc As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCommissions As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblExemptions As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblHeader As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMarkupPercent As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMarkupPercentVend As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMarkupPercentWeb As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPickList As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTaxPercent As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWarning As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWebTaxes As Infragistics.Win.Misc.UltraLabel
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
