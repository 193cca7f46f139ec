Partial Class ucFundPrinting
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAccountFind1 As ucAccountFind
    Friend WithEvents chkFundSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cmdMultiReport As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblCombinedDebt As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picTime As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPeriodReports As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tmStartTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents tmEndTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents lblBankAccounts As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkTRIPDebtSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents clbGroups As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblGroups As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblGroupOperation As Infragistics.Win.Misc.UltraLabel
End Class
