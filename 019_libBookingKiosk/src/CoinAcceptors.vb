' Two serial coin-acceptor wrappers that build fixed command frames, log each one and queue it on
' a device data object (clCCTPelicanoData or clCCTEagleData), which talks to the port and raises
' coin and fault events that these classes re-raise unchanged. The constructor only prepares
' frames; Init creates the data object, so the enabled setter must not be used before Init. A
' five-second watchdog compares the data object's LastMessage with the current time to maintain
' CoinRunning and report silence as Failed.
Imports System.Timers
Imports System.Text
Imports System.IO.Ports
Public Class clCCTPelicanoCoinAcceptor

    Private WithEvents _port As SerialPort
    Private _Init() As Byte
    Private _MasterEnable() As Byte
    Private _MasterDisable() As Byte
    Private _TrashCycle() As Byte
    Private _Reset() As Byte
    Private _PerformSelfCheck() As Byte
    Private _SetSpeed() As Byte
    Private _EnableAll() As Byte
    Private _DisableAll() As Byte
    Private _Enabled As Boolean = False
    Private _Log As BookingLog
    ''' <summary>
    ''' Elapsed runs on a thread-pool thread, so Failed raised from the watchdog reaches handlers
    ''' off the caller's thread; the handler stops and restarts the timer to avoid overlapping
    ''' ticks.
    ''' </summary>
    Private WithEvents _MessageCheck As New Timers.Timer(5000)
    Private WithEvents _SendRecive As clCCTPelicanoData
    ''' <summary>
    ''' Stays False until the first watchdog tick, at least five seconds after Init, finds recent
    ''' traffic.
    ''' </summary>
    Private _CoinRunning As Boolean = False


    ReadOnly Property CoinRunning() As Boolean
        Get
            Return _CoinRunning
        End Get
    End Property

    ''' <summary>
    ''' The watchdog is stopped first so a tick cannot raise Failed during teardown. Each close is
    ''' wrapped separately so a failure in one does not skip the other, and calling this before Init
    ''' does not throw.
    ''' </summary>
    Public Sub Close()
        _MessageCheck.Stop()
        Try
            _SendRecive.close()
        Catch
        End Try
        Try
            _port.Close()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Frames are built once and queued as they stand; nothing here interprets their bytes.
    ''' </summary>
    Public Sub New(ByVal log As BookingLog)
        _Log = log
        _Init = New Byte() {&H2, &H1, &HE4, &H1, &H17}
        _MasterEnable = New Byte() {&H2, 1, 1, &HE4, &H1, &H17}
        _MasterDisable = New Byte() {&H2, 1, 1, &HE4, &H0, &H18}
        _TrashCycle = New Byte() {&H2, 1, 1, &HEF, &H1, &HC}
        _Reset = New Byte() {&H2, 0, 1, 1, &HFC}
        _PerformSelfCheck = New Byte() {&H2, 0, 1, &HE8, &H15}
        _SetSpeed = New Byte() {&H2, 1, 1, &HEF, &HA, 1, 2}
        _EnableAll = New Byte() {&H2, 2, 1, &HE7, &HFF, &HFF, &H16}
        _DisableAll = New Byte() {&H2, 2, 1, &HE7, &H0, &H0, &H14}
    End Sub

    ''' <summary>
    ''' Any exception closes the port and goes on to the caller, so the acceptor is not taken as
    ''' found.
    ''' </summary>
    Public Sub Init(ByRef ComPort As SerialPort, ByVal Enabled As Boolean)
        Try
            _port = ComPort
            _port.Handshake = System.IO.Ports.Handshake.None
            _SendRecive = New clCCTPelicanoData(_port, _Log)
            ' On enable, reset, master enable and enable-all are queued in that order before the
            ' data object is switched on. The disable path leaves out the trash cycle that the
            ' property setter adds.
            If Enabled Then
                _Enabled = True
                Send(_Reset)
                Send(_MasterEnable)
                Send(_EnableAll)
                _SendRecive.SetEnabled(True)
            Else
                _Enabled = False
                Send(_MasterDisable)

                Send(_DisableAll)
                _SendRecive.SetEnabled(False)
            End If
            ' The watchdog starts only after setup succeeded, so a failed Init never leaves a
            ' running timer.
            _MessageCheck.Start()
        Catch
            Close()
            Throw
        End Try
    End Sub

    Public Property enabled() As Boolean
        Get
            Return _Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Every assignment resends the full sequence, even when the value does not change.
            _Enabled = value
            If _Enabled Then
                Send(_Reset)
                Send(_MasterEnable)
                Send(_EnableAll)
                _SendRecive.SetEnabled(True)
            Else
                Send(_MasterDisable)
                Send(_DisableAll)
                _SendRecive.SetEnabled(False)
                ' The trash cycle is queued only when disabling, after acceptance has been
                ' switched off.
                Send(_TrashCycle)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Logs the frame as decimal bytes followed by spaces; {&amp;H2, 0, 1, 1, &amp;HFC} becomes
    ''' "Send: 2 0 1 1 252 ".
    ''' </summary>
    Private Sub Send(ByVal data() As Byte)
        Dim id As New StringBuilder
        For i As Integer = 0 To data.Length - 1
            id.Append(data(i) & " ")
        Next
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Send: " & id.ToString)

        _SendRecive.Enqueue(data)
    End Sub
    Public Event Stacked(ByVal Denomination As clCCTPelicanoData.CCTPelicanoCoins, ByVal EventCount As Integer, ByVal CoinNumber As Integer)
    Public Event Failed()
    Public Event ReadTimeout()
    Public Event HopperStopped()

    ''' <summary>
    ''' Reads the event field that VB generates for Stacked; it returns 0 when no handler is
    ''' attached.
    ''' </summary>
    ReadOnly Property NumberofStackedEventHandlers() As Integer
        Get
            If StackedEvent Is Nothing Then
                Return 0
            Else
                Return StackedEvent.GetInvocationList().Length
            End If
        End Get
    End Property

    ''' <summary>
    ''' These handlers only forward the data object's events, on whatever thread that object raises
    ''' them.
    ''' </summary>
    Private Sub clPelicanoCoinAcceptor_Failed() Handles _SendRecive.Failed
        RaiseEvent Failed()
    End Sub
    Private Sub _SendRecive_ReadTimeout() Handles _SendRecive.ReadTimeout
        RaiseEvent ReadTimeout()
    End Sub
    Private Sub _SendRecive_HopperStopped() Handles _SendRecive.HopperStopped
        RaiseEvent HopperStopped()
    End Sub
    Private Sub clCCTPelicanoCoinAcceptor_Stacked(ByVal Denomination As clCCTPelicanoData.CCTPelicanoCoins, ByVal EventCount As Integer, ByVal CoinNumber As Integer) Handles _SendRecive.Stacked
        RaiseEvent Stacked(Denomination, EventCount, CoinNumber)
    End Sub

    ''' <summary>
    ''' Example: a LastMessage 6 s old gives 6 &gt; 5, so CoinRunning becomes False, Failed is
    ''' raised, and the timer is left stopped; only a new Init restarts it. An age of exactly 5 s
    ''' still counts as running and rearms the check.
    ''' </summary>
    Private Sub MessageCheck_tick() Handles _MessageCheck.Elapsed
        _MessageCheck.Stop()
        If (Date.Now - _SendRecive.LastMessage).TotalSeconds > 5 Then
            _CoinRunning = False
            RaiseEvent Failed()
        Else
            _CoinRunning = True
            _MessageCheck.Start()
        End If
    End Sub

