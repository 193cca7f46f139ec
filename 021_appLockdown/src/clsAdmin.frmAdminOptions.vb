' Declares, as Friend WithEvents fields, the panels, editors, check boxes, labels, tab page and
' button of an admin options form that inherits Form and implements IOptionsForm. The fields are
' gathered roughly by outside system, with each system's checks and editors listed near its Panel
' field. Because every field is WithEvents, methods of this class can handle these controls'
' events through Handles clauses. Assigning a new control to such a field moves those handlers
' from the old control to the new one.
#Region "Imports"

Imports appLockdown.clsUtilities
Imports appLockdown.clsAdmin
Imports appLockdown.clsLANDAVELFunctions
Imports System.Runtime.Caching
Imports GrapeCity.ActiveReports
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports libDebitCards

#End Region

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm
    ''' <summary>
    ''' Each pnl field is a Panel that groups the settings for one outside system.
    ''' </summary>
    Friend WithEvents pnlGardeNixGenericLANDAVEL As Panel
    ''' <summary>
    ''' Fee amounts use ucIntegerEdit rather than a plain text editor. Each amount is paired with a
    ''' fund combo, so the per diem and booking fees each keep their own fund and amount.
    ''' </summary>
    Friend WithEvents txtGardeNixPerDiemFeeAmount As ucIntegerEdit
    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls directly, but not code
    ''' outside it. The numbered label names do not say which setting each label captions.
    ''' </summary>
    Friend WithEvents UltraLabel304 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel305 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel306 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtGardeNixBookingFeeAmount As ucIntegerEdit
    Friend WithEvents UltraLabel303 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel302 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel301 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel300 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlBluHorseBonding As Panel
    Friend WithEvents UltraLabel404 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Being WithEvents, this button's Click event can be handled with a Handles clause rather than
    ''' an AddHandler call.
    ''' </summary>
    Friend WithEvents cmdBluHorseBondingImportFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel323 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkBluHorseBondingEnabled As UltraCheckEditor
    Friend WithEvents pnlSpillmanWS62Plus As Panel
    Friend WithEvents chkSpillmanWS62PlusEnableAutoCloses As UltraCheckEditor
    Friend WithEvents txtSpillmanWS62PlusLocationDelimiter As UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSpillmanWS62PlusUserName As UltraTextEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSpillmanWS62PlusPassword As UltraTextEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSpillmanWS62PlusEndpoint As UltraTextEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSpillmanWS62PlusCreatePhoneOrderID As UltraCheckEditor
    Friend WithEvents chkLegacyStripLeadingZeroes As UltraCheckEditor
    Friend WithEvents pnlLegacy As Panel
    Friend WithEvents pnlRALSAVIA As Panel
    Friend WithEvents chkRALSAVIAImportPhonePIN As UltraCheckEditor
    Friend WithEvents pnlWise As Panel
    Friend WithEvents chkWiseDisableBalanceCheck As UltraCheckEditor
    Friend WithEvents pnlWings As Panel
    Friend WithEvents chkWingsEnableCloses As UltraCheckEditor
    Friend WithEvents chkSpillmanWS46UseBookingID As UltraCheckEditor
    ''' <summary>
    ''' An UltraTabPageControl holds the controls of one tab in an UltraTabControl, and those
    ''' controls are shown only while that tab is selected.
    ''' </summary>
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pnlDRABEVOBulkOMSJMS As Panel
    Friend WithEvents lblDRABEVOBulkOMSJMSSecondary As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDRABEVOBulkOMSJMSPrimary As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkDRABEVOBulkOMSJMSUsePhoneOrderID As UltraCheckEditor
    Friend WithEvents chkDRABEVOBulkOMSJMSCloseZeroBalance As UltraCheckEditor
    Friend WithEvents chkDRABEVOBulkOMSJMSAutoClose As UltraCheckEditor
    Friend WithEvents pnlEvtarixZuercherInterface As Panel
    Friend WithEvents lblEvtarixZuercherHousingPrivileges As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' This bonding label is declared after the Evtarix panel, so declaration order does not show
    ''' which panel contains a control. Only the code that adds a control to a panel's Controls
    ''' collection fixes its parent.
    ''' </summary>
    Friend WithEvents lblBluHorseBonding10PercentTypes As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlSolnotra As Panel
    Friend WithEvents chkSolnotraLANDAVELAutoClose As UltraCheckEditor
End Class
