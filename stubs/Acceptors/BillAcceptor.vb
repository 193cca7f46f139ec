' Stand-in for the booking kiosk's MEI bill acceptor, a serial device. It opens a pseudo-terminal
' and links it under a serial port name (default /dev/ttyUSB90) that the kiosk service finds when
' it scans the ports. It answers the host's 8-byte polls with 11-byte status frames. A line of
' dollars on standard input (1, 2, 5, 10, 20, 50 or 100) inserts a bill: if the host's accept mask
' takes it, the next polls report accepting, stacking and stacked with its value; otherwise the
' bill is rejected.
' Usage: mono Acceptors.exe [--link /dev/ttyUSB90]  (as root, for the link in /dev); start the kiosk
' service with LD_PRELOAD=stubs/Acceptors/bin/libptyserial.so so Mono's SerialPort can open it.
Imports System.Runtime.InteropServices
Imports System.Threading

Public Module BillAcceptor

    <DllImport("libc", SetLastError:=True)> Private Function posix_openpt(ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function grantpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function unlockpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function ptsname(ByVal fd As Integer) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function open(ByVal path As String, ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function read(ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function write(ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
    End Function

    Private Const O_RDWR As Integer = 2
    Private Const O_NOCTTY As Integer = &H100
    Private Const STX As Byte = 2
    Private Const ETX As Byte = 3

    ' Status byte 0: idling, accepting, stacking, stacked; byte 1: rejected.
    Private Const IDLING As Byte = &H1
    Private Const ACCEPTING As Byte = &H2
    Private Const STACKING As Byte = &H8
    Private Const STACKED As Byte = &H10
    Private Const REJECTED As Byte = &H2

    Private ReadOnly Denominations As New Dictionary(Of String, Integer) From {{"1", 1}, {"2", 2}, {"5", 3}, {"10", 4}, {"20", 5}, {"50", 6}, {"100", 7}}
    Private ReadOnly _Lock As New Object
    Private _Inserted As New Queue(Of Integer)
    Private _Steps As New Queue(Of Byte())

    Public Sub Main(ByVal args As String())
        Dim link As String = "/dev/ttyUSB90"
        For i As Integer = 0 To args.Length - 2
            If args(i) = "--link" Then link = args(i + 1)
        Next
        Dim master As Integer = posix_openpt(O_RDWR Or O_NOCTTY)
        If master < 0 OrElse grantpt(master) <> 0 OrElse unlockpt(master) <> 0 Then
            Console.Error.WriteLine("No pseudo-terminal: errno " & Marshal.GetLastWin32Error())
            Environment.Exit(1)
        End If
        Dim slave As String = Marshal.PtrToStringAnsi(ptsname(master))
        ' Holding the slave open keeps the master readable while the host opens and closes the port.
        open(slave, O_RDWR Or O_NOCTTY)
        Process.Start("stty", "-F " & slave & " raw -echo").WaitForExit()
        If IO.File.Exists(link) Then IO.File.Delete(link)
        Process.Start("ln", "-s " & slave & " " & link).WaitForExit()
        Console.WriteLine("Bill acceptor on " & link & " (" & slave & "); type dollars to insert a bill")

        Dim input As New Thread(AddressOf ReadInsertedBills) With {.IsBackground = True}
        input.Start()
        Try
            Serve(master)
        Finally
            IO.File.Delete(link)
        End Try
    End Sub

    Private Sub ReadInsertedBills()
        Dim line As String = Console.ReadLine()
        While line IsNot Nothing
            If Denominations.ContainsKey(line.Trim) Then
                SyncLock _Lock
                    _Inserted.Enqueue(Denominations(line.Trim))
                End SyncLock
            ElseIf line.Trim.Length > 0 Then
                Console.WriteLine("not a bill: " & line)
            End If
            line = Console.ReadLine()
        End While
    End Sub

    ''' <summary>Reads host frames (STX, 8, type, block 3, 4, 5, ETX, checksum) and answers each.</summary>
    Private Sub Serve(ByVal master As Integer)
        Dim frame As New List(Of Byte)
        Dim buffer(255) As Byte
        While True
            Dim n As Integer = read(master, buffer, New IntPtr(buffer.Length)).ToInt32
            If n <= 0 Then
                Thread.Sleep(20)
                Continue While
            End If
            For i As Integer = 0 To n - 1
                If frame.Count = 0 AndAlso buffer(i) <> STX Then Continue For
                frame.Add(buffer(i))
                If frame.Count = 2 AndAlso frame(1) <> 8 Then frame.Clear()
                If frame.Count = 8 Then
                    Dim reply As Byte() = Answer(frame.ToArray)
                    If reply IsNot Nothing Then write(master, reply, New IntPtr(reply.Length))
                    frame.Clear()
                End If
            Next
        End While
    End Sub

    ''' <summary>The status frame for one host frame, or Nothing when its checksum is wrong.</summary>
    Private Function Answer(ByVal host As Byte()) As Byte()
        If host(6) <> ETX OrElse (host(1) Xor host(2) Xor host(3) Xor host(4) Xor host(5)) <> host(7) Then Return Nothing
        Dim acceptMask As Byte = host(3)
        Dim status As Byte()
        SyncLock _Lock
            If _Steps.Count = 0 AndAlso _Inserted.Count > 0 Then
                Dim denomination As Integer = _Inserted.Dequeue()
                Dim value As Byte = CByte(denomination << 3)
                If (acceptMask And (1 << (denomination - 1))) <> 0 Then
                    _Steps.Enqueue(New Byte() {ACCEPTING, 0, 0})
                    _Steps.Enqueue(New Byte() {STACKING, 0, value})
                    _Steps.Enqueue(New Byte() {STACKED, 0, value})
                    Console.WriteLine("bill of " & denomination & " accepted")
                Else
                    _Steps.Enqueue(New Byte() {IDLING, REJECTED, 0})
                    Console.WriteLine("bill of " & denomination & " rejected: not enabled")
                End If
            End If
            status = If(_Steps.Count > 0, _Steps.Dequeue(), New Byte() {IDLING, 0, 0})
        End SyncLock
        ' STX, length 11, type (acceptor to host, echoing the host's toggle bit), data 0-5, ETX, checksum.
        Dim reply As Byte() = {STX, 11, CByte(&H20 Or (host(2) And &H1)), status(0), status(1), status(2), 0, 0, 0, ETX, 0}
        For i As Integer = 1 To 8
            reply(10) = reply(10) Xor reply(i)
        Next
        Return reply
    End Function

End Module
