' Stand-in for NetworkCommsDotNet (a messaging library), written from this program's callers:
' 008 LockdownService (answers the "LDSRVPROBE" probe on UDP port 24544) and 021 frmStationConfig
' (broadcasts the probe and reads the "LDSRVRESP" answer). A message is one UDP datagram sent
' with UdpClient: its packet type, a zero byte, then the object as UTF-8 text. Handlers are
' kept per packet type and run for each datagram a listener receives. Only called members exist.
'
' A message sent to the broadcast address (255.255.255.255) goes to the address named by the
' appSettings key "NetworkCommsBroadcastAddress" of the program's .config file; when the key is
' absent it goes to 127.255.255.255, the loopback broadcast, so it stays on this machine and
' reaches every program there that listens on the port.
Imports System.Net
Imports NetworkCommsDotNet.Connections

''' <summary>The header of a received message.</summary>
Public Class PacketHeader
    Public Sub New(ByVal packetType As String)
        Me.PacketType = packetType
    End Sub

    Public ReadOnly Property PacketType As String
End Class

''' <summary>The handlers that run for received messages, by packet type.</summary>
Public NotInheritable Class NetworkComms
    Private Sub New()
    End Sub

    Public Delegate Sub PacketHandlerCallBackDelegate(Of T)(ByVal packetHeader As PacketHeader, ByVal connection As Connection, ByVal incomingObject As T)

    Private Shared ReadOnly _handlers As New Dictionary(Of String, List(Of Action(Of PacketHeader, Connection, String)))
    Private Shared ReadOnly _lock As New Object

    ''' <summary>Adds a handler for messages of a packet type; the text received is turned into a T.</summary>
    Public Shared Sub AppendGlobalIncomingPacketHandler(Of T)(ByVal packetTypeStr As String, ByVal packetHandlerDelgatePointer As PacketHandlerCallBackDelegate(Of T))
        Dim handler As Action(Of PacketHeader, Connection, String) =
            Sub(header, connection, text) packetHandlerDelgatePointer(header, connection, Payload.FromText(Of T)(text))
        SyncLock _lock
            If Not _handlers.ContainsKey(packetTypeStr) Then _handlers(packetTypeStr) = New List(Of Action(Of PacketHeader, Connection, String))
            _handlers(packetTypeStr).Add(handler)
        End SyncLock
    End Sub

    ''' <summary>Removes every handler of a packet type.</summary>
    Public Shared Sub RemoveGlobalIncomingPacketHandler(ByVal packetTypeStr As String)
        SyncLock _lock
            _handlers.Remove(packetTypeStr)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Removes the handler of messages that carry no packet type. Every message here has a
    ''' packet type, so none is ever added and there is nothing to remove.
    ''' </summary>
    Public Shared Sub RemoveGlobalIncomingUnmanagedPacketHandler()
    End Sub

    ''' <summary>Runs the handlers of a received message; one that throws does not stop the others.</summary>
    Friend Shared Sub Dispatch(ByVal header As PacketHeader, ByVal connection As Connection, ByVal text As String)
        Dim handlers As List(Of Action(Of PacketHeader, Connection, String)) = Nothing
        SyncLock _lock
            If _handlers.TryGetValue(header.PacketType, handlers) Then handlers = handlers.ToList()
        End SyncLock
        If handlers Is Nothing Then
            Trace.WriteLine("NetworkComms: no handler for packet type " & header.PacketType & " from " & connection.ToString())
            Return
        End If
        For Each h In handlers
            Try
                h(header, connection, text)
            Catch ex As Exception
                Trace.WriteLine("NetworkComms: handler for " & header.PacketType & " failed: " & ex.ToString())
            End Try
        Next
    End Sub
End Class

''' <summary>How a message is laid out in a datagram.</summary>
Friend NotInheritable Class Payload
    Private Sub New()
    End Sub

    Friend Shared Function ToBytes(ByVal packetType As String, ByVal value As Object) As Byte()
        Dim text As String = If(value Is Nothing, "", Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
        Return System.Text.Encoding.UTF8.GetBytes(packetType & ChrW(0) & text)
    End Function

    ''' <summary>Splits a datagram into its packet type and text; Nothing when it holds no packet type.</summary>
    Friend Shared Function Parse(ByVal data As Byte()) As String()
        Dim message As String = System.Text.Encoding.UTF8.GetString(data)
        Dim split As Integer = message.IndexOf(ChrW(0))
        If split <= 0 Then Return Nothing
        Return New String() {message.Substring(0, split), message.Substring(split + 1)}
    End Function

    Friend Shared Function FromText(Of T)(ByVal text As String) As T
        If GetType(T) Is GetType(String) OrElse GetType(T) Is GetType(Object) Then Return CType(CObj(text), T)
        Return CType(Convert.ChangeType(text, GetType(T), Globalization.CultureInfo.InvariantCulture), T)
    End Function

    ''' <summary>Where a message to the given address goes: the broadcast address is mapped by the setting.</summary>
    Friend Shared Function Destination(ByVal ipEndPoint As IPEndPoint) As IPEndPoint
        If Not ipEndPoint.Address.Equals(IPAddress.Broadcast) Then Return ipEndPoint
        Dim setting As String = System.Configuration.ConfigurationManager.AppSettings("NetworkCommsBroadcastAddress")
        Dim address As IPAddress = IPAddress.Parse(If(String.IsNullOrEmpty(setting), "127.255.255.255", setting))
        Return New IPEndPoint(address, ipEndPoint.Port)
    End Function
End Class
