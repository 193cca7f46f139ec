' Stand-in for NetworkCommsDotNet.Connections.UDP (see NetworkComms.vb): sending a message in
' one datagram, and the listener that receives them.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Namespace Connections.UDP

    ''' <summary>A UDP connection; SendObject sends one message.</summary>
    Public Class UDPConnection
        Inherits Connection

        Friend Sub New(ByVal connectionInfo As ConnectionInfo)
            MyBase.New(connectionInfo)
        End Sub

        ''' <summary>Sends an object as one datagram to an address and port; see NetworkComms.vb for the broadcast address.</summary>
        Public Shared Sub SendObject(Of T)(ByVal sendingPacketType As String, ByVal objectToSend As T, ByVal ipEndPointToSendTo As IPEndPoint)
            Dim data() As Byte = Payload.ToBytes(sendingPacketType, objectToSend)
            Dim destination As IPEndPoint = Payload.Destination(ipEndPointToSendTo)
            Using client As New UdpClient(destination.AddressFamily)
                client.EnableBroadcast = True
                client.Send(data, data.Length, destination)
            End Using
        End Sub
    End Class

    ''' <summary>Receives datagrams on a local port and hands each message to its handlers.</summary>
    Friend Class UDPConnectionListener
        Inherits ConnectionListenerBase

        Private _client As UdpClient
        Private _thread As Thread

        Public Sub New(ByVal localEndPoint As IPEndPoint)
            MyBase.New(localEndPoint)
        End Sub

        Friend Sub Start()
            Dim local As IPEndPoint = CType(LocalListenEndPoint, IPEndPoint)
            _client = New UdpClient(local.AddressFamily)
            ' Other programs on this machine may listen on the same port; each gets the broadcasts.
            _client.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
            _client.EnableBroadcast = True
            _client.Client.Bind(local)
            LocalListenEndPoint = _client.Client.LocalEndPoint
            IsListening = True
            _thread = New Thread(AddressOf Receive) With {.IsBackground = True, .Name = "UDP listener " & LocalListenEndPoint.ToString()}
            _thread.Start()
        End Sub

        Private Sub Receive()
            Do While IsListening
                Dim remote As New IPEndPoint(IPAddress.Any, 0)
                Dim data() As Byte
                Try
                    data = _client.Receive(remote)
                Catch ex As SocketException
                    If IsListening Then Trace.WriteLine("NetworkComms: receive failed: " & ex.Message)
                    Continue Do
                Catch ex As ObjectDisposedException
                    Exit Do
                End Try
                Dim parts() As String = Payload.Parse(data)
                If parts Is Nothing Then Continue Do
                Dim connection As New UDPConnection(New ConnectionInfo(LocalListenEndPoint, remote))
                NetworkComms.Dispatch(New PacketHeader(parts(0)), connection, parts(1))
            Loop
        End Sub

        Friend Overrides Sub StopListening()
            IsListening = False
            _client.Close()
        End Sub
    End Class

End Namespace
