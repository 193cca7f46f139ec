' Drives a bill acceptor over a serial port by polling. A timer fires every 250 ms, and
' PollTimerTick stops it and calls SendHostMessage. That method writes an 8-byte host frame built
' from _HostMessage, reads the 11-byte reply, checks its XOR checksum and hands it to
' ProcessAcceptorMessage. ProcessAcceptorMessage packs the four status bytes into an
' MEIStatusDecoder and raises Escrowed and Stacked from its bit tests. Callers change what goes
' out only by editing _HostMessage bytes through Enable, GetBillsToAccept and the request
' properties, and those edits travel with the next poll. Initialize must run before polling
' starts, and Disable stops the timer and closes the port.
Imports System.IO.Ports

Public Class MEIBillAcceptor
    Private _PollTimer As New Timers.Timer
    Private SerialPort As SerialPort

    ''' <summary>
    ''' Set after Escrowed is raised and cleared by the first reply without the escrowed bit, so a
    ''' bill held in escrow across many polls raises the event once.
    ''' </summary>
    Private _EscrowMode As Boolean = False
    Private GlobalSettings As New GlobalSettings

    ''' <summary>
    ''' True while successive replies carry the stacked bit; ProcessAcceptorMessage combines it with
    ''' the previous checksum to tell a new stack report from a repeat.
    ''' </summary>
    Private _StackInProgress As Boolean = False
    ''' <summary>
    ''' Set by StopTakingCurrency and cleared only by Initialize; while set, SendHostMessage drops
    ''' unexpected first bytes and bad checksums without asking for a resend.
    ''' </summary>
    Private _ShutingDown As Boolean = False
    ''' <summary>
    ''' Accept mask from the site options, computed once in Initialize and copied into host byte 3
    ''' by StartTakingCurrency.
    ''' </summary>
    Private _BillsToAccept As Byte
    Private _Enabled As Boolean = False
    Private _Log As BookingLog
    ''' <summary>
    ''' True after a bad, missing or timed-out reply; the next SendHostMessage then leaves the
    ''' sequence bit in host byte 2 unchanged, so the same message goes out again.
    ''' </summary>
    Private _resend As Boolean = False
    ''' <summary>
    ''' Set first in Disable; PollTimerTick checks it so a tick already running neither restarts the
    ''' timer nor raises Failed.
    ''' </summary>
    Private _Disabled As Boolean = False

    Private Const MSG_ENQ As Byte = &H5
    Private Const MSG_STX As Byte = &H2
    Private Const MSG_ETX As Byte = &H3

    Private Const MSG_HOST_LENGTH As Byte = 8
    ''' <summary>
    ''' Besides the frame size, SendHostMessage compares the first byte read against this value to
    ''' recognise a reply whose STX was lost, since the length is the byte that follows STX.
    ''' </summary>
    Private Const MSG_ACCEPTOR_LENGTH As Byte = 11

    Private Const MSG_TYPE_HOSTTOACCEPTOR As Int16 = &H10
    Private Const MSG_TYPE_ACCEPTORTOHOST As Int16 = &H20
    Private Const MSG_TYPE_BOOKMARK As Int16 = &H30
    Private Const MSG_TYPE_CALIBRATE As Int16 = &H40
    Private Const MSG_TYPE_FLASH As Int16 = &H50
    ''' <summary>
    ''' &amp;H60 equals MARS_STACK_REQUEST Or MARS_RETURN_REQUEST, and SendHostMessage uses it as
    ''' the mask for those two bits in host byte 4.
    ''' </summary>
    Private Const MSG_TYPE_REQUEST As Int16 = &H60
    Private Const MSG_TYPE_EXTENDED As Int16 = &H70

    'Block 3
    Public Const MARS_ACCEPT_1 As Int16 = &H1     'Accept $1
    Public Const MARS_ACCEPT_2 As Int16 = &H2     'Accept $2
    Public Const MARS_ACCEPT_5 As Int16 = &H4     'Accept $5
    Public Const MARS_ACCEPT_10 As Int16 = &H8     'Accept $10
    Public Const MARS_ACCEPT_20 As Int16 = &H10    'Accept $20
    Public Const MARS_ACCEPT_50 As Int16 = &H20    'Accept $50
    Public Const MARS_ACCEPT_100 As Int16 = &H40    'Accept $100

    'Block 4
    Public Const MARS_INTERRUPT_MODE As Int16 = &H1     'Interrupt mode
    Public Const MARS_SECURITY As Int16 = &H2     'Security
    Public Const MARS_ORIENTATION_1_WAY As Int16 = &H0   '1 way bill orientation
    Public Const MARS_ORIENTATION_2_WAY As Int16 = &H4     '2 way bill orientation
    Public Const MARS_ORIENTATION_4_WAY As Int16 = &H8     '4 way bill orientation
    Public Const MARS_ESCROW_ENABLE As Int16 = &H10    'Escrow enable
    Public Const MARS_STACK_REQUEST As Int16 = &H20    'Stack request 
    Public Const MARS_RETURN_REQUEST As Int16 = &H40    'Return request

    'Block 5
    Public Const MARS_PUSHMODE As Int16 = &H1     'Push mode
    Public Const MARS_BARCODE As Int16 = &H2     'Barcode
    Public Const MARS_POWERUPB As Int16 = &H4     'Powerup (Bezel) Test Enable
    Public Const MARS_POWERUPC As Int16 = &H8     'Powerup (Cassette) Switch Enable

    ''' <summary>
    ''' Layout: 0 STX, 1 length, 2 message type with bit 0 toggled per new message, 3 block 3 accept
    ''' mask, 4 block 4 options and requests, 5 block 5, 6 ETX, 7 XOR of bytes 1 to 5.
    ''' </summary>
    Private _HostMessage(7) As Byte ' This is the host message. There are only 8 fields, the last 2 are added by the send routine
    ''' <summary>
    ''' Bytes 3 to 6 hold the status that ProcessAcceptorMessage packs, and byte 10 is the XOR of
    ''' bytes 1 to 8; byte 9 is in neither. After the first processed reply, this field refers to
    ''' the same array as _IncomingMessage.
    ''' </summary>
    Private _AcceptorMessage(10) As Byte 'This is the last Acceptor Status message we received
    Private _IncomingMessage(10) As Byte 'Variable used to receive messages. Need this twice in case of error...
    Private _IncomingMsgIndex As Integer
    Private _PollInterval As Integer
    Private _Port As Integer
    ''' <summary>
    ''' Counts consecutive read timeouts and is reset only by a reply with a good checksum; 25
    ''' retries are allowed, so the 26th timeout in a row throws.
    ''' </summary>
    Private _Timeouts As Integer = 0

    ''' <summary>
    ''' AcceptorResponse holds the latest packed status; LastAcceptorResponse keeps the previous
    ''' one, whose checksum the stacked-duplicate check compares against.
    ''' </summary>
    Public AcceptorResponse As New MEIStatusDecoder
    Public LastAcceptorResponse As New MEIStatusDecoder

    'Status message events 
    Public Const MARS_EVT_CONNECTED As Int16 = 1  'This event fires when every starting poll 
    Public Const MARS_EVT_DISCONNECTED As Int16 = 2      'This event fires when the timer stops thus stopping the polls
    Public Const MARS_EVT_POWERUP As Int16 = 3      'Powerup 
    Public Const MARS_EVT_CHEATED As Int16 = 4     'Cheat detect 
    Public Const MARS_EVT_ESCROWED As Int16 = 5      'Escrowed
    Public Const MARS_EVT_STACKED As Int16 = 6     'Stacked

    Public Const MARS_EVT_FAILED As Int16 = 7     'Transport failure  
    Public Const MARS_EVT_JAMMED As Int16 = 8     'Bill jam 
    Public Const MARS_EVT_CLEARED As Int16 = 9    'Transport cleared 
    Public Const MARS_EVT_RETURNED As Int16 = 10    'Bill returned 
    Public Const MARS_EVT_REJECTED As Int16 = 11    'Bill rejected 
    Public Const MARS_EVT_INVALID_COMMAND As Int16 = 13     'Invalid host command

    Public Const MARS_EVT_RESUMED As Int16 = 14    'Bookmark message - sent when resuming a bookmark

    Public Const MARS_EVT_PAUSED As Int16 = 15     'Bookmark message - sent when bookmark is paused
    Public Const MARS_EVT_RETURNING As Int16 = 16
    Public Const MARS_EVT_STACKING As Int16 = 17
    Public Const MARS_EVT_ACCEPTING As Int16 = 18
    Public Const MARS_EVT_LRC_ATTACHED As Int16 = 19
    Public Const MARS_EVT_LRC_REMOVED As Int16 = 20
    Public Const MARS_EVT_ENTER_IDLING As Int16 = 21
    Public Const MARS_EVT_STALLED As Int16 = 22
    Public Const MARS_EVT_FLASHMODE As Int16 = 23  'When the machine is first turned on
    Public Const MARS_EVT_EXTENDED_MSG As Int16 = 24
    Public Const MARS_EVT_I_O_ERROR As Int16 = 25

    Public ReadOnly Property Timeouts() As Integer
        Get
            Return _Timeouts
        End Get
    End Property

    ''' <summary>
    ''' Bit &amp;H20 of host byte 4. SendHostMessage clears it right after a frame carrying it is
    ''' written, so setting it asks for one stack, not a standing request.
    ''' </summary>
    Public Property StackRequest() As Boolean
        Get
            Return CBool(_HostMessage(4) And MARS_STACK_REQUEST)
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                _HostMessage(4) = _HostMessage(4) Or MARS_STACK_REQUEST
            Else
                _HostMessage(4) = _HostMessage(4) And (Not MARS_STACK_REQUEST)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Bit &amp;H40 of host byte 4, cleared by SendHostMessage after one transmission like
    ''' StackRequest; ProcessAcceptorMessage sets it for an escrowed bill of unknown denomination.
    ''' </summary>
    Public Property ReturnRequest() As Boolean
        Get
            Return CBool(_HostMessage(4) And MARS_RETURN_REQUEST)
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                _HostMessage(4) = _HostMessage(4) Or MARS_RETURN_REQUEST
            Else
                _HostMessage(4) = _HostMessage(4) And (Not MARS_RETURN_REQUEST)
            End If
        End Set
    End Property

    Private Sub PollTimerTick(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' The timer is stopped for the whole exchange so a slow reply or a retry cannot overlap
        ' the next Elapsed event. On an exception it stays stopped and Failed is raised unless
        ' Disable has run.
        _PollTimer.Stop()
        If _Disabled Then Exit Sub
        Try
            SendHostMessage()
            If Not _Disabled Then _PollTimer.Start()
        Catch ex As Exception
            If Not _Disabled Then RaiseEvent Failed()
        End Try
    End Sub

    ''' <summary>
    ''' One poll: write the host frame, read one reply under short timeouts, validate it and process
    ''' it. A bad reply sets _resend instead of throwing; only the 26th consecutive timeout escapes
    ''' as an exception. Both shown callers stop the poll timer first, since this shares the message
    ''' buffers and the port.
    ''' </summary>
    Private Sub SendHostMessage()
        'We don't want to retransmit on the first pass after success or failure
        'of the previous host message
        Dim RetransmitOnError As Boolean = _resend
        Dim CheckSum As Int16
        Dim EnqTemp(1) As Byte
        Dim TempBuffer(10) As Byte

        'If this is a retry we don't want to switch the state of the protocol byte
        If Not RetransmitOnError Then
            ' Toggling bit 0 alternates the type byte between &H11 and &H10 per new message; the
            ' first send after New goes out as &H11.
            _HostMessage(2) = _HostMessage(2) Xor &H1
        End If
        ' The copy fixes the bytes of this frame while _HostMessage keeps the values for later
        ' polls. Example, first send with byte 3 = &H7F and byte 4 = &H0C: 8 Xor &H11 Xor &H7F Xor
        ' &H0C Xor 0 = &H6A in byte 7.
        Dim Frame() As Byte = CType(_HostMessage.Clone(), Byte())
        Frame(7) = Frame(1) Xor Frame(2) Xor Frame(3) Xor Frame(4) Xor Frame(5)
        _HostMessage(7) = Frame(7)
        ' Dropping unsent output keeps an earlier frame from going out ahead of this one.
        SerialPort.DiscardOutBuffer()
        SerialPort.Write(Frame, 0, Frame.Length)

        _Log.AddEntry(BookingLog.LogSource.BillAcceptor, "host: " & HostMessage)

        'If we just sent a stack or return request we send the message again
        'with both request bits cleared.
        If (Frame(4) And MSG_TYPE_REQUEST) > 0 Then
            _HostMessage(4) = _HostMessage(4) And (Not MARS_STACK_REQUEST)
            _HostMessage(4) = _HostMessage(4) And (Not MARS_RETURN_REQUEST)
            Frame(4) = Frame(4) And (Not (MARS_STACK_REQUEST Or MARS_RETURN_REQUEST))
            Frame(7) = Frame(1) Xor Frame(2) Xor Frame(3) Xor Frame(4) Xor Frame(5)
            _HostMessage(7) = Frame(7)
            SerialPort.Write(Frame, 0, Frame.Length)
            _Log.AddEntry(BookingLog.LogSource.BillAcceptor, "host: " & HostMessage)
        End If

        ' 35 ms bounds each Read below; a Read that gets no byte in time throws TimeoutException,
        ' which the Catch counts toward _Timeouts.
        SerialPort.ReadTimeout = 35
        Try
            ' Only the first byte is read here; it decides whether the rest is a normal reply, a
            ' reply missing its STX, or noise.
            SerialPort.Read(EnqTemp, 0, 1)
            If EnqTemp(0) = MSG_ENQ Then
                'We got an Enquiry! Probably something happened between when we sent the message
                'and we got the response.
                _Log.AddEntry(BookingLog.LogSource.BillAcceptor, "missed event! ")
                SerialPort.Read(EnqTemp, 0, 1)
            End If
            If EnqTemp(0) = MSG_STX Then

                Dim StartTime As Integer = Environment.TickCount
                ' Spin for up to 50 ms until the other 10 reply bytes are buffered; if they don't
                ' all arrive, the Read below takes what is there or times out.
                Do Until SerialPort.BytesToRead >= 10 Or ((Environment.TickCount - StartTime) >= 50)
                    'Wait until enough characters arrive
                Loop
                SerialPort.Read(TempBuffer, 0, 10)

                ' Rebuilds the full 11-byte reply with STX at position 0, in the same layout as
                ' _AcceptorMessage.
                _IncomingMessage(0) = EnqTemp(0)
                _IncomingMessage(1) = TempBuffer(0)
                _IncomingMessage(2) = TempBuffer(1)
                _IncomingMessage(3) = TempBuffer(2)
                _IncomingMessage(4) = TempBuffer(3)
                _IncomingMessage(5) = TempBuffer(4)
                _IncomingMessage(6) = TempBuffer(5)
                _IncomingMessage(7) = TempBuffer(6)
                _IncomingMessage(8) = TempBuffer(7)
                _IncomingMessage(9) = TempBuffer(8)
                _IncomingMessage(10) = TempBuffer(9)

                _Log.AddEntry(BookingLog.LogSource.BillAcceptor, "Acceptor: " & AcceptorMessage)
            ElseIf EnqTemp(0) = MSG_ACCEPTOR_LENGTH Then
                'Got a message without the proper header. Shouldn't happen...
                Dim StartTime As Integer = Environment.TickCount
                ' The byte read was the length value 11, so the STX was lost: wait for the 9 bytes
                ' after it and rebuild the frame with MSG_STX restored at position 0, so the
                ' checksum path below treats it like any reply.
                Do Until SerialPort.BytesToRead >= 9 Or ((Environment.TickCount - StartTime) >= 50)
                    'Wait until enough characters arrive
                Loop
                SerialPort.Read(TempBuffer, 0, 9)
                _IncomingMessage(0) = MSG_STX
                _IncomingMessage(1) = EnqTemp(0)
                _IncomingMessage(2) = TempBuffer(0)
                _IncomingMessage(3) = TempBuffer(1)
                _IncomingMessage(4) = TempBuffer(2)
                _IncomingMessage(5) = TempBuffer(3)
                _IncomingMessage(6) = TempBuffer(4)
                _IncomingMessage(7) = TempBuffer(5)
                _IncomingMessage(8) = TempBuffer(6)
                _IncomingMessage(9) = TempBuffer(7)
                _IncomingMessage(10) = TempBuffer(8)
                _Log.AddEntry(BookingLog.LogSource.BillAcceptor, "Missing Header! Acceptor: " & AcceptorMessage)
            Else
                ' While shutting down, unexpected bytes are dropped without setting _resend.
                If _ShutingDown Then
                    SerialPort.DiscardInBuffer()
                Else
                    _Log.AddEntry(BookingLog.LogSource.BillAcceptor, "BAD Message:" & EnqTemp(0).ToString)
                    SerialPort.DiscardInBuffer()
                    ' The resend keeps the sequence bit unchanged, and the early exit skips the
                    ' final DiscardInBuffer, which was already done.
                    _resend = True
                    Exit Sub
                End If
            End If

            If _IncomingMessage(0) = MSG_STX Then

                ' XOR of bytes 1 to 8; byte 9 is skipped and byte 10 holds the expected value.
                CheckSum = _IncomingMessage(1) Xor _IncomingMessage(2) Xor _IncomingMessage(3) Xor _IncomingMessage(4) Xor _IncomingMessage(5) Xor _IncomingMessage(6) Xor _IncomingMessage(7) Xor _IncomingMessage(8)
                If CheckSum = _IncomingMessage(10) Then
                    ' A good reply ends any retry run: the next send toggles the sequence bit and
                    ' the timeout count starts again from 0.
                    _resend = False
                    _Timeouts = 0
                    ProcessAcceptorMessage()
                Else
                    If Not _ShutingDown Then
                        _Log.AddEntry(BookingLog.LogSource.BillAcceptor, "BAD checksum")
                        _resend = True
                    End If
                End If
            End If

        Catch ex As TimeoutException
            _Log.AddEntry(BookingLog.LogSource.BillAcceptor, "Bill Acceptor busy Timeout# " & CStr(_Timeouts))
            ' Counts 0 to 24 retry, and the log shows the count before it is incremented. At 25
            ' the timer stops and the exception propagates to PollTimerTick, which raises Failed,
            ' or to CommEventHandler, which discards it.
            If _Timeouts < 25 Then
                _Timeouts += 1
                _resend = True
            Else
                _PollTimer.Stop()
                Throw New Exception("Bill Acceptor Failed!", ex)
            End If
        End Try
        ' Clears any bytes left after the reply so they are not read as the start of the next one.
        SerialPort.DiscardInBuffer()
    End Sub
   
    ''' <summary>
    ''' Bytes as decimal numbers separated by spaces. Example, first send with no bills enabled: 2 8
    ''' 17 0 12 0 3 21.
    ''' </summary>
    Public ReadOnly Property HostMessage() As String
        Get
            Return _HostMessage(0) & " " & _
                    _HostMessage(1) & " " & _
                    _HostMessage(2) & " " & _
                    _HostMessage(3) & " " & _
                    _HostMessage(4) & " " & _
                    _HostMessage(5) & " " & _
                    _HostMessage(6) & " " & _
                    _HostMessage(7)
        End Get
    End Property

    ''' <summary>
    ''' Same decimal format for the 11 bytes of _AcceptorMessage; before any reply is processed,
    ''' each value is 0.
    ''' </summary>
    Public ReadOnly Property AcceptorMessage() As String
        Get
            Return _AcceptorMessage(0) & " " & _
                    _AcceptorMessage(1) & " " & _
                    _AcceptorMessage(2) & " " & _
                    _AcceptorMessage(3) & " " & _
                    _AcceptorMessage(4) & " " & _
                    _AcceptorMessage(5) & " " & _
                    _AcceptorMessage(6) & " " & _
                    _AcceptorMessage(7) & " " & _
                    _AcceptorMessage(8) & " " & _
                    _AcceptorMessage(9) & " " & _
                    _AcceptorMessage(10)
        End Get
    End Property

    ''' <summary>
    ''' Reacts to data arriving outside a poll. Each ENQ or STX byte read triggers an immediate poll
    ''' with the timer paused, and other bytes are consumed and ignored. If the status after that
    ''' poll is escrowed, a second send goes out with the stack request bit set, so escrowed bills
    ''' are stacked from here without waiting for a caller. Exceptions from either send are
    ''' discarded, and the timer is restarted afterwards.
    ''' </summary>
    Private Sub CommEventHandler(ByVal source As SerialPort, ByVal e As SerialDataReceivedEventArgs)
        Dim EnqTemp As Integer
        If source.IsOpen Then
            If source.BytesToRead > 0 Then
                While source.BytesToRead > 0
                    EnqTemp = source.ReadByte
                    If EnqTemp = MSG_ENQ Or EnqTemp = MSG_STX Then
                        _PollTimer.Stop()
                        Try
                            SendHostMessage()
                            ' AcceptorResponse changes only on a reply with a good checksum, so
                            ' after a bad reply this test still sees the older status.
                            If AcceptorResponse.Status(MEIStatusDecoder.MEI_Status_Type.MARS_ESCROWED) Then
                                _HostMessage(4) = _HostMessage(4) Or MARS_STACK_REQUEST
                                SendHostMessage()
                            End If
                        Catch ex As Exception
                        End Try
                        _PollTimer.Start()
                    End If
                End While
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only after a good checksum. A reply whose type byte lacks the &amp;H20 acceptor-to-host
    ''' bit leaves AcceptorResponse unchanged, though LastAcceptorResponse is still refreshed at the
    ''' end.
    ''' </summary>
    Private Sub ProcessAcceptorMessage()
        Dim TempStatus As Integer

        If (_IncomingMessage(2) And MSG_TYPE_ACCEPTORTOHOST) > 0 Then
            ' This shares the array rather than copying it, so _AcceptorMessage and
            ' _IncomingMessage are one buffer from here on.
            _AcceptorMessage = _IncomingMessage
            ' Packs status bytes 3 to 6 big-endian into one Integer, with byte 3 in bits 24 to 31
            ' and byte 6 in bits 0 to 7. Example: bytes &H04, &H00, &H18, &H00 give &H04001800,
            ' which tests as escrowed with bill code 3.
            TempStatus = _AcceptorMessage(3)
            TempStatus = TempStatus << 8
            TempStatus = TempStatus Or _AcceptorMessage(4)
            TempStatus = TempStatus << 8
            TempStatus = TempStatus Or _AcceptorMessage(5)
            TempStatus = TempStatus << 8
            TempStatus = TempStatus Or _AcceptorMessage(6)

            AcceptorResponse.StatusBits = TempStatus
            ' The reply checksum is kept so the stacked check below can tell a changed reply from
            ' an identical repeat.
            AcceptorResponse.CheckSum = _AcceptorMessage(10)

            If AcceptorResponse.Status(MEIStatusDecoder.MEI_Status_Type.MARS_ESCROWED) Then
                _Log.AddEntry(BookingLog.LogSource.BillAcceptor, "ESCROWED " & AcceptorResponse.BillDenomination().ToString)
                ' An unrecognised bill is sent back by setting ReturnRequest, which goes out with
                ' the next SendHostMessage.
                If AcceptorResponse.BillDenomination = MEI_Denominations.MARS_UNKNOWN_DENOM Then
                    ReturnRequest = True
                Else
                    If _EscrowMode = False Then
                        RaiseEvent Escrowed(AcceptorResponse.BillDenomination)
                        _EscrowMode = True
                    End If
                End If
            Else
                _EscrowMode = False
            End If

            If AcceptorResponse.Status(MEIStatusDecoder.MEI_Status_Type.MARS_STACKED) Then
                ' A stacked reply counts as new when the previous reply was not stacked or its
                ' checksum differs; an identical repeat is only logged, so one stacked bill raises
                ' Stacked once.
                If (_StackInProgress = False) Or (AcceptorResponse.CheckSum <> LastAcceptorResponse.CheckSum) Then
                    _Log.AddEntry(BookingLog.LogSource.BillAcceptor, "STACKED " & AcceptorResponse.BillDenomination().ToString)
                    _StackInProgress = True
                    ' A stacked bill of unknown denomination raises nothing but still marks the
                    ' stack as in progress.
                    If AcceptorResponse.BillDenomination = MEI_Denominations.MARS_UNKNOWN_DENOM Then
                        'Do nothing!
                    Else
                        RaiseEvent Stacked(AcceptorResponse.BillDenomination)
                    End If
                Else
                    _Log.AddEntry(BookingLog.LogSource.BillAcceptor, "DUPLICATE STACK MSG RECV " & AcceptorResponse.BillDenomination().ToString)
                End If
            Else
                _StackInProgress = False
            End If
        End If

        'Store last acceptor return
        LastAcceptorResponse.StatusBits = AcceptorResponse.StatusBits
        LastAcceptorResponse.CheckSum = AcceptorResponse.CheckSum
    End Sub

    ''' <summary>
    ''' Holds the 32-bit status packed by ProcessAcceptorMessage along with the reply checksum. The
    ''' default Status property tests mask bits, and BillDenomination extracts the 3-bit bill code.
    ''' </summary>
    Public Class MEIStatusDecoder
        ''' <summary>
        ''' Each value is a mask over StatusBits: &amp;H0X000000 values test reply byte 3,
        ''' &amp;H00XX0000 byte 4, &amp;H0000XX00 byte 5 and &amp;H000000XX byte 6. MARS_BILLVALUE
        ''' is the field &amp;H3800, bits 11 to 13, inside byte 5.
        ''' </summary>
        Public Enum MEI_Status_Type
            'Byte 0
            MARS_STACKED = &H10000000
            MARS_RETURNING = &H20000000
            MARS_RETURNED = &H40000000
            MARS_IDLING = &H1000000
            MARS_ACCEPTING = &H2000000
            MARS_ESCROWED = &H4000000
            MARS_STACKING = &H8000000

            'Byte 1
            MARS_CASSETTEREMOVED = &H100000
            MARS_PAUSED = &H200000
            MARS_CALIBRATION = &H400000

            'Byte 2
            MARS_CHEATED = &H10000
            MARS_REJECTED = &H20000
            MARS_JAMMED = &H40000
            MARS_FULL = &H80000

            'Byte 3
            MARS_POWERUP = &H100
            MARS_INVALID = &H200
            MARS_FAILED = &H400
            MARS_STALLED = &H1
            MARS_FLASHMODE = &H2

            MARS_BILLVALUE = &H3800
        End Enum

        Private _Status As Integer
        Private _CheckSum As Integer

        Public Property CheckSum() As Integer
            Get
                Return _CheckSum
            End Get
            Set(ByVal value As Integer)
                _CheckSum = value
            End Set
        End Property

        Public Property StatusBits() As Integer
            Get
                Return _Status
            End Get
            Set(ByVal value As Integer)
                _Status = value
            End Set
        End Property

        ''' <summary>
        ''' True if any bit of Type is set. No mask includes bit 31, so the And result is never
        ''' negative and the &gt; 0 test is enough.
        ''' </summary>
        Default Public ReadOnly Property Status(ByVal Type As MEI_Status_Type) As Boolean
            Get
                If ((_Status And Type) > 0) Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        Public Function BillDenomination() As MEI_Denominations
            Dim Temp As Integer
            ' Dividing by 2048 (2^11) shifts the field down to 0..7. Example: &H1800 / 2048 = 3,
            ' MARS_5_DOLLARS. The / operator yields a Double, which is exact here because the
            ' masked value is a multiple of 2048.
            Temp = (_Status And MEI_Status_Type.MARS_BILLVALUE) / 2048
            ' Given the 3-bit mask, only a code of 0 can fail this range test, and it maps to
            ' MARS_UNKNOWN_DENOM.
            If Temp >= MEI_Denominations.MARS_1_DOLLAR And Temp <= MEI_Denominations.MARS_100_DOLLARS Then
                Return Temp
            Else
                Return MEI_Denominations.MARS_UNKNOWN_DENOM
            End If
        End Function

    End Class

    ''' <summary>
    ''' Values match the 3-bit code from BillDenomination, not dollar amounts: 3 is a $5 bill and 7
    ''' is a $100 bill.
    ''' </summary>
    Public Enum MEI_Denominations
        MARS_UNKNOWN_DENOM = 0
        MARS_1_DOLLAR = 1
        MARS_2_DOLLARS = 2
        MARS_5_DOLLARS = 3
        MARS_10_DOLLARS = 4
        MARS_20_DOLLARS = 5
        MARS_50_DOLLARS = 6
        MARS_100_DOLLARS = 7
    End Enum

    ''' <summary>
    ''' Escrowed and Stacked are raised from ProcessAcceptorMessage on whichever thread runs the
    ''' poll; Failed is raised from PollTimerTick when SendHostMessage throws.
    ''' </summary>
    Public Event Escrowed(ByVal Denomination As MEI_Denominations)
    Public Event Stacked(ByVal Denomination As MEI_Denominations)
    Public Event Failed()

    ''' <summary>
    ''' Attaches the port, sets the interval from _PollInterval (250 ms from New), caches the site
    ''' accept mask and starts polling. The mask is not put in the host frame, so polls accept no
    ''' bills until Enable is set True. Each call adds another Elapsed handler, so call it once per
    ''' instance. Any exception is written to the Windows Application event log, and the function
    ''' returns False.
    ''' </summary>
    Public Function Initialize(ByRef ComPort As SerialPort) As Boolean
        Initialize = False
        _ShutingDown = False
        _Disabled = False
        Try
            SerialPort = ComPort
            _PollTimer.Interval = _PollInterval
            AddHandler _PollTimer.Elapsed, AddressOf PollTimerTick
            _PollTimer.Stop()


            _BillsToAccept = GetBillsToAccept()

            _PollTimer.Start()
            Initialize = True
        Catch ex As Exception
            Dim evtSource As New System.Diagnostics.EventLog("Application")
            System.Diagnostics.EventLog.WriteEntry("Booking Kiosk", "Bill Acceptor Init Error" & vbNewLine & ex.Message, EventLogEntryType.Error)
        End Try
    End Function

    ''' <summary>
    ''' Zero in host byte 3 accepts no bills from the next poll on; _ShutingDown also changes how
    ''' SendHostMessage treats bad replies.
    ''' </summary>
    Private Sub StopTakingCurrency()
        GlobalSettings.Log.AddEntry(BookingLog.LogSource.BillAcceptor, "StopTakingCurrency")
        _HostMessage(3) = &H0
        _ShutingDown = True
    End Sub

    ''' <summary>
    ''' _Disabled is set before the timer stops so a tick already in progress exits quietly; the
    ''' port is closed on both the normal and the exception path.
    ''' </summary>
    Public Sub Disable()
        Try
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BillAcceptor, "Disable")
            _Disabled = True
            _PollTimer.Stop()
            StopTakingCurrency()
            SerialPort.Close()
        Catch ex As Exception
            SerialPort.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the fixed parts of the host frame; byte 7 is filled in on each send. Block 4 starts
    ''' at &amp;H0C, the 2-way and 4-way orientation bits with no request bits, and block 3 starts
    ''' at zero.
    ''' </summary>
    Public Sub New(ByVal log As BookingLog)

        _Log = log
        _HostMessage(0) = MSG_STX       'STX
        _HostMessage(1) = MSG_HOST_LENGTH    'Length of message (host to acceptor)
        _HostMessage(2) = MSG_TYPE_HOSTTOACCEPTOR 'Message type (host to Acceptor)
        _HostMessage(3) = &H0   'Block 3 - Accept bills
        _HostMessage(4) = &HC   'Block 4
        _HostMessage(5) = 0     'Block 5 - we don't want to enable pushmode, barcode, powerup testing
        _HostMessage(6) = MSG_ETX   'ETX - end of message

        _Port = 1
        _PollInterval = 250

    End Sub

    ''' <summary>
    ''' ORs one block 3 bit for each denomination enabled in the site options. Example: $1, $5 and
    ''' $20 enabled give &amp;H01 Or &amp;H04 Or &amp;H10 = &amp;H15.
    ''' </summary>
    Private Function GetBillsToAccept() As Byte
        Dim BillsToAccept As Byte


        If GlobalSettings.SiteOptions.Accept1 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_1
        End If
        If GlobalSettings.SiteOptions.Accept2 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_2
        End If
        If GlobalSettings.SiteOptions.Accept5 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_5
        End If
        If GlobalSettings.SiteOptions.Accept10 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_10
        End If
        If GlobalSettings.SiteOptions.Accept20 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_20
        End If
        If GlobalSettings.SiteOptions.Accept50 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_50
        End If
        If GlobalSettings.SiteOptions.Accept100 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_100
        End If
        Return BillsToAccept

    End Function

    ''' <summary>
    ''' Writes straight into host byte 3 without touching _BillsToAccept, so Enable = True later
    ''' restores the full site mask. A bit is set only when CreateTemporaryRejection, the site
    ''' option and the matching argument are all True; with CreateTemporaryRejection False the mask
    ''' is 0 and every bill is refused from the next poll.
    ''' </summary>
    Public Sub GetBillsToAccept(ByVal CreateTemporaryRejection As Boolean, ByVal Accept1 As Boolean, ByVal Accept2 As Boolean, ByVal Accept5 As Boolean, ByVal Accept10 As Boolean, _
        ByVal Accept20 As Boolean, ByVal Accept50 As Boolean, ByVal Accept100 As Boolean)
        Dim BillsToAccept As Byte


        If (CreateTemporaryRejection AndAlso GlobalSettings.SiteOptions.Accept1) AndAlso Accept1 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_1
        End If
        If (CreateTemporaryRejection AndAlso GlobalSettings.SiteOptions.Accept2) AndAlso Accept2 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_2
        End If
        If (CreateTemporaryRejection AndAlso GlobalSettings.SiteOptions.Accept5) AndAlso Accept5 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_5
        End If
        If (CreateTemporaryRejection AndAlso GlobalSettings.SiteOptions.Accept10) AndAlso Accept10 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_10
        End If
        If (CreateTemporaryRejection AndAlso GlobalSettings.SiteOptions.Accept20) AndAlso Accept20 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_20
        End If
        If (CreateTemporaryRejection AndAlso GlobalSettings.SiteOptions.Accept50) AndAlso Accept50 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_50
        End If
        If (CreateTemporaryRejection AndAlso GlobalSettings.SiteOptions.Accept100) AndAlso Accept100 Then
            BillsToAccept = BillsToAccept Or MARS_ACCEPT_100
        End If
        _HostMessage(3) = BillsToAccept

    End Sub

    ''' <summary>
    ''' True copies the cached site mask into host byte 3; False zeroes it and sets _ShutingDown,
    ''' which only Initialize clears. Either change goes out with the next poll.
    ''' </summary>
    Public Property Enable() As Boolean
        Get
            Return _Enabled
        End Get
        Set(ByVal value As Boolean)
            _Enabled = value
            If value = True Then
                StartTakingCurrency()
            Else
                StopTakingCurrency()
            End If

        End Set
    End Property

    Private Sub StartTakingCurrency()
        GlobalSettings.Log.AddEntry(BookingLog.LogSource.BillAcceptor, "StartTakingCurrency")
        _HostMessage(3) = _BillsToAccept
    End Sub

End Class
