Imports NetworkComms
Imports System.ServiceProcess
Imports System.Timers
Imports System.IO
Imports libLockdown
Imports Generic = System.Collections.Generic
Imports System.Threading
Imports libLockdown.CommsWrapper


Partial Public Class LockdownService
    Inherits ServiceProcess.ServiceBase

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'UserService overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not when called from a
        ' finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' The main entry point for the process
    <MTAThread()> _
    Shared Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ServicesToRun = New System.ServiceProcess.ServiceBase() {New LockdownService}

        ServiceBase.Run(ServicesToRun)
    End Sub

    ' Required by the Component Designer
    Private components As System.ComponentModel.IContainer
    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Me.ServiceName = "LockdownService"
    End Sub

    ''' <summary>
    ''' Intervals are in milliseconds: 10000 is 10 seconds and 60000 is one minute. AutoReset
    ''' defaults to True, and Elapsed is raised on a thread-pool thread, so a slow tick can overlap
    ''' the next one.
    ''' </summary>
    Private WithEvents TenSecondTimer As New System.Timers.Timer(10000)
    Private WithEvents OffsiteBackupTimer As New System.Timers.Timer(60000)
    Private WithEvents IXVELIOExportTimer As New System.Timers.Timer(60000)
    Private WithEvents FileTransfer As New TransferThreadWrapper

    Private MinuteCounter As Integer = 0
    Private TenSecondCounter As Integer = 0
    Private _StartTenSecProcessing As Date
    Private _TenSecProcessing As Boolean = False
    Private _TenSecTimerIterations As Integer = 0
    Private _AutoOffsiteBackupProcessing As Boolean = False
    Private _AutoOffsiteCompressingProcessing As Boolean = False
    Private _AutoOffsiteUploadsProcessing As Boolean = False
    Private _TenMinTimer As DateTime
    ''' <summary>
    ''' 1900 acts as "never", so the first elapsed-time check against it sees a very large gap.
    ''' </summary>
    Private _LastEmailTime As Date = New Date(1900, 1, 1)
    Private _UploadCompleteTransferID As Integer
    Private _UploadCompleteMessage As String
    Private _UploadCompleteResult As libLockdown.WebServices.TransferReturn

    Private _XMLBondExport As New XMLBondExport
    Private _PostProcessStarted As Boolean = False
    Private _FinancialInterfaceErrorEmails As New System.Collections.ArrayList
    Private _LastFinancialInterfaceErrorEmailClear As Date = New Date(1900, 1, 1)

    Private _AllResidents As New libLockdown.FinancialEntityList
    Private _PinExportType As Integer = 0
    Private _Users() As String
    Private _User As String

    ''' <summary>
    ''' These are Shared, so there is one set per process, and each OnStart replaces them.
    ''' </summary>
    Private Shared _IXVELIOBalanceErrorMailer As ThrottledErrorEmailer
    Private Shared _OrderImportErrorMailer As ThrottledErrorEmailer
    Private Shared _OrderVerificationCreditErrorMailer As ThrottledErrorEmailer
    Private Shared _AutomaticAdjustErrorEmailer As ThrottledErrorEmailer
    Private Shared _GiftCardErrorEmailer As ThrottledErrorEmailer
    Private Shared _AutoTransactionFailureEmailer As ThrottledErrorEmailer

    Private _CallingRestrictionAppliedList As New ArrayList
    Private _CallingRestrictionNotAppliedList As New ArrayList
    Private _bServiceFirstRun As Boolean = True

    Private _proxyHostCancellationToken As New CancellationTokenSource
    ''' <summary>
    ''' The dictionary starts with one entry, key -1 mapping to a list holding -1, so it is never
    ''' empty.
    ''' </summary>
    Private _InmatesWithRestrictions As New System.Collections.Generic.Dictionary(Of Integer, System.Collections.Generic.List(Of Integer)) From {{-1, New Generic.List(Of Integer) From {-1}}}

    Private Log4NetLog As libLockdown.LogWrapper
    Private AutoPostOrdersLog As New LogWrapper("AutoPostOrders")
    Private AutoProcessCollectCommissaryLog As New LogWrapper("AutoProcessCollectCommissary")

    Private dictTrackLastFinancialInterfaceTrigger As New Dictionary(Of String, DateTime)
    Private WithEvents _VendorProductImport As libLockdown.VendorProductImport
    Private WithEvents _ProductImport As TFProductIO
    Private WithEvents _TFProductImport As TFProductIOBase
    Private WithEvents _TFVendImport As TFVendingMachineIO
    Private _ProductUpdate As Boolean
    ''' <summary>
    ''' The Synchronized wrapper makes single calls thread-safe. Enumerating the list still needs a
    ''' lock on SyncRoot.
    ''' </summary>
    Private _ProductUpdates As ArrayList = ArrayList.Synchronized(New ArrayList())
    Private _VendorProductUpdate As Boolean
    Private _CreditReasonUpdate As Boolean
    Private _CreditReasonUpdates As ArrayList = ArrayList.Synchronized(New ArrayList())
    Private _VendingMachineUpdate As Boolean
    Private _VendingMachineUpdates As ArrayList = ArrayList.Synchronized(New ArrayList())

    Private WithEvents _PriceListImport As TFPriceListIO

    Protected Overrides Sub OnStart(ByVal args() As String)
        ' Create the path to the log4net XML config file
        Dim pathToXmlConfig As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "log4net.xml")

        ' Load the file into a FileInfo object
        Dim log4NetXmlConfigFile = New IO.FileInfo(pathToXmlConfig)

        ' Call the configurator with the file to watch. This will cause the logging 
        ' framework to watch for changes to the config file and reconfigure as
        ' appropriate
        log4net.Config.XmlConfigurator.ConfigureAndWatch(log4NetXmlConfigFile)

        ' Get our log object to start doing actual logging

        Log4NetLog = New libLockdown.LogWrapper(GetType(LockdownService))

        Log4NetLog.Debug("Service Started")

        ' The key is set before any timer starts, so it is in place before any FTP work.
        Xceed.Ftp.Licenser.LicenseKey = "<XCEED-FTP-LICENSE-KEY>"

        ' Set up mail error threshold objects
        SetUpMailers()

        ' The timers start only after SetUpMailers, so the shared mailers are never Nothing when a
        ' tick runs. The TLS protocols below are set after the timers start; the earliest tick
        ' comes 10 seconds later.
        TenSecondTimer.Start()
        OffsiteBackupTimer.Start()
        IXVELIOExportTimer.Start()

        ' SNI - 7248 & 7247 
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls _
                                                 Or Net.SecurityProtocolType.Tls11 _
                                                 Or Net.SecurityProtocolType.Tls12
    End Sub

    ''' <summary>Make sure that currently CalbemexPinResetPinsForFacility is set to false
    ''' </summary>
    ''' 
    ''' <remarks>SCP-2754:  Also only call it if proper CalbemexInterfaceEnabled, 
    '''           CalbemexWebDebitServiceEnabled or CalbemexDebitInterfaceEnabled enabled.
    ''' SCP-275:  When site is reset so that this feature is no longer enabled, don't let stale pin reset
    '''   get run if the feature was later re-enabled.
    ''' SCP-67:  When site is reset so that this feature is no longer enabled, reset any residents with a 
    '''   Pin entered for the Calbemex Interface to an invalid pin so they can reset it to a user friendly one.
    ''' </remarks>
    Private Sub CheckCalbemexResetPins()
        ' CalbemexDebitInterfaceEnabled counts only while CalbemexSCPAppendPhoneOrderID is off. The
        ' other two options enable the reset on their own.
        If ((Globals.GlobalSettings.UserOptions.CalbemexInterfaceEnabled) OrElse (Globals.GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled)) _
            OrElse (Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled AndAlso Not Globals.GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID) Then

            ' If a facility was just reset, and is starting up with this proper Calbemex features, reset all passcodes 
            ' to be sure.
            If Globals.GlobalSettings.UserOptions.CalbemexResetPinsForFacility(Globals.GlobalSettings.CurrentUser.DefaultFacilityID) Then
                ' The reset runs before the flag is cleared. If ResetAllResidentPasscodes throws,
                ' the flag stays set and the reset is tried again on the next call.
                modMisc.ResetAllResidentPasscodes(True)
                ' now, mark that the resetting is finished.
                Globals.GlobalSettings.UserOptions.CalbemexResetPinsForFacility(Globals.GlobalSettings.CurrentUser.DefaultFacilityID) = False
            End If
        End If
    End Sub

    Protected Overrides Sub OnStop()
        Log4NetLog.Debug("Stopping Service")

        ' Stopping the timers raises no further Elapsed events, but a handler already running on a
        ' pool thread is not waited for.
        TenSecondTimer.Stop()
        OffsiteBackupTimer.Stop()
        IXVELIOExportTimer.Stop()

        ' Shutdown the proxy service if its running
        TearDownProxyService()

        Try
            ' Errors from StopListening are swallowed so OnStop still returns and the service can
            ' stop.
            StopListening()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetUpProxyService(ProxyServerAddress As String, ProxyPort As Integer, Optional IsHttps As Boolean = False)
        ' The host runs until TearDownProxyService cancels the token. The token source is made once
        ' per instance, so after TearDownProxyService any later call here never runs.
        StartProxyHost(ProxyServerAddress, ProxyPort, IsHttps)
    End Sub

    Private Sub TearDownProxyService()
        _proxyHostCancellationToken.Cancel()
    End Sub

    ''' <summary>
    ''' All mailers use StartThreshold 0 and a 3-hour RateInterval. Order import allows RateCount 2,
    ''' and ClearInterval differs: 5 minutes for verification credit, 30 for auto transactions, 10
    ''' for the rest.
    ''' </summary>
    Private Sub SetUpMailers()

        _IXVELIOBalanceErrorMailer = New ThrottledErrorEmailer
        _IXVELIOBalanceErrorMailer.StartThreshold = 0
        _IXVELIOBalanceErrorMailer.RateCount = 1
        _IXVELIOBalanceErrorMailer.RateInterval = TimeSpan.FromHours(3.0)
        _IXVELIOBalanceErrorMailer.ClearInterval = TimeSpan.FromMinutes(10.0)

        _OrderImportErrorMailer = New ThrottledErrorEmailer
        _OrderImportErrorMailer.StartThreshold = 0
        _OrderImportErrorMailer.RateCount = 2
        _OrderImportErrorMailer.RateInterval = TimeSpan.FromHours(3.0)
        _OrderImportErrorMailer.ClearInterval = TimeSpan.FromMinutes(10.0)

        _OrderVerificationCreditErrorMailer = New ThrottledErrorEmailer
        _OrderVerificationCreditErrorMailer.StartThreshold = 0
        _OrderVerificationCreditErrorMailer.RateCount = 1
        _OrderVerificationCreditErrorMailer.RateInterval = TimeSpan.FromHours(3.0)
        _OrderVerificationCreditErrorMailer.ClearInterval = TimeSpan.FromMinutes(5.0)

        _AutomaticAdjustErrorEmailer = New ThrottledErrorEmailer
        _AutomaticAdjustErrorEmailer.StartThreshold = 0
        _AutomaticAdjustErrorEmailer.RateCount = 1
        _AutomaticAdjustErrorEmailer.RateInterval = TimeSpan.FromHours(3.0)
        _AutomaticAdjustErrorEmailer.ClearInterval = TimeSpan.FromMinutes(10.0)

        _GiftCardErrorEmailer = New ThrottledErrorEmailer
        _GiftCardErrorEmailer.StartThreshold = 0
        _GiftCardErrorEmailer.RateCount = 1
        _GiftCardErrorEmailer.RateInterval = TimeSpan.FromHours(3.0)
        _GiftCardErrorEmailer.ClearInterval = TimeSpan.FromMinutes(10.0)

        _AutoTransactionFailureEmailer = New ThrottledErrorEmailer
        _AutoTransactionFailureEmailer.StartThreshold = 0
        _AutoTransactionFailureEmailer.RateCount = 1
        _AutoTransactionFailureEmailer.RateInterval = TimeSpan.FromHours(3.0)
        _AutoTransactionFailureEmailer.ClearInterval = TimeSpan.FromMinutes(30.0)

    End Sub

    ''' <summary>
    ''' SetUpMailers must run first, or these assignments throw on Nothing. Values are copied from
    ''' the current global settings, so the mailers see later setting changes only if this runs
    ''' again.
    ''' </summary>
    Private Sub SetMailerOptions()

        _IXVELIOBalanceErrorMailer.ErrorSubject = "IXVELIO Balance file problem.  Database Code " & Globals.GlobalSettings.Site.Code
        _OrderImportErrorMailer.ErrorSubject = "Auto Order Import Problem at " & Globals.GlobalSettings.Site.Code
        _OrderVerificationCreditErrorMailer.ErrorSubject = "Order Verification Credit Export problem at " & Globals.GlobalSettings.Site.Code
        _AutomaticAdjustErrorEmailer.ErrorSubject = "Automatic Inventory Adjustment Error at " & Globals.GlobalSettings.Site.Code
        _GiftCardErrorEmailer.ErrorSubject = "Gift Card Import Error at " & Globals.GlobalSettings.Site.Code
        _AutoTransactionFailureEmailer.ErrorSubject = "Auto Transaction Processing in Daily Maintenance Failure.  Database Code " & Globals.GlobalSettings.Site.Code

        _IXVELIOBalanceErrorMailer.ServiceToken = Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken
        _OrderImportErrorMailer.ServiceToken = Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken
        _OrderVerificationCreditErrorMailer.ServiceToken = Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken
        _AutomaticAdjustErrorEmailer.ServiceToken = Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken
        _GiftCardErrorEmailer.ServiceToken = Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken
        _AutoTransactionFailureEmailer.ServiceToken = Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken

        _IXVELIOBalanceErrorMailer.ErrorEmailAddress = Globals.GlobalSettings.UserOptions.TFSupportEmail
        _OrderImportErrorMailer.ErrorEmailAddress = Globals.GlobalSettings.UserOptions.TFSupportEmail
        _OrderVerificationCreditErrorMailer.ErrorEmailAddress = Globals.GlobalSettings.UserOptions.TFSupportEmail
        ' Automatic adjustment errors go to the partner support address. All the others go to
        ' RALLARIO support.
        _AutomaticAdjustErrorEmailer.ErrorEmailAddress = Globals.GlobalSettings.UserOptions.PartnerSupportEmail
        _GiftCardErrorEmailer.ErrorEmailAddress = Globals.GlobalSettings.UserOptions.TFSupportEmail
        _AutoTransactionFailureEmailer.ErrorEmailAddress = Globals.GlobalSettings.UserOptions.TFSupportEmail

    End Sub

End Class
