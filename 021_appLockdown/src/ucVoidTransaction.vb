' Declares the designer part of a user control that lists transactions in an Infragistics grid,
' with context-menu choices for whose transactions, which date range and which kinds to show. It
' also holds the filter state, the entity lists and a child fix-transaction control, and disposes
' the designer's component container before the base control.
#Region "Options"
Option Explicit On
Option Strict On
#End Region

Imports libLockdown

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucVoidTransaction
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in this partial class bind with Handles clauses, and reassigning a
    ''' field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents menuRegisterView As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatesLast3Months As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridTransactions As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents mnuMyTrans As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAnyoneTrans As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDateToday As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatesLast7Days As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomDate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBills As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChecks As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMoneyReceipts As System.Windows.Forms.MenuItem
    Friend WithEvents picViewTriangle As Infragistics.Win.UltraWinEditors.UltraPictureBox

#Region "Control Variables"
    Private _DisplayUser As DisplayUserEnum
    Private _DisplayPeriod As DisplayPeriodEnum
    Private _Entities As FinancialEntityList        'List of entities to display transactions from.
    Private _SecEntities As FinancialEntityList     'List of entities user has access to.

    ' Window for fixing transactions
    Friend WithEvents _fixScreen As ucFixTransaction

    'Added for AP Button to work and for passing filters
    Private _CommentFilter As String
    ''' <summary>
    ''' Untyped ArrayList, so under Option Strict On each item read back needs an explicit cast.
    ''' </summary>
    Private _TransactionIDs As System.Collections.ArrayList

    Private _bMoreInfo As Boolean
#End Region

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, managed components are left alone and only base cleanup runs.
        If disposing Then
            ' components stays Nothing until the designer creates it, so it is checked first.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
