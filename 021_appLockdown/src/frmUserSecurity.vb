' Declares part of a Windows Forms form: Infragistics check editors and labels, plus private
' fields for a User, a UserList and a UserGroupAssignmentList from libLockdown.
Imports libLockdown

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUserSecurity
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and Friend
    ''' makes the controls reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents chkPreBookingDisburse As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPreBookingVoid As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPreBooking As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel36 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel35 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel38 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkEditVendingMachines As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEditVendingLocations As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel37 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkAuthenticationAuditReports As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkViewClosedAccounts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWRDebitCards As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel39 As Infragistics.Win.Misc.UltraLabel

    ''' <summary>
    ''' These fields have no initializers here, so they hold their type's default until other code
    ''' assigns them.
    ''' </summary>
    Private _User As User
    Private _UserGroups As UserList
    Private _GroupAssignments As UserGroupAssignmentList

End Class
