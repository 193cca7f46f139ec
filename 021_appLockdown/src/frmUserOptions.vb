' Declares a Windows Forms options form that implements IOptionsForm and holds its controls as
' Friend WithEvents fields: Infragistics combo, text and check editors, labels, buttons and
' picture boxes, plus appLockdown.ucIntegerEdit numeric editors. Because every field is
' WithEvents, assigning a control to a field attaches any handler declared with a Handles clause
' on that field, and assigning a different control later detaches those handlers from the old one.
' Friend access lets code anywhere in the same assembly read or replace these controls directly.
' Each field holds Nothing until a control instance is assigned to it.
Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    ''' <summary>
    ''' The combo editors declared here and further down are plain UltraComboEditor fields, so the
    ''' declarations give them no item lists; whatever a combo offers has to be loaded into it after
    ''' the control is created.
    ''' </summary>
    Friend WithEvents cmbWorkReleaseFeeFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel213 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel214 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel215 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' These numeric fields use appLockdown's own ucIntegerEdit type rather than an Infragistics
    ''' editor, so code that reads or sets them works through that control's members, not
    ''' UltraWinEditors members.
    ''' </summary>
    Friend WithEvents nmWRPerDiemRate As appLockdown.ucIntegerEdit
    Friend WithEvents nmWRMaxFeePercent As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel216 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel217 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' A text editor and a button are declared side by side here for a folder path, and the same
    ''' pairing occurs for the letter template and the bond template. The declarations do not link
    ''' the two, so any handler that fills a text editor from its button must name both fields.
    ''' </summary>
    Friend WithEvents txtICSExportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdICSExportFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel218 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmMinReleaseBalance As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel219 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPerDiemSelfRate As appLockdown.ucIntegerEdit
    Friend WithEvents cmbPerDiemFeeFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel220 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel221 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmICSEnforcerIDLength As appLockdown.ucIntegerEdit
    Friend WithEvents cmbCoinAcceptorPort As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblCoinPort As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbCoinType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel222 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' These UltraCheckEditor fields can have Handles clauses that react to their checked-state
    ''' events because each one is declared WithEvents.
    ''' </summary>
    Friend WithEvents chkCalbemexExport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkICSEnforcer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraPictureBox2 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmbResidentWorkerFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblResidentWorkerFund As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPermissionPrinting As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdUnclaimedFundsLetterTemplate As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtUnclaimedFundsLetterTemplate As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel181 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel223 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkManualMoneyInput As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkShowBalance As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCashDrawerDepositBreakdown As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOutofStockonMenu As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBondClosedBeforePay As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMoneyAddInterface As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblGolbalSecuity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCheckAddressEntry As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picPriorityFacilityMaster As Infragistics.Win.UltraWinEditors.UltraPictureBox
    ''' <summary>
    ''' This field is typed as UltraLabel, not UltraButton, so any click behaviour for it must come
    ''' from the label's own Click event.
    ''' </summary>
    Friend WithEvents cmdEditPriorities As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picPriorityGlobalMaster As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picPriorityStationMaster As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picPriorityUserMaster As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picPriorityNoneMaster As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmbPrimaryResidentRestriction As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblPrimaryResidentRestriction As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbSaleFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblFacilityEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFacilityName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmNonCommissaryBalance As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel228 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtBondTemplate As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdBondTemplatePath As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkStockLocationsOnPOReport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAgencySelect As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbPositivePay As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel229 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtExportSiteCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel230 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPhoneHangup As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' Like every field above, this label is Nothing until a control instance is assigned to it.
    ''' </summary>
    Friend WithEvents UltraLabel231 As Infragistics.Win.Misc.UltraLabel
End Class
