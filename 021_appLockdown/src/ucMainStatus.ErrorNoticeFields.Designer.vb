Partial Class ucMainStatus
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblCollectCommissaryPostingErrorDetails As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCollectCommissaryPostingErrorClear As System.Windows.Forms.LinkLabel
    Friend WithEvents lblConflictedRestrictions As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkConflictedRestrictionsDetails As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkConflictedRestrictionsClear As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSELROLORMissingRestrictions As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkSELROLORMissingRestrictionsDetails As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSELROLORMissingRestrictionsClear As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDebitRefundFailure As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkDebitRefundFailureClear As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDebitRefundFailureDetails As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLANDAVELResidentReleaseClear As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLANDAVELResidentReleaseDetails As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLANDAVELResidentReleaseProblem As Infragistics.Win.Misc.UltraLabel

End Class
