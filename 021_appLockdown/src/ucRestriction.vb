' Holds the declarations for a user control: five event-bound libLockdown list objects, a set of
' Infragistics and standard WinForms controls, and one Restriction field.
Imports libLockdown
Imports System.Windows.Forms
Imports libLockdown.clsUtility
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucRestriction
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these lists WithEvents lets methods with Handles clauses receive their events, and
    ''' assigning a different instance to a field moves those handlers to the new object
    ''' automatically.
    ''' </summary>
    Private WithEvents Restrictions As libLockdown.RestrictionList
    Private WithEvents Products As libLockdown.ProductList
    Private WithEvents ProductGroups As libLockdown.ProductGroupList
    Private WithEvents RestrictionRules As libLockdown.RestrictionRuleList
    Private WithEvents RestrictionLimits As libLockdown.RestrictionLimitList
    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly, not only from this
    ''' class.
    ''' </summary>
    Friend WithEvents chkApplyVendingOnly As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkNoVending As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblFacility As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbFacility As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tmAutoOrderPostTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents chkEnableAlternatePostingTime As CheckBox
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPriorityLvl As Label
    Friend WithEvents chkExcludeFromKioskMenuCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    ''' <summary>
    ''' Unlike the lists above, this field is not WithEvents, so Handles clauses cannot bind to its
    ''' events.
    ''' </summary>
    Private _Restriction As Restriction

End Class
