' Stand-in for SQL Server (stubs/SqlServer): listens for the TDS protocol on 127.0.0.1 and runs
' what the programs send on SQLite, one file per database, in the folder given by --data.
' Usage: mono SqlServer.exe --port 1433 --data <folder> [--schema <folder>]
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module Program

    Public Function Main(args As String()) As Integer
        Dim port As Integer = 1433
        Dim dataFolder As String = "data"
        Dim schemaFolder As String = Nothing
        For i As Integer = 0 To args.Length - 2
            Select Case args(i).ToLowerInvariant()
                Case "--port" : port = CInt(args(i + 1))
                Case "--data" : dataFolder = args(i + 1)
                Case "--schema" : schemaFolder = args(i + 1)
            End Select
        Next
        Dim server As New TdsServer(New DatabaseHost(dataFolder, schemaFolder))
        server.Start(port)
        Console.WriteLine("SqlServer stand-in listening on 127.0.0.1:" & server.Port & ", data in " & Path.GetFullPath(dataFolder))
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

End Module

''' <summary>Accepts TDS clients, one thread each.</summary>
Public Class TdsServer
    Private ReadOnly _Host As DatabaseHost
    Private _Listener As TcpListener

    Public Sub New(host As DatabaseHost)
        _Host = host
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return DirectCast(_Listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public ReadOnly Property Host As DatabaseHost
        Get
            Return _Host
        End Get
    End Property

    Public Sub Start(port As Integer)
        _Host.CreateMissingFromSchema()
        ' Binds to the loopback address only, so just programs on this machine can connect,
        ' whereas a SQL Server instance can also be set to take clients over the network.
        _Listener = New TcpListener(IPAddress.Loopback, port)
        _Listener.Start()
        Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
        t.Start()
    End Sub

    Public Sub [Stop]()
        _Listener.Stop()
    End Sub

    Private Sub AcceptLoop()
        Do
            Dim client As TcpClient
            Try
                client = _Listener.AcceptTcpClient()
            Catch ex As Exception
                Exit Do
            End Try
            Dim t As New Thread(Sub() RunClient(client)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub RunClient(client As TcpClient)
        Try
            client.NoDelay = True
            Using s As NetworkStream = client.GetStream()
                Dim conn As New TdsConnection(s, New Session(_Host))
                conn.Run()
            End Using
        Catch ex As ThreadAbortException
        Catch ex As IOException
            ' the client went away
        Catch ex As Exception
            Console.Error.WriteLine("client ended: " & ex.Message)
        Finally
            client.Close()
        End Try
    End Sub
End Class
