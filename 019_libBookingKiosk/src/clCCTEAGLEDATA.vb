' Drives a coin acceptor over a serial port by polling it from a 200 ms timer. The constructor
' queues a first frame. On each tick, Receive lets Send write one queued frame, then writes the
' poll frame, waits for the reply and parses it. New deposits are found by comparing the reply's
' event counter with the last one seen, and each accepted coin is reported through the Stacked
' event. Too many failed polls in a row stop the timer and raise Failed.
Imports System.IO.Ports
Imports System.Timers

Public Class clCCTEagleData
    ''' <summary>
    ''' The queue is synchronised because Enqueue may be called from other threads while the timer
    ''' thread dequeues in Send.
    ''' </summary>
    Private _SendQueue As Queue = Queue.Synchronized(New Queue())
    Private _port As SerialPort
    Private _Buffer As New Queue
    Private WithEvents _Read As New Timers.Timer

    ''' <summary>
    ''' This holds the last event counter seen from the device. It starts at 0 until a valid reply
    ''' updates it.
    ''' </summary>
    Private EventCounter As Short = 0

    Private _Sending As Boolean = False
    Private _Log As BookingLog
    Private _Timeouts As Integer = 0
    Private _LastMessage As DateTime
    Private _Frame() As Byte

    Public Enum CCTEagleCoins As Integer
        OneCentA = 1
        OneCentB = 2
        FiveCent = 3
        TenCent = 4
        FiftyCent = 5
        TwentyFiveCent = 6
        HundredCent = 7
    End Enum

    Public ReadOnly Property LastMessage As Date
        Get
            Return _LastMessage
        End Get
    End Property

    Public Sub New(ByVal port As SerialPort, ByVal log As BookingLog)
        _Log = log
        _port = port
        ' The frame is queued, not written directly, so it goes out through Send on the first
        ' timer tick.
        Dim buf() As Byte = {2, 0, 1, 1, 252}

        _port.DiscardInBuffer()
        _port.DiscardOutBuffer()
        Enqueue(buf)
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Coin acceptor Reset")

        System.Threading.Thread.Sleep(40)
        _port.DiscardInBuffer()
        _port.DiscardOutBuffer()
        _Read.Interval = 200
        _Read.Enabled = True
        _LastMessage = Date.Now
    End Sub

    Public Sub Enqueue(ByVal data As Byte())
        _SendQueue.Enqueue(data)
    End Sub

    Private Function AcceptorMessage(ByVal Buffer As Byte()) As String
        Dim s As New System.Text.StringBuilder
        For n As Integer = 0 To Buffer.Length - 1
            s.Append(CStr(Buffer(n)) + " ")
        Next
        Return s.ToString
    End Function

    Public Sub Receive() Handles _Read.Elapsed
        ' The timer is switched off on entry and switched back on at the end, except after
        ' repeated failure, so a new tick does not start while this one is using the port.
        _Read.Enabled = False
        Dim Buffer(16) As Byte
        Dim n As Integer = 0
        Dim checksum As New Integer
        Dim f As String = ""
        ' The length starts at 4 and grows once byte 1 is read. If reading never gets that far it
        ' stays at 4, and the check after the Try then counts the poll as failed.
        Dim expectedFrameLength As Integer = 4
        Try
            Send()
            Dim Poll() As Byte = {2, 0, 1, &HE5, 24}

            _port.DiscardInBuffer()
            _port.DiscardOutBuffer()
            _port.Write(Poll, 0, Poll.GetLength(0))
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "wrote: 2, 0, 1, 229, 24")
            System.Threading.Thread.Sleep(35)
            Dim startWait As DateTime = DateTime.Now
            ' 21 bytes cover the five bytes skipped below plus a 16-byte reply. 5,000,000 ticks of
            ' 100 ns give a limit of 0.5 s.
            While _port.BytesToRead < 21
                System.Threading.Thread.Sleep(10)

                If DateTime.Now.Ticks - startWait.Ticks > 5000000 Then
                    RaiseEvent ReadTimeout()
                    Throw New Exception("Read Timeout")
                End If
            End While
            _Timeouts = 0
            ' This consumes the first five waiting bytes, as many as the poll frame just written.
            ' The loop then reads the reply byte by byte and writes over them in Buffer.
            _port.Read(Buffer, 0, 5)
            n = 0
            While n < expectedFrameLength
                Buffer(n) = _port.ReadByte()
                ' A byte 1 of 11 makes the frame 4 + 11 + 1 = 16 bytes long, which is enough to
                ' pass the length check below.
                If n = 1 Then expectedFrameLength += Buffer(n) + 1
                f += CStr(Buffer(n))
                checksum += Buffer(n)
                n += 1
            End While
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "read: " + AcceptorMessage(Buffer))

            _LastMessage = Date.Now

        Catch ex As Exception
            _Timeouts += 1
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, ex.ToString)
        End Try
        If expectedFrameLength > 15 Then
            _Buffer.Clear()
            ' Only a frame whose byte 2 equals 2 and whose bytes sum to a multiple of 256 is
            ' parsed. Byte 4 carries the device's event counter.
            If Buffer(2) = 2 And checksum Mod 256 = 0 Then
                If Buffer(4) <> EventCounter Then
                    Dim numDeposits As Int16
                    ' This handles the counter wrapping round: with a stored 253 and a new value
                    ' of 2, 255 - 253 + 2 gives 4 new events.
                    If Buffer(4) < EventCounter Then
                        numDeposits = 255 - EventCounter + Buffer(4)
                    Else
                        numDeposits = Buffer(4) - EventCounter
                    End If
                    ' A jump of five or more reports no coins, but the counter is still moved
                    ' forward, so those events are not counted later.
                    If numDeposits < 5 Then
                        For n = 0 To numDeposits - 1
                            ' Events come in pairs starting at byte 5, so offsets 5, 7, 9 and 11
                            ' hold the coin value, and 0 there is logged as a rejected coin.
                            Dim coin As Byte = Buffer(5 + (n * 2))
                            If coin > 0 Then
                                Dim SCoin As CCTEagleCoins = coin
                                _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "stacked: " + SCoin.ToString)
                                ' EventCounter still holds the previous value here, and n gives
                                ' the coin's position among the new events.
                                RaiseEvent Stacked(SCoin, EventCounter, n)
                            Else
                                _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Rejected coin")
                            End If
                        Next
                    End If
                    EventCounter = Buffer(4)
                End If
            End If
            _Read.Enabled = True
        Else
            ' _Timeouts is reset only after a successful wait, so more than 25 failed polls in a
            ' row leave the timer off for good.
            If _Timeouts > 25 Then
                _Read.Enabled = False
                RaiseEvent Failed()
            Else
                _Read.Enabled = True
            End If
        End If

    End Sub

    Private Sub Send()
        If _SendQueue.Count > 0 Then
            _Frame = _SendQueue.Dequeue
            _port.Write(_Frame, 0, _Frame.GetLength(0))
            System.Threading.Thread.Sleep(35)
            ' The reply to a queued frame is read and thrown away after a 35 ms pause, so it is
            ' not taken for the poll reply.
            _port.ReadExisting()
        End If
    End Sub

    Public Sub close()
        ' This only stops polling and leaves the serial port open.
        _Read.Enabled = False
    End Sub

    Public Event Stacked(ByVal Denomination As CCTEagleCoins, ByVal EventCount As Integer, ByVal CoinNumber As Integer)
    Public Event Failed()
    Public Event ReadTimeout()
End Class
