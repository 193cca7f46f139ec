' Declares the designer-held half of the main form: the Infragistics toolbars, status bar,
' explorer bar, data sources and panels that make up its layout, plus the import, ledger, transfer
' and user-control objects the form drives. Fields declared WithEvents let the class handle those
' objects' events through Handles clauses. Private flags and counters hold the form's state
' between event handlers. Native user32 declarations supply idle-time detection and window lookup,
' focus and activation.
Imports System.Runtime.InteropServices
Imports libCommon.Control
Imports libLockdown
Imports libCommon.debugging
Imports log4net
Imports libCommon
Imports libDebitCards

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when Dispose is called from code; during finalization other
        ' managed objects may already be gone.
        If disposing Then
            ' The container stays Nothing if no designer component needed one, so this check
            ' avoids a null dereference.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always releases its window handle.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents UltraStatusBar1 As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Form1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Form1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Form1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Form1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents Form1_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraGridBagLayoutManager1 As Infragistics.Win.Misc.UltraGridBagLayoutManager
    Friend WithEvents UltraDataSource1 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraDataSource2 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    ''' <summary>
    ''' Shows an error icon and tooltip next to whichever control a message is set for.
    ''' </summary>
    Friend WithEvents EP1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents UcMainStatus1 As appLockdown.ucMainStatus
    ''' <summary>
    ''' This WinForms timer raises Tick on the UI thread, so its handler can update controls without
    ''' marshalling.
    ''' </summary>
    Friend WithEvents timTransactionMonitor As System.Windows.Forms.Timer

#Region "Vars   -=-=-=-=-=-="

    ''' <summary>
    ''' Unlike most neighbouring object fields this has no WithEvents, so its events cannot be bound
    ''' by a Handles clause.
    ''' </summary>
    Private _frmFade As frmFade
    Friend WithEvents _WITS As libLockdown.WITS
    Friend WithEvents _SyrevelImport As SyrevelIO
    Friend WithEvents _NetDataImport As NetdataIO
    Friend WithEvents _JalvevoLANDAVELImport As JalvevoJMSIO
    Friend WithEvents _GoldenEagleImport As EagleIO
    Friend WithEvents _OdysseyImport As OdysseyCommissaryInterface
    Friend WithEvents _WiseImport As CylaVelIO
    Friend WithEvents _PrinebexImport As PrinebexIO
    Friend WithEvents _SelridexImport As SelridexIO
    Friend WithEvents _LANDAVELImport As AlriVoLANDAVELImport
    Friend WithEvents _QuickBooksImport As QBIO
    Friend WithEvents _TFProductImport As TFProductIO
    Friend WithEvents _VendorProductImport As VendorProductImport
    Friend WithEvents _PriceListImport As TFPriceListIO
    Friend WithEvents _TFProductImportTC As TFProductIO_TC
    Friend WithEvents _TFPreorderImport As TFPreorderIO
    Friend WithEvents _TFScanTestIO As ScanTestIO

    Friend WithEvents _TCImport As TFDataImport
    Friend WithEvents _CalrevelImport As CalrevelDataImport
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to this importer's events.
    ''' </summary>
    Private _PdfOrderImport As GTPdfOrderImport
    Friend WithEvents _TFUserIO As TFUserIO

    Private _ProductUpdate As Boolean
    Private _VendorProductUpdate As Boolean
    Private _CreditReasonsUpdate As Boolean
    Private _NewProducts As Integer
    Friend WithEvents _Ledger As Ledger
    Friend WithEvents _ucResidentOrders As ucResidentOrders
    Friend WithEvents _ucSQLBrowser As ucSQLBrowser
    ''' <summary>
    ''' Shares the ucResidentOrders type with _ucResidentOrders; the two fields are separate
    ''' instances.
    ''' </summary>
    Friend WithEvents _ucResidentCredits As ucResidentOrders
    Friend WithEvents _ucAllFundsSummary As ucAllFundsSummary
    Friend WithEvents _ucVoidTransaction As ucVoidTransaction
    Friend WithEvents _ucFixTransaction As ucFixTransaction
    Friend WithEvents _ucFixVisits As ucFixVisits
    Friend WithEvents FileTransfer As TransferThreadWrapper
    Friend WithEvents UpgradeMessage As frmUpgradeDownload
    Private _UpgradeInProgress As Boolean
    Private _UpgradeMessageText As String
    Private _FileTransferMessage As String
    Private _InterfaceErrorMessage As String
    Private _ErrorEncountered As Boolean
    Private _ProcessHHOrders As Boolean
    ''' <summary>
    ''' Typed as Object, so any value fits and callers must cast or compare it loosely.
    ''' </summary>
    Private _HandheldPromptActive As Object
    Private _WarehouseSupportTool As String
    Friend WithEvents _CustomerSelect As frmINVCustSelect
    Private _SelectedCustomer As FinancialEntity
    ''' <summary>
    ''' A Date starts at Date.MinValue until assigned, which code can test to mean "not yet set".
    ''' </summary>
    Private _ResidentsClosed As Date
    Private _TestInProgress As Boolean
    Private _PostProcessStarted As Boolean
    Public DisplayStack As DisplayStack
    Private _AddForm As frmAdd
    Private _CheckForm As frmInmateCheck
    Private _BillForm As frmInmateBill
    Private _BillComboForm As frmRepeatBillCombo
    Private _SplashForm As frmSplash
    Private _bImmediateClose As Boolean
    Private _UpdateCounter As Integer
    Friend WithEvents _OptionsForm As IOptionsForm
    Private _OptionsLoaded As Boolean
    Private _OptionsWaitForm As frmWait
    ''' <summary>
    ''' Stays Nothing until assigned; a lookup before that throws NullReferenceException.
    ''' </summary>
    Private _SiteLookup As Dictionary(Of Long, String)

#End Region

    ''' <summary>
    ''' Callers must set the structure's size field before calling; the function returns False on
    ''' failure and otherwise fills in the tick count of the last keyboard or mouse input.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetLastInputInfo")>
    Public Shared Function GetLastInputInfo(ByRef plii As LASTINPUTINFO) As Boolean
    End Function

    ''' <summary>
    ''' Windows may refuse to bring a window forward when the calling process is not in the
    ''' foreground; a zero result means the request failed.
    ''' </summary>
    Private Declare Ansi Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As IntPtr

    ''' <summary>
    ''' Bound to the ANSI FindWindowA; passing Nothing for either argument matches any value, and
    ''' IntPtr.Zero comes back when no top-level window matches.
    ''' </summary>
    Public Declare Ansi Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr

    ''' <summary>
    ''' Returns the window that previously had focus, and only works on windows attached to the
    ''' calling thread's message queue.
    ''' </summary>
    Private Declare Ansi Function SetFocus Lib "user32.dll" (ByVal hwnd As IntPtr) As IntPtr

End Class