End Class

''' <summary>
''' Same structure as the Pelicano wrapper, but with a smaller command set and no HopperStopped
''' event.
''' </summary>
Public Class clCCTEagleCoinAcceptor

    Private WithEvents _port As SerialPort
    Private _Init() As Byte
    Private _MasterEnable() As Byte
    Private _MasterDisable() As Byte
    Private _EnableAll() As Byte
    Private _DisableAll() As Byte
    Private _Enabled As Boolean = False
    Private _Log As BookingLog
    Private WithEvents _MessageCheck As New Timers.Timer(5000)
    Private WithEvents _SendRecive As clCCTEagleData
    Private _CoinRunning As Boolean = False


    ReadOnly Property CoinRunning() As Boolean
        Get
            Return _CoinRunning
        End Get
    End Property

    Public Sub Close()
        _MessageCheck.Stop()
        Try
            _SendRecive.close()
        Catch
        End Try
        Try
            _port.Close()
        Catch
        End Try
    End Sub

    Public Sub New(ByVal log As BookingLog)
        _Log = log
        _Init = New Byte() {&H2, &H1, &HE4, &H1, &H17}
        _MasterEnable = New Byte() {&H2, 1, 1, &HE4, &H1, &H17}
        _MasterDisable = New Byte() {&H2, 1, 1, &HE4, &H0, &H18}
        _EnableAll = New Byte() {&H2, 2, 1, &HE7, &HFF, &HFF, &H16}
        _DisableAll = New Byte() {&H2, 2, 1, &HE7, &H0, &H0, &H14}
    End Sub

    ''' <summary>
    ''' Init only queues disable-all and does not touch _Enabled, so the device starts with
    ''' acceptance off. The caller turns it on through enabled.
    ''' </summary>
    Public Sub Init(ByRef ComPort As SerialPort)
        Try
            _port = ComPort
            _port.Handshake = System.IO.Ports.Handshake.None
            _SendRecive = New clCCTEagleData(_port, _Log)
            Send(_DisableAll)
            _MessageCheck.Start()
        Catch
            Close()
            Throw
        End Try
    End Sub

    Public Property enabled() As Boolean
        Get
            Return _Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Switching sends just the single enable-all or disable-all frame, with no reset or
            ' trash cycle.
            _Enabled = value
            If _Enabled Then
                Send(_EnableAll)
            Else
                Send(_DisableAll)
            End If
        End Set
    End Property

    Private Sub Send(ByVal data() As Byte)
        Dim id As New StringBuilder
        For i As Integer = 0 To data.Length - 1
            id.Append(data(i) & " ")
        Next
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Send: " & id.ToString)

        _SendRecive.Enqueue(data)
    End Sub
    Public Event Stacked(ByVal Denomination As clCCTEagleData.CCTEagleCoins, ByVal EventCount As Integer, ByVal CoinNumber As Integer)
    Public Event Failed()
    Public Event ReadTimeout()

    ReadOnly Property NumberofStackedEventHandlers() As Integer
        Get
            If StackedEvent Is Nothing Then
                Return 0
            Else
                Return StackedEvent.GetInvocationList().Length
            End If
        End Get
    End Property

    Private Sub clEagleCoinAcceptor_Failed() Handles _SendRecive.Failed
        RaiseEvent Failed()
    End Sub
    Private Sub _SendRecive_ReadTimeout() Handles _SendRecive.ReadTimeout
        RaiseEvent ReadTimeout()
    End Sub

    Private Sub clCCTEagleCoinAcceptor_Stacked(ByVal Denomination As clCCTEagleData.CCTEagleCoins, ByVal EventCount As Integer, ByVal CoinNumber As Integer) Handles _SendRecive.Stacked
        RaiseEvent Stacked(Denomination, EventCount, CoinNumber)
    End Sub

    ''' <summary>
    ''' Same watchdog rule as the Pelicano class: more than five seconds without a message raises
    ''' Failed once and stops checking.
    ''' </summary>
    Private Sub MessageCheck_tick() Handles _MessageCheck.Elapsed
        _MessageCheck.Stop()
        If (Date.Now - _SendRecive.LastMessage).TotalSeconds > 5 Then
            _CoinRunning = False
            RaiseEvent Failed()
        Else
            _CoinRunning = True
            _MessageCheck.Start()
        End If
    End Sub

End Class
