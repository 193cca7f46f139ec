' Declares the designer-created parts of a user control: a transaction grid, labels, a picture
' box, two progress bars and a context menu with its items. It also holds backing fields for the
' display choices, two picture files and a transfer service reference, and declares three events
' for the host form. Dispose frees the components container and then the base control.
Option Explicit On

Imports libLockdown
Imports System.Collections.Concurrent
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucTransactionList
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods marked Handles attach to these controls; assigning a new object to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents gridTransactions As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents picViewTriangle As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblView As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents menuRegisterView As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuMyTrans As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAnyoneTrans As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDateToday As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatesLast7Days As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatesLast3Months As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomDate As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBills As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCashDisburse As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChecks As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMoneyReceipts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReleases As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInvoiceBills As System.Windows.Forms.MenuItem
    Friend WithEvents lblCommentLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents mnuAllBookingIDs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCurrentBookingID As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFirstDivider As System.Windows.Forms.MenuItem
    Friend WithEvents pbFace As System.Windows.Forms.ProgressBar
    Friend WithEvents pbID As System.Windows.Forms.ProgressBar

#Region "Properties"

    ''' <summary>
    ''' Until set, the enum fields hold their zero value and the reference fields hold Nothing.
    ''' </summary>
    Private _DisplayUser As DisplayUserEnum
    Private _DisplayBookingID As DisplayBookingIDEnum
    Private _DisplayPeriod As DisplayPeriodEnum
    Private _DisplayEntity As FinancialEntity
    Private _FacePicture As FileInfo
    Private _LicensePicture As FileInfo
    ''' <summary>
    ''' Typed only by the interface, so any object implementing it can be supplied.
    ''' </summary>
    Private _WS As ILockdownTransferSvc

#End Region

    ''' <summary>
    ''' A host subscribes to these to react to the control; RaiseEvent with no subscriber does
    ''' nothing.
    ''' </summary>
    Public Event TransactionClick As TransactionClickEventHandler
    Public Event SelectionChanged As SelectionChangedEventHandler
    Public Event TransactionFixed As TransactionFixedEventHandler

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when called from a finalizer, where managed objects must not be
        ' touched; the Nothing check covers a container that was never created.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both paths, so the base control always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
