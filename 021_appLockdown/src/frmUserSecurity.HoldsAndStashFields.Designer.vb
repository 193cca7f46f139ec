Partial Class frmUserSecurity
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkAutoTransWaivers As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel30 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel31 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkManagePropertyKits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPropertyOverrides As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEnableHelpMenu As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOffsiteWebCreditPosting As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkStashTransactions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUnstashTransactions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGiftCardVoid As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAbandonedAccountForfeitures As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCollectionAgencyDebtTransfer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMassCommissaryCredit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel32 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkEditWRDeductionRules As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel33 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel34 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCreateHolds As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRemoveHolds As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSettlements As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
