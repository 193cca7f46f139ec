' A Windows service that runs a cash-deposit kiosk. OnStart kills and restarts a companion monitor
' service, then a one-shot startup timer builds the log, journal and database, runs auto-update,
' opens a local HTTP WCF endpoint and creates the acceptors. Stacked events from the acceptors are
' filtered by item Guid and handed to an asynchronous delegate. Under a shared deposit lock, that
' delegate saves one pending cash load row, queues a credit flag and deletes the item's journal
' entry. A recovery timer replays leftover journal files through the same path while the kiosk is
' not running. A poll timer disables the kiosk when no "Lockdown" process exists, and an acceptor
' monitor stops the service after repeated missing-acceptor checks.
#Region "Imports"

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Collections
Imports libBookingKiosk
Imports System.IO
Imports System.Threading.Thread
Imports System.ServiceModel
Imports System.Linq
#End Region

''' <summary>
''' Main service
''' </summary>
''' <remarks></remarks>
Public Class BookingKiosk
    Inherits System.ServiceProcess.ServiceBase
    ''' <summary>
    ''' Refreshed from ServiceName on every read of KioskServiceName, so it always matches the
    ''' current service name.
    ''' </summary>
    Private _KioskServiceName As String
    Private components As System.ComponentModel.IContainer
    Friend WithEvents timFinishTransaction As System.Timers.Timer
    Friend WithEvents timStartup As System.Timers.Timer
    Friend WithEvents timRecovery As System.Timers.Timer
    Friend WithEvents timPoll As System.Timers.Timer
    Private GlobalSettings As GlobalSettings
    Private _KioskEnabled As Boolean = False
    Private _EntityID As Long
    Private _Enabled As Boolean = False
    ''' <summary>
    ''' Set True by EnableKiosk and False by DisableKiosk. The poll timer and the recovery timer
    ''' both read it, and KioskRunning returns it.
    ''' </summary>
    Private _Running As Boolean = False
    Private _KioskInmateName As String = "Temp Name"
    ''' <summary>
    ''' Shared lock that stops overlapping recovery timer ticks from replaying the journal at the
    ''' same time.
    ''' </summary>
    Private Shared _RecoverLock As New Object
    ''' <summary>
    ''' Shared by StartDeposit and RecoverPendingCashLoad, so database saves and journal replay
    ''' never run together.
    ''' </summary>
    Private Shared _DepositLock As New Object
    Private _LastDepositAmount As DepositAmountEnum = DepositAmountEnum.none
    ''' <summary>
    ''' Guids of items that have been dispatched but not yet finished. A Guid that is already here
    ''' is ignored, so a journal replay cannot save an item that is still being processed live.
    ''' </summary>
    Private _PendingItems As New HashSet(Of Guid)
    Private _CashDrawerID As Integer
    ''' <summary>
    ''' Ticks every 30 seconds, so six consecutive misses in AcceptorMonitorElapsed add up to three
    ''' minutes.
    ''' </summary>
    Private _timAcceptorMonitor As New System.Timers.Timer(30000)
    Private _AcceptorMonitorDatabase As Database
    Private _Communication As New Communication
    Private _CommunicationServ As ServiceHost
    Private _ParrentQueue As New Queue
    ''' <summary>
    ''' Synchronized wrapper over _ParrentQueue, created in timStartup_Elapsed. It stays Nothing
    ''' until then.
    ''' </summary>
    Private _CreditQueue As Queue
    ''' <summary>
    ''' Created near the end of startup. Calls made before that point reach Nothing and end up in
    ''' the callers' catch blocks.
    ''' </summary>
    Private WithEvents _Acceptors As Acceptors
    Private WithEvents timTest As New System.Timers.Timer(2000)
