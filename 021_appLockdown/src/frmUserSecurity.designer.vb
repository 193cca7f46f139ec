Partial Class frmUserSecurity
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkAdmin As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUserEdit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProgramOptions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkImportExport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRestrictions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkReceiveMoney As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCashDisburse As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkChecks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRelease As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCashDrawer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSiteFunds As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFundSweep As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCheckReconcile As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDeposits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentEdit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMoneyCount As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkBilling As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFixMyTransactions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFixAnyTransaction As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbAccessLevel As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSiteInventory As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCreditCards As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkFundBilling As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFundCashDisburse As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFundChecks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFundReceiveMoney As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentView As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkATMManagement As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkVerifyOrders As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkInvProductEditingUI As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvCustomerEditUI As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel20 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel21 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkInvInventoryReports As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvPurchaseOrders As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvInventoryAdjustments As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvTransactionReports As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvSalesReports As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvCustomerOrderUI As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvCustomerPricesUI As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvCustomerInvoiceReports As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvVendors As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkINVCustomerPricesImport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInventoryReorderPoints As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkReleaseChecks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents clbGroups As System.Windows.Forms.CheckedListBox
    Friend WithEvents UltraLabel24 As Infragistics.Win.Misc.UltraLabel
End Class
