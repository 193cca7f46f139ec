Imports libLockdown
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid

Partial Public Class ucAuditPrinting
    Inherits System.Windows.Forms.UserControl

End Class
