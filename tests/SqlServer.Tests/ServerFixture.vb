Imports System.IO
Imports clDatabase

''' <summary>
''' Starts the SQL Server stand-in in this process on a free port, with its data in a fresh
''' folder and the schema that ships with 020_libLockdown, and attaches a blank site database
''' the way the program does (Database.Attach from a connection without a catalog).
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    Public ReadOnly Server As SqlServer.TdsServer
    Private ReadOnly _Folder As String

    Public Sub New()
        _Folder = Path.Combine(Path.GetTempPath(), "SqlServerTests-" & Guid.NewGuid().ToString("N"))
        Server = New SqlServer.TdsServer(New SqlServer.DatabaseHost(_Folder, Nothing))
        Server.Start(0)
        Dim master As New Database(DataProviderType.SQLSERVER, ConnectionString(""))
        master.Attach("PelnoLioDB1", "PelnoLioDB1.mdf", "PelnoLioDB1.ldf")
    End Sub

    ''' <summary>The form StationConfig.DBConnectString gives, pointed at this server.</summary>
    Public Function ConnectionString(DBName As String) As String
        Return "packet size=4096;data source=""127.0.0.1," & Server.Port & """;persist security info=False;" &
            If(DBName.Length > 0, "initial catalog=" & DBName & ";", "") & "User ID=sa;Password=x;Connect Timeout=10;Integrated Security = false"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Stop()
        Try
            Directory.Delete(_Folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
