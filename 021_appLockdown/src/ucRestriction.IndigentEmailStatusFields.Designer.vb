Partial Class ucRestriction
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblAutoBillingFrequency As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbIndigentEmailStatus As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
