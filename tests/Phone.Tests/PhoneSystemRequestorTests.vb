' Checks how the requestor talks to a connector on port 80 of this machine. A background thread
' plays the connector with a plain TcpListener, reading and writing length-prefixed strings
' through BinaryReader and BinaryWriter. The test then checks both the times the requestor parsed
' and the two strings it sent.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports LockdownIVR

''' <summary>
''' 007's requests to the phone connector on this machine (127.0.0.1:80), answered by a listener
''' standing in for the connector.
''' </summary>
Public Class PhoneSystemRequestorTests
    <Fact>
    Public Sub TodaysAccessComesBackFromTheConnector()
        ' Port 80 is where the requestor connects, so the test must be able to bind it.
        Dim listener As New TcpListener(IPAddress.Loopback, 80)
        listener.Start()
        Dim received As New List(Of String)
        Dim connector As New Thread(
            Sub()
                Using client As TcpClient = listener.AcceptTcpClient()
                    Dim reader As New BinaryReader(client.GetStream())
                    Dim writer As New BinaryWriter(client.GetStream())
                    ' The requestor sends an INFO string before its request; both are kept for the
                    ' asserts at the end.
                    received.Add(reader.ReadString())
                    Dim request As String = reader.ReadString()
                    received.Add(request)
                    Dim parts As String() = request.Split(";"c)
                    ' The request is "REQUEST;site;id;GETTODAYSACCESS;", so parts(1) is the site
                    ' code and parts(2) the request id; the reply puts the id first and the site
                    ' code second.
                    writer.Write("RESPONSE;" & parts(2) & ";" & parts(1) & ";GETTODAYSACCESS;2026-01-05 08:00:00;2026-01-05 20:30:00")
                    ' Keeps the socket open briefly so the reply can be read before Using closes
                    ' the client.
                    Thread.Sleep(500)
                End Using
            End Sub)
        connector.Start()
        Try
            Dim requestor As New PhoneSystemRequestor
            requestor.SiteCode = "4711"
            requestor.ConnectToServer()
            Dim startTime, endTime As Date
            requestor.GetTodaysAccess(startTime, endTime)
            requestor.DisconnectFromServer()
            Assert.Equal(New TimeSpan(8, 0, 0), startTime.TimeOfDay)
            Assert.Equal(New TimeSpan(20, 30, 0), endTime.TimeOfDay)
            ' The received list is filled on the other thread, so wait for that thread before
            ' asserting on it.
            connector.Join(5000)
            Assert.StartsWith("INFO;", received(0))
            Assert.Matches("^REQUEST;4711;[0-9a-f-]+;GETTODAYSACCESS;$", received(1))
        Finally
            listener.Stop()
        End Try
    End Sub
End Class
