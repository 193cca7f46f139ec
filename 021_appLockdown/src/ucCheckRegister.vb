' Designer-generated part of a check register user control that declares its Infragistics labels,
' buttons and grid, a two-item context menu, and private view state. Dispose releases the
' component container only on explicit disposal, then always calls the base control's Dispose.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucCheckRegister
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents menuRegisterView As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuAllChecks As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUnprintedChecks As System.Windows.Forms.MenuItem
    Friend WithEvents gridUnPrintedChecks As Infragistics.Win.UltraWinGrid.UltraGrid

    Private _Reconcile As libLockdown.Reconcile

    ''' <summary>
    ''' These four display settings are each held as a separate enum value, and each starts at its
    ''' enum's zero member until it is assigned.
    ''' </summary>
    Private _DisplayType As DisplayRegTypeEnum
    Private _DisplayClr As DisplayClrEnum
    Private _DisplayUser As DisplayUserEnum
    Private _DisplayPeriod As DisplayPeriodEnum

    Private UnPrintedChecks As libLockdown.TransactionList

    ''' <summary>
    ''' Both flags start as False, and keeping them separate lets each grid track its double-click
    ''' state on its own.
    ''' </summary>
    Private ChecksGridDoubleClickFlag As Boolean

    Private DepositsGridDoubleClickFlag As Boolean

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only when disposing is True, which is the explicit
        ' Dispose path and not finalization.
        If disposing Then
            ' components stays Nothing if no container was ever created, and this guard prevents a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs on both paths, so the control's own resources are released either
        ' way.
        MyBase.Dispose(disposing)
    End Sub

End Class
