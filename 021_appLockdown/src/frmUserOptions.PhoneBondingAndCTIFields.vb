' Declares the Infragistics editors and labels of the user options form as fields; by their names
' they cover phone bonding, card and bond fees, CTI phone interface sign-in, tax rates, visitation
' logging and indigent balances. Check editors hold on/off settings, combo editors hold a choice
' among items, ucIntegerEdit fields hold amounts and counts, and text editors hold free text. The
' form inherits from the Windows Forms Form and implements IOptionsForm. Being Partial, this
' declaration joins any other declaration of frmUserOptions into one class. No field is assigned
' here, so each stays Nothing until a control instance is put in it.
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinMaskedEdit
Imports libLockdown.Preferences.Configuration
Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

#Region "Form Element Declarations"
    ''' <summary>
    ''' Each field is Friend WithEvents, so code anywhere in the assembly can reach the control.
    ''' Assigning a new instance to a field moves any Handles-clause handlers to that instance,
    ''' which keeps handlers tied to the field rather than to one control object.
    ''' </summary>
    Friend WithEvents chkTripDebtAttachment As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkReplaceVolWithMedSavings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSubheaderOnPage2 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel307 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbCommissionFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkCysariaPhotoIntegrationEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkICSExportSSN As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkLatticeCombineIDPIN As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkLatticeDOCIDExport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkATMDisplayAdmitKitDebt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRequireBookingID As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCalbemexAppendPhoneOrderID As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' These three phone and card settings are separate check editors with no declared link between
    ''' their values, so one can be checked while the others are cleared.
    ''' </summary>
    Friend WithEvents chkCCPhoneBonding As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCCPhoneDeposits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPhoneBondCCAgree As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkShowCancelledBondsOnReports As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRemoveSSNDOBFromPerDiemReport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCysariaWSAppendPINToPhoneOrderID As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblVoidBondsForResident As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCancelledBondsOnBondOutDropdown As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' The fee toggle and its amount are separate controls, so the amount keeps its own value
    ''' whatever the toggle's checked state.
    ''' </summary>
    Friend WithEvents chkCysariaDebitTimeFee As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmCysariaDebitTimeFeeAmount As ucIntegerEdit
    Friend WithEvents UltraLabel308 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPhoneOverrideDebtAmount As ucIntegerEdit
    Friend WithEvents UltraLabel309 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkEnablePhoneDebtOverrideThreshold As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkGenerateRandomPINOnlyAtBookin As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCheckInsertPayToInfo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel320 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel321 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmCCFeeMin As ucIntegerEdit
    Friend WithEvents lblEditCCFee As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Unlike the ucIntegerEdit fields beside it, this is a plain UltraTextEditor, so the percent
    ''' arrives as text and has to be parsed before it is used as a number.
    ''' </summary>
    Friend WithEvents txtCCFeePercent As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkGenerateBirthdatePIN As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBirthdatePINOnReset As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbCysariaWSPINExport As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel325 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' The second bond fee is spread over three controls declared apart: the toggle
    ''' chkSecondBondFee, this amount, and cmbSecondBondFeeFund for the fund.
    ''' </summary>
    Friend WithEvents ucSecondBondFeeAmount As ucIntegerEdit
    Friend WithEvents UltraLabel327 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel328 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSecondBondFee As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' Each bond fee comment pairs a check editor with the text editor declared right after it, fee
    ''' 1 here and fee 2 just below.
    ''' </summary>
    Friend WithEvents chkBondFee1Comment As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtBondFee1Comment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkBondFee2Comment As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtBondFee2Comment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbSecondBondFeeFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel331 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel332 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' The CTI interface password and user name are plain text editors whose Text values hold the
    ''' entries, with chkCTIPhoneInterfaceEnabled as their toggle.
    ''' </summary>
    Friend WithEvents txtCTIPhoneInterfacePass As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtCTIPhoneInterfaceUser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkCTIPhoneInterfaceEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCalbemexSCPAppendLocations As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel339 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' The number of tax rates sits in a combo editor rather than a ucIntegerEdit, so its value
    ''' comes from the combo's selected item or text and must be read that way.
    ''' </summary>
    Friend WithEvents cmbNumTaxRates As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkEnableVisitationLog As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' This alternate indigent balance amount goes with the fund combo cmbAltIndBalPaymentFund
    ''' declared just after its label.
    ''' </summary>
    Friend WithEvents nmAltIndigentBalance As ucIntegerEdit
    Friend WithEvents UltraLabel340 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbAltIndBalPaymentFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel341 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel342 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel343 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel344 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel345 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmIndigentMaxBalancePeriod As ucIntegerEdit
#End Region

End Class
