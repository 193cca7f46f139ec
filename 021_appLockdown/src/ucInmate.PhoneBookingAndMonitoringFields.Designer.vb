Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc

Partial Class ucInmate
  Inherits System.Windows.Forms.UserControl

  Friend WithEvents lblPhoneBalance As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents lblPhoneBalanceValue As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents lblOPUSID As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents txtOPUSID As UltraTextEditor
  Friend WithEvents lblDebtLetterPeriod As UltraLabel
  Friend WithEvents txtBookingID As UltraTextEditor
  Friend WithEvents picBookingIDEdit As UltraPictureBox
  Friend WithEvents chkPinHistory As UltraCheckEditor
  Friend WithEvents UltraTabPageControl12 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
  Friend WithEvents UltraGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid
  Friend WithEvents UltraLabel6 As UltraLabel
  Friend WithEvents chkTripDebtReport As UltraCheckEditor
  Friend WithEvents btnAssignProperty As UltraButton
  Friend WithEvents btnReturnProperty As UltraButton
  Friend WithEvents chkReturnedProperty As UltraCheckEditor
  Friend WithEvents chkRetiredProperty As UltraCheckEditor
  Friend WithEvents picSignature As UltraPictureBox
  Friend WithEvents lblActivePlan As UltraLabel
  Friend WithEvents lblDebtLetterMode As UltraLabel
  Friend WithEvents lblEMType As UltraLabel
  Friend WithEvents lblDistrict As UltraLabel
  Friend WithEvents lblJurisdiction As UltraLabel
  Friend WithEvents lblEMOfficer As UltraLabel
  Friend WithEvents txtEMOfficer As UltraTextEditor
  Friend WithEvents txtJurisdiction As UltraTextEditor
  Friend WithEvents txtDistrict As UltraTextEditor
  Friend WithEvents txtEMType As UltraTextEditor
  Friend WithEvents cmbEMOfficer As UltraComboEditor
  Friend WithEvents cmbJurisdiction As UltraComboEditor
  Friend WithEvents cmbDistrict As UltraComboEditor
  Friend WithEvents cmbEMType As UltraComboEditor
  Friend WithEvents btnPropertyKits As UltraButton
  Friend WithEvents chkAllTripsDebt As UltraCheckEditor
  Friend WithEvents chkRestrictionHistory As UltraCheckEditor
  Friend WithEvents UltraExplorerBar2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
  Friend WithEvents txtBillingCode As UltraTextEditor
  Friend WithEvents lblBillingCode As UltraLabel
  Friend WithEvents chkResidentAvgBalance As UltraCheckEditor
  Friend WithEvents chkAverageBalanceUseDates As UltraCheckEditor
End Class
