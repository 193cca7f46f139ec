' Declares the designer-managed half of a user control that holds a resident grid, labels, action
' buttons, restriction combo boxes, a warehouse-receipt text box and two embedded order controls,
' along with the current entity, invoice, posting restriction and a credit flag. It also exposes
' three events for scanned-sheet, maximum and progress notifications. Dispose releases the
' designer component container before handing off to the base control.
Imports libLockdown

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucResidentOrders
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, not when disposing is False,
        ' as in a finalizer pass.
        If disposing Then
            ' The container stays Nothing when the designer created no components that need it, so
            ' the guard prevents a null reference.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the control's own resources are always released
        ' after the container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents lets Handles clauses attach to their events, and assigning
    ''' a new instance moves those handlers to it.
    ''' </summary>
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridResidents As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblPickInmate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAccountFind1 As ucAccountFind
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblOR As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDoubleClick As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSend As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdScan As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdScanStop As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblScanSheet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblScanResident As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Residents As FinancialEntityList
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents lblPreviewOrder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPreviewSummary As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdPostOnsite As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmdDeleteAll As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbRestrictions As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblPostingRestriction As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPostingOnlyRestriction As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbOnlyRestrictions As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtWarehouseReceipt As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblWarehouseReceipt As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPostingInProgress As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPreOrderQty As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdScanToFile As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdImportFile As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' The order-entry and order-credit controls are also WithEvents, so their events can be
    ''' handled here.
    ''' </summary>
    Friend WithEvents _ucOrderEntry As ucOrders
    Friend WithEvents _ucOrderCredit As ucOrderCredit

    ''' <summary>
    ''' Unlike the WithEvents fields, these are plain fields, so no Handles clause can bind to their
    ''' events.
    ''' </summary>
    Private _CurrentEntity As FinancialEntity
    Friend WithEvents Invoice As Invoice
    Private PostingRestriction As Restriction
    Private _IsCredit As Boolean

    ''' <summary>
    ''' Each event uses a named delegate type, so handlers must match its signature, and raising an
    ''' event with no subscribers does nothing.
    ''' </summary>
    Public Event ScannedSheetUpdate As ScannedSheetUpdateEventHandler
    Public Event MaximumChanged As MaximumChangedEventHandler
    Public Event ProgressUpdate As ProgressUpdateEventHandler

End Class
