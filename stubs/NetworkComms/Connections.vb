' Stand-in for NetworkCommsDotNet.Connections (see NetworkComms.vb): the connection a message
' came in on, and the listeners that receive messages on a local address and port.
Imports System.Net

Namespace Connections

    Public Enum ConnectionType
        UDP
    End Enum

    ''' <summary>The two ends of a connection.</summary>
    Public Class ConnectionInfo
        Friend Sub New(ByVal localEndPoint As EndPoint, ByVal remoteEndPoint As EndPoint)
            Me.LocalEndPoint = localEndPoint
            Me.RemoteEndPoint = remoteEndPoint
        End Sub

        Public ReadOnly Property LocalEndPoint As EndPoint
        Public ReadOnly Property RemoteEndPoint As EndPoint

        Public Overrides Function ToString() As String
            Return "[UDP] " & LocalEndPoint.ToString() & " -> " & RemoteEndPoint.ToString()
        End Function
    End Class

    ''' <summary>A connection a message came in on; the shared members start and stop listening.</summary>
    Public MustInherit Class Connection
        Private Shared ReadOnly _listeners As New List(Of ConnectionListenerBase)

        Friend Sub New(ByVal connectionInfo As ConnectionInfo)
            Me.ConnectionInfo = connectionInfo
        End Sub

        Public ReadOnly Property ConnectionInfo As ConnectionInfo

        Public Overrides Function ToString() As String
            Return ConnectionInfo.ToString()
        End Function

        ''' <summary>
        ''' Starts listening on a local address and port, which other programs on this machine
        ''' may listen on too. allowDiscoverable is taken and not used.
        ''' </summary>
        Public Shared Function StartListening(ByVal connectionType As ConnectionType, ByVal desiredLocalEndPoint As EndPoint, ByVal allowDiscoverable As Boolean) As List(Of ConnectionListenerBase)
            If connectionType <> ConnectionType.UDP Then Throw New NotSupportedException("Only UDP listeners are available.")
            Dim listener As New UDP.UDPConnectionListener(CType(desiredLocalEndPoint, IPEndPoint))
            listener.Start()
            SyncLock _listeners
                _listeners.Add(listener)
            End SyncLock
            Return New List(Of ConnectionListenerBase) From {listener}
        End Function

        ''' <summary>Stops every listener.</summary>
        Public Shared Sub StopListening()
            StopListening(AllExistingLocalListeners())
        End Sub

        Public Shared Sub StopListening(ByVal listeners As IEnumerable(Of ConnectionListenerBase))
            For Each listener As ConnectionListenerBase In listeners.ToList()
                listener.StopListening()
                SyncLock _listeners
                    _listeners.Remove(listener)
                End SyncLock
            Next
        End Sub

        Public Shared Function AllExistingLocalListeners() As List(Of ConnectionListenerBase)
            SyncLock _listeners
                Return _listeners.ToList()
            End SyncLock
        End Function
    End Class

    ''' <summary>A listener on a local address and port.</summary>
    Public MustInherit Class ConnectionListenerBase
        Friend Sub New(ByVal localListenEndPoint As EndPoint)
            Me.LocalListenEndPoint = localListenEndPoint
        End Sub

        Friend Property LocalListenEndPoint As EndPoint
        Friend Property IsListening As Boolean

        Friend MustOverride Sub StopListening()
    End Class

End Namespace
