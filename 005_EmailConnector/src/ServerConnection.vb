' Runs a connector service that logs into the database, connects through RepeaterConnection to a
' remote server and answers the request strings the server sends. StartThread calls
' ConnectToLockdown and then ConnectToServer; if either fails, the reconnect timer retries both.
' When the ConnectionSuccessful event fires, the class sends an INFO message and starts the
' listener thread, the write thread and a pool of FillRequests workers. RequestReceived puts each
' request on a shared synchronized queue. The workers take requests off it, allow one request per
' product code at a time, pass each to RequestFiller and queue the reply for writing. The watchdog
' timer alternates between sending a WATCHDOG GUID and checking on the next tick that the same
' GUID came back; if it did not, it tears the connection down and rebuilds it.
Imports System.Reflection
Imports System.Configuration
Imports System.Text
Imports clDatabase
Imports libLockdown
Imports System.IO
Imports System.Threading
Imports System.Collections.Concurrent
Imports System.Timers
Imports System.Configuration.Install

Public Class ServerConnection
    Private WithEvents _Server As RepeaterConnection
    Private ListenerThread As Thread
    Private WriteThread As Thread
    Private RequestFillThread As Thread
    ''' <summary>
    ''' Worker threads keyed 1..N in creation order; rebuilt by GenerateRequestFillThreads on every
    ''' successful connection.
    ''' </summary>
    Private _RequestFillDict As New Dictionary(Of Integer, Thread)
    ''' <summary>
    ''' Maps a product code to the request currently being filled for it, so no two workers fill
    ''' requests for the same product at once.
    ''' </summary>
    Private _CurrentConnectedClients As New ConcurrentDictionary(Of String, String)
    ''' <summary>
    ''' Wrapped by Queue.Synchronized because the listener's event handler, the workers and requeues
    ''' all touch it from different threads.
    ''' </summary>
    Private _RequestQueue As Queue = Queue.Synchronized(New Queue)
    Private _RequestFiller As New RequestFiller()
    ''' <summary>
    ''' Set only by StopThread; every FillRequests loop checks it and ends.
    ''' </summary>
    Private _KillMainThread As Boolean
    ''' <summary>
    ''' The first reconnect tick comes after 10 seconds, and the handler then changes the interval
    ''' to 30 or 60 seconds.
    ''' </summary>
    Private WithEvents _timServerReconnect As New System.Timers.Timer(10000)
    Private WithEvents _WatchdogTimer As New System.Timers.Timer(60000)
    Private _ProcessingDBReconnect As Boolean = False
    Private _SiteCode As String
    Private _LoginMethod As LoginTypeEnum = LoginTypeEnum.Manual
    Private _WatchdogMessageSent As Boolean
    ''' <summary>
    ''' GUID sent in the last WATCHDOG request; the next watchdog tick compares it with _ReturnGUID,
    ''' which RequestReceived fills from the server's echo.
    ''' </summary>
    Private _WatchdogGUID As String
    Private _ReturnGUID As String
    ''' <summary>
    ''' Shared by all workers, so one worker reloading the caches resets the three-minute window for
    ''' all of them.
    ''' </summary>
    Private LastCacheReload As Date = Date.Now
    Private _IpConnection As String = String.Empty
    ''' <summary>
    ''' Read only when GenerateRequestFillThreads runs, so a change takes effect at the next
    ''' successful connection.
    ''' </summary>
    Private _NumberOfThreads As Integer = 4
    Private _EncryptPhoneServiceRouterTraffic As Boolean = False
    Private Log4NetLog As libLockdown.LogWrapper
    Private _ServiceType As ServiceTypes
    Private _ProcessingUpdate As Boolean = False
    Private objRequestQueueLock As New Object
    ''' <summary>
    ''' Indexed by ServiceTypes, so the array order must match the enum: PhoneConnector is 0 and
    ''' EmailConnector is 1.
    ''' </summary>
    Public ServiceNames() As String = {"Lockdown Phone Connector", "Lockdown Email Connector"}
    ''' <summary>
    ''' Serializes ConnectToLockdown, which the workers, both timers and RepeaterConnection (through
    ''' delConnectToLockdown) can all call at once.
    ''' </summary>
    Private objDBLock As New Object

    Public Property NumberOfThreads As Integer
        Get
            Return _NumberOfThreads
        End Get
        Set(ByVal value As Integer)
            _NumberOfThreads = value
        End Set
    End Property

    Public Enum ServiceTypes
        PhoneConnector
        EmailConnector
    End Enum

    Public Delegate Function ConnectToLockdownDelegate() As Boolean
    Public delConnectToLockdown As ConnectToLockdownDelegate

    Public Delegate Function LockdownConnect() As Boolean

    Private Enum LoginTypeEnum
        Manual
        Automatic
        AutomaticOnly
    End Enum

    ''' <summary>
    ''' Private so that an instance always has a ServiceType, which the logging and encryption setup
    ''' depend on.
    ''' </summary>
    Private Sub New()

    End Sub

    Public Sub New(Type As ServiceTypes, Optional IPConnection As String = "")
        _ServiceType = Type
        Log4NetLog = New libLockdown.LogWrapper(ServiceNames(_ServiceType))

        ' Sets the TLS versions for the whole process, not just this connection.
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls Or Net.SecurityProtocolType.Tls11 Or Net.SecurityProtocolType.Tls12
        _IpConnection = IPConnection
        ' Evaluated once here, so a change to the encryption options needs a new instance; it
        ' throws for a ServiceType outside the enum.
        _EncryptPhoneServiceRouterTraffic = UseVersion2Encryption_RealTime()
    End Sub

    ''' <summary>
    ''' Aborts every worker and empties the dictionary so GenerateRequestFillThreads can reuse keys
    ''' 1..N.
    ''' </summary>
    Public Sub ClearReqeustFillDict()
        For Each Thread As Thread In _RequestFillDict.Values
            Thread.Abort()
        Next
        _RequestFillDict.Clear()
    End Sub

    ''' <summary>
    ''' Returns an empty string when the queue is empty. The lock makes the Count check and the
    ''' Dequeue one step, so two workers cannot both pass the check and then race for the last item.
    ''' </summary>
    Public Function GetRequestQueue() As String
        Dim ReturnValue As String = String.Empty

        SyncLock objRequestQueueLock
            If _RequestQueue.Count > 0 Then
                ReturnValue = CType(_RequestQueue.Dequeue, String)
            End If
        End SyncLock

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Any existing workers are aborted first, so each call leaves exactly _NumberOfThreads
    ''' running. Background threads do not keep the process alive.
    ''' </summary>
    Public Sub GenerateRequestFillThreads()
        If _RequestFillDict.Count > 0 Then
            ClearReqeustFillDict()
        End If

        Dim TotalThreads As Integer = _NumberOfThreads

        For i As Integer = 1 To TotalThreads
            Dim thread As New Thread(AddressOf FillRequests)
            thread.IsBackground = True
            thread.Name = "Main Thread " & i.ToString
            thread.Start()
            _RequestFillDict.Add(i, thread)
        Next
    End Sub

    ''' <summary>
    ''' Called on every received request so that a suspended worker wakes up to take it; running
    ''' threads are left alone.
    ''' </summary>
    Public Sub StartRequestFillThreads()
        For Each Thread As Thread In _RequestFillDict.Values
            If (CByte(Thread.ThreadState) And ThreadState.Suspended) = ThreadState.Suspended Then
                Thread.Resume()
            End If
        Next
    End Sub
    Public Sub StartThread()
        ' Waits 10 seconds before the first connection attempt.
        Thread.Sleep(10000)

        Try
            _timServerReconnect.AutoReset = True
            ' Non-recurring only until ConnectionSuccessful replaces it with a new Timer, whose
            ' AutoReset defaults to True.
            _WatchdogTimer.AutoReset = False
            _ProcessingDBReconnect = False

            'Connect to lockdown, then to the server
            If Not ConnectToLockdown() OrElse Not ConnectToServer() Then
                _timServerReconnect.Enabled = True
            End If
        Catch ex As Exception
            EventLogEntry("Error on Startup: " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Requires _Server to exist, which means ConnectToServer must have run at least once; the
    ''' workers stop after their current pass.
    ''' </summary>
    Public Sub StopThread()
        ' A stopped connection must not be reconnected by its own timers.
        _WatchdogTimer.Stop()
        _timServerReconnect.Stop()
        _Server.KillThreads()
        _KillMainThread = True
        _Server.Dispose()
    End Sub

    ''' <summary>
    ''' Initializes the global settings, loads the configured default site (or the blank name when
    ''' none is set), initializes it for this service type and logs in the service user. If no site
    ''' loads, the login is skipped and the method still returns True. A failed login returns False
    ''' from inside the SyncLock, which releases the lock.
    ''' </summary>
    Private Function ConnectToLockdown() As Boolean
        Dim retval As Boolean = False

        Try
            Dim CurrentSite As Site
            Dim DB As New DatabaseInitializer

            SyncLock objDBLock
                'Connect to Lockdown Database
                Globals.InitGlobalSettings()
                DB.InitializeForLogin()

                If Globals.GlobalSettings.StationConfig.DefaultDatabaseName.Trim.Length > 0 Then
                    CurrentSite = DB.LoadSite(Globals.GlobalSettings.StationConfig.DefaultDatabaseName.Trim)
                Else
                    CurrentSite = DB.LoadSite("")
                End If

                If Not CurrentSite Is Nothing Then
                    'Initialize Site
                    If _ServiceType = ServiceTypes.EmailConnector Then
                        DB.InitializeSite(CurrentSite, Update.ProcessTypes.EmailConnector)
                    ElseIf _ServiceType = ServiceTypes.PhoneConnector Then
                        DB.InitializeSite(CurrentSite, Update.ProcessTypes.PhoneConnector)
                    End If

                    If Not DB.LoginUser(CurrentSite, Globals.GlobalSettings.StationConfig.ServiceUserName, "<service-user-password>") Then
                        EventLogEntry("Lockdown Login Failure", EventLogType.Error)
                        Return False
                    End If
                End If

                ' Turns off the registry cache after every successful initialization.
                Globals.GlobalSettings.Registry.CacheEnabled = False
            End SyncLock
            retval = True
        Catch ex As Exception
            EventLogEntry("Failed to connect to SQL Server: " & ex.ToString, EventLogType.Error)
            retval = False
        End Try

        Return retval
    End Function


    ''' <summary>
    ''' The email connector always uses Manual login. The phone connector maps its options to a
    ''' login method: automatic entry that is forced gives AutomaticOnly (2), automatic entry alone
    ''' gives Automatic (1), and no automatic entry gives Manual (0). That number goes into the INFO
    ''' message.
    ''' </summary>
    Private Function ConnectToServer() As Boolean
        Try
            If _ServiceType = ServiceTypes.PhoneConnector Then
                _SiteCode = Globals.GlobalSettings.UserOptions.PhoneSiteCode
                If Globals.GlobalSettings.UserOptions.EnableAutomaticSiteCodeEntry Then
                    If Globals.GlobalSettings.UserOptions.ForceAutomaticSiteCodeEntry Then
                        _LoginMethod = LoginTypeEnum.AutomaticOnly
                    Else
                        _LoginMethod = LoginTypeEnum.Automatic
                    End If
                Else
                    _LoginMethod = LoginTypeEnum.Manual
                End If
            ElseIf _ServiceType = ServiceTypes.EmailConnector Then
                _SiteCode = CStr(Globals.GlobalSettings.UserOptions.EmailSiteCode)
                _LoginMethod = LoginTypeEnum.Manual
            End If

            ' Reused across retries; only the watchdog sets it to Nothing, which makes this line
            ' build a fresh one.
            If _Server Is Nothing Then
                _Server = New RepeaterConnection(Globals.GlobalSettings.UserOptions.EncryptRemoteConnectors, _EncryptPhoneServiceRouterTraffic, _IpConnection)
                _Server.delConnectToLockdown = AddressOf ConnectToLockdown
            End If

            ' Throws when no inventory location is loaded, and the catch then reports the
            ' connection as failed.
            _RequestFiller.Inventory = Globals.GlobalSettings.InventoryLocations(0)
            ' Returning True means only that Connect did not throw; the rest of the setup waits
            ' for the ConnectionSuccessful event.
            _Server.Connect(_ServiceType)

            Return True
        Catch ex As Exception
            If String.IsNullOrEmpty(_IpConnection) = False Then
                EventLogEntry("Failed to connect to server VM#" & _IpConnection & " : " & ex.Message, EventLogType.Error)
            Else
                EventLogEntry("Failed to connect to server : " & ex.Message, EventLogType.Error)
            End If

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Worker loop run by each fill thread. IsConnected changes only in the probe's catch, so
    ''' requests are handled only after a probe has failed and ConnectToLockdown has succeeded.
    ''' </summary>
    Private Sub FillRequests()
        Dim IsConnected As Boolean = False
        Dim LastLockdownTickCount As Date = Date.MinValue

        Do
            'Check the Lockdown.Database connection
            Try
                ' Reading Database is used as a probe on the first pass, then every 30 seconds. If it throws, the catch
                ' logs in again.
                If Now.Subtract(LastLockdownTickCount).TotalSeconds > 30 Then
                    LastLockdownTickCount = Now
                    Dim ReturnValue = Globals.GlobalSettings.Database
                End If
            Catch ex As Exception
                IsConnected = ConnectToLockdown()
            End Try

            Try
                If IsConnected Then
                    ' Reloads products, inventory, customer sites and funds when more than three
                    ' minutes have passed since LastCacheReload; for example, a last reload at
                    ' 10:00:00 triggers on the first pass after 10:03:00.
                    If DateTime.Compare(DateTime.Now.Subtract(New System.TimeSpan(0, 3, 0)), LastCacheReload) > 0 Then
                        Globals.GlobalSettings.LoadSiteProducts()
                        _RequestFiller.Inventory = Globals.GlobalSettings.InventoryLocations(0)
                        Globals.GlobalSettings.LoadCustomerSites()
                        Globals.GlobalSettings.LoadSiteFunds()
                        LastCacheReload = DateTime.Now

                    End If

                    If _KillMainThread Then
                        Thread.CurrentThread.Abort()
                    End If

                    'Retrieve Request
                    Dim Request As String = GetRequestQueue()
                    Dim ProductCode As String

                    If String.IsNullOrEmpty(Request) = False Then
                        ' The third ';' field is the product code. A request with fewer than three
                        ' fields throws here, the outer catch logs it, and the request is dropped.
                        ProductCode = Request.Split(";"c)(2)
                        If _CurrentConnectedClients.ContainsKey(ProductCode) = False Then
                            ' TryAdd can still fail if another worker claimed the same code after
                            ' the ContainsKey check; the request then goes back on the queue.
                            If _CurrentConnectedClients.TryAdd(ProductCode, Request) Then
                                Dim ReturnString As String

                                Try
                                    ReturnString = _RequestFiller.FillRequest(Request)

                                    _Server.EnqueueWrite(ReturnString)
                                Finally
                                    Dim tempstring As String = String.Empty
                                    ' Runs even when FillRequest or EnqueueWrite throws, so a
                                    ' failed request never blocks its product code. The exception
                                    ' still reaches the outer catch.
                                    _CurrentConnectedClients.TryRemove(ProductCode, tempstring)
                                End Try
                            Else
                                'Request for product that is already being processed by different thread.  Requeue and allow the other thread to retrieve.
                                _RequestQueue.Enqueue(Request)
                            End If
                        Else
                            'Request for product that is already being processed by different thread.  Requeue and allow the other thread to retrieve.
                            If _CurrentConnectedClients(ProductCode) <> Request Then
                                ' A request that is identical to the one already being filled is
                                ' dropped rather than requeued.
                                _RequestQueue.Enqueue(Request)
                            End If
                        End If
                    End If

                    If _RequestQueue.Count = 0 Then
                        ' Sleeps briefly when the queue is empty so that idle workers do not spin.
                        Thread.Sleep(75)
                    End If
                End If
            Catch ex As Exception
                EventLogEntry("FillRequests error: " & ex.Message, EventLogType.Error)

                If TypeOf ex Is SqlClient.SqlException Then
                    ' A SQL error pauses this worker for 5 seconds before its next pass.
                    Thread.Sleep(5000)
                End If
            End Try
        ' A stopped connection's threads end here, connected or not (StopThread).
        Loop Until _KillMainThread
    End Sub

    ''' <summary>
    ''' Always writes to log4net. Non-debug entries also go to the configured log folder, or to the
    ''' Windows Application event log under this service's name. That entry gets the current user's
    ''' name as a prefix and the entry assembly's path as a suffix. Every exception is swallowed, so
    ''' logging never breaks the caller.
    ''' </summary>
    Public Sub EventLogEntry(Message As String, Type As EventLogType)
        Try
            LogToLog4Net(Message, Type, Log4NetLog)

            If Type <> EventLogType.Debug Then

                Dim evtLevel As Object

                evtLevel = Type

                'If _LogEventsInsteadOfEventViewer or can't write to Window's event viewer then log a file
                If Globals.GlobalSettings.UserOptions.LogEventsInsteadOfEventViewer Then
                    Dim log As New DiagnosticLog(DiagnosticLog.Source.Lockdown, False)
                    log.LogFolder = Globals.GlobalSettings.UserOptions.LogEventFolder
                    log.WriteEntry(Message)
                Else
                    If EventLog.SourceExists(ServiceNames(_ServiceType)) = False Then
                        ' Registers the service name as an Application log source the first time
                        ' it is needed.
                        EventLog.CreateEventSource(ServiceNames(_ServiceType), "Application")
                    End If
                    Dim EvtLog As New EventLog("Application")

                    If Globals.GlobalSettings.CurrentUser IsNot Nothing Then
                        Dim MessageTemp As String = Globals.GlobalSettings.CurrentUser.UserName & " - " & Message

                        Message = MessageTemp
                    End If

                    EventLog.WriteEntry(ServiceNames(_ServiceType), Message & vbNewLine & vbNewLine & _
                                        Assembly.GetEntryAssembly.Location, evtLevel)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A message is a ';' list: field 3 is the command and field 4 its argument. A WATCHDOG message
    ''' needs at least five fields to be recognized.
    ''' </summary>
    Private Sub RequestReceived(sender As Object, e As RequestEventArgs) Handles _Server.RequestReceived
        LogToLog4Net("RequestReceived event handler data: " & e.Request, libLockdown.EventLogType.Debug, Log4NetLog)
        Dim RequestParts As String() = e.Request.Split(";")

        Try
            If RequestParts.Length > 4 Then
                If RequestParts(3) = "ORDERPHONETIME" Then
                    EventLogEntry("PhoneTimeRequestReived at " & Date.Now.ToString("hh:mm tt") & ": " & e.Request, EventLogType.Information)
                End If
            End If
        Catch ex As Exception

        End Try

        'Watchdog
        If RequestParts.Length > 4 AndAlso RequestParts(3) = "WATCHDOG" Then
            ' Stores the echoed GUID for the next watchdog tick to compare; watchdog echoes are
            ' never queued for the workers.
            _ReturnGUID = RequestParts(4)
        Else
            _RequestQueue.Enqueue(e.Request)
            StartRequestFillThreads()
        End If
    End Sub

    Private Sub _Server_ConnectionSuccessful(sender As Object, e As EventArgs) Handles _Server.ConnectionSuccessful
        Debug.WriteLine(DateTime.Now.ToString("hh:mm:ss.fff") & "connected to server")
        Dim sb As New StringBuilder
        sb.AppendLine("Connected to server successfully.")
        sb.AppendLine(String.Format("Facility - {0}, SiteCode - {1}", Globals.GlobalSettings.Site.Name, _SiteCode))
        EventLogEntry(sb.ToString, EventLogType.Information)

        ' Starts the watchdog only if it is not already running. The new Timer keeps the old
        ' interval and recurs by default.
        If _WatchdogTimer.Enabled = False Then
            Dim Interval As Double = _WatchdogTimer.Interval

            _WatchdogTimer = New System.Timers.Timer
            _WatchdogTimer.Interval = Interval
            _WatchdogTimer.Start()
        End If

        ' Clears any watchdog cycle from before this connection so that an old GUID is not
        ' compared with a reply on the new connection.
        _WatchdogMessageSent = False
        _WatchdogGUID = ""
        Dim useVer2Encryption As String = String.Empty

        If _EncryptPhoneServiceRouterTraffic Then
            useVer2Encryption = ";False;;PSRENC;" & Globals.GlobalSettings.UserOptions.EmailSiteCode.ToString
        End If

        ' For example, site code ABC with remote encryption on, Automatic login and version 2
        ' encryption with email site code 42 gives "INFO;ABC;True;1;False;;PSRENC;42".
        _Server.EnqueueWrite("INFO;" & _SiteCode & ";" & Globals.GlobalSettings.UserOptions.EncryptRemoteConnectors & ";" & CInt(_LoginMethod) & useVer2Encryption)

        Try
            If Not ListenerThread Is Nothing Then
                ListenerThread.Abort()
            End If
        Catch ex As Exception

        End Try

        ListenerThread = New Thread(AddressOf _Server.ListenForRequests)
        ListenerThread.IsBackground = True
        ListenerThread.Name = "Listener Thread"
        ListenerThread.Start()

        ' A suspended write thread is resumed; otherwise any old write thread is aborted and
        ' replaced with a new one.
        If WriteThread Is Nothing OrElse (WriteThread.ThreadState And ThreadState.Suspended) <> ThreadState.Suspended Then
            Try
                If Not WriteThread Is Nothing Then
                    WriteThread.Abort()
                End If
            Catch ex As Exception

            End Try

            WriteThread = New Thread(AddressOf _Server.SendResults)
            WriteThread.IsBackground = True
            WriteThread.Name = "Write Thread"
            WriteThread.Start()
        Else
            WriteThread.Resume()
        End If

        GenerateRequestFillThreads()
    End Sub

    Private Sub _timServerReconnect_Elapsed(sender As Object, e As ElapsedEventArgs) Handles _timServerReconnect.Elapsed
        ' Counts attempts across ticks and resets to 0 only on success.
        Static n As Integer

        Debug.WriteLine(DateTime.Now.ToString("hh:mm:ss.fff") & "Reconnect Tick")
        ' Skips a tick while the previous attempt is still running, because ticks keep firing
        ' during a slow connection attempt.
        If _ProcessingDBReconnect = False Then
            _ProcessingDBReconnect = True

            Try
                Dim interval As Integer = 30000
                n += 1
                EventLogEntry("Retrying server connection: " & n, EventLogType.Information)

                ' Ticks 1 to 6 use a 30-second interval and later ticks use 60 seconds, so the 7th
                ' failed attempt slows the retries.
                If n > 6 Then
                    interval = 60000
                ElseIf n > 3 Then
                    interval = 30000
                End If

                If Not interval = _timServerReconnect.Interval Then
                    _timServerReconnect.Interval = interval
                End If
                If Not ConnectToLockdown() OrElse Not ConnectToServer() Then
                    Debug.WriteLine(DateTime.Now.ToString("hh:mm:ss.fff") & "Reconnect timer set to true")
                Else
                    ' Stops the retries after both connections succeed; the connection event then
                    ' finishes the setup.
                    _timServerReconnect.Stop()
                    n = 0
                End If
            Catch ex As Exception
                EventLogEntry("Error in server reconnect: " & ex.ToString, EventLogType.Error)
            Finally
                _ProcessingDBReconnect = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Works in two ticks: a tick with no message outstanding sends a new GUID, and the next tick
    ''' checks that the server echoed it. With the 60-second interval, the reply therefore has about
    ''' one minute to arrive.
    ''' </summary>
    Private Sub _WatchdogTimer_Elapsed(sender As Object, e As ElapsedEventArgs) Handles _WatchdogTimer.Elapsed
        Try
            Try
                Dim ReturnValue = Globals.GlobalSettings.Database
            Catch ex As Exception
                ' The database is probed first; if the probe throws, the login is retried before
                ' the watchdog check.
                ConnectToLockdown()
            End Try

            If _WatchdogMessageSent = True Then
                'Watchdog message already sent
                If String.Compare(_WatchdogGUID, _ReturnGUID) <> 0 Then
                    EventLogEntry("Watchdog message not received.  Reconnecting.", EventLogType.Error)
                    'Restart Connection
                    If Not ListenerThread Is Nothing Then
                        ListenerThread.Abort()
                    End If
                    ListenerThread = Nothing
                    If Not WriteThread Is Nothing Then
                        WriteThread.Abort()
                    End If
                    WriteThread = Nothing

                    ClearReqeustFillDict()

                    ' Disposing and clearing _Server makes ConnectToServer build a new
                    ' RepeaterConnection instead of reusing the broken one.
                    _Server.Dispose()
                    _Server = Nothing

                    If Not ConnectToServer() Then
                        If _timServerReconnect.Enabled Then
                            _timServerReconnect.Stop()
                        End If

                        Dim interval As Double = _timServerReconnect.Interval

                        ' Replaces the reconnect timer with a fresh one at its current interval,
                        ' so the retries run again through _timServerReconnect_Elapsed.
                        _timServerReconnect = New System.Timers.Timer
                        _timServerReconnect.Interval = interval
                        _timServerReconnect.Start()
                    End If
                End If

                ' Resets after every check, whether it passed or failed, so the next tick sends a
                ' new GUID.
                _WatchdogGUID = String.Empty
                _ReturnGUID = String.Empty
                _WatchdogMessageSent = False
            Else
                'Generate new Watchdog GUID
                _WatchdogGUID = Guid.NewGuid.ToString("N")
                ' The GUID goes in field 4, which is where RequestReceived reads it from the
                ' echoed message.
                _Server.EnqueueWrite("REQUEST;" & _SiteCode & ";" & _SiteCode & ";WATCHDOG;" & _WatchdogGUID)
                If WriteThread.ThreadState = ThreadState.Background Then
                End If

                _WatchdogMessageSent = True
            End If
        Catch ex As Exception
            EventLogEntry("Watchdog error: " & ex.ToString, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the transfer access token is at least 32 characters long and the
    ''' version 2 option for this service type is switched on; any other type throws.
    ''' </summary>
    Private Function UseVersion2Encryption_RealTime() As Boolean
        'Check database options to see if we use version 2 encryption
        'This is an overview method.  There is a DB call to get the options setting it could be used here
        'It is not done here because the triggerscall to this method every message sent or received through the app
        'To avoid making DB calls this method uses teh settings in the config.xml and queries the option only when the app starts
        Dim returnValue As Boolean = False

        Select Case _ServiceType
            Case ServiceTypes.EmailConnector
                returnValue = (Not String.IsNullOrEmpty(Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken) AndAlso Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken.Length > 31 AndAlso Globals.GlobalSettings.UserOptions.EncryptEmailConnectorTrafficV2)
            Case ServiceTypes.PhoneConnector
                returnValue = (Not String.IsNullOrEmpty(Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken) AndAlso Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken.Length > 31 AndAlso Globals.GlobalSettings.UserOptions.EncryptPhoneConnectorTrafficV2)
            Case Else
                Throw New Exception("UseVersion2Encryption: Unknown Service Type")
        End Select

        Return returnValue
    End Function

End Class
