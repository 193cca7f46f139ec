' Stand-in for the request repeater, the maker's relay server between the clients (the phone menu's
' PhoneSystemRequestor in 007, kiosks) and the connector service (005's ServerConnection through its
' RepeaterConnection). Written from the two sides' code: every message is a length-prefixed string
' (BinaryWriter.Write / BinaryReader.ReadString). A peer's first message registers it:
'   "INFO;<client code>"                               a client;
'   "INFO;<site code>;<encrypt>;<login method>[;...]"  a connector serving that site code.
' A client's "REQUEST;<site code>;<client code>;<command>;..." goes to the connector of that site,
' or is answered "NOTCONNECTED;<client code>;<site code>;<command>" when none is connected. A
' connector's answer "<token>;<client code>;<site code>;<command>;..." goes to that client; a
' connector's own REQUEST (its watchdog) goes to the connector of its site, that is back to it.
' Only plain traffic is relayed: a connector that asks for encrypted traffic is refused.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class RequestRepeater

    Private ReadOnly _Address As String
    Private ReadOnly _Port As Integer
    Private _Listener As TcpListener
    Private ReadOnly _Connectors As New Dictionary(Of String, Peer)
    Private ReadOnly _Clients As New Dictionary(Of String, Peer)
    Private ReadOnly _Lock As New Object

    ''' <summary>
    ''' Port 0 takes a free port; Port then tells which.
    ''' </summary>
    Public Sub New(Address As String, Port As Integer)
        _Address = Address
        _Port = Port
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return DirectCast(_Listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub Start()
        _Listener = New TcpListener(IPAddress.Parse(_Address), _Port)
        _Listener.Start()
        Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True, .Name = "Repeater accept"}
        t.Start()
    End Sub

    Public Sub [Stop]()
        _Listener.Stop()
        SyncLock _Lock
            For Each p As Peer In _Connectors.Values.Concat(_Clients.Values).ToList
                p.Close()
            Next
            _Connectors.Clear()
            _Clients.Clear()
        End SyncLock
    End Sub

    Private Sub AcceptLoop()
        Try
            Do
                Dim client As TcpClient = _Listener.AcceptTcpClient()
                Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True, .Name = "Repeater peer"}
                t.Start()
            Loop
        Catch ex As SocketException
            ' Stopped.
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub Serve(client As TcpClient)
        Dim peer As New Peer(client)
        Dim reader As New BinaryReader(client.GetStream)
        Dim isConnector As Boolean
        Dim key As String = Nothing
        Try
            Dim info As String() = reader.ReadString.Split(";"c)
            If info(0) <> "INFO" OrElse info.Length < 2 Then Exit Sub
            key = info(1)
            isConnector = info.Length > 2
            If isConnector AndAlso (String.Equals(info(2), "True", StringComparison.OrdinalIgnoreCase) OrElse info.Contains("PSRENC")) Then
                Console.Error.WriteLine("Repeater stand-in: connector for site " & key & " asks for encrypted traffic, which this stand-in does not relay")
                Exit Sub
            End If
            SyncLock _Lock
                If isConnector Then _Connectors(key) = peer Else _Clients(key) = peer
            End SyncLock

            Do
                Dim message As String = reader.ReadString
                Dim parts As String() = message.Split(";"c)
                If parts.Length < 2 Then Continue Do
                If parts(0) = "REQUEST" Then
                    Dim connector As Peer = Nothing
                    SyncLock _Lock
                        _Connectors.TryGetValue(parts(1), connector)
                    End SyncLock
                    If connector IsNot Nothing Then
                        connector.Send(message)
                    ElseIf Not isConnector Then
                        peer.Send("NOTCONNECTED;" & key & ";" & parts(1) & ";" & If(parts.Length > 3, parts(3), ""))
                    End If
                ElseIf isConnector Then
                    Dim target As Peer = Nothing
                    SyncLock _Lock
                        _Clients.TryGetValue(parts(1), target)
                    End SyncLock
                    If target IsNot Nothing Then target.Send(message)
                End If
            Loop
        Catch ex As IOException
            ' The peer closed its connection.
        Catch ex As ObjectDisposedException
        Finally
            If key IsNot Nothing Then
                SyncLock _Lock
                    Dim table As Dictionary(Of String, Peer) = If(isConnector, _Connectors, _Clients)
                    Dim current As Peer = Nothing
                    If table.TryGetValue(key, current) AndAlso current Is peer Then table.Remove(key)
                End SyncLock
            End If
            peer.Close()
        End Try
    End Sub

    ''' <summary>
    ''' One connected peer; writes from several relaying threads go one at a time.
    ''' </summary>
    Private Class Peer
        Private ReadOnly _Client As TcpClient
        Private ReadOnly _Writer As BinaryWriter

        Public Sub New(Client As TcpClient)
            _Client = Client
            _Writer = New BinaryWriter(Client.GetStream)
        End Sub

        Public Sub Send(Message As String)
            Try
                SyncLock _Writer
                    _Writer.Write(Message)
                    _Writer.Flush()
                End SyncLock
            Catch ex As IOException
                ' The peer is gone; its own reader removes it.
            Catch ex As ObjectDisposedException
            End Try
        End Sub

        Public Sub Close()
            _Client.Close()
        End Sub
    End Class

End Class
