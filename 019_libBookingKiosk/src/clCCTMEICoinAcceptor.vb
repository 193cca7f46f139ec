' Drives a coin acceptor over a serial port with a timer-polled byte protocol. clCCTData owns all
' port traffic: every 200 ms it writes at most one queued command frame, then a fixed poll frame,
' then reads a reply whose checksum and event counter decide which Stacked events to raise.
' clCCTMEICoinAcceptor wraps it, queuing enable and disable frames and relaying its events. Init
' must run before enabled or Close reaches clCCTData, because only Init creates it. A second timer
' in the wrapper raises Failed once replies stop for more than 5 seconds.
Imports System.Text
Imports System.IO.Ports

Public Class clCCTData
    Enum CCTMEICoins
        OneCent = 1
        FiveCent = 2
        TenCent = 4
        FiftyCent = 5
        TwentyFiveCent = 6
        HundredCent = 7
    End Enum
    ''' <summary>
    ''' Synchronized because Enqueue can be called from any thread while the timer thread dequeues
    ''' in Send.
    ''' </summary>
    Private _SendQueue As Queue = Queue.Synchronized(New Queue())
    Private _port As SerialPort
    Private _Buffer As New Queue
    Private WithEvents _Read As New Timers.Timer
    ''' <summary>
    ''' Event counter from the last valid reply; new coins are found by comparing the next reply's
    ''' counter against it.
    ''' </summary>
    Private EventCounter As Int16 = 0
    Private _Sending As Boolean = False
    Private _Log As BookingLog
    ''' <summary>
    ''' Counts failed polls in a row; reset only once a full reply is buffered.
    ''' </summary>
    Private _Timeouts As Integer = 0
    Private _LastMessage As DateTime
    Private _Frame() As Byte
    Public ReadOnly Property LastMessage() As DateTime
        Get
            Return _LastMessage
        End Get
    End Property
    Public Sub New(ByVal port As SerialPort, ByVal log As BookingLog)
        _Log = log
        _port = port
        Dim reset() As Byte = {2, 0, 1, 1, 252}

        _port.DiscardInBuffer()
        _port.DiscardOutBuffer()
        ' The reset frame is only queued here; the first timer tick writes it through Send.
        Enqueue(reset)
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Coin acceptor Reset")
        System.Threading.Thread.Sleep(40) 'read reply
        _port.DiscardInBuffer()
        _port.DiscardOutBuffer()
        ' The handler disables the timer on entry and re-enables it on exit, so ticks never
        ' overlap.
        _Read.Interval = 200
        _Read.Enabled = True
        _LastMessage = DateTime.Now
    End Sub
    Public Sub Enqueue(ByVal data() As Byte)
        _SendQueue.Enqueue(data)
    End Sub
    Private Function AcceptorMessage(ByVal Buffer() As Byte) As String
        Dim s As New System.Text.StringBuilder

        For i = 0 To Buffer.Length - 1
            s.Append(Buffer(i) & " ")
        Next

        Return s.ToString
    End Function
    Public Sub Recive() Handles _Read.Elapsed
        'Read ack or return data
        _Read.Enabled = False
        Dim vrData(16) As Byte
        Dim i As Integer = 0
        Dim ChkSum As Integer = 0
        Dim s As String = ""
        Dim j As Integer = 4
        Try

            ' Any queued command goes out before the poll, one frame per tick.
            Send()
            Dim poll() As Byte = {2, 0, 1, 229, 24}

            _port.DiscardInBuffer()
            _port.DiscardOutBuffer()
            _port.Write(poll, 0, poll.GetLength(0))
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "wrote: 2, 0, 1, 229, 24")

            System.Threading.Thread.Sleep(35)
            Dim ReadTimeout As DateTime = System.DateTime.Now
            ' Ticks are 100 ns, so 5000000 ticks is 0.5 s; the thrown exception is caught below
            ' and counted in _Timeouts.
            While (_port.BytesToRead < 21)
                System.Threading.Thread.Sleep(10)
                If (System.DateTime.Now.Ticks - ReadTimeout.Ticks > 5000000) Then
                    RaiseEvent ReadTimeout()
                    Throw New Exception("Read Timeout")
                End If
            End While
            _Timeouts = 0
            ' These five bytes are consumed and then overwritten, since the loop below refills
            ' vrData from index 0.
            _port.Read(vrData, 0, 5)

            i = 0
            ' j starts at 4 and grows when byte 1 arrives: a length byte of 11 gives j = 4 + 11 +
            ' 1 = 16, so bytes 0 to 15 are read and summed; a valid frame sums to 0 mod 256.
            While i < j
                vrData(i) = CByte(_port.ReadByte())

                If i = 1 Then
                    j = j + vrData(i) + 1
                End If
                s = s & vrData(i)
                ChkSum = ChkSum + vrData(i)

                i += 1
            End While
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "read: " & AcceptorMessage(vrData))

            _LastMessage = DateTime.Now
        Catch ex As Exception
            _Timeouts += 1
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, ex.ToString)
        End Try
        ' j keeps its start value of 4 when the read failed early, so only a reply with a length
        ' byte of 11 or more takes this branch.
        If j > 15 Then
            _Buffer.Clear()

            'Valid Reply
            If vrData(2) = 2 And (ChkSum Mod 256) = 0 Then
                'Value Returned
                If vrData(4) <> EventCounter Then
                    Dim NewEvents As Int16
                    ' Counter wrapped: last 253 and new 2 give 255 - 253 + 2 = 4 new events.
                    If vrData(4) < EventCounter Then
                        NewEvents = 255 - EventCounter + vrData(4)
                    Else
                        NewEvents = vrData(4) - EventCounter
                    End If

                    ' Five or more new events are not reported, yet EventCounter still moves to
                    ' the new value.
                    If NewEvents < 5 Then
                        For c = 0 To NewEvents - 1
                            ' Event c's code sits at byte 5 + c * 2, so codes are at bytes 5, 7, 9
                            ' and 11.
                            Select Case vrData(5 + c * 2)

                                Case 0
                                    _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Rejected coin")
                                Case Else
                                    Dim Denomination As CCTMEICoins
                                    ' A code with no matching enum member still converts, and
                                    ' ToString then logs it as a number.
                                    Denomination = vrData(5 + c * 2)
                                    _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "stacked: " & Denomination.ToString)

                                    ' EventCounter still holds the previous value here, because it
                                    ' is updated only after the loop.
                                    RaiseEvent Stacked(Denomination, EventCounter, c)
                            End Select
                        Next
                    End If
                    EventCounter = vrData(4)
                End If


            End If

            _Read.Enabled = True
        Else
            ' The 26th failure in a row stops polling for good and raises Failed; nothing here
            ' restarts the timer.
            If _Timeouts > 25 Then
                _Read.Enabled = False
                RaiseEvent Failed()
            Else
                _Read.Enabled = True
            End If

        End If
    End Sub
    Private Sub Send()
        If (_SendQueue.Count > 0) Then

            _Frame = _SendQueue.Dequeue()

            _port.Write(_Frame, 0, _Frame.GetLength(0))
            System.Threading.Thread.Sleep(35) 'read reply

            ' The command's reply is discarded so it cannot be taken for the poll reply.
            _port.ReadExisting()
        End If
    End Sub

    ''' <summary>
    ''' Stops polling only; the port stays open.
    ''' </summary>
    Public Sub close()
        _Read.Enabled = False
    End Sub

    Public Event Stacked(ByVal Denomination As CCTMEICoins, ByVal EventCount As Integer, ByVal CoinNumber As Integer)
    Public Event Failed()

    Public Event ReadTimeout()
