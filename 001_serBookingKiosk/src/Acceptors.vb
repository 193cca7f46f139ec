' Wraps one bill acceptor and one coin acceptor of a configured type. It finds their serial ports
' by probing and turns their stack events into a single Stacked event carrying a DepositAmountEnum
' and a fresh Guid. The constructor reads site settings and calls Initialize, which builds the
' driver objects and starts a detection timer; each tick probes for any acceptor not yet found and
' hooks its events once a port answers. Failure and connection-lost handlers mark a device as lost
' and shorten the timer interval so detection runs again. Enabled switches devices on and off,
' MaxDepositAmount caps the bill total by narrowing accepted denominations after each bill, and
' Shutdown blocks until the bill acceptor can be stopped between bills.
Option Explicit On
Imports System.IO.Ports
Imports System.Timers
Imports BookingKiosk

''' <summary>
''' Shared fields make the detection lock and the coin repeat filter common to every instance of the
''' class, so two instances never probe at once and see each other's last coin.
''' </summary>
Public Class Acceptors

    ''' <summary>
    ''' Per-denomination allow flags that DisableDenominations rebuilds from scratch on each call
    ''' and hands to the bill driver; True means a bill of that size still fits under the deposit
    ''' cap.
    ''' </summary>
    Private Structure PriorBillAcceptance
        Dim Accept1 As Boolean
        Dim Accept2 As Boolean
        Dim Accept5 As Boolean
        Dim Accept10 As Boolean
        Dim Accept20 As Boolean
        Dim Accept50 As Boolean
        Dim Accept100 As Boolean
    End Structure

    ''' <summary>
    ''' Fixed by the constructor arguments; Initialize only builds a driver for a side whose master
    ''' flag is set, and the Enabled setter copies these flags to the drivers rather than forcing
    ''' them on.
    ''' </summary>
    Private _BillAcceptorMasterEnable As Boolean = False
    Private _CoinAcceptorMasterEnable As Boolean = False
    Private _BillAcceptor As libBookingKiosk.MEIBillAcceptor
    Private _BillAcceptorPort As SerialPort
    Private _CoinAcceptor As libBookingKiosk.clHw200Coin
    Private _MeiCoinAcceptor As libBookingKiosk.hii
    Private _MeiCCTCoinAcceptor As libBookingKiosk.clCCTMEICoinAcceptor
    ''' <summary>
    ''' Read from site settings only when the coin side is enabled and the type is MEI;
    ''' MEI_HII_Coin_Init opens this port directly, while the other coin types find their port by
    ''' probing.
    ''' </summary>
    Private _MEICoinAcceptorPort As Integer
    Private _EagleCoinAcceptor As libBookingKiosk.clCCTEagleCoinAcceptor
    Private _EagleCoinAcceptorPort As Integer
    Private _PelicanoCoinAcceptor As libBookingKiosk.clCCTPelicanoCoinAcceptor
    Private _PelicanoCoinAcceptorPort As Integer
    ''' <summary>
    ''' Set once in the constructor by casting the KioskCoinType setting to this enum; every coin
    ''' branch in the class switches on it, so a value outside 0 to 4 matches no branch and no coin
    ''' driver is built.
    ''' </summary>
    Private _CoinType As CoinAcceptorType
    ''' <summary>
    ''' Open port left behind by whichever coin probe succeeded; the probe's Exit For skips the
    ''' Close, so this port is still open when it is passed to the driver's Init.
    ''' </summary>
    Private _CoinAcceptorPort As SerialPort
    Private GlobalSettings As libBookingKiosk.GlobalSettings
    ''' <summary>
    ''' The numeric values must line up with the KioskCoinType site setting, because the constructor
    ''' converts that setting with CType rather than by name.
    ''' </summary>
    Public Enum CoinAcceptorType
        MunzPrufer = 0
        MEI = 1
        MEICCT = 2
        Eagle = 3
        Pelicano = 4
    End Enum
    Private _Stacked As DepositAmountEnum = DepositAmountEnum.none
    Private _Shutdown As Boolean = False
    Private _ShutdownTimer As New System.Timers.Timer
    Private _Enabled As Boolean = False
    ''' <summary>
    ''' Set by the probes and cleared by the failure and connection-lost handlers; each detection
    ''' tick reads them to decide what still needs probing.
    ''' </summary>
    Private _FoundBillAcceptor As Boolean = False
    Private _FoundCoinAcceptor As Boolean = False
    ''' <summary>
    ''' Restarted in the Finally of every tick, so once Initialize enables it, it keeps firing for
    ''' the object's lifetime; found devices are skipped and lost ones are probed again.
    ''' </summary>
    Private WithEvents _DetectionTimer As New System.Timers.Timer
    ''' <summary>
    ''' Declared WithEvents, so assigning a new Timer to the field moves the Elapsed handler onto
    ''' the new instance; the timeout handlers rely on this when they replace it.
    ''' </summary>
    Private WithEvents _CoinTimeoutTimer As New System.Timers.Timer
    ''' <summary>
    ''' Shared, so detection ticks from every instance run one at a time and never open the same
    ''' serial ports concurrently.
    ''' </summary>
    Private Shared objLock As New Object
    ''' <summary>
    ''' Both counters start at -1, so the first stacked coin is not dropped as a repeat; being
    ''' Shared, the repeat check in the three CCT coin handlers compares against the last coin seen
    ''' by any instance.
    ''' </summary>
    Private Shared _LastEventCount As Integer = -1
    Private Shared _LastCoinNumber As Integer = -1
    ''' <summary>
    ''' Together with LastDepositTime in BillAcceptorStacked, drops a second bill of the same
    ''' denomination reported within 0.2 seconds; starts at the unknown denomination so the first
    ''' real bill always differs.
    ''' </summary>
    Private _LastDepositBill As libBookingKiosk.MEIBillAcceptor.MEI_Denominations = libBookingKiosk.MEIBillAcceptor.MEI_Denominations.MARS_UNKNOWN_DENOM
    Private _MaxDepositAmount As Integer = 0
    Private _MaxDepositEnabled As Boolean = False
    Private _DenominationAcceptance As PriorBillAcceptance
    ''' <summary>
    ''' Running bill total since the cap was last set; only BillAcceptorStacked adds to it and only
    ''' the MaxDepositAmount setter clears it, so coins never count toward the cap.
    ''' </summary>
    Private _TotalTransaction As Integer = 0
    Private _Log As libBookingKiosk.BookingLog

    Public ReadOnly Property CoinType() As CoinAcceptorType
        Get
            Return _CoinType
        End Get
    End Property

    Public ReadOnly Property FoundBillAcceptor() As Boolean
        Get
            Return _FoundBillAcceptor
        End Get
    End Property

    Public ReadOnly Property FoundCoinAcceptor() As Boolean
        Get
            Return _FoundCoinAcceptor
        End Get
    End Property

    Public ReadOnly Property BillAcceptorMasterEnable() As Boolean
        Get
            Return _BillAcceptorMasterEnable
        End Get
    End Property

    Public ReadOnly Property CoinAcceptorMasterEnable() As Boolean
        Get
            Return _CoinAcceptorMasterEnable
        End Get
    End Property

    ''' <summary>
    ''' Cap and running total are in hundredths of a dollar; a positive value turns the cap on,
    ''' while 0 or a negative value turns it off.
    ''' </summary>
    Public Property MaxDepositAmount() As Integer
        Get
            Return _MaxDepositAmount
        End Get
        Set(ByVal value As Integer)
            _MaxDepositAmount = value
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "MaxDepositAmountChanged: " & value)
            If _MaxDepositAmount > 0 Then
                _MaxDepositEnabled = True
            Else
                _MaxDepositEnabled = False
            End If
            ' Setting any value starts a new transaction: the total returns to 0 even if the cap
            ' is unchanged. The new limits reach the bill driver only at the next Enabled = True
            ' or the next stacked bill, when DisableDenominations runs.
            _TotalTransaction = 0
        End Set
    End Property

    ''' <summary>
    ''' Log is used immediately and by every method, so a Nothing log throws here. The boolean
    ''' arguments become the master enables that Initialize and Enabled consult.
    ''' </summary>
    Public Sub New(ByRef Log As libBookingKiosk.BookingLog, ByVal billEnable As Boolean, ByVal coinEnable As Boolean)
        _Log = Log
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "New Acceptor Instantiated")
        GlobalSettings = New libBookingKiosk.GlobalSettings
        _FoundBillAcceptor = False
        _FoundCoinAcceptor = False
        _CoinAcceptorMasterEnable = coinEnable
        _BillAcceptorMasterEnable = billEnable
        ' With EnableBookingKiosk off, no driver is built and the timer never starts, so both
        ' Found flags stay False for the life of the object.
        If GlobalSettings.SiteOptions.EnableBookingKiosk = True Then
            ' Ticks start at 250 ms; a failed probe slows them to 500 ms and the failure handlers
            ' put them back to 250 ms.
            _DetectionTimer.Interval = 250
            _CoinType = CType(GlobalSettings.SiteOptions.KioskCoinType, CoinAcceptorType)
            ' The configured port is only needed for the MEI type, which opens a fixed port
            ' instead of probing.
            If coinEnable = True And _CoinType = CoinAcceptorType.MEI Then
                _MEICoinAcceptorPort = GlobalSettings.SiteOptions.KioskCoinPort
            End If
            ' Called last so the coin type and port above are known before drivers are built and
            ' detection begins.
            Initialize()

        End If

    End Sub

    ''' <summary>
    ''' Each tick probes only what is still missing: the bill acceptor if its site option allows,
    ''' then the coin acceptor of the configured type. MunzPrufer is skipped because Initialize
    ''' builds that driver without a port search.
    ''' </summary>
    Private Sub DetectionTimer_Elapsed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _DetectionTimer.Elapsed
        Try
            SyncLock objLock
                ' Stopping the timer inside the lock keeps new ticks from piling up while a probe
                ' walks every port; a silent port costs about 70 ms (35 ms sleep plus a 35 ms read
                ' timeout), so four silent ports take roughly 280 ms per device.
                _DetectionTimer.Stop()
                If Not _FoundBillAcceptor Then
                    ' The ATMBillAcceptorEnable site option is checked on every tick, so the bill
                    ' probe can be gated independently of the bill master flag.
                    If GlobalSettings.SiteOptions.ATMBillAcceptorEnable Then
                        MEI_Bill_Init()
                        If Not _FoundBillAcceptor Then
                            ' Slows retries to 500 ms while no bill acceptor answers.
                            _DetectionTimer.Interval = 500
                        End If
                    End If
                End If
                If _CoinType <> CoinAcceptorType.MunzPrufer Then
                    If Not _FoundCoinAcceptor Then
                        ' The CoinEnable site option gates the coin probe on each tick, in
                        ' addition to the coin master flag that Initialize used.
                        If GlobalSettings.SiteOptions.CoinEnable Then
                            If _CoinType = CoinAcceptorType.MEI Then
                                MEI_HII_Coin_Init()
                                If Not _FoundCoinAcceptor Then
                                    _DetectionTimer.Interval = 500
                                End If
                            ElseIf _CoinType = CoinAcceptorType.MEICCT Then
                                MEI_CCT_Coin_Init()
                                If Not _FoundCoinAcceptor Then
                                    _DetectionTimer.Interval = 500
                                End If
                            ElseIf _CoinType = CoinAcceptorType.Eagle Then
                                Eagle_Coin_Init()
                                If Not _FoundCoinAcceptor Then
                                    _DetectionTimer.Interval = 500
                                End If
                            ElseIf _CoinType = CoinAcceptorType.Pelicano Then
                                Pelicano_Coin_Init()
                                If Not _FoundCoinAcceptor Then
                                    _DetectionTimer.Interval = 500
                                End If
                            End If
                        End If
                    End If
                End If
            End SyncLock
        Catch ex As Exception
            ' Logged and swallowed; SyncLock releases the lock on the way out and Finally restarts
            ' the timer.
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Error during detection: " & ex.ToString)
        Finally
            ' Runs even after an exception, so a failing probe never stops detection.
            _DetectionTimer.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Probes every serial port for a CCT-type coin device and then starts the driver on the port
    ''' that answered; the detection tick reads _FoundCoinAcceptor afterwards rather than a return
    ''' value.
    ''' </summary>
    Private Function MEI_CCT_Coin_Init() As Boolean
        Const m_strProcedureName As String = "CCCoinInitTick "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)

        Const RetMEICCTResponse As Integer = 16
        Dim sComPort As SerialPort = New SerialPort

        sComPort.ReadTimeout = 35 ' must have timeout so we can stop listeners
        ' 9600 baud, 8 data bits, no parity, one stop bit; the bill probe uses 7 data bits with
        ' even parity instead.
        sComPort.BaudRate = 9600
        sComPort.DataBits = 8
        sComPort.StopBits = StopBits.One
        sComPort.Parity = Parity.None

        Dim newCom As String
        ' An upper bound of 16 gives 17 bytes, more than the 5 read below; the reply content is
        ' never compared, only how many bytes remain buffered after the read.
        Dim RetCCT_Status_Seq(RetMEICCTResponse) As Byte 'Holds the data.
        Dim Found As Boolean = False
        ' Fixed probe frame written to each port; the Eagle and Pelicano probes send the same
        ' frame.
        Dim CCT_Status_Seq() As Byte = {2, 0, 1, 229, 24}
        ' GetPortNames lists the ports present at this moment, so hardware attached later is found
        ' on a later tick. One SerialPort object is reused and renamed while closed.
        For Each newCom In SerialPort.GetPortNames

            sComPort.PortName = newCom

            'Make sure the port is open
            Try
                sComPort.Open()
                sComPort.Write(CCT_Status_Seq, 0, CCT_Status_Seq.Length)
                ' Gives the device 35 ms to start answering before the read.
                Threading.Thread.Sleep(35)

                Try
                    ' Read blocks for at most the 35 ms ReadTimeout; with no reply it throws a
                    ' TimeoutException, which the inner Catch logs before the port is drained and
                    ' closed.
                    sComPort.Read(RetCCT_Status_Seq, 0, 5)
                    ' A port counts as found only if at least two more bytes are still buffered
                    ' after this Read, so a device that answers with only a few bytes is passed
                    ' over.
                    If sComPort.BytesToRead > 1 Then
                        _CoinAcceptorPort = sComPort

                        Found = True

                        ' Leaving the loop here skips the Close below, so the found port stays
                        ' open for the driver.
                        Exit For
                    End If
                Catch
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Failed to find coin acceptor on " & sComPort.PortName)
                End Try

                ' Drains any leftover reply bytes before the port is closed and renamed for the
                ' next candidate.
                sComPort.ReadExisting()
            Catch
            End Try
            ' Close sits in its own Try so a port that never opened still lets the loop move on to
            ' the next name.
            Try
                sComPort.Close()
            Catch
            End Try
        Next


        Try
            ' A driver that is still running keeps its port and handlers and is simply marked
            ' found; only a missing or stopped driver is started again on the new port.
            If _MeiCCTCoinAcceptor Is Nothing = True OrElse _MeiCCTCoinAcceptor.CoinRunning = False Then
                If Found Then
                    _MeiCCTCoinAcceptor.Init(_CoinAcceptorPort)
                    _FoundCoinAcceptor = True

                    ' Stacked is hooked only while the driver reports no handler, so a restart
                    ' never adds a second subscription and each coin is raised once; Failed and
                    ' ReadTimeout are added on every successful start.
                    If _MeiCCTCoinAcceptor.NumberofStackedEventHandlers < 1 Then
                        AddHandler _MeiCCTCoinAcceptor.Stacked, AddressOf MEICCTCoinAcceptorStacked
                    End If

                    AddHandler _MeiCCTCoinAcceptor.Failed, AddressOf MEICCTCoinAcceptorFailed
                    AddHandler _MeiCCTCoinAcceptor.ReadTimeout, AddressOf MEICCTCoinAcceptorTimedOut
                Else
                    ' Thrown only to reach the Catch below and be logged; _FoundCoinAcceptor stays
                    ' False, so the next tick probes again.
                    Throw New Exception("Failed to find coin acceptor!")
                End If
            Else
                _FoundCoinAcceptor = True
            End If
        Catch ex As Exception
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Exception: " & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same probe and start sequence as MEI_CCT_Coin_Init, applied to the Eagle driver and its own
    ''' handlers.
    ''' </summary>
    Private Function Eagle_Coin_Init() As Boolean
        Const m_strProcedureName As String = "EagleCoinInitTick "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)

        Const RetMEICCTResponse As Integer = 16
        Dim sComPort As SerialPort = New SerialPort

        sComPort.ReadTimeout = 35 ' must have timeout so we can stop listeners
        sComPort.BaudRate = 9600
        sComPort.DataBits = 8
        sComPort.StopBits = StopBits.One
        sComPort.Parity = Parity.None

        Dim newCom As String
        Dim RetCCT_Status_Seq(RetMEICCTResponse) As Byte 'Holds the data.
        Dim Found As Boolean = False
        Dim CCT_Status_Seq() As Byte = {2, 0, 1, 229, 24}
        For Each newCom In SerialPort.GetPortNames

            sComPort.PortName = newCom

            'Make sure the port is open
            Try
                sComPort.Open()
                sComPort.Write(CCT_Status_Seq, 0, CCT_Status_Seq.Length)
                Threading.Thread.Sleep(35)

                Try
                    sComPort.Read(RetCCT_Status_Seq, 0, 5)
                    If sComPort.BytesToRead > 1 Then
                        _CoinAcceptorPort = sComPort

                        Found = True

                        Exit For
                    End If
                Catch
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Failed to find coin acceptor on " & sComPort.PortName)
                End Try

                sComPort.ReadExisting()
            Catch
            End Try
            Try
                sComPort.Close()
            Catch
            End Try
        Next


        Try
            If _EagleCoinAcceptor Is Nothing = True OrElse _EagleCoinAcceptor.CoinRunning = False Then
                If Found Then
                    _EagleCoinAcceptor.Init(_CoinAcceptorPort)
                    _FoundCoinAcceptor = True

                    If _EagleCoinAcceptor.NumberofStackedEventHandlers < 1 Then
                        AddHandler _EagleCoinAcceptor.Stacked, AddressOf EagleCoinAcceptorStacked
                    End If

                    AddHandler _EagleCoinAcceptor.Failed, AddressOf EagleCoinAcceptorFailed
                    AddHandler _EagleCoinAcceptor.ReadTimeout, AddressOf EagleCoinAcceptorTimedOut
                Else
                    Throw New Exception("Failed to find coin acceptor!")
                End If
            Else
                _FoundCoinAcceptor = True
            End If
        Catch ex As Exception
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Exception: " & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same probe as the other CCT coin types; the Pelicano driver additionally gets a
    ''' HopperStopped handler.
    ''' </summary>
    Private Function Pelicano_Coin_Init() As Boolean
        Const m_strProcedureName As String = "PelicanoCoinInitTick "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)

        Const RetMEICCTResponse As Integer = 16
        Dim sComPort As SerialPort = New SerialPort

        sComPort.ReadTimeout = 35 ' must have timeout so we can stop listeners
        sComPort.BaudRate = 9600
        sComPort.DataBits = 8
        sComPort.StopBits = StopBits.One
        sComPort.Parity = Parity.None

        Dim newCom As String
        Dim RetCCT_Status_Seq(RetMEICCTResponse) As Byte 'Holds the data.
        Dim Found As Boolean = False
        Dim CCT_Status_Seq() As Byte = {2, 0, 1, 229, 24}
        For Each newCom In SerialPort.GetPortNames

            sComPort.PortName = newCom

            'Make sure the port is open
            Try
                sComPort.Open()
                sComPort.Write(CCT_Status_Seq, 0, CCT_Status_Seq.Length)
                Threading.Thread.Sleep(35)

                Try
                    sComPort.Read(RetCCT_Status_Seq, 0, 5)
                    If sComPort.BytesToRead > 1 Then
                        _CoinAcceptorPort = sComPort

                        Found = True

                        Exit For
                    End If
                Catch
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Failed to find coin acceptor on " & sComPort.PortName)
                End Try

                sComPort.ReadExisting()
            Catch
            End Try
            Try
                sComPort.Close()
            Catch
            End Try
        Next


        Try
            If _PelicanoCoinAcceptor Is Nothing = True OrElse _PelicanoCoinAcceptor.CoinRunning = False Then
                If Found Then
                    ' Init also receives _Enabled, the class's on/off state at the moment the
                    ' device is detected.
                    _PelicanoCoinAcceptor.Init(_CoinAcceptorPort, _Enabled)
                    _FoundCoinAcceptor = True

                    If _PelicanoCoinAcceptor.NumberofStackedEventHandlers < 1 Then
                        AddHandler _PelicanoCoinAcceptor.Stacked, AddressOf PelicanoCoinAcceptorStacked
                    End If

                    AddHandler _PelicanoCoinAcceptor.Failed, AddressOf PelicanoCoinAcceptorFailed
                    AddHandler _PelicanoCoinAcceptor.ReadTimeout, AddressOf PelicanoCoinAcceptorTimedOut
                    AddHandler _PelicanoCoinAcceptor.HopperStopped, AddressOf PelicanoCoinAcceptorHopperStopped
                Else
                    Throw New Exception("Failed to find coin acceptor!")
                End If
            Else
                _FoundCoinAcceptor = True
            End If
        Catch ex As Exception
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Exception: " & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Probes every serial port for the bill acceptor with 7 data bits and even parity, keeps the
    ''' first port whose reply starts with bytes 2 and 11, and initialises the bill driver there.
    ''' </summary>
    Private Sub MEI_Bill_Init()
        Const m_strProcedureName As String = "BillInit_Tick "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)

        Const RetMEICCTResponse As Integer = 1
        Dim sComPort As SerialPort = New SerialPort

        sComPort.ReadTimeout = 35 ' must have timeout so we can stop listeners
        sComPort.BaudRate = 9600
        sComPort.DataBits = 7
        sComPort.StopBits = StopBits.One
        sComPort.Parity = Parity.Even

        Dim newCom As String
        ' An upper bound of 1 gives exactly two bytes, the count Read is asked for.
        Dim RetCCT_Status_Seq(RetMEICCTResponse) As Byte
        Dim CCT_Status_Seq() As Byte = {2, 8, 16, 0, 12, 0, 3, 20}
        For Each newCom In SerialPort.GetPortNames
            sComPort.PortName = newCom
            Try
                sComPort.Open()
                sComPort.Write(CCT_Status_Seq, 0, CCT_Status_Seq.Length)
                sComPort.ReadTimeout = 35
                Try
                    Threading.Thread.Sleep(35)
                    sComPort.Read(RetCCT_Status_Seq, 0, 2)
                    ' Only the first two reply bytes are compared; a silent port throws a
                    ' TimeoutException from Read, which the empty Catch swallows before the loop
                    ' moves on.
                    If RetCCT_Status_Seq(0) = 2 And RetCCT_Status_Seq(1) = 11 Then
                        _BillAcceptorPort = sComPort
                        _FoundBillAcceptor = True
                        Exit For

                    End If
                Catch ex As Exception

                End Try
                sComPort.ReadExisting()

            Catch
                'pass
            End Try
            Try
                sComPort.Close()
            Catch
            End Try
        Next
        Try
            If _FoundBillAcceptor Then
                ' A False result is turned into an exception so the Catch below can close the port
                ' and clear the found flag.
                If _BillAcceptor.Initialize(_BillAcceptorPort) = False Then
                    Throw New Exception("billAcceptor failed to Initialize on port " & _BillAcceptorPort.ToString)
                Else
                    ' Handlers are added only after a successful start; BillAcceptorFailed removes
                    ' both before replacing the driver.
                    AddHandler _BillAcceptor.Stacked, AddressOf BillAcceptorStacked
                    AddHandler _BillAcceptor.Failed, AddressOf BillAcceptorFailed
                End If
            Else
                Throw New Exception("Failed to find Bill acceptor!")
            End If
        Catch ex As Exception
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Exception: " & ex.ToString)
            ' An acceptor that answered the probe but failed to start gives its port back and is
            ' probed again on the next detection tick.
            If _FoundBillAcceptor Then
                _BillAcceptorPort.Close()
                _FoundBillAcceptor = False
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Raised by the bill driver: the driver is disabled, unhooked and replaced by a fresh,
    ''' unstarted one, and clearing _FoundBillAcceptor makes the next detection tick, 250 ms away,
    ''' probe all ports again.
    ''' </summary>
    Private Sub BillAcceptorFailed()
        Const m_strProcedureName As String = "BillAcceptorFailed "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
        _BillAcceptor.Disable()
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Bill Acceptor Failed!")
        Try
            ' Each RemoveHandler sits in its own Try, so a failure removing one handler still lets
            ' the other be removed.
            RemoveHandler _BillAcceptor.Stacked, AddressOf BillAcceptorStacked
        Catch
        End Try
        Try
            RemoveHandler _BillAcceptor.Failed, AddressOf BillAcceptorFailed
        Catch
        End Try
        _BillAcceptor = Nothing
        ' The new driver has no handlers yet; MEI_Bill_Init adds them once a port answers and
        ' Initialize succeeds.
        _BillAcceptor = New libBookingKiosk.MEIBillAcceptor(_Log)
        _FoundBillAcceptor = False
        _DetectionTimer.Interval = 250
    End Sub

    ''' <summary>
    ''' Closes the driver, unhooks all three handlers and replaces it with a new unstarted driver,
    ''' which the next tick's probe then starts on whichever port answers, adding handlers afresh.
    ''' </summary>
    Private Sub MEICCTCoinAcceptorFailed()
        Const m_strProcedureName As String = "MEICCTCoinAcceptorFailed "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
        _MeiCCTCoinAcceptor.Close()
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Coin Acceptor Failed!")
        Try
            RemoveHandler _MeiCCTCoinAcceptor.Stacked, AddressOf MEICCTCoinAcceptorStacked
        Catch
        End Try
        Try
            RemoveHandler _MeiCCTCoinAcceptor.Failed, AddressOf MEICCTCoinAcceptorFailed
        Catch
        End Try
        Try
            RemoveHandler _MeiCCTCoinAcceptor.ReadTimeout, AddressOf MEICCTCoinAcceptorTimedOut
        Catch ex As Exception

        End Try

        _MeiCCTCoinAcceptor = Nothing
        _MeiCCTCoinAcceptor = New libBookingKiosk.clCCTMEICoinAcceptor(_Log)
        _FoundCoinAcceptor = False
        _DetectionTimer.Interval = 250
    End Sub

    ''' <summary>
    ''' Clears the repeat filter so the next coin is counted even if its event count and coin number
    ''' match the last ones, then schedules a disable of the coin driver 250 ms later through
    ''' _CoinTimeoutTimer.
    ''' </summary>
    Private Sub MEICCTCoinAcceptorTimedOut()
        Const m_strProcedureName As String = "MEICCTCoinAcceptor Timed Out "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
        _LastCoinNumber = -1
        _LastEventCount = -1
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Last coin counters have been reset.")
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Attempting to make the acceptor disabled")
        Try
            ' Assigning to the WithEvents field moves _CoinTimeoutTimer_Elapsed onto the new
            ' timer; that handler stops it, so the disable runs once unless it fails and
            ' reschedules itself.
            _CoinTimeoutTimer = New Timers.Timer(250)
            _CoinTimeoutTimer.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Blocks the caller: the MunzPrufer driver is closed and waited on, the MEICCT driver is
    ''' disabled, and the bill acceptor is stopped by Shutdown_Tick, which returns only when
    ''' _Shutdown is True. With no bill acceptor found, _Shutdown is set immediately.
    ''' </summary>
    Public Sub Shutdown()
        Const m_strProcedureName As String = "Shutdown"
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
        Try
            If _CoinAcceptor Is Nothing = False Then
                _CoinAcceptor.close()
                ' Spins without sleeping until the driver reports it has stopped.
                Do Until _CoinAcceptor.Running = False

                Loop
            End If
        Catch
            'Pass
        End Try
        Try
            ' VB's And evaluates both sides, but neither touches the driver, so a Nothing driver
            ' still skips the assignment.
            If _MeiCCTCoinAcceptor Is Nothing = False And _FoundCoinAcceptor = True Then
                _MeiCCTCoinAcceptor.enabled = False
            End If
        Catch
        End Try
        Try
            If _BillAcceptor Is Nothing = False And _FoundBillAcceptor = True Then
                Shutdown_Tick()
            Else
                _Shutdown = True
            End If
        Catch
            'pass
        End Try
    End Sub

    ''' <summary>
    ''' Opens the hii driver on the port from site settings rather than probing; on any exception
    ''' the driver is closed and _FoundCoinAcceptor stays False, so the detection tick retries every
    ''' 500 ms.
    ''' </summary>
    Private Sub MEI_HII_Coin_Init()
        Const m_strProcedureName As String = "CoinInit_Tick "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
        Try
            _MeiCoinAcceptor.Open(_MEICoinAcceptorPort)
            _FoundCoinAcceptor = True
        Catch ex As Exception
            _FoundCoinAcceptor = False
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Exception: " & ex.ToString)
            _MeiCoinAcceptor.close()
        End Try
    End Sub

    ''' <summary>
    ''' Polls every 100 ms in two phases. It first waits for a quiet bill acceptor, then clears
    ''' Enable and counts quiet passes, returning to the first phase if STACKING appears. Static
    ''' locals keep their values between calls on the same instance.
    ''' </summary>
    Private Sub Shutdown_Tick()
        Static Finish As Boolean = False
        Static Pass As Integer = 0
        Static Timeout As Boolean = False
        Static StopWait As Integer = 0

        Do Until _Shutdown = True
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Shutdown_Tick ")

            If Finish = False Then
                If Timeout = True Then
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "BillAcceptorStoping = true")
                    ' StopWait climbs from 0 to 21 over the 21 passes after Enable is cleared; the
                    ' next pass finds 21 > 20 and disables, so a quiet acceptor is disabled about
                    ' 2.2 seconds after Enable = False.
                    If StopWait > 20 Then
                        _BillAcceptor.Disable()
                        Finish = True
                        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Finish = true")
                    Else
                        StopWait += 1
                        ' A bill caught mid-stack resets the countdown and sends the loop back to
                        ' waiting for a quiet state before Enable is cleared again.
                        If _BillAcceptor.AcceptorResponse.Status(libBookingKiosk.MEIBillAcceptor.MEIStatusDecoder.MEI_Status_Type.MARS_STACKING) Then
                            StopWait = 0
                            Timeout = False
                        End If
                    End If
                Else
                    ' Quiet means more than 24 driver timeouts, or no timeouts while neither
                    ' stacking nor stacked and either idling or returning; VB's Or and And
                    ' evaluate every operand, so all status queries run on each pass.
                    If _BillAcceptor.Timeouts > 24 Or _
                      (_BillAcceptor.Timeouts = 0 And _
                      _BillAcceptor.AcceptorResponse.Status(libBookingKiosk.MEIBillAcceptor.MEIStatusDecoder.MEI_Status_Type.MARS_STACKING) = False And _
                      _BillAcceptor.AcceptorResponse.Status(libBookingKiosk.MEIBillAcceptor.MEIStatusDecoder.MEI_Status_Type.MARS_STACKED) = False And _
                      (_BillAcceptor.AcceptorResponse.Status(libBookingKiosk.MEIBillAcceptor.MEIStatusDecoder.MEI_Status_Type.MARS_IDLING) Or _
                      _BillAcceptor.AcceptorResponse.Status(libBookingKiosk.MEIBillAcceptor.MEIStatusDecoder.MEI_Status_Type.MARS_RETURNING))) Then
                        Try
                            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "BillAcceptorStoping = False")
                            _BillAcceptor.Enable = False
                            Timeout = True
                            Dim status As New libBookingKiosk.MEIBillAcceptor.MEIStatusDecoder
                            status.StatusBits = _BillAcceptor.AcceptorResponse.StatusBits
                        Catch ex As Exception

                        End Try
                    Else
                        ' Logged on every 100 ms pass while the acceptor is busy, showing which
                        ' status flags block the stop.
                        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Can't stop bill acceptor:::Timeouts: " & _BillAcceptor.Timeouts.ToString & " : STACKING = " & _BillAcceptor.AcceptorResponse.Status(libBookingKiosk.MEIBillAcceptor.MEIStatusDecoder.MEI_Status_Type.MARS_STACKING).ToString & " : STACKED = " & _BillAcceptor.AcceptorResponse.Status(libBookingKiosk.MEIBillAcceptor.MEIStatusDecoder.MEI_Status_Type.MARS_STACKED).ToString & " : IDLING = " & _BillAcceptor.AcceptorResponse.Status(libBookingKiosk.MEIBillAcceptor.MEIStatusDecoder.MEI_Status_Type.MARS_IDLING).ToString & " : RETURNING = " & _BillAcceptor.AcceptorResponse.Status(libBookingKiosk.MEIBillAcceptor.MEIStatusDecoder.MEI_Status_Type.MARS_RETURNING).ToString)
                    End If

                End If
            End If
            ' Finish is checked after the phase logic so the pass that disables the acceptor also
            ' ends the loop without another sleep.
            If Finish = True Then
                _Shutdown = True
                Pass = 0
                Exit Sub
            End If
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' Builds the coin driver for the configured type and the bill driver according to the master
    ''' flags. For probed types it only constructs the object, leaving the port search to the
    ''' detection timer it starts; MunzPrufer alone does not start the timer, because detection
    ''' never probes for it.
    ''' </summary>
    Private Sub Initialize()
        Const m_strProcedureName As String = "Initialize "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
        Dim StartTimer As Boolean = False
        Try
            If _CoinAcceptorMasterEnable = True Then

                Try
                    If _CoinType = CoinAcceptorType.MunzPrufer Then
                        ' Builds the driver on the first call; if one already exists the field is
                        ' cleared instead, so a second call would leave no MunzPrufer driver.
                        If _CoinAcceptor Is Nothing Then
                            _CoinAcceptor = New libBookingKiosk.clHw200Coin(_Log)
                            AddHandler _CoinAcceptor.Stacked, AddressOf CoinAcceptorStacked
                        Else
                            _CoinAcceptor = Nothing
                        End If

                    ElseIf _CoinType = CoinAcceptorType.MEI Then
                        ' All hii events are hooked before Init, and the port itself is opened
                        ' later by MEI_HII_Coin_Init on a detection tick.
                        _MeiCoinAcceptor = New libBookingKiosk.hii
                        AddHandler _MeiCoinAcceptor.Stacked, AddressOf MEICoinAcceptorStacked
                        AddHandler _MeiCoinAcceptor.Rejected, AddressOf MEIPaymentRejected
                        AddHandler _MeiCoinAcceptor.Fraud, AddressOf MEIFraudAttempt
                        AddHandler _MeiCoinAcceptor.FlightDeck, AddressOf MEIFlightDeckStatus
                        AddHandler _MeiCoinAcceptor.ConnectionLost, AddressOf MEIConnectionLost
                        _MeiCoinAcceptor.Init()
                        StartTimer = True
                    ElseIf _CoinType = CoinAcceptorType.MEICCT Then
                        _MeiCCTCoinAcceptor = New libBookingKiosk.clCCTMEICoinAcceptor(_Log)
                        StartTimer = True
                    ElseIf _CoinType = CoinAcceptorType.Eagle Then
                        _EagleCoinAcceptor = New libBookingKiosk.clCCTEagleCoinAcceptor(_Log)
                        StartTimer = True
                    ElseIf _CoinType = CoinAcceptorType.Pelicano Then
                        _PelicanoCoinAcceptor = New libBookingKiosk.clCCTPelicanoCoinAcceptor(_Log)
                        StartTimer = True
                    End If
                Catch ex As Exception
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Exception: " & ex.ToString)
                End Try
            End If
            If _BillAcceptorMasterEnable = True Then

                ' Same build-or-clear pattern as the MunzPrufer driver: only the first call
                ' creates a bill driver.
                If _BillAcceptor Is Nothing Then
                    _BillAcceptor = New libBookingKiosk.MEIBillAcceptor(_Log)
                    StartTimer = True
                Else
                    _BillAcceptor = Nothing
                End If
            End If
            ' Enabling the timer here is what begins detection; without any probed driver it stays
            ' off.
            If StartTimer = True Then _DetectionTimer.Enabled = True

        Catch ex As Exception
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Exception: " & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Turning on sets the bill driver's Enable to the bill master flag, applies the cap, and sets
    ''' the coin driver to the coin master flag only when no cap is set; with a cap, coins stay as
    ''' they were. Turning off disables each driver. _Enabled is updated even if a driver call
    ''' threw.
    ''' </summary>
    Public Property Enabled() As Boolean
        Get
            Return _Enabled
        End Get
        Set(ByVal value As Boolean)
            Debug.Write("Enabling Acceptors")

            If value = True Then
                If _BillAcceptor Is Nothing = False Then
                    Try
                        _BillAcceptor.Enable = _BillAcceptorMasterEnable
                        Debug.Write("BillAcceptor.Enable = " & _BillAcceptor.Enable)
                        ' Reads Enable back, so the cap is applied only when the driver actually
                        ' accepted being enabled.
                        If _BillAcceptor.Enable = True Then
                            DisableDenominations()
                        End If
                    Catch ex As Exception
                        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Exception: " & ex.ToString)
                    End Try
                End If
                Try
                    Debug.Write("MaxDepositEnabled = " & _MaxDepositEnabled)
                    ' With a deposit cap active the coin driver is left untouched, so coins are
                    ' not switched on by this setter.
                    If _MaxDepositEnabled = False Then
                        Debug.Write("Coin Type = " & _CoinType.ToString)
                        Debug.Write("Coin MasterEnable = " & _CoinAcceptorMasterEnable)
                        Select Case _CoinType
                            Case CoinAcceptorType.MunzPrufer
                                If _CoinAcceptor Is Nothing = False Then
                                    _CoinAcceptor.EnableCoinAcceptor = _CoinAcceptorMasterEnable
                                End If
                            Case CoinAcceptorType.MEI
                                If _MeiCoinAcceptor Is Nothing = False Then
                                    _MeiCoinAcceptor.Enabled = _CoinAcceptorMasterEnable
                                End If
                            Case CoinAcceptorType.MEICCT
                                If _MeiCCTCoinAcceptor Is Nothing = False Then
                                    _MeiCCTCoinAcceptor.enabled = _CoinAcceptorMasterEnable
                                End If
                            Case CoinAcceptorType.Eagle
                                If _EagleCoinAcceptor Is Nothing = False Then
                                    _EagleCoinAcceptor.enabled = _CoinAcceptorMasterEnable
                                End If
                            Case CoinAcceptorType.Pelicano
                                If _PelicanoCoinAcceptor Is Nothing = False Then
                                    _PelicanoCoinAcceptor.enabled = _CoinAcceptorMasterEnable
                                End If
                        End Select

                    End If
                Catch ex As Exception
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Exception: " & ex.ToString)
                End Try
                _Enabled = True
                _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Acceptors Enabled")
            Else


                If _BillAcceptor Is Nothing = False Then
                    Try
                        _BillAcceptor.Enable = False
                    Catch ex As Exception
                        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Exception: " & ex.ToString)
                    End Try
                End If
                Try
                    If _CoinType = CoinAcceptorType.MunzPrufer Then
                        If _CoinAcceptor Is Nothing = False Then
                            ' Keeps writing False until the driver reports it has stopped running,
                            ' without sleeping between attempts.
                            Do While _CoinAcceptor.CoinAcceptorRunning = True
                                _CoinAcceptor.EnableCoinAcceptor = False
                            Loop
                            Do Until _Stacked = DepositAmountEnum.none

                            Loop
                        End If
                    ElseIf _CoinType = CoinAcceptorType.MEI Then
                        If _MeiCoinAcceptor Is Nothing = False Then
                            ' Writes only when currently enabled, so a driver that is already off
                            ' receives no command.
                            If _MeiCoinAcceptor.Enabled = True Then _MeiCoinAcceptor.Enabled = False
                        End If
                    ElseIf _CoinType = CoinAcceptorType.MEICCT Then
                        If _MeiCCTCoinAcceptor Is Nothing = False Then
                            If _MeiCCTCoinAcceptor.enabled = True Then _MeiCCTCoinAcceptor.enabled = False
                        End If
                    ElseIf _CoinType = CoinAcceptorType.Eagle Then
                        If _EagleCoinAcceptor Is Nothing = False Then
                            If _EagleCoinAcceptor.enabled = True Then _EagleCoinAcceptor.enabled = False
                        End If
                    ElseIf _CoinType = CoinAcceptorType.Pelicano Then
                        If _PelicanoCoinAcceptor Is Nothing = False Then
                            If _PelicanoCoinAcceptor.enabled = True Then _PelicanoCoinAcceptor.enabled = False
                        End If
                    End If

                Catch ex As Exception
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Exception: " & ex.ToString)
                End Try
                _Enabled = False
                ' Guarded against a Nothing log, unlike the other log calls in this setter.
                If _Log Is Nothing = False Then _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Acceptors Disabled")
            End If
        End Set

    End Property

    ''' <summary>
    ''' MunzPrufer stack handler: maps five denominations from one cent to a hundred cents; any
    ''' other value is logged and no event is raised. Coins never add to _TotalTransaction, so the
    ''' deposit cap covers bills only.
    ''' </summary>
    Private Sub CoinAcceptorStacked(ByVal Denomination As libBookingKiosk.clHw200Coin.CoinDenominationsEnum)
        Const m_strProcedureName As String = "CoinAcceptorStackedHWI: "
        Dim Reject As Boolean = False
        Dim Amount As DepositAmountEnum
        Dim transactionId As Guid
        Try

            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName & Denomination.ToString)
            Select Case Denomination
                Case libBookingKiosk.clHw200Coin.CoinDenominationsEnum.OneCent
                    Amount = DepositAmountEnum.OneCent
                Case libBookingKiosk.clHw200Coin.CoinDenominationsEnum.FiveCent
                    Amount = DepositAmountEnum.FiveCent
                Case libBookingKiosk.clHw200Coin.CoinDenominationsEnum.TenCent
                    Amount = DepositAmountEnum.TenCent
                Case libBookingKiosk.clHw200Coin.CoinDenominationsEnum.TwentyFiveCent
                    Amount = DepositAmountEnum.TwentyFiveCent
                Case libBookingKiosk.clHw200Coin.CoinDenominationsEnum.HundredCent
                    Amount = DepositAmountEnum.HundredCent
                Case Else
                    Reject = True
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR CoinAcceptorStacked REJECT UNKNOWN COIN")
            End Select
            If Reject = False Then
                ' The journal entry is written before the event under the same Guid, so a deposit
                ' is recorded even if a subscriber throws; such an exception lands in the Catch
                ' below and is logged as a reject.
                transactionId = System.Guid.NewGuid()
                GlobalSettings.Journal.AddEntry(Amount, transactionId.ToString())
                RaiseEvent Stacked(Amount, transactionId)
            End If
        Catch ex As Exception
            Reject = True
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR CoinAcceptorStacked REJECT : " & ex.Message)
        End Try
        If Reject = True Then

        End If


    End Sub

    ''' <summary>
    ''' Same mapping and journal-then-event order for the hii driver, which additionally maps fifty
    ''' cents.
    ''' </summary>
    Private Sub MEICoinAcceptorStacked(ByVal Denomination As libBookingKiosk.hii.CoinDenominationsEnum)
        Const m_strProcedureName As String = "CoinAcceptorStackedMEI: "
        Dim Reject As Boolean = False
        Dim Amount As DepositAmountEnum
        Dim transactionId As Guid
        Try

            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName & Denomination.ToString)
            Select Case Denomination
                Case libBookingKiosk.hii.CoinDenominationsEnum.OneCent
                    Amount = DepositAmountEnum.OneCent

                Case libBookingKiosk.hii.CoinDenominationsEnum.FiveCent
                    Amount = DepositAmountEnum.FiveCent

                Case libBookingKiosk.hii.CoinDenominationsEnum.TenCent
                    Amount = DepositAmountEnum.TenCent

                Case libBookingKiosk.hii.CoinDenominationsEnum.TwentyFiveCent
                    Amount = DepositAmountEnum.TwentyFiveCent

                Case libBookingKiosk.hii.CoinDenominationsEnum.FiftyCent
                    Amount = DepositAmountEnum.FiftyCent

                Case libBookingKiosk.hii.CoinDenominationsEnum.HundredCent
                    Amount = DepositAmountEnum.HundredCent

                Case Else
                    Reject = True
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR CoinAcceptorStacked REJECT UNKNOWN COIN")
            End Select
            If Reject = False Then
                transactionId = System.Guid.NewGuid()
                GlobalSettings.Journal.AddEntry(Amount, transactionId.ToString())
                RaiseEvent Stacked(Amount, transactionId)
            End If

        Catch ex As Exception
            Reject = True
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR CoinAcceptorStacked REJECT : " & ex.Message)
        End Try
        If Reject = True Then

        End If

    End Sub

    ''' <summary>
    ''' CCT stack handler: an event whose EventCount and CoinNumber both equal the last pair seen is
    ''' dropped before mapping. Example: events (7, 3) then (7, 3) count one coin, while (7, 3) then
    ''' (8, 3) count two.
    ''' </summary>
    Private Sub MEICCTCoinAcceptorStacked(ByVal Denomination As libBookingKiosk.clCCTData.CCTMEICoins, ByVal EventCount As Integer, ByVal CoinNumber As Integer)
        Const m_strProcedureName As String = "CoinAcceptorStackedMEICCT: "
        Dim Reject As Boolean = False
        Dim Amount As DepositAmountEnum
        Dim transactionId As Guid
        Try

            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName & Denomination.ToString)
            ' Logs the handler count so a double subscription shows up next to any double-counted
            ' coin.
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "CoinAcceptorStackedHandlers: " & _MeiCCTCoinAcceptor.NumberofStackedEventHandlers)
            If _LastEventCount = EventCount And _LastCoinNumber = CoinNumber Then
                _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Duplicate event CoinAcceptorStackedMEICCT fired.  IGNORING: ")
                'this is a hack - one world built in 2008 loks like they just report back the coin stacked number and use that as the indicator for the next 
                'delivery.  Eventcount increments once per coin.  Anyway, as a result we get duplicated here.
                Exit Sub
            End If
            ' Recorded before mapping, so even an unknown coin becomes the reference for the next
            ' repeat check.
            _LastEventCount = EventCount
            _LastCoinNumber = CoinNumber
            Select Case Denomination
                Case libBookingKiosk.clCCTData.CCTMEICoins.OneCent
                    Amount = DepositAmountEnum.OneCent

                Case libBookingKiosk.clCCTData.CCTMEICoins.FiveCent
                    Amount = DepositAmountEnum.FiveCent

                Case libBookingKiosk.clCCTData.CCTMEICoins.TenCent
                    Amount = DepositAmountEnum.TenCent

                Case libBookingKiosk.clCCTData.CCTMEICoins.TwentyFiveCent
                    Amount = DepositAmountEnum.TwentyFiveCent

                Case libBookingKiosk.clCCTData.CCTMEICoins.FiftyCent
                    Amount = DepositAmountEnum.FiftyCent

                Case libBookingKiosk.clCCTData.CCTMEICoins.HundredCent
                    Amount = DepositAmountEnum.HundredCent

                Case Else
                    Reject = True
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR CoinAcceptorStacked REJECT UNKNOWN COIN")

            End Select
            If Reject = False Then
                transactionId = System.Guid.NewGuid()
                GlobalSettings.Journal.AddEntry(Amount, transactionId.ToString())
                RaiseEvent Stacked(Amount, transactionId)
            End If
        Catch ex As Exception
            Reject = True
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR CoinAcceptorStacked REJECT : " & ex.Message)
        End Try
        If Reject = True Then

        End If

    End Sub

    ''' <summary>
    ''' Reject starts True and only a known bill clears it, so every path that does not raise the
    ''' event ends with the 'may have been stacked' log below.
    ''' </summary>
    Private Sub BillAcceptorStacked(ByVal Denomination As libBookingKiosk.MEIBillAcceptor.MEI_Denominations)
        Const m_strProcedureName As String = "BillAcceptorStacked "
        Dim Reject As Boolean = True
        Dim Amount As DepositAmountEnum
        Dim transactionId As Guid
        ' Static keeps the time of the previous call on this instance; starting at a fixed past
        ' time makes the first bill pass the gap test.
        Static LastDepositTime As Long = CDate("1/1/2000").Ticks
        Dim TimeSinceLastDeposit As Long

        Try
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
            TimeSinceLastDeposit = System.DateTime.Now.Ticks - LastDepositTime

            ' A tick is 100 ns, so 2,000,000 ticks is 0.2 s: a bill of the same denomination
            ' within 0.2 s of the last call is dropped, while a different denomination always
            ' passes.
            If (TimeSinceLastDeposit > 2000000) Or Not (_LastDepositBill = Denomination) Then
                _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "BillAcceptorStacked: " & Denomination.ToString)
                _LastDepositBill = Denomination
                Select Case Denomination
                    Case libBookingKiosk.MEIBillAcceptor.MEI_Denominations.MARS_1_DOLLAR
                        ' Amounts are in hundredths of a dollar, the unit DisableDenominations
                        ' compares against the cap.
                        _TotalTransaction += 100
                        Amount = DepositAmountEnum.OneDollar
                        Reject = False


                    Case libBookingKiosk.MEIBillAcceptor.MEI_Denominations.MARS_2_DOLLARS
                        _TotalTransaction += 200
                        Amount = DepositAmountEnum.TwoDollar
                        Reject = False


                    Case libBookingKiosk.MEIBillAcceptor.MEI_Denominations.MARS_5_DOLLARS
                        _TotalTransaction += 500
                        Amount = DepositAmountEnum.FiveDollar
                        Reject = False


                    Case libBookingKiosk.MEIBillAcceptor.MEI_Denominations.MARS_10_DOLLARS
                        _TotalTransaction += 1000
                        Amount = DepositAmountEnum.TenDollar
                        Reject = False


                    Case libBookingKiosk.MEIBillAcceptor.MEI_Denominations.MARS_20_DOLLARS
                        _TotalTransaction += 2000
                        Amount = DepositAmountEnum.TwentyDollar
                        Reject = False


                    Case libBookingKiosk.MEIBillAcceptor.MEI_Denominations.MARS_50_DOLLARS
                        _TotalTransaction += 5000
                        Amount = DepositAmountEnum.FiftyDollar
                        Reject = False


                    Case libBookingKiosk.MEIBillAcceptor.MEI_Denominations.MARS_100_DOLLARS
                        _TotalTransaction += 10000
                        Amount = DepositAmountEnum.HundredDollar
                        Reject = False


                    Case Else
                        Reject = True
                        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR BillAcceptorStacked REJECT UNKNOWN BILL")
                End Select
            Else
                _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "AddDeposit ERROR : Bills Too Close")
            End If
            If Reject = False Then
                transactionId = System.Guid.NewGuid()
                GlobalSettings.Journal.AddEntry(Amount, transactionId.ToString())
                ' The narrowed denomination set is sent before subscribers run, using a total that
                ' already includes this bill.
                DisableDenominations()
                RaiseEvent Stacked(Amount, transactionId)
            End If
        Catch ex As Exception
            Reject = True
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR BillAcceptorStacked REJECT : " & ex.Message)
        End Try
        ' Updated on every call, including dropped ones, so close repeats keep being dropped: a
        ' five at 0 s, 0.15 s and 0.3 s counts once, since each gap from the previous call is 0.15
        ' s.
        LastDepositTime = System.DateTime.Now.Ticks
        If Reject = True Then
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR: " & Denomination.ToString & " May have been stacked and not counted!")
        End If
    End Sub

    ''' <summary>
    ''' Rejections, fraud reports and status messages from the hii driver are only logged; they do
    ''' not affect the found flag or the deposit total.
    ''' </summary>
    Private Sub MEIPaymentRejected(ByVal Reason As String)
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Mei coin REJECT : " & Reason)
    End Sub

    Private Sub MEIFraudAttempt(ByVal Reason As Byte)
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Mei coin Fraud : " & Reason.ToString)
    End Sub
    
    Private Sub MEIFlightDeckStatus(ByVal Reason As String)
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Mei coin Flight Deck : " & Reason)
    End Sub
    ''' <summary>
    ''' Marks the coin device lost without touching the driver; the next tick, 250 ms away, calls
    ''' MEI_HII_Coin_Init to reopen the configured port.
    ''' </summary>
    Private Sub MEIConnectionLost()
        _FoundCoinAcceptor = False

        _DetectionTimer.Interval = 250
    End Sub

    ''' <summary>
    ''' Same teardown as MEICCTCoinAcceptorFailed, applied to the Eagle driver and its three
    ''' handlers.
    ''' </summary>
    Private Sub EagleCoinAcceptorFailed()
        Const m_strProcedureName As String = "EagleCoinAcceptorFailed "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
        _EagleCoinAcceptor.Close()
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Coin Acceptor Failed!")
        Try
            RemoveHandler _EagleCoinAcceptor.Stacked, AddressOf EagleCoinAcceptorStacked
        Catch
        End Try
        Try
            RemoveHandler _EagleCoinAcceptor.Failed, AddressOf EagleCoinAcceptorFailed
        Catch
        End Try
        Try
            RemoveHandler _EagleCoinAcceptor.ReadTimeout, AddressOf EagleCoinAcceptorTimedOut
        Catch ex As Exception

        End Try

        _EagleCoinAcceptor = Nothing
        _EagleCoinAcceptor = New libBookingKiosk.clCCTEagleCoinAcceptor(_Log)
        _FoundCoinAcceptor = False
        _DetectionTimer.Interval = 250
    End Sub

    ''' <summary>
    ''' Same as MEICCTCoinAcceptorTimedOut: clears the repeat filter and schedules a disable of the
    ''' configured CCT driver in 250 ms.
    ''' </summary>
    Private Sub EagleCoinAcceptorTimedOut()
        Const m_strProcedureName As String = "EagleCoinAcceptor Timed Out "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
        _LastCoinNumber = -1
        _LastEventCount = -1
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Last coin counters have been reset.")
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Attempting to make the acceptor disabled")
        Try
            _CoinTimeoutTimer = New Timers.Timer(250)
            _CoinTimeoutTimer.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' OneCentA and OneCentB both map to one cent; the repeat filter and journal-then-event order
    ''' match the MEICCT handler.
    ''' </summary>
    Private Sub EagleCoinAcceptorStacked(ByVal Denomination As libBookingKiosk.clCCTEagleData.CCTEagleCoins, ByVal EventCount As Integer, ByVal CoinNumber As Integer)
        Const m_strProcedureName As String = "CoinAcceptorStackedEagle: "
        Dim Reject As Boolean = False
        Dim Amount As DepositAmountEnum
        Dim transactionId As Guid
        Try

            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName & Denomination.ToString)
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "CoinAcceptorStackedHandlers: " & _EagleCoinAcceptor.NumberofStackedEventHandlers)
            If _LastEventCount = EventCount And _LastCoinNumber = CoinNumber Then
                _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Duplicate event CoinAcceptorStackedEagle fired.  IGNORING: ")
                'this is a hack - one world built in 2008 loks like they just report back the coin stacked number and use that as the indicator for the next 
                'delivery.  Eventcount increments once per coin.  Anyway, as a result we get duplicated here.
                Exit Sub
            End If
            _LastEventCount = EventCount
            _LastCoinNumber = CoinNumber
            Select Case Denomination
                Case libBookingKiosk.clCCTEagleData.CCTEagleCoins.OneCentA
                    Amount = DepositAmountEnum.OneCent
                Case libBookingKiosk.clCCTEagleData.CCTEagleCoins.OneCentB
                    Amount = DepositAmountEnum.OneCent
                Case libBookingKiosk.clCCTEagleData.CCTEagleCoins.FiveCent
                    Amount = DepositAmountEnum.FiveCent
                Case libBookingKiosk.clCCTEagleData.CCTEagleCoins.TenCent
                    Amount = DepositAmountEnum.TenCent
                Case libBookingKiosk.clCCTEagleData.CCTEagleCoins.TwentyFiveCent
                    Amount = DepositAmountEnum.TwentyFiveCent
                Case libBookingKiosk.clCCTEagleData.CCTEagleCoins.FiftyCent
                    Amount = DepositAmountEnum.FiftyCent
                Case libBookingKiosk.clCCTEagleData.CCTEagleCoins.HundredCent
                    Amount = DepositAmountEnum.HundredCent
                Case Else
                    Reject = True
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR CoinAcceptorStacked REJECT UNKNOWN COIN")
            End Select
            If Reject = False Then
                transactionId = System.Guid.NewGuid()
                GlobalSettings.Journal.AddEntry(Amount, transactionId.ToString())
                RaiseEvent Stacked(Amount, transactionId)
            End If
        Catch ex As Exception
            Reject = True
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR CoinAcceptorStacked REJECT : " & ex.Message)
        End Try
        If Reject = True Then

        End If
    End Sub

    ''' <summary>
    ''' Same teardown as the other CCT failure handlers, also removing the HopperStopped handler
    ''' that only the Pelicano driver has.
    ''' </summary>
    Private Sub PelicanoCoinAcceptorFailed()
        Const m_strProcedureName As String = "PelicanoCoinAcceptorFailed "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
        _PelicanoCoinAcceptor.Close()
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Coin Acceptor Failed!")
        Try
            RemoveHandler _PelicanoCoinAcceptor.Stacked, AddressOf PelicanoCoinAcceptorStacked
        Catch
        End Try
        Try
            RemoveHandler _PelicanoCoinAcceptor.Failed, AddressOf PelicanoCoinAcceptorFailed
        Catch
        End Try
        Try
            RemoveHandler _PelicanoCoinAcceptor.ReadTimeout, AddressOf PelicanoCoinAcceptorTimedOut
        Catch ex As Exception
        End Try
        Try
            RemoveHandler _PelicanoCoinAcceptor.HopperStopped, AddressOf PelicanoCoinAcceptorHopperStopped
        Catch ex As Exception

        End Try

        _PelicanoCoinAcceptor = Nothing
        _PelicanoCoinAcceptor = New libBookingKiosk.clCCTPelicanoCoinAcceptor(_Log)
        _FoundCoinAcceptor = False
        _DetectionTimer.Interval = 250
    End Sub

    ''' <summary>
    ''' Only resets the repeat filter, without the delayed disable the timeout handlers schedule.
    ''' </summary>
    Private Sub PelicanoCoinAcceptorHopperStopped()
        Const m_strProcedureName As String = "PelicanoCoinAcceptor Hopper Stopped "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
        _LastCoinNumber = -1
        _LastEventCount = -1
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Last coin counters have been reset.")
    End Sub

    Private Sub PelicanoCoinAcceptorTimedOut()
        Const m_strProcedureName As String = "PelicanoCoinAcceptor Timed Out "
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName)
        _LastCoinNumber = -1
        _LastEventCount = -1
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Last coin counters have been reset.")
        _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Attempting to make the acceptor disabled")
        Try
            _CoinTimeoutTimer = New Timers.Timer(250)
            _CoinTimeoutTimer.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Two coin codes each map to one cent, five cents and a hundred cents, while ten, twenty-five
    ''' and fifty cents have one code each; the filter and event order match the other CCT handlers.
    ''' </summary>
    Private Sub PelicanoCoinAcceptorStacked(ByVal Denomination As libBookingKiosk.clCCTPelicanoData.CCTPelicanoCoins, ByVal EventCount As Integer, ByVal CoinNumber As Integer)
        Const m_strProcedureName As String = "CoinAcceptorStackedPelicano: "
        Dim Reject As Boolean = False
        Dim Amount As DepositAmountEnum
        Dim transactionId As Guid
        Try

            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, m_strProcedureName & Denomination.ToString)
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "CoinAcceptorStackedHandlers: " & _PelicanoCoinAcceptor.NumberofStackedEventHandlers)
            If _LastEventCount = EventCount And _LastCoinNumber = CoinNumber Then
                _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Duplicate event CoinAcceptorStackedPelicano fired.  IGNORING: ")
                'this is a hack - one world built in 2008 loks like they just report back the coin stacked number and use that as the indicator for the next 
                'delivery.  Eventcount increments once per coin.  Anyway, as a result we get duplicated here.
                Exit Sub
            End If
            _LastEventCount = EventCount
            _LastCoinNumber = CoinNumber
            Select Case Denomination
                Case libBookingKiosk.clCCTPelicanoData.CCTPelicanoCoins.OneCentA
                    Amount = DepositAmountEnum.OneCent
                Case libBookingKiosk.clCCTPelicanoData.CCTPelicanoCoins.OneCentB
                    Amount = DepositAmountEnum.OneCent
                Case libBookingKiosk.clCCTPelicanoData.CCTPelicanoCoins.FiveCentB
                    Amount = DepositAmountEnum.FiveCent
                Case libBookingKiosk.clCCTPelicanoData.CCTPelicanoCoins.FiveCentA
                    Amount = DepositAmountEnum.FiveCent
                Case libBookingKiosk.clCCTPelicanoData.CCTPelicanoCoins.TenCentA
                    Amount = DepositAmountEnum.TenCent
                Case libBookingKiosk.clCCTPelicanoData.CCTPelicanoCoins.TwentyFiveCentA
                    Amount = DepositAmountEnum.TwentyFiveCent
                Case libBookingKiosk.clCCTPelicanoData.CCTPelicanoCoins.FiftyCentA
                    Amount = DepositAmountEnum.FiftyCent
                Case libBookingKiosk.clCCTPelicanoData.CCTPelicanoCoins.HundredCentA
                    Amount = DepositAmountEnum.HundredCent
                Case libBookingKiosk.clCCTPelicanoData.CCTPelicanoCoins.HundredCentB
                    Amount = DepositAmountEnum.HundredCent
                Case Else
                    Reject = True
                    _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR CoinAcceptorStacked REJECT UNKNOWN COIN")
            End Select
            If Reject = False Then
                transactionId = System.Guid.NewGuid()
                GlobalSettings.Journal.AddEntry(Amount, transactionId.ToString())
                RaiseEvent Stacked(Amount, transactionId)
            End If
        Catch ex As Exception
            Reject = True
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "ERROR CoinAcceptorStacked REJECT : " & ex.Message)
        End Try
        If Reject = True Then

        End If
    End Sub


    ''' <summary>
    ''' item is the deposited denomination and ID is the Guid written to the journal with it, so
    ''' subscribers can match their records to journal entries.
    ''' </summary>
    Public Delegate Sub StackedEventHandler(ByVal item As DepositAmountEnum, ByVal ID As Guid)
    ''' <summary>
    ''' Raised synchronously inside the device handlers, so subscribers run on the thread the driver
    ''' raises its event on, and any exception they throw is caught and logged there.
    ''' </summary>
    Public Event Stacked As StackedEventHandler

    ''' <summary>
    ''' True once Shutdown has finished: either set directly when no bill acceptor was found, or by
    ''' Shutdown_Tick after disabling it.
    ''' </summary>
    Public ReadOnly Property IsShutdown() As Boolean
        Get
            Return _Shutdown
        End Get
    End Property

    ''' <summary>
    ''' Each flag is reset to True first, so a denomination refused earlier comes back after the
    ''' setter clears the total. With a cap of 2500 and 1000 taken, one through ten dollars fit
    ''' (1000 + 1000 = 2000) while twenty (3000), fifty and a hundred do not. Without a cap nothing
    ''' is sent.
    ''' </summary>
    Private Sub DisableDenominations()
        If _MaxDepositEnabled = True Then
            With _DenominationAcceptance
                .Accept1 = True
                .Accept2 = True
                .Accept5 = True
                .Accept10 = True
                .Accept20 = True
                .Accept50 = True
                .Accept100 = True
                If _TotalTransaction + 100 > _MaxDepositAmount Then .Accept1 = False
                If _TotalTransaction + 200 > _MaxDepositAmount Then .Accept2 = False
                If _TotalTransaction + 500 > _MaxDepositAmount Then .Accept5 = False
                If _TotalTransaction + 1000 > _MaxDepositAmount Then .Accept10 = False
                If _TotalTransaction + 2000 > _MaxDepositAmount Then .Accept20 = False
                If _TotalTransaction + 5000 > _MaxDepositAmount Then .Accept50 = False
                If _TotalTransaction + 10000 > _MaxDepositAmount Then .Accept100 = False
                _BillAcceptor.GetBillsToAccept(True, .Accept1, .Accept2, .Accept5, .Accept10, .Accept20, .Accept50, .Accept100)
            End With
        End If

    End Sub

    ''' <summary>
    ''' Disables the coin driver of the configured CCT type; if that throws, a fresh 250 ms timer is
    ''' started, so the disable is retried four times a second until it succeeds. For MunzPrufer and
    ''' MEI it does nothing.
    ''' </summary>
    Private Sub _CoinTimeoutTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles _CoinTimeoutTimer.Elapsed
        ' Stopped first so a slow disable does not overlap another tick of the same timer.
        _CoinTimeoutTimer.Stop()
        Try
            If _CoinType = CoinAcceptorType.MEICCT Then
                _MeiCCTCoinAcceptor.enabled = False
            ElseIf _CoinType = CoinAcceptorType.Eagle Then
                _EagleCoinAcceptor.enabled = False
            ElseIf _CoinType = CoinAcceptorType.Pelicano Then
                _PelicanoCoinAcceptor.enabled = False
            End If

        Catch ex As Exception
            _Log.AddEntry(libBookingKiosk.BookingLog.LogSource.AcceptorLog, "Coin acceptor not up yet.")
            _CoinTimeoutTimer = New Timers.Timer(250)
            _CoinTimeoutTimer.Start()
        End Try

    End Sub
End Class
