' Runs a Windows service that logs into the database as a service user, fetches load-balance
' addresses from a web service and starts one background ServerConnection per address, or a single
' one with an empty address when none come back. OnStart tries both steps once, and if either
' fails a reconnect timer repeats them with a growing interval until both succeed. Each
' ServerConnection gets ConnectToLockdown as a delegate so it can redo the login itself, and
' objDBLock serializes those calls with the timer's. A separate update timer checks for newer
' versions when auto-updating is enabled. Messages go to log4net and, unless debug level, to a log
' folder or the Windows event log.
Imports libLockdown
Imports log4net
Imports System.Reflection
Imports System.Threading
Imports System.ComponentModel

Public Class RemoteConnector
    Inherits System.ServiceProcess.ServiceBase

    Private ListenerThread As System.Threading.Thread
    Private WriteThread As System.Threading.Thread
    Private RequestFillThread As System.Threading.Thread
    Private _RequestQueue As Queue = Queue.Synchronized(New Queue())
    Private _RequestFiller As RequestFiller = New RequestFiller
    Private _KillMainThread As Boolean
    ''' <summary>
    ''' Retry timer for login plus connection start; it starts at 10 seconds, is enabled only after
    ''' a failed attempt, and is stopped once both steps succeed.
    ''' </summary>
    Private WithEvents _timLockdownDBReconnect As Timers.Timer = New Timers.Timer(10000)
    Private _ServerConnectionSuccessful As Boolean = False
    ''' <summary>
    ''' Guards against overlapping reconnect ticks, because timer events run on thread-pool threads
    ''' and one retry can outlast the interval.
    ''' </summary>
    Private _ProcessingDBReconnect As Boolean = False
    Private _ConnectedToLockdown As Boolean = False
    Private _SiteCode As String
    Private LastCacheReload As Date = DateTime.Now
    ''' <summary>
    ''' Serializes ConnectToLockdown, which runs from OnStart, the reconnect timer and
    ''' ServerConnection threads through their delegate.
    ''' </summary>
    Private objDBLock As Object = New Object
    Private _ServiceType As ServiceTypes
    Private _ProcessingUpdate As Boolean = False
    Private _NumberOfVMs As Integer = 0

    Public Enum ServiceTypes
        PhoneConnector
        EmailConnector
    End Enum

    ''' <summary>
    ''' Connections are keyed 1 to N in creation order, and DeleteExistingServerConnections relies
    ''' on the keys being contiguous from 1.
    ''' </summary>
    Private WithEvents _DictServerConnections As Dictionary(Of Integer, ServerConnection) = New Dictionary(Of Integer, ServerConnection)
    Private WithEvents _UpdateTimer As Timers.Timer = New Timers.Timer(60000)
    Private Log4NetLog As LogWrapper
    ''' <summary>
    ''' Indexed by the ServiceTypes value, so PhoneConnector is 0 and EmailConnector is 1.
    ''' </summary>
    Public ServiceNames() As String = {"Lockdown Phone Connector", "Lockdown Email Connector"}

    ''' <summary>
    ''' Parameterless constructor for the designer; the service itself is built through
    ''' New(ServiceTypes).
    ''' </summary>
    Private Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'UserService overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'Required by the Component Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.ServiceName = "Lockdown Phone Connector"
    End Sub

    ''' <summary>
    ''' Names the service from its type, loads log4net settings from log4net.xml beside the
    ''' executable and enables TLS 1.0 to 1.2 for outgoing web calls.
    ''' </summary>
    Sub New(ByVal Type As ServiceTypes)
        MyBase.New()

        components = New System.ComponentModel.Container()
        Me.ServiceName = ServiceNames(Type)
        _ServiceType = Type

        'load log4net configuration file 
        Dim sFile As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "log4net.xml")
        Dim fi As System.IO.FileInfo

        fi = New System.IO.FileInfo(sFile)
        ' NOTE: ConfigureAndWatch does create a FileSystemWatcher.
        log4net.Config.XmlConfigurator.ConfigureAndWatch(fi)
        ' The logger is named after the service name chosen above.
        Log4NetLog = New LogWrapper(ServiceName)

        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls Or Net.SecurityProtocolType.Tls11 Or Net.SecurityProtocolType.Tls12
    End Sub

    Protected Overrides Sub OnStart(ByVal args() As String)
        Try

            ' AutoReset keeps the reconnect timer firing until the elapsed handler stops it after
            ' a full success.
            _timLockdownDBReconnect.AutoReset = True
            _ProcessingDBReconnect = False
            _UpdateTimer.AutoReset = False
            ' OrElse skips ConnectToServer after a failed login, since it would return False
            ' anyway without one.
            If Not ConnectToLockdown() OrElse Not ConnectToServer() Then
                _timLockdownDBReconnect.Enabled = True
            End If
        Catch ex As Exception
            EventLogEntry("Error on Startup: " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    Protected Overrides Sub OnStop()
        ' Clean up existing server connections
        DeleteExistingServerConnections()
        ' Set only after DeleteExistingServerConnections has waited for the connection threads to
        ' stop.
        _KillMainThread = True
    End Sub

    Public Delegate Function LockdownConnect() As Boolean

    ''' <summary>
    ''' Re-initializes global settings, loads the default site (or the one for an empty name),
    ''' initializes it for this service's process type and logs in the service user; returns False
    ''' on login failure or any exception.
    ''' </summary>
    Private Function ConnectToLockdown() As Boolean
        Try
            Dim objInitDatabase As DatabaseInitializer = New DatabaseInitializer()
            Dim site As Site
            SyncLock objDBLock
                ' Cleared first so ConnectToServer, which checks this flag, refuses to start
                ' connections during a re-login or after one fails.
                _ConnectedToLockdown = False
                Globals.InitGlobalSettings()
                objInitDatabase.InitializeForLogin()

                If Globals.GlobalSettings.StationConfig.DefaultDatabaseName.Trim.Length > 0 Then
                    site = objInitDatabase.LoadSite(Globals.GlobalSettings.StationConfig.DefaultDatabaseName.Trim)
                Else
                    site = objInitDatabase.LoadSite("")
                End If

                ' When no site loads, site initialization and login are skipped and the method
                ' still returns True.
                If site IsNot Nothing Then
                    If _ServiceType = ServiceTypes.EmailConnector Then
                        objInitDatabase.InitializeSite(site, Update.ProcessTypes.EmailConnector)
                    ElseIf _ServiceType = ServiceTypes.PhoneConnector Then
                        objInitDatabase.InitializeSite(site, Update.ProcessTypes.PhoneConnector)
                    End If

                    If Not objInitDatabase.LoginUser(site, Globals.GlobalSettings.StationConfig.ServiceUserName, "<service-user-password>") Then
                        EventLogEntry("Lockdown Login Failure", EventLogType.Error)
                        Return False
                    End If
                End If

                Globals.GlobalSettings.Registry.CacheEnabled = False
                _ConnectedToLockdown = True
            End SyncLock
            ConnectToLockdown = True
        Catch ex As Exception
            EventLogEntry("Failed to connect to SQL Server: " & ex.ToString, EventLogType.Error)
            ConnectToLockdown = False
        End Try
    End Function

    ''' <summary>
    ''' Stops each connection thread, detaches its login delegate, waits ten seconds for the threads
    ''' to wind down, then empties the dictionary; exceptions are swallowed so a reconnect or
    ''' shutdown carries on.
    ''' </summary>
    Private Sub DeleteExistingServerConnections()
        Try
            Dim numberOfVMs As Integer = _DictServerConnections.Count()

            If numberOfVMs > 0 Then
                ' Walks keys 1 to Count, matching how ConnectToServer numbers its entries.
                For i As Integer = 1 To numberOfVMs
                    Dim serverConnection As ServerConnection = _DictServerConnections.Item(i)
                    If serverConnection IsNot Nothing Then
                        serverConnection.StopThread()
                        serverConnection.delConnectToLockdown = Nothing
                    End If

                Next

                Thread.Sleep(10000)
                _DictServerConnections.Clear()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns False without doing anything unless the last ConnectToLockdown succeeded; otherwise
    ''' replaces all connections with fresh ones and returns True unless an exception escapes.
    ''' </summary>
    Private Function ConnectToServer() As Boolean
        Try
            If _ConnectedToLockdown Then

                DeleteExistingServerConnections()

                Dim ips As List(Of String) = New List(Of String)

                ' A failed address lookup is only logged; ips stays empty and the fallback below
                ' starts one connection.
                Try
                    Dim transactionsWeb As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService()
                    Dim LockdownTokenString As String = Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken("")
                    Dim siteCode As String = CStr(Globals.GlobalSettings.UserOptions.EmailSiteCode(""))
                    Select Case _ServiceType
                        Case ServiceTypes.EmailConnector
                            ips = transactionsWeb.GetLoadBalanceIPsByServiceType(LockdownTokenString, siteCode, LockdownTransactionsWeb.ServiceTypes.EmailConnector, WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(modMisc.GetCreds)).ToList()
                        Case ServiceTypes.PhoneConnector
                            ips = transactionsWeb.GetLoadBalanceIPsByServiceType(LockdownTokenString, siteCode, LockdownTransactionsWeb.ServiceTypes.PhoneLogic, WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(modMisc.GetCreds)).ToList()
                    End Select

                Catch ex2 As Exception
                    EventLogEntry("Failed to get Load Balance IPS: " & ex2.Message, EventLogType.Error)
                End Try

                ' With three returned addresses, connections are keyed 1, 2 and 3, each on its own
                ' background thread so none keeps the process alive at shutdown.
                If ips.Count > 0 Then
                    Dim cntr As Integer = 1
                    For Each ip As String In ips
                        Dim serverConnection As ServerConnection = New ServerConnection(_ServiceType, ip)

                        ' Both service types take their thread count from the
                        ' NumberOfEmailConnectorThreads option.
                        serverConnection.NumberOfThreads = Globals.GlobalSettings.UserOptions.NumberOfEmailConnectorThreads("")
                        ' Lets the connection redo the login under objDBLock when it needs to.
                        serverConnection.delConnectToLockdown = AddressOf ConnectToLockdown
                        Dim myNewthread As New System.Threading.Thread(AddressOf serverConnection.StartThread)
                        myNewthread.IsBackground = True
                        myNewthread.Start()

                        _DictServerConnections.Add(cntr, serverConnection)

                        cntr += 1
                    Next
                Else
                    ' With no addresses, a single connection with an empty address is started
                    ' under key 1.
                    Dim serverConnection As ServerConnection = New ServerConnection(_ServiceType, "")

                    serverConnection.NumberOfThreads = Globals.GlobalSettings.UserOptions.NumberOfEmailConnectorThreads("")
                    serverConnection.delConnectToLockdown = AddressOf ConnectToLockdown
                    Dim myNewthread As New System.Threading.Thread(AddressOf serverConnection.StartThread)
                    myNewthread.IsBackground = True
                    myNewthread.Start()

                    _DictServerConnections.Add(1, serverConnection)
                End If

                ' A fresh timer with the old interval (60 seconds at first) is started when the
                ' update timer isn't running; assigning the WithEvents field moves the Elapsed
                ' handler to it.
                If Not _UpdateTimer.Enabled Then
                    Dim interval As Double = _UpdateTimer.Interval

                    _UpdateTimer = New Timers.Timer

                    _UpdateTimer.Interval = interval

                    _UpdateTimer.Start()
                End If

                Return True
            End If
            Return False
        Catch ex As Exception
            EventLogEntry("Failed to start server connections: " & ex.Message, EventLogType.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends every message to log4net; non-debug messages also go to a diagnostic log folder when
    ''' the option to log events instead of the event viewer is on, or else to the Application event
    ''' log. Exceptions are swallowed so logging never breaks the caller.
    ''' </summary>
    Public Sub EventLogEntry(Message As String, Type As EventLogType)
        Try
            modGeneral.LogToLog4Net(Message, Type, Log4NetLog)

            If Type <> EventLogType.Debug Then
                ' Held as Object so late binding converts it to the event-log entry type in
                ' WriteEntry.
                Dim EVType As Object = Type

                If Globals.GlobalSettings.UserOptions.LogEventsInsteadOfEventViewer("") Then
                    Dim diagLog As DiagnosticLog = New DiagnosticLog(DiagnosticLog.Source.LockdownService, False)

                    diagLog.LogFolder = Globals.GlobalSettings.UserOptions.LogEventFolder("")

                    diagLog.WriteEntry(Message)
                Else
                    ' The event source is created under the service name on first use, which needs
                    ' administrative rights.
                    If Not EventLog.SourceExists(ServiceNames(_ServiceType)) Then
                        EventLog.CreateEventSource(ServiceNames(_ServiceType), "Application")
                    End If

                    Dim objEvent As New EventLog("Application")

                    ' Prefixes the logged-in user's name when a user is set.
                    If (Globals.GlobalSettings.CurrentUser IsNot Nothing) Then Message = Globals.GlobalSettings.CurrentUser.UserName & " - " & Message

                    EventLog.WriteEntry(ServiceNames(_ServiceType), Message & vbNewLine & vbNewLine & Assembly.GetEntryAssembly.Location, EVType)

                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On success stops the timer and resets the counter, otherwise the timer keeps firing. The
    ''' first retry comes 10 seconds after the failure; each tick then sets the interval to 30
    ''' seconds, or 60 once the counter passes 6, so attempts 2 to 7 follow 30 seconds apart and
    ''' attempt 8 onward 60 seconds apart.
    ''' </summary>
    Private Sub _timLockdownDBReconnect_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles _timLockdownDBReconnect.Elapsed
        Debug.WriteLine(DateTime.Now.ToString("hh:mm:ss.fff") & "Reconnect Tick")
        If Not _ProcessingDBReconnect Then
            _ProcessingDBReconnect = True
            Try
                Dim nextTimer As Integer = 30000
                ReconnectCounter += 1
                EventLogEntry("Retrying SQL connection to Lockdown: " & ReconnectCounter, EventLogType.Information)
                If ReconnectCounter > 6 Then
                    nextTimer = 60000
                ElseIf ReconnectCounter > 3 Then
                    nextTimer = 30000
                End If
                If nextTimer <> Me._timLockdownDBReconnect.Interval Then Me._timLockdownDBReconnect.Interval = nextTimer

                If Not ConnectToLockdown() OrElse Not ConnectToServer() Then
                    Debug.WriteLine(DateTime.Now.ToString("hh:mm:ss.fff") & "Reconnect timer set to true")
                Else
                    _timLockdownDBReconnect.Stop()
                    ReconnectCounter = 0
                End If
            Catch ex As Exception
                EventLogEntry("Error in Lockdown Database reconnect: " & ex.ToString, EventLogType.Error)
            Finally
                _ProcessingDBReconnect = False
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Counts consecutive reconnect attempts; reset to 0 after a full success.
    ''' </summary>
    Private ReconnectCounter As Integer

    ''' <summary>
    ''' Exceptions from the update check are discarded so the timer thread carries on.
    ''' </summary>
    Private Sub _UpdateTimer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles _UpdateTimer.Elapsed
        Try
            DoUpdate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when auto-updating is enabled and no update is in progress; maps the service type
    ''' to the updater's process type, then installs an update if one is required or else removes
    ''' old versions. The Finally clears the guard even when the updater throws.
    ''' </summary>
    Private Sub DoUpdate()
        If Globals.GlobalSettings.UserOptions.LockdownAutoUpdatingEnabled("") Then
            If Not _ProcessingUpdate Then
                Try
                    _ProcessingUpdate = True

                    Dim type As Update.ProcessTypes = Update.ProcessTypes.Unspecified

                    If _ServiceType = ServiceTypes.EmailConnector Then
                        type = Update.ProcessTypes.EmailConnector
                    ElseIf _ServiceType = ServiceTypes.PhoneConnector Then
                        type = Update.ProcessTypes.PhoneConnector
                    End If

                    Dim updater As Update = Update.GetUpdater(type)

                    If updater.UpdateRequired() Then
                        updater.DoUpdate()
                    Else
                        updater.CleanupOldVersions()
                    End If

                Finally
                    _ProcessingUpdate = False
                End Try
            End If
        End If
    End Sub

End Class
