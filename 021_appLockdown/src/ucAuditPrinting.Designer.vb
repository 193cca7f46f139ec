Partial Class ucAuditPrinting
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkBalanceSheet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBalanceSheetSub As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDeposits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkChecks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMoneyReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCashDrawerTrans As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents chkCashDisbursements As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMoneyReceiptAdd As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTrialBalanceCP As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTrialBalanceSubCP As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTrialBalanceSub As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTrialBalance As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCheckPostings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMoneyCounts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvoiceProfit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInventoryEndValue As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFundSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvoiceSalesByLocation As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCashProof As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDebtWriteoff As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPhoneUsage As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFundChecks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCheckRegister As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkProfitLoss As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGeneralLedger As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSimpleTrialBalanceSub As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSimpleTrialBalance As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInventoryValueAvgCost As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInventoryValueLastCost As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResBalanceForDate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResBalanceDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkChecksVoided As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents listInventoryLocations As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkUnclearedCheckVoids As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents optSort As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents chkAllMoneyReceiptsGiftCards As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents tmFrom As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents tmTo As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents chkResidentSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGiftCardTrans As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblHousingSort As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkDailyMoneyReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMainResidentBalanceDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblHousingSortMainResidentBalanceDetails As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkInterfaceTransactions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkATMFeeReport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUnprintedGiftCards As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResBalancesSavings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResBalanceDetailswithSavings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblTrialBalancePeriod As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTrialBalanceSubPeriod As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkExpenseReport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