#Region "Startup code"
    Public ReadOnly Property KioskServiceName() As String
        Get
            _KioskServiceName = Me.ServiceName
            Return _KioskServiceName
        End Get
    End Property
    
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not (Me.components) Is Nothing) Then
                Me.components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' ServiceBase.Run blocks for the life of the service and dispatches the control manager's
    ''' start and stop requests to this instance.
    ''' </summary>
    <MTAThread()> _
    Public Shared Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New BookingKiosk}
        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.timFinishTransaction = New System.Timers.Timer
        Me.timPoll = New System.Timers.Timer
        Me.timStartup = New System.Timers.Timer
        Me.timRecovery = New System.Timers.Timer
        CType(Me.timFinishTransaction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timPoll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timStartup, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'timFinishTransaction
        '
        Me.timFinishTransaction.Interval = 200
        Me.timPoll.Interval = 200
        Me.timStartup.Interval = 500
        Me.timStartup.AutoReset = False
        Me.timRecovery.Enabled = True
        Me.timRecovery.Interval = 60000
        '
        'BookingKiosk
        '
        Me.ServiceName = "BookingKiosk"
        '
        CType(Me.timFinishTransaction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timPoll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timStartup, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region


    ''' <summary>
    ''' Does only light work itself. Database, WCF and acceptor setup happen later in
    ''' timStartup_Elapsed, which is armed here.
    ''' </summary>
    Protected Overrides Sub OnStart(ByVal args() As String)
        Try
            Me.Systemlog("Booking Kiosk starting up", EventLogEntryType.Information)

            ' Kills every process named after the monitor service, then starts the service if it
            ' is stopped. Failures here are logged and do not stop startup.
            Try
                'Restart Lockdown Booking Monitor Service if the service is stopped.
                Dim _LockdownBookingMonitorService = ServiceProcess.ServiceController.GetServices.Where(Function(S) S.ServiceName = "LockdownBookingMonitor").FirstOrDefault
                If _LockdownBookingMonitorService IsNot Nothing Then
                    Dim _LockdownBookingMonitorServiceProcess = Process.GetProcessesByName(_LockdownBookingMonitorService.ServiceName)
                    'Kill the Lockdownbookingmonitor process
                    For Each _Process In _LockdownBookingMonitorServiceProcess
                        _Process.Kill()
                    Next
                End If
                If _LockdownBookingMonitorService IsNot Nothing Then
                    ' ServiceController caches Status, so it must be refreshed after the kill to
                    ' see whether the service is now stopped.
                    _LockdownBookingMonitorService.Refresh()
                    If _LockdownBookingMonitorService.Status = ServiceProcess.ServiceControllerStatus.Stopped Then
                        _LockdownBookingMonitorService.Start()
                    End If
                End If

            Catch ex As Exception
                Me.Systemlog(ex.Message, EventLogEntryType.Error)
            End Try

            ' Replaces the 500 ms set in InitializeComponent with a one-shot 1 second delay.
            timStartup.Interval = 1000
            timStartup.AutoReset = False
            timStartup.Enabled = True
            AddHandler _timAcceptorMonitor.Elapsed, AddressOf AcceptorMonitorElapsed
            _timAcceptorMonitor.Enabled = True
            ' Sends the update library's log events to the Windows event log.
            AddHandler libBookingKiosk.Update.LogEvent, AddressOf Systemlog
        Catch ex As Exception
            Me.Systemlog(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

#Region "Service Stop"
    ''' <summary>
    ''' If startup has not finished, _Acceptors is Nothing and the exception is logged. The Finally
    ''' block still closes the WCF host.
    ''' </summary>
    Protected Overrides Sub OnStop()
        Try
            _Acceptors.Shutdown()
            timPoll.Enabled = False
        Catch ex As Exception 'Make sure that we still enter in code if we get an exception.  Don't know what would cause this... but the whole thing cannot stop if there is an exception.
            Me.Systemlog(ex.ToString, EventLogEntryType.Error)
        Finally
            If _CommunicationServ IsNot Nothing Then
                _CommunicationServ.Close()
            End If
        End Try
    End Sub
#End Region

#Region "Acceptor Monitor"
    ''' <summary>
    ''' The Static counters keep their values between ticks. Each counts consecutive checks in which
    ''' an enabled acceptor was not found, and resets to zero when it is found.
    ''' </summary>
    Private Sub AcceptorMonitorElapsed(ByVal sender As Object, ByVal e As System.EventArgs)
        'Iterative variable to specify how many times we should not find an acceptor.
        Static iAcceptorNotFoundCounter1 As Integer
        Static iAcceptorNotFoundCounter2 As Integer
        Try
            If _Acceptors Is Nothing Then
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Acceptors are null in acceptor monitor.  Stopping service.")
                Me.Stop()
            Else
                If _Acceptors.BillAcceptorMasterEnable And _Acceptors.FoundBillAcceptor Then
                    iAcceptorNotFoundCounter1 = 0
                End If
                ' The coin acceptor is only considered when CoinType is nonzero.
                If _Acceptors.CoinAcceptorMasterEnable And _Acceptors.FoundCoinAcceptor And CBool(_Acceptors.CoinType) Then
                    iAcceptorNotFoundCounter2 = 0
                End If

                If _Acceptors.BillAcceptorMasterEnable And Not _Acceptors.FoundBillAcceptor Then
                    iAcceptorNotFoundCounter1 += 1
                ElseIf _Acceptors.CoinAcceptorMasterEnable And Not _Acceptors.FoundCoinAcceptor And CBool(_Acceptors.CoinType) Then
                    iAcceptorNotFoundCounter2 += 1
                End If
            End If

            'Okay here we need to test to make sure that it is true that an acceptor isn't there at least 6 times.
            If iAcceptorNotFoundCounter1 = 6 Or iAcceptorNotFoundCounter2 = 6 Then
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Acceptor monitor detected no acceptors for 3 minutes.  Shutting down service.")
                Me.Stop()
            End If
        Catch ex As Exception
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Acceptor Monitor failed with error: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' If reading fails, the error is logged and the function falls through, returning False.
    ''' </summary>
    Public Function FoundbillAcceptor() As Boolean
        Try
            Return _Acceptors.FoundBillAcceptor
        Catch ex As Exception
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Error getting bill acceptor state: " & ex.Message & " ; " & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same as FoundbillAcceptor: a failed read is logged and returns False.
    ''' </summary>
    Public Function FoundCoinAcceptor() As Boolean
        Try
            Return _Acceptors.FoundCoinAcceptor
        Catch ex As Exception
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Error getting coin acceptor state: " & ex.Message & " ; " & ex.ToString)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Removes one flag per call. Each saved deposit and each EnableKiosk adds one True, so a
    ''' caller sees one True per event. It returns False when the queue is empty, or when it does
    ''' not exist yet and the access throws.
    ''' </summary>
    Public Function IsNewCredit() As Boolean
        Try
            If _CreditQueue.Count > 0 Then
                Return _CreditQueue.Dequeue
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private testlist As New List(Of DepositAmountEnum)
    Private Sub BuildTestList()
        testlist.Add(DepositAmountEnum.TenDollar)
        testlist.Add(DepositAmountEnum.TwentyDollar)
        testlist.Add(DepositAmountEnum.TwentyFiveCent)
        testlist.Add(DepositAmountEnum.OneCent)
    End Sub

    ''' <summary>
    ''' The numbers are stored in journal entries and cast straight back by RecoverPendingCashLoad.
    ''' For example, a stored Amount of 10 becomes TwentyFiveCent. The value none matches no case in
    ''' StartDeposit.
    ''' </summary>
    Public Enum DepositAmountEnum
        none = -1
        OneDollar = 0
        TwoDollar = 1
        FiveDollar = 2
        TenDollar = 3
        TwentyDollar = 4
        FiftyDollar = 5
        HundredDollar = 6
        OneCent = 7
        FiveCent = 8
        TenCent = 9
        TwentyFiveCent = 10
        FiftyCent = 11
        HundredCent = 12
    End Enum

    ''' <summary>
    ''' Has the same signature as StartDeposit, so it can be run with BeginInvoke on a thread-pool
    ''' thread.
    ''' </summary>
    Private Delegate Sub NewDeposit(ByVal Deposit As DepositAmountEnum, ByVal ItemGuid As Guid, ByVal tmpEntityID As String)

  
    ''' <summary>
    ''' Handles acceptor events by tagging the item with the entity currently set through
    ''' EnableKiosk.
    ''' </summary>
    Private Sub Stacked(ByVal item As DepositAmountEnum, ByVal ID As Guid) Handles _Acceptors.Stacked
        Stacked(item, ID, _EntityID)
    End Sub

    ''' <summary>
    ''' HashSet.Add returns False for a Guid that is already pending, and that call returns without
    ''' dispatching. If the dispatch itself throws, the Guid is removed so a later replay can try
    ''' again.
    ''' </summary>
    Private Sub Stacked(ByVal item As DepositAmountEnum, ByVal ID As Guid, ByVal tmpEntityID As String)
        Try
            SyncLock _PendingItems
                If Not _PendingItems.Add(ID) Then Return
            End SyncLock
            Dim _Del As New NewDeposit(AddressOf StartDeposit)
            _Del.BeginInvoke(item, ID, tmpEntityID, AddressOf EndDeposit, _Del)
        Catch ex As Exception
            SyncLock _PendingItems
                _PendingItems.Remove(ID)
            End SyncLock
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Error: " & ex.Message & " ; " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' EndInvoke completes the asynchronous call, and any exception it raises is logged here.
    ''' </summary>
    Private Sub EndDeposit(ByVal Result As IAsyncResult)
        Try
            Dim _Del As NewDeposit = CType(Result.AsyncState, NewDeposit)
            _Del.EndInvoke(Result)
        Catch ex As Exception
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Error: " & ex.Message & " ; " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a pool thread while holding _DepositLock, so deposits are saved one at a time.
    ''' </summary>
    Private Sub StartDeposit(ByVal Deposit As DepositAmountEnum, ByVal ItemGuid As Guid, ByVal tmpEntityID As String)
        SyncLock _DepositLock
            Dim Global1 As New GlobalSettings
            Try
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "AddDeposit: " & Deposit.ToString)

                Dim PendingCashLoad As New PendingCashLoad

                ' Exactly one quantity is set to 1 and the rest keep their defaults. For example,
                ' TwentyDollar gives Qty20 = 1.
                Select Case Deposit
                    Case DepositAmountEnum.OneCent
                        PendingCashLoad.Qty1Cent = 1
                    Case DepositAmountEnum.FiveCent
                        PendingCashLoad.Qty5Cent = 1
                    Case DepositAmountEnum.TenCent
                        PendingCashLoad.Qty10Cent = 1
                    Case DepositAmountEnum.TwentyFiveCent
                        PendingCashLoad.Qty25Cent = 1
                    Case DepositAmountEnum.FiftyCent
                        PendingCashLoad.Qty50Cent = 1
                    Case DepositAmountEnum.HundredCent
                        PendingCashLoad.Qty100Cent = 1

                    Case DepositAmountEnum.OneDollar
                        PendingCashLoad.Qty1 = 1
                    Case DepositAmountEnum.TwoDollar
                        PendingCashLoad.Qty2 = 1
                    Case DepositAmountEnum.FiveDollar
                        PendingCashLoad.Qty5 = 1
                    Case DepositAmountEnum.TenDollar
                        PendingCashLoad.Qty10 = 1
                    Case DepositAmountEnum.TwentyDollar
                        PendingCashLoad.Qty20 = 1
                    Case DepositAmountEnum.FiftyDollar
                        PendingCashLoad.Qty50 = 1
                    Case DepositAmountEnum.HundredDollar
                        PendingCashLoad.Qty100 = 1
                End Select

                
                PendingCashLoad.StationID = GlobalSettings.Station.StationID
                ' A non-numeric entity ID throws here. Nothing is saved, and the journal entry
                ' stays for recovery.
                PendingCashLoad.EntityID = CInt(tmpEntityID)
                PendingCashLoad.CashDrawerID = _CashDrawerID
                PendingCashLoad.AddDate = DateTime.Now
                PendingCashLoad.ItemGuid = ItemGuid

                ' This only logs; the save on the next line then throws and is caught below.
                If GlobalSettings.Database Is Nothing Then
                    GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "NO DATABASE")
                End If
                ' The row is saved before the journal entry is deleted. If the save fails, the
                ' entry survives and the recovery timer replays it later with the same Guid.
                GlobalSettings.Database.DBSavePendingCashLoad(PendingCashLoad)
                _CreditQueue.Enqueue(True)
                GlobalSettings.Journal.DeleteEntry(ItemGuid)
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "stacked " + Deposit.ToString())
            Catch ex As Exception
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Error: " & ex.Message & " ; " & ex.ToString)
            End Try

          
            ' Runs whether or not the save succeeded. The Guid is released so the item can be
            ' replayed.
            _LastDepositAmount = Deposit
            SyncLock _PendingItems
                _PendingItems.Remove(ItemGuid)
            End SyncLock
        End SyncLock
    End Sub

    ''' <summary>
    ''' The setter also passes the ID to the journal, so new journal entries carry the current
    ''' entity.
    ''' </summary>
    Private Property EntityID() As Integer
        Get
            Return _EntityID
        End Get
        Set(ByVal Value As Integer)
            Try
                _EntityID = Value
                GlobalSettings.Journal.EntityId = _EntityID
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Inmate: " & _KioskInmateName)
            Catch ex As Exception
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Error: " & ex.Message & " ; " & ex.ToString)
            End Try
        End Set
    End Property

#Region "Poll Timer"
    ''' <summary>
    ''' Disabling the timer during the check stops ticks from overlapping, and Finally re-arms it
    ''' even after an error.
    ''' </summary>
    Private Sub timPoll_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles timPoll.Elapsed
        timPoll.Enabled = False
        Try
            'A system to check that the service is enabled and check that the running process is there.
            Dim ProcessCheck = Process.GetProcessesByName("Lockdown")

            ' With no process named "Lockdown" present, a running session is disabled.
            If ProcessCheck.Length < 1 Then
                If _Running Then
                    DisableKiosk()
                End If
            End If

        Catch ex As Exception
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Error: " & ex.Message & " ; " & ex.ToString)
        Finally
            timPoll.Enabled = True
        End Try
    End Sub
#End Region

#Region "Enable/Disable Kiosk"


    ''' <summary>
    ''' Ignored while the acceptors are already enabled. A non-numeric NewEntityID throws at the
    ''' CInt, so the error is logged and the kiosk stays disabled.
    ''' </summary>
    Public Sub EnableKiosk(ByVal NewEntityID As String, ByVal EntityName As String, ByVal MaxDeposit As Integer)
        Try
            Debug.Write("Enabling Kiosk Entry")
            If Not _Acceptors.Enabled Then
                _KioskInmateName = EntityName
                EntityID = CInt(NewEntityID)

                'Fixed an issue with committing a blank entity name to the database by emptying all the other fields.
                Dim PendingCashLoad As New PendingCashLoad
                PendingCashLoad.EntityID = EntityID
                PendingCashLoad.CashDrawerID = _CashDrawerID
                PendingCashLoad.StationID = GlobalSettings.Station.StationID
                PendingCashLoad.AddDate = New DateTime(1900, 1, 1)
                PendingCashLoad.ItemGuid = New Guid("aaaaaaaa-aaaa-aaaa-aaaa-aaaaaaaaaaaa")
                GlobalSettings.Database.DBSavePendingCashLoad(PendingCashLoad)

                ' The deposit limit is set before the acceptors are enabled, so acceptance never
                ' starts without it.
                _Acceptors.MaxDepositAmount = MaxDeposit
                _Acceptors.Enabled = True
                _Running = True
                ' Queues a flag so the next IsNewCredit call reports True for the new session.
                _CreditQueue.Enqueue(True)
            End If
        Catch ex As Exception
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Error Enabling Kiosk: " & ex.Message & " ; " & ex.ToString)
        End Try
    End Sub

    Public Sub DisableKiosk()
        Try
            Debug.Write("Disabling kiosk, acceptors are... " & _Acceptors.Enabled)
            ' Not has lower precedence than =, so the body runs only when the acceptors are
            ' enabled.
            If Not _Acceptors.Enabled = False Then
                _Acceptors.MaxDepositAmount = 0
                _Acceptors.Enabled = False
                _Running = False
            End If
        Catch ex As Exception
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Error Disabling Kiosk: " & ex.Message & " ; " & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Properties"
    Public Function KioskRunning() As Boolean
        Try
            Return _Running
        Catch ex As Exception
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Error getting running state: " & ex.Message & " ; " & ex.ToString)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Stops polling and starts timFinishTransaction at 100 ms intervals.
    ''' </summary>
    Private Sub shutdown()
        timPoll.Enabled = False
        timFinishTransaction.Interval = 100
        timFinishTransaction.Enabled = True
    End Sub

    ''' <summary>
    ''' Calls Shutdown on every tick until the acceptors report IsShutdown. It then clears the
    ''' kiosk-running option and asks the control manager to stop this service by name.
    ''' </summary>
    Private Sub timFinishTransaction_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles timFinishTransaction.Elapsed
        timFinishTransaction.Enabled = False
        If Not _Acceptors.IsShutdown Then
            _Acceptors.Shutdown()
            timFinishTransaction.Enabled = True
        Else
            GlobalSettings.SiteOptions.KioskRunning = False
            Dim _BookingKioskService As New ServiceProcess.ServiceController("BookingKiosk")
            _BookingKioskService.Stop()
        End If
    End Sub

#Region "Timers"

    ''' <summary>
    ''' Each step depends on the ones before it. The log comes first because everything afterwards
    ''' writes to it. Any failure aborts the host, releases the database and retries after one
    ''' second, and this repeats without limit.
    ''' </summary>
    Private Sub timStartup_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles timStartup.Elapsed
        Try
            timStartup.Enabled = False

            GlobalSettings.Log = New BookingLog(AppDomain.CurrentDomain.BaseDirectory)
            GlobalSettings.Log.DeleteOldLogFiles(AppDomain.CurrentDomain.BaseDirectory)
            GlobalSettings.Journal = New BookingJournal(AppDomain.CurrentDomain.BaseDirectory)


            GlobalSettings.InitializeDatabase()

            ' Auto-update runs after the database is initialised because it reads station
            ' configuration and site options.
            Update()

            _CreditQueue = Queue.Synchronized(_ParrentQueue)
            _AcceptorMonitorDatabase = New Database(GlobalSettings.StationConfig.DBConnectString(GlobalSettings.Site.DBName))
            _CashDrawerID = GlobalSettings.SiteOptions.KioskCashDrawer


            Dim baseAddress As New Uri("http://localhost:" & GlobalSettings.SiteOptions.KioskPort)
            _Communication.Init(Me, GlobalSettings)
            _CommunicationServ = New ServiceHost(_Communication, baseAddress)
            _CommunicationServ.AddServiceEndpoint(GetType(ICommunication), New BasicHttpBinding(), "BookingKiosk")
            Dim _MDBehavior As New ServiceModel.Description.ServiceMetadataBehavior
            _MDBehavior.HttpGetEnabled = True
            _MDBehavior.HttpGetUrl = baseAddress
            _CommunicationServ.Description.Behaviors.Add(_MDBehavior)
            ' Mono's WCF leaves a transaction open on this thread; the settings read next would
            ' join it, and its lock would stall every later save.
            Dim Ambient As System.Transactions.Transaction = System.Transactions.Transaction.Current
            _CommunicationServ.Open()
            System.Transactions.Transaction.Current = Ambient

            ' Created after the host opens. A client call that arrives earlier and touches
            ' _Acceptors hits Nothing, which the calling method's catch block logs.
            _Acceptors = New Acceptors(GlobalSettings.Log, GlobalSettings.SiteOptions.ATMBillAcceptorEnable, GlobalSettings.SiteOptions.CoinEnable)

            timPoll.Enabled = True

            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "timTest status: " & timTest.Enabled)
        Catch ex As Exception
            Me.Systemlog(ex.ToString, EventLogEntryType.Error)
            If GlobalSettings.Log IsNot Nothing Then GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, ex.ToString)
            If _CommunicationServ IsNot Nothing Then
                _CommunicationServ.Abort()
                _CommunicationServ = Nothing
            End If
            ' Releases the database so the next attempt starts InitializeDatabase again from
            ' scratch.
            GlobalSettings.UnInitializeDatabase()

            'do not stop service, keep trying to restart
            timStartup.Interval = 1000
            timStartup.AutoReset = False
            timStartup.Enabled = True
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Replays every journal entry that has an entity ID through the three-argument Stacked,
    ''' keeping the stored Guid. It returns how many entries were dispatched, not how many were
    ''' saved. While the loop holds _DepositLock, the replayed StartDeposit calls wait and only run
    ''' after it ends.
    ''' </summary>
    Public Function RecoverPendingCashLoad() As Integer
        Dim ItemCount As Integer = 0

        SyncLock _DepositLock
        Dim Files() As IO.FileInfo = GlobalSettings.Journal.GetFiles
        If Not Files Is Nothing Then
            For Each _File As IO.FileInfo In Files
                Dim JournalEntry As BookingJournal.Entry = GlobalSettings.Journal.ReadEntry(_File)
                If Not String.IsNullOrEmpty(JournalEntry.EntityID) Then
                    ' A Guid string that does not parse throws here, before Stacked is called, and
                    ' leaves this method.
                    Stacked(CType(CInt(JournalEntry.Amount), DepositAmountEnum), New Guid(JournalEntry.Guid), JournalEntry.EntityID)
                    GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "Recovered item " & JournalEntry.Guid & " from journal.")
                    ItemCount = ItemCount + 1
                Else
                    GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingKiosk, "EntityID is null or empty.  Not attempting recovery. " + JournalEntry.Guid)
                End If
            Next
        End If
        End SyncLock

        Return ItemCount
    End Function

#Region "Test Timers"

    Private Sub timTest_elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles timTest.Elapsed
    End Sub
#End Region

#Region "Service log"
    ''' <summary>
    ''' Writes to the service's event log, whose source is the service name. Failures are swallowed
    ''' so logging never throws back to the caller.
    ''' </summary>
    Private Sub Systemlog(ByVal message As String, Optional ByVal type As EventLogEntryType = EventLogEntryType.Information)
        Try
            EventLog.WriteEntry(message, type)
        Catch
        End Try
    End Sub
#End Region

#Region "Recovery Timer"

    ''' <summary>
    ''' Runs every 60 seconds as set in InitializeComponent. It is skipped while _Running is True,
    ''' so replay only happens when no session is enabled.
    ''' </summary>
    Private Sub timRecovery_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles timRecovery.Elapsed
        SyncLock _RecoverLock
            If Not _Running Then
                RecoverPendingCashLoad()
            End If
        End SyncLock
    End Sub
#End Region

#Region "Auto Update"
    ''' <summary>
    ''' Acts only when the station configuration is valid and auto-updating is enabled. It either
    ''' applies a required update or removes old versions. Errors go to the event log and startup
    ''' continues.
    ''' </summary>
    Private Sub Update()
        Try
            If GlobalSettings.StationConfig.ValidConfig Then
                If GlobalSettings.SiteOptions.AutoUpdatingEnabled Then
                    Dim Updater As libBookingKiosk.Update = libBookingKiosk.Update.GetUpdater(libBookingKiosk.Update.ProcessTypes.BookingKiosk)
                    If Updater.UpdateRequired Then
                        Updater.DoUpdate()
                    Else
                        Updater.CleanupOldVersions()
                    End If
                End If
            End If
        Catch ex As Exception
            Me.Systemlog("Error Updating Booking Kiosk:  " & ex.ToString)
        End Try
    End Sub

#End Region

End Class
