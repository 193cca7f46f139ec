' Declares the controls of a Windows Forms user control as fields that the designer fills in. Each
' is a Friend WithEvents field, so other code in the same assembly can reach it, and methods
' elsewhere in this partial class can attach to its events with Handles clauses. Most fields are
' Infragistics check editors and labels spread over a tab control, alongside a grid, a combo
' editor, a button and two integer editors of this application's own type. The DesignerGenerated
' attribute lets the Visual Studio designer manage this class.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ucAuditPrinting
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves any Handles-bound
    ''' event handlers to the new instance and detaches them from the old one.
    ''' </summary>
    Friend WithEvents chkGeneralLedgerSubAcct As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' ucIntegerEdit is a control from this application's own namespace, not an Infragistics
    ''' editor, so its members are the ones that control defines.
    ''' </summary>
    Friend WithEvents nmLedgerAccount As appLockdown.ucIntegerEdit
    ''' <summary>
    ''' In an Infragistics tab control, the shared controls page holds controls visible on every
    ''' tab, while each UltraTabPageControl holds the controls of one tab; seven such pages are
    ''' declared here.
    ''' </summary>
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' Labels are declared WithEvents as well, so they can have handled events such as clicks, not
    ''' only show text.
    ''' </summary>
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' CashDrawerList1 comes from libLockdown, not from Windows Forms or Infragistics.
    ''' </summary>
    Friend WithEvents CashDrawerList1 As libLockdown.CashDrawerList
    Friend WithEvents gridCashDrawers As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents chkResidentReceiptTotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblIncludeFacilityResidentReceiptTotals As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' This is the same ucIntegerEdit type as nmLedgerAccount, so both are read the same way.
    ''' </summary>
    Friend WithEvents nmTotalResidentReceipts As appLockdown.ucIntegerEdit
    Friend WithEvents lblDebtLetterMode As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkReprintDebtLetters As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' UltraComboEditor is an Infragistics drop-down editor, so its items and selection are read
    ''' through that library's properties rather than those of a standard ComboBox.
    ''' </summary>
    Friend WithEvents cmbTransactionTypes As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkTransactionVoids As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblBalanceDetailsSort As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkReceiptByType As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblSortReceiptType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCurrentOutstandingChecks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOutstandingChecksandACHs As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOutstandingDeposits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCashDrawerTotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBankAnalysisDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBankAnalysis As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMoneyReceiptsACHDeposits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCurrentOutstandingChecksWithAddresses As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMoneyReceiptsWithBillCounts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblDepositorInfoSwitch As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResidentDetailedBalancesIDSelect As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResidentDetailedBalancesExport As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkResidentDetailedBalances As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblVoidedCheckListingSelect As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblVoidedCheckListingExport As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkVoidedCheckListing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblCheckListingSelect As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCheckListingExport As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCheckListing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' This is the only button among these fields; as a WithEvents field, its Click event can be
    ''' handled by a method with a Handles clause elsewhere in the partial class.
    ''' </summary>
    Friend WithEvents btnTransactionByCategoryReport As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' The order in which fields are declared does not set tab order or layout; those come from the
    ''' TabIndex and Location properties the designer assigns.
    ''' </summary>
    Friend WithEvents chkWRDDTransactions As Infragistics.Win.UltraWinEditors.UltraCheckEditor

End Class
