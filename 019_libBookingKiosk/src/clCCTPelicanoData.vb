' Polls a coin acceptor over a serial port from a 200 ms timer, turning its replies into Stacked
' events and driving a hopper from its sensor status. Each tick in Receive first writes any frames
' queued through Enqueue, then asks for coin events, and, after SetEnabled(True), reads the sensor
' byte and starts or stops the hopper. The request methods share one pattern: clear both port
' buffers, write a frame, sleep 35 ms, wait up to 0.5 s more for a byte, then read a reply frame.
' Failures bump the shared _Timeouts count, which decides whether the timer is turned back on or
' Failed is raised.
Imports System
Imports System.IO.Ports
Imports System.Timers
Imports System.Collections

Public Class clCCTPelicanoData


    ''' <summary>
    ''' Frames from Enqueue wait here until the next tick's Send. The synchronized wrapper lets
    ''' callers on other threads add frames while the timer thread removes them.
    ''' </summary>
    Dim _SendQueue As Queue = Queue.Synchronized(New Queue())
    Dim _port As SerialPort
    Dim _Buffer As New Queue
    ''' <summary>
    ''' Drives all polling. Its Enabled flag is the continue-or-stop decision: if it is still False
    ''' when a tick ends, nothing in this class turns it on again.
    ''' </summary>
    WithEvents _Read As New Timers.Timer
    ''' <summary>
    ''' Last event counter seen from the acceptor in ReadCoin. It starts at 0, so the first reply
    ''' after reset counts events from 0.
    ''' </summary>
    Private EventCounter As Short = 0
    Dim _Sending As Boolean = False
    Dim _Log As BookingLog
    ''' <summary>
    ''' Count of consecutive failed exchanges. Each request method resets it to 0 once a reply byte
    ''' arrives, and a value above 25 leads to Failed.
    ''' </summary>
    Dim _Timeouts As Integer = 0
    Dim _LastMessage As DateTime
    ''' <summary>
    ''' Time the sensor status last showed a coin in the hopper. Receive stops the hopper once this
    ''' is more than three seconds old.
    ''' </summary>
    Dim _LastTimeCoinInHopper As DateTime
    Dim _LastTrashDoorAttempt As DateTime
    Private _enabled As Boolean = False
    Private _AcceptorStatus As AcceptorStatus
    Private _Frame As Byte()
    ''' <summary>
    ''' Held for the whole tick, so the request methods called from Receive never mix their traffic
    ''' with another tick's.
    ''' </summary>
    Private ReadOnly _ReceiveLock As New Object
    ''' <summary>
    ''' Set at construction and whenever a request method has read its reply. Frames written by Send
    ''' do not update it.
    ''' </summary>
    Public ReadOnly Property LastMessage() As DateTime
        Get
            Return _LastMessage
        End Get
    End Property
    ''' <summary>
    ''' Gates only the sensor and hopper part of each tick. Coin events are read and Stacked is
    ''' raised whether or not this is set.
    ''' </summary>
    Public Sub SetEnabled(value As Boolean)
        _enabled = value
    End Sub
    ''' <summary>
    ''' ReadCoin casts raw event bytes to these values 1 to 9. A byte outside that range still
    ''' converts, and its ToString is then the number.
    ''' </summary>
    Public Enum CCTPelicanoCoins
        OneCentA = 1
        OneCentB
        FiveCentA
        TenCentA
        TwentyFiveCentA
        FiftyCentA
        HundredCentA
        FiveCentB
        HundredCentB
    End Enum

    ''' <summary>
    ''' Holds the low four bits of the status byte read by GetSensorStatuses.
    ''' </summary>
    Private Structure AcceptorStatus
        Dim IsCoinInHopper As Boolean
        Dim IsTrashDoorOpen As Boolean
        Dim IsLowerSensorBlocked As Boolean
        Dim IsUpperSensorBlocked As Boolean
        ''' <summary>
        ''' BitArray built from a byte puts the least significant bit at index 0, so a status byte
        ''' of 5 sets IsCoinInHopper and IsLowerSensorBlocked. An empty array, as returned on any
        ''' failure, leaves the previous values in place.
        ''' </summary>
        Sub SetStatus(ByVal bitmask As BitArray)
            If bitmask.Count > 0 Then
                IsCoinInHopper = bitmask(0)
                IsTrashDoorOpen = bitmask(1)
                IsLowerSensorBlocked = bitmask(2)
                IsUpperSensorBlocked = bitmask(3)
            End If
        End Sub

    End Structure

    ''' <summary>
    ''' EventCount is the counter value before the batch being reported, and CoinNumber is the
    ''' coin's position within that batch, starting at 0.
    ''' </summary>
    Public Event Stacked(Denomination As CCTPelicanoCoins, EventCount As Integer, CoinNumber As Integer)
    ''' <summary>
    ''' Raised once more than 25 consecutive exchanges have failed. The timer is then left off.
    ''' </summary>
    Public Event Failed()
    Public Event ReadTimeout()
    Public Event HopperStopped()

    ''' <summary>
    ''' The port must already be open, since it is cleared here. The reset frame is only queued, so
    ''' Send writes it on the first tick, 200 ms later.
    ''' </summary>
    Public Sub New(ByVal port As SerialPort, ByVal log As BookingLog)
        _Log = log
        _port = port
        ' Frames end with a byte that makes the sum of all bytes a multiple of 256, here
        ' 2+0+1+1+252 = 256. Replies are checked against the same rule.
        Dim data As Byte() = {2, 0, 1, 1, 252}

        _port.DiscardInBuffer()
        _port.DiscardOutBuffer()

        ' send reset
        Me.Enqueue(data)
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Coin acceptor Reset")

        System.Threading.Thread.Sleep(40)
        _port.DiscardInBuffer()
        _port.DiscardOutBuffer()
        _Read.Interval = 200
        _Read.Enabled = True
        _LastMessage = DateTime.Now
        _LastTimeCoinInHopper = DateTime.Now

    End Sub

    ''' <summary>
    ''' Frames are written in the order queued, with a 35 ms pause after each and the reply
    ''' discarded.
    ''' </summary>
    Public Sub Enqueue(ByVal data As Byte())
        _SendQueue.Enqueue(data)
    End Sub

    ''' <summary>
    ''' Renders bytes as decimal values, each followed by a space, so {2, 0, 1} becomes "2 0 1 ".
    ''' Callers pass the whole 17-byte reply buffer, so unused trailing zeros appear in the log.
    ''' </summary>
    Private Function AcceptorMessage(ByVal Buffer As Byte()) As String
        Dim logmsg As New System.Text.StringBuilder
        For x As Integer = 0 To Buffer.Length - 1
            logmsg.Append(CStr(Buffer(x)) & " ")
        Next
        Return logmsg.ToString()
    End Function
    ''' <summary>
    ''' Runs on a thread-pool thread, since no SynchronizingObject is set, so Stacked, Failed,
    ''' ReadTimeout and HopperStopped also reach handlers off the UI thread. A tick that starts
    ''' while another is still running returns at once, so ticks cannot overlap. The timer is
    ''' turned off at the start of a tick and runs again where a called method or the error
    ''' handler sets _Read.Enabled back to True.
    ''' </summary>
    Public Sub Receive() Handles _Read.Elapsed
        If Not System.Threading.Monitor.TryEnter(_ReceiveLock) Then Return
        _Read.Enabled = False
        Dim Buffer(16) As Byte, length As Integer = 0, checksum As Integer = 0, Response As String = "", x As Integer = 4

        Try
            ' Queued frames go out before any poll, so a frame queued during one tick is written
            ' at the start of the next.
            Send()
            ' Coin events are read on every tick. An exception here skips the sensor and hopper
            ' steps for this tick.
            ReadCoin()
            If _enabled = True Then

                ' A failed status read returns an empty BitArray, so the hopper decision below
                ' uses the previous status.
                _AcceptorStatus.SetStatus(Me.GetSensorStatuses())
                If _AcceptorStatus.IsCoinInHopper Then
                    Me._LastTimeCoinInHopper = DateTime.Now
                    ' The start command is sent again on each tick while a coin is reported.
                    Me.StartHopper()
                Else
                    ' VB And does not short-circuit, so IsHopperRunning queries the device on
                    ' every tick with no coin, even within the first three seconds. Example: with
                    ' a coin last seen at t = 0 s, at t = 3.2 s the time test is true and a
                    ' running hopper is stopped.
                    If ((Me.NoCoinForSeconds(3) And Me.IsHopperRunning) = True) Then
                        Me.StopHopper()
                    End If
                End If
            End If
        Catch ex As Exception
            ' Exceptions from any step end up here, including the timeouts thrown by the request
            ' methods and errors from StartHopper or StopHopper.
            _Timeouts += 1
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, ex.ToString)
            If _Timeouts > 25 Then
                RaiseEvent Failed()
            Else
                _Read.Enabled = True
            End If
        Finally
            System.Threading.Monitor.Exit(_ReceiveLock)
        End Try
    End Sub
    ''' <summary>
    ''' True only when strictly more than the given number of seconds has passed since a coin was
    ''' last seen.
    ''' </summary>
    Private Function NoCoinForSeconds(ByVal seconds As Integer) As Boolean
        If DateTime.Now.CompareTo(_LastTimeCoinInHopper.AddSeconds(seconds)) > 0 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns the status byte as eight bits when the reply carries exactly one data byte and
    ''' passes the checks. Any other outcome returns an empty BitArray.
    ''' </summary>
    Private Function GetSensorStatuses() As BitArray
        Dim Buffer(16) As Byte, length As Integer = 0, checksum As Integer = 0, Response As String = "", x As Integer = 4
        Try
            Dim data As Byte() = {2, 0, 1, 236, 17}
            _port.DiscardInBuffer()
            _port.DiscardOutBuffer()
            _port.Write(data, 0, data.GetLength(0))
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Acceptor Status Request")
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "wrote: " & Me.AcceptorMessage(data))
            System.Threading.Thread.Sleep(35)
            Dim Start As DateTime = DateTime.Now
            Do While _port.BytesToRead < 1

                System.Threading.Thread.Sleep(10)
                ' A tick is 100 ns, so 50000000 / 10 = 5,000,000 ticks is 0.5 s, on top of the 35
                ' ms sleep before the loop.
                If DateTime.Now.Ticks - Start.Ticks > 50000000 / 10 Then
                    RaiseEvent ReadTimeout()
                    Throw New Exception("Read Timeout GetSensorStatuses " & _port.BytesToRead)
                End If
            Loop

            ' Once the first byte arrives the failure count restarts, even if the rest of the
            ' reply turns out bad.
            _Timeouts = 0
            ' This Read takes up to five bytes, and the loop then overwrites the buffer from index
            ' 0, so the parsed reply is made of the bytes that follow them.
            _port.Read(Buffer, 0, 5)
            ' The reply length grows once byte 1, the data count, arrives. x starts at 4, and a
            ' count of 1 makes it 4 + 2 = 6, so bytes 0 to 5 are read, with the data at index 4
            ' and the checksum at index 5.
            While length < x

                Buffer(length) = _port.ReadByte()

                If length = 1 Then x += (Buffer(length) + 1)

                Response = Response & Buffer(length)

                checksum += Buffer(length)
                length += 1
            End While
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Acceptor Status Response")

            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "read: " & Me.AcceptorMessage(Buffer))
            _LastMessage = DateTime.Now

        Catch ex As Exception
            _Timeouts += 1

            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, ex.ToString)

        End Try
        ' x stays 4 if an exception hit before byte 1 was read, so this test also catches
        ' failures. Only a one-data-byte reply reaches the check below.
        If x = 6 Then
            _Buffer.Clear()
            _Read.Enabled = True
            ' Byte 2 must be 2 and the byte sum a multiple of 256. The length test fails if the
            ' reply ended early through an exception.
            If Buffer(2) = 2 And checksum Mod 256 = 0 And length = x Then
                Dim temp As New BitArray(New Byte() {Buffer(4)})
                Return temp
            End If
            Return New BitArray(0)
        Else

            If _Timeouts > 25 Then
                _Read.Enabled = False

                RaiseEvent Failed()
                Return New BitArray(0)
            Else

                _Read.Enabled = True
                Return New BitArray(0)
            End If
        End If
    End Function
    ''' <summary>
    ''' Sends the start frame and logs the reply without checking it. A timeout throws straight to
    ''' Receive.
    ''' </summary>
    Private Sub StartHopper()
        Dim Buffer(16) As Byte, length As Integer = 0, checksum As Integer = 0, Response As String = "", x As Integer = 4

        Dim data As Byte() = {2, 1, 1, 228, 1, 23} ' turn on
        _port.DiscardInBuffer()
        _port.DiscardOutBuffer()
        _port.Write(data, 0, data.GetLength(0))
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Start Hopper Request")
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "wrote: " & Me.AcceptorMessage(data))
        System.Threading.Thread.Sleep(35)
        Dim Start As DateTime = DateTime.Now
        Do While _port.BytesToRead < 1
            System.Threading.Thread.Sleep(10)

            ' 5,000,000 ticks is the same 0.5 s limit as 50000000 / 10 in the query methods.
            If DateTime.Now.Ticks - Start.Ticks > 5000000 Then
                RaiseEvent ReadTimeout()
                Throw New Exception("Read Timeout Start Hopper" & _port.BytesToRead)
            End If

        Loop

        _Timeouts = 0
        _port.Read(Buffer, 0, 5)
        ' The For limit is fixed when the loop starts, so changing x inside does not lengthen it.
        ' Exactly four bytes are read here, unlike the While loops in the query methods.
        For I = 0 To x - 1

            Buffer(length) = _port.ReadByte()
            If length = 1 Then x = x + (Buffer(length) + 1)
            Response = Response & Buffer(length)

            checksum += Buffer(length)
            length += 1
        Next
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Start Hopper Response")

        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "read: " & Me.AcceptorMessage(Buffer))
        _LastMessage = DateTime.Now

    End Sub
    ''' <summary>
    ''' True only for a valid one-data-byte reply whose data byte is 1. Every failure or other value
    ''' gives False.
    ''' </summary>
    Private Function IsHopperRunning() As Boolean
        Dim Buffer(16) As Byte, length As Integer = 0, checksum As Integer = 0, Response As String = "", x As Integer = 4
        Try
            Dim data As Byte() = {2, 0, 1, 227, 26}
            _port.DiscardInBuffer()
            _port.DiscardOutBuffer()
            _port.Write(data, 0, data.GetLength(0))
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "IsHopperRunning")
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "wrote: " & Me.AcceptorMessage(data))
            System.Threading.Thread.Sleep(35)
            Dim Start As DateTime = DateTime.Now
            Do While _port.BytesToRead < 1

                System.Threading.Thread.Sleep(10)
                If DateTime.Now.Ticks - Start.Ticks > 50000000 / 10 Then
                    RaiseEvent ReadTimeout()
                    Throw New Exception("Read Timeout IsHopperRunning" & _port.BytesToRead)
                End If
            Loop

            _Timeouts = 0
            _port.Read(Buffer, 0, 5)
            While length < x

                Buffer(length) = _port.ReadByte()

                If length = 1 Then x += (Buffer(length) + 1)

                Response = Response & Buffer(length)

                checksum += Buffer(length)
                length += 1
            End While
            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "IsHopperRunning Response")

            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "read: " & Me.AcceptorMessage(Buffer))
            _LastMessage = DateTime.Now

        Catch ex As Exception
            _Timeouts += 1

            _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, ex.ToString)

        End Try

        ' As in GetSensorStatuses, x stays 4 after an early exception, so failures take the else
        ' branch.
        If x = 6 Then
            _Buffer.Clear()
            _Read.Enabled = True
            If Buffer(2) = 2 And checksum Mod 256 = 0 And length = x Then
                If Buffer(4) = 1 Then
                    Return True
                End If
            End If
            Return False
        Else

            If _Timeouts > 25 Then
                _Read.Enabled = False
                RaiseEvent Failed()
                Return False
            Else
                _Read.Enabled = True
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Unlike StartHopper, this raises HopperStopped once the reply bytes are read. A timeout
    ''' throws before the event is raised.
    ''' </summary>
    Private Sub StopHopper()
        Dim Buffer(16) As Byte, length As Integer = 0, checksum As Integer = 0, Response As String = "", x As Integer = 4

        Dim data As Byte() = {2, 1, 1, 228, 0, 24}
        _port.DiscardInBuffer()
        _port.DiscardOutBuffer()
        _port.Write(data, 0, data.GetLength(0))
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Stop Hopper Request")
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "wrote: " & Me.AcceptorMessage(data))
        System.Threading.Thread.Sleep(35)
        Dim Start As DateTime = DateTime.Now
        Do While _port.BytesToRead < 1
            System.Threading.Thread.Sleep(10)

            If DateTime.Now.Ticks - Start.Ticks > 5000000 Then
                RaiseEvent ReadTimeout()
                Throw New Exception("Read Timeout Stop Hopper" & _port.BytesToRead)
            End If

        Loop

        _Timeouts = 0
        _port.Read(Buffer, 0, 5)
        For I = 0 To x - 1

            Buffer(length) = _port.ReadByte()
            If length = 1 Then x = x + (Buffer(length) + 1)
            Response = Response & Buffer(length)

            checksum += Buffer(length)
            length += 1
        Next
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Stop Hopper Response")

        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "read: " & Me.AcceptorMessage(Buffer))
        _LastMessage = DateTime.Now
        RaiseEvent HopperStopped()
    End Sub
    ''' <summary>
    ''' Reads the acceptor's event counter and event bytes and raises Stacked for each new nonzero
    ''' event. There is no Try here, so timeouts and read errors go to Receive's handler.
    ''' </summary>
    Private Sub ReadCoin()
        Dim Buffer(16) As Byte, length As Integer = 0, checksum As Integer = 0, Response As String = "", x As Integer = 4
        Dim data As Byte() = {2, 0, 1, 229, 24}
        _port.DiscardInBuffer()
        _port.DiscardOutBuffer()
        _port.Write(data, 0, data.GetLength(0))
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "ReadCoin")

        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "wrote: " & Me.AcceptorMessage(data))
        System.Threading.Thread.Sleep(35)
        Dim Start As DateTime = DateTime.Now
        Do While _port.BytesToRead < 1

            System.Threading.Thread.Sleep(10)
            If DateTime.Now.Ticks - Start.Ticks > 5000000 Then
                RaiseEvent ReadTimeout()
                Throw New Exception("Read Timeout ReadCoin" & _port.BytesToRead)
            End If
        Loop

        _Timeouts = 0
        _port.Read(Buffer, 0, 5)

        ' Buffer has 17 slots, so a data count above 12 (x above 17) indexes past the end and
        ' throws.
        While length < x

            Buffer(length) = _port.ReadByte()

            If length = 1 Then x = x + (Buffer(length) + 1)

            Response = Response & Buffer(length)

            checksum += Buffer(length)
            length += 1
        End While

        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "ReadCoin Response")
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "read: " & Me.AcceptorMessage(Buffer))
        _LastMessage = DateTime.Now

        ' Only replies with at least 11 data bytes (x = 5 + count > 15) are parsed. Index 4 holds
        ' the counter, and the event pairs start at index 5, with only the first byte of each pair
        ' used.
        If x > 15 Then
            _Buffer.Clear()
            If Buffer(2) = 2 And checksum Mod 256 = 0 Then
                If Not EventCounter = Buffer(4) Then
                    Dim Caught As Short

                    ' The counter wraps: going from 254 to 2 gives 255 - 254 + 2 = 3 events, and
                    ' going from 3 to 5 gives 2.
                    If Buffer(4) < EventCounter Then
                        Caught = 255 - EventCounter + Buffer(4)
                    Else
                        Caught = Buffer(4) - EventCounter
                    End If

                    ' Five or more new events are not reported, but the counter below still
                    ' advances, so those coins raise no Stacked event.
                    If Caught < 5 Then

                        For I = 0 To Caught - 1


                            Dim b As Byte = Buffer(5 + I * 2)


                            If b > 0 Then
                                Dim bStacked As CCTPelicanoCoins = CType(b, CCTPelicanoCoins)
                                _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "stacked: " & bStacked.ToString)
                                ' EventCounter still holds the previous counter here, because it
                                ' is updated only after the loop.
                                RaiseEvent Stacked(bStacked, EventCounter, I)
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
            If _Timeouts > 25 Then
                _Read.Enabled = False
                RaiseEvent Failed()
            Else
                _Read.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends the frame, reads four reply bytes without checks, then blocks the calling thread for 3
    ''' s before updating LastMessage.
    ''' </summary>
    Private Sub TrashCycle()
        Dim Buffer(16) As Byte, length As Integer = 0, checksum As Integer = 0, Response As String = "", x As Integer = 4

        Dim data As Byte() = {2, 1, 1, 239, 1, 12} ' turn on
        _port.DiscardInBuffer()
        _port.DiscardOutBuffer()
        _port.Write(data, 0, data.GetLength(0))
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Trash Cycle Request")
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "wrote: " & Me.AcceptorMessage(data))
        System.Threading.Thread.Sleep(35)
        Dim Start As DateTime = DateTime.Now
        Do While _port.BytesToRead < 1
            System.Threading.Thread.Sleep(10)

            If DateTime.Now.Ticks - Start.Ticks > 5000000 Then
                RaiseEvent ReadTimeout()
                Throw New Exception("Read Timeout TrashCycle" & _port.BytesToRead)
            End If

        Loop

        _Timeouts = 0
        _port.Read(Buffer, 0, 5)
        For I = 0 To x - 1

            Buffer(length) = _port.ReadByte()
            If length = 1 Then x = x + (Buffer(length) + 1)
            Response = Response & Buffer(length)

            checksum += Buffer(length)
            length += 1
        Next
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Trash Cycle Response")

        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "read: " & Me.AcceptorMessage(Buffer))
        System.Threading.Thread.Sleep(3000)


        _LastMessage = DateTime.Now

    End Sub

    ''' <summary>
    ''' Uses the same exchange as StartHopper but with a five-byte request. The reply is logged and
    ''' not interpreted.
    ''' </summary>
    Private Sub PerformSelfCheck()
        Dim Buffer(16) As Byte, length As Integer = 0, checksum As Integer = 0, Response As String = "", x As Integer = 4

        Dim data As Byte() = {2, 0, 1, 232, 21}
        _port.DiscardInBuffer()
        _port.DiscardOutBuffer()
        _port.Write(data, 0, data.GetLength(0))
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "PerformSelfCheck Request")

        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "wrote: " & Me.AcceptorMessage(data))
        System.Threading.Thread.Sleep(35)
        Dim Start As DateTime = DateTime.Now
        Do While _port.BytesToRead < 1
            System.Threading.Thread.Sleep(10)

            If DateTime.Now.Ticks - Start.Ticks > 5000000 Then
                RaiseEvent ReadTimeout()
                Throw New Exception("Read Timeout SelfCheck " & _port.BytesToRead)
            End If

        Loop

        _Timeouts = 0
        _port.Read(Buffer, 0, 5)
        For I = 0 To x - 1

            Buffer(length) = _port.ReadByte()
            If length = 1 Then x = x + (Buffer(length) + 1)
            Response = Response & Buffer(length)

            checksum += Buffer(length)
            length += 1
        Next
        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "PerformSelfCheck Response")

        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "read: " & Me.AcceptorMessage(Buffer))
        _LastMessage = DateTime.Now

    End Sub
    ''' <summary>
    ''' Replies to queued frames are not parsed. Whatever arrived during the 35 ms wait is read and
    ''' dropped, and anything arriving later is cleared by the next request's DiscardInBuffer.
    ''' </summary>
    Private Sub Send()
        Do Until _SendQueue.Count = 0
            _Frame = _SendQueue.Dequeue
            _port.Write(_Frame, 0, _Frame.GetLength(0))


            System.Threading.Thread.Sleep(35)
            _port.ReadExisting()
        Loop
    End Sub
    ''' <summary>
    ''' Only stops polling. The port passed to New stays open, and a tick already running still
    ''' finishes.
    ''' </summary>
    Public Sub close()
        _Read.Enabled = False
    End Sub
End Class
