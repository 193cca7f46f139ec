Partial Class ucResBalancePrinting
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents nmAccountForfeitureCutoff As ucIntegerEdit
    Friend WithEvents dtAccountForfeitureCutoff As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
End Class
