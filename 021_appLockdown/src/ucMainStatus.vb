' Designer half of a status user control: it frees the designer's component container when the
' control is disposed. It also declares the alert labels, link labels, private upload-result state
' and two public events that this partial class shares.
Imports libLockdown
Imports libLockdown.Constants
Imports libLockdown.WebServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ucMainStatus
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only a managed dispose (disposing True) releases the component container, so it is never
        ' touched during finalization.
        If disposing Then
            ' The container may be Nothing, so it is checked before Dispose is called.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base dispose runs on both paths, so the control's own resources are still released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods handle these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkOldPreBookingsClear As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkOldPreBookingDetails As System.Windows.Forms.LinkLabel
    Friend WithEvents lblOldPreBookings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkPendingExportsDetails As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkPendingExportsClear As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPendingExportsFailure As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCashDrawerAlert As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkClearWRCardTopOffIssues As LinkLabel
    Friend WithEvents lnkWRAutoTopOffDetails As LinkLabel
    Friend WithEvents lblCaldenexWRAutofillIssues As Infragistics.Win.Misc.UltraLabel

    Private _DisplayStatus As Boolean
    ''' <summary>
    ''' These three fields are kept as a set: a transfer ID, a message text and a TransferReturn
    ''' result.
    ''' </summary>
    Private _UploadCompleteTransferID As Integer
    Private _UploadCompleteMessage As String
    Private _UploadCompleteResult As TransferReturn

    ''' <summary>
    ''' The delegate types fix the signature that every subscriber's handler must match.
    ''' </summary>
    Public Event NewHandheldOrders As NewHandheldOrdersEventHandler
    Public Event Post As PostEventHandler

End Class