End Class

Public Class clCCTMEICoinAcceptor


    Private WithEvents _port As SerialPort
    Private _Init() As Byte = {2, 1, 228, 1, 23}
    Private _MasterEnable() As Byte = {2, 1, 1, 228, 1, 23}
    Private _MasterDisable() As Byte = {2, 1, 1, 228, 0, 24}
    Private _EnableAll() As Byte = {2, 2, 1, 231, 255, 255, 22}
    Private _DisableAll() As Byte = {2, 2, 1, 231, 0, 0, 20}
    Private _Enabled As Boolean = False
    Private _Log As BookingLog
    ''' <summary>
    ''' The 5000 ms interval matches the 5-second silence limit checked in MessageCheck_tick.
    ''' </summary>
    Private WithEvents _MessageCheck As New System.Timers.Timer(5000)
    Private WithEvents _SendRecive As clCCTData
    Private _CoinRunning As Boolean = False

    Public ReadOnly Property CoinRunning() As Boolean
        Get
            Return _CoinRunning
        End Get
    End Property
    Public Sub Close()
        _MessageCheck.Stop()
        ' Each step has its own Try so a failure in one, such as _SendRecive still Nothing before
        ' Init, does not skip closing the port.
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
    End Sub
    Public Sub Init(ByRef ComPort As SerialPort)
        Try


            _port = ComPort
            _port.Handshake = Handshake.None

            _SendRecive = New clCCTData(_port, _Log)
            ' Queued behind the reset frame, so it is written on the second poll tick.
            Send(_DisableAll)
            _MessageCheck.Start()
        Catch
            Throw
        End Try
    End Sub
    Public Property enabled() As Boolean
        Get
            Return _Enabled
        End Get
        Set(ByVal Value As Boolean)
            ' Every assignment queues a frame, even when the value is unchanged.
            _Enabled = Value
            If _Enabled Then
                Send(_EnableAll)
            Else
                Send(_DisableAll)
            End If
        End Set
    End Property

    Private Sub Send(ByVal data() As Byte)
        Dim s As New System.Text.StringBuilder

        For i = 0 To data.Length - 1
            s.Append(data(i) & " ")
        Next
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Send: " & s.ToString)
        _SendRecive.Enqueue(data)

    End Sub


    Public Event Stacked(ByVal Denomination As clCCTData.CCTMEICoins, ByVal EventCount As Integer, ByVal CoinNumber As Integer)
    Public Event Failed()

    Public Event ReadTimeout()

    Public ReadOnly Property NumberofStackedEventHandlers() As Integer
        Get
            ' StackedEvent is the delegate field VB generates for the Stacked event; it is Nothing
            ' until a handler is attached.
            If StackedEvent Is Nothing Then
                Return 0
            Else
                Return StackedEvent.GetInvocationList().Length
            End If
        End Get
    End Property

    Private Sub clCCTMEICoinAcceptor_Failed() Handles _SendRecive.Failed
        RaiseEvent Failed()
    End Sub

    Private Sub _SendRecive_ReadTimeout() Handles _SendRecive.ReadTimeout
        RaiseEvent ReadTimeout()
    End Sub

    Private Sub clCCTMEICoinAcceptor_Stacked(ByVal Denomination As clCCTData.CCTMEICoins, ByVal EventCount As Integer, ByVal CoinNumber As Integer) Handles _SendRecive.Stacked
        RaiseEvent Stacked(Denomination, EventCount, CoinNumber)
    End Sub
    Private Sub MessageCheck_tick() Handles _MessageCheck.Elapsed
        _MessageCheck.Stop()
        ' The timer is restarted only on success, so Failed fires once and checking stops.
        If (DateTime.Now - _SendRecive.LastMessage).TotalSeconds > 5 Then
            ' CoinRunning first becomes True only after a check passes, about 5 seconds after
            ' Init.
            _CoinRunning = False
            RaiseEvent Failed()
        Else
            _CoinRunning = True
            _MessageCheck.Start()
        End If
    End Sub
End Class
