Partial Class ucVisitor
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblAddNewVisitor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblVisitorFind As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDLN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSurname As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtLastName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMiddleName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFirstName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblDLState As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkIsAttorney As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtDLNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbDLState As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtBarNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblBarNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDLDateIssued As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDLDateExpires As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRepresenting As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtRepresenting As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbUsers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkVisitsByUser As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents EPError As System.Windows.Forms.ErrorProvider
    Friend WithEvents EPWarning As System.Windows.Forms.ErrorProvider
    Friend WithEvents UcVisitorFind2 As ucVisitorFind
    Friend WithEvents UcVisitList1 As ucVisitList
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dtDLDateIssued As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtDLDateExpire As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo

End Class
