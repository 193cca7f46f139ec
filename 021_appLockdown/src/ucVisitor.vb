' Holds the declarations and disposal logic for a visitor user control. It declares Infragistics
' tab pages, buttons, labels, calendar combos, an explorer bar and a picture box, plus private
' state: an add-visitor mode flag, an explorer-bar click flag, layout offset constants and a user
' list. It also holds a visitation log web service proxy, a remote visitor object, a token string,
' a state list with a current state and a sign-out form. Dispose releases the component container
' before the base control cleans up.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinEditors
Imports libLockdown
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinSchedule

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucVisitor
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets methods attach to their events with Handles clauses.
    ''' </summary>
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ucVisitor_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblAllDates As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblHide As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picClose As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel

    Private _AddVisitorMode As Boolean
    Private _bExplorerBarToolClicked As Boolean

    ''' <summary>
    ''' The four offsets are successive multiples of 24 (24, 48, 72, 96), so each is the previous
    ''' one plus 24.
    ''' </summary>
    Private Const HighResPosOffset1 As Integer = 24
    Private Const HighResPosOffset2 As Integer = 48
    Private Const HighResPosOffset3 As Integer = 72
    Private Const HighResPosOffset4 As Integer = 96


    Private _UserList As UserList

#Region "Service Related Module level variables"
#Region "Web Service related module level variables"

    ''' <summary>
    ''' The service proxy, a remote visitor object from the same service namespace, and a token
    ''' string are kept as fields for the control's lifetime.
    ''' </summary>
    Private _WS As libLockdown.VisitationLogService.VisitationLogService
    Private _Visitor As libLockdown.VisitationLogService.RemoteVisitor

    Private _VisitServiceSecToken As String

#End Region
#End Region

    Private _CreditCardCode As String

    Private _States As State()
    Private _State As State

    Private _tmpSearchNeeded As Boolean

    ''' <summary>
    ''' WithEvents lets this control handle the sign-out form's events, and reassigning the field
    ''' moves those handlers to the new instance.
    ''' </summary>
    Private WithEvents _frmSignOut As frmSignOutVisit

    'The UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, meaning an explicit Dispose rather
        ' than finalization, and the Nothing check covers the case where no container was created.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in every case, so the UserControl still frees its handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
