Partial Class frmUserOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmResIDDigits As ucIntegerEdit
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmResIDMinDigits As ucIntegerEdit
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents nmLocationFields As ucIntegerEdit
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkGenderTrack As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cmbReceiptPrinter As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbCheckPrinter As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkCheckPrintPrompt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdCheckDesign As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbResIDFormat As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkAdvEntrySearch As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel26 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmScanApp As ucIntegerEdit
    Friend WithEvents cmdDiagnose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkScanSelectStacker As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkScanEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbScanPort As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel27 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdScanConfigure As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkScanOrderByGroup As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAdvScanSearch As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDisplayTransactionFade As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel30 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMainImageFilename As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdMainImageSelect As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents nmMoneyCountReceipt As ucIntegerEdit
    Friend WithEvents chkMoneyCountReceipt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmDepositReceipt As ucIntegerEdit
    Friend WithEvents chkDepositReceipt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmVoidFund As ucIntegerEdit
    Friend WithEvents nmCheckFund As ucIntegerEdit
    Friend WithEvents nmBillFund As ucIntegerEdit
    Friend WithEvents nmMoneyReceiptFund As ucIntegerEdit
    Friend WithEvents nmReleaseFund As ucIntegerEdit
    Friend WithEvents nmOpenFund As ucIntegerEdit
    Friend WithEvents nmVoidRes As ucIntegerEdit
    Friend WithEvents nmCheckRes As ucIntegerEdit
    Friend WithEvents nmBillRes As ucIntegerEdit
    Friend WithEvents nmMoneyReceiptRes As ucIntegerEdit
    Friend WithEvents nmReleaseRes As ucIntegerEdit
    Friend WithEvents nmOpenRes As ucIntegerEdit
    Friend WithEvents chkVoidRes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCheckRes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBillRes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMoneyReceiptRes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkReleaseRes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOpenRes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkVoidFund As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCheckFund As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBillFund As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
