Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTabControl
Partial Class frmUserOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkPredefinedLocations As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lnkEditLocations As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPhoneCheckRestrictions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbDefaultPrinter As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel144 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picStationOnly21 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkBondingEnable As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEnableDebtCollectionExport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAlternateAddressEntry As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentSSNTracking As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDriversLicenseTracking As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel145 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbDebtTransferFormat As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel146 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdDebtExportPath As UltraButton
    Friend WithEvents txtDebtExportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkCustomerOrderOutOfStockWarning As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCheckPrintAddress As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl22 As UltraTabPageControl
    Friend WithEvents cmbATMCollectionRestriction As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel150 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbATMCollectionFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel151 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkDOCNumberTracking As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmLogoffMinutes As ucIntegerEdit
    Friend WithEvents UltraLabel154 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picStationOnly22 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkPrintDuplicateCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCloseCashDrawersDaily As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblPOContactID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbPOContact As UltraComboEditor
    Friend WithEvents chkPrintPOReceipts As UltraCheckEditor
    Friend WithEvents chkPrintPOImportReceipt As UltraCheckEditor
    Friend WithEvents UltraLabel166 As UltraLabel
    Friend WithEvents cmdCheckSignatureBrowse As UltraButton
    Friend WithEvents txtCheckSignaturePath As UltraTextEditor
    Friend WithEvents chkPrintReceiptAfterATMUnload As UltraCheckEditor
    Friend WithEvents cmbBondAgencyDefault As UltraComboEditor
    Friend WithEvents UltraLabel167 As UltraLabel
    Friend WithEvents chkDepositBreakdown As UltraCheckEditor
    Friend WithEvents lblPositivePay As UltraLabel
    Friend WithEvents chkCCReaderPresent As UltraCheckEditor
    Friend WithEvents UltraLabel168 As UltraLabel
    Friend WithEvents txtCreditCardSiteCode As UltraTextEditor
    Friend WithEvents chkCreditCardDemoMode As UltraCheckEditor
    Friend WithEvents chkImportStatement As UltraCheckEditor
    Friend WithEvents chkOldATMUnload As UltraCheckEditor
    Friend WithEvents chkSkipRestrictionCheckOnScan As UltraCheckEditor
    Friend WithEvents chkUpgrade As UltraCheckEditor
    Friend WithEvents UltraLabel169 As UltraLabel
    Friend WithEvents UltraLabel170 As UltraLabel
    Friend WithEvents UltraLabel173 As UltraLabel
    Friend WithEvents chkAccept1 As UltraCheckEditor
    Friend WithEvents chkAccept100 As UltraCheckEditor
    Friend WithEvents chkAccept50 As UltraCheckEditor
    Friend WithEvents chkAccept20 As UltraCheckEditor
    Friend WithEvents chkAccept10 As UltraCheckEditor
    Friend WithEvents chkAccept5 As UltraCheckEditor
    Friend WithEvents UltraLabel171 As UltraLabel
    Friend WithEvents cmbBillAcceptorPort As UltraComboEditor
    Friend WithEvents chkCoinAcceptorEnable As UltraCheckEditor
End Class
