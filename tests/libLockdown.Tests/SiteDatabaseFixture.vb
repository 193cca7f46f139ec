Imports System.IO

''' <summary>
''' Hosts the SQL Server stand-in (stubs/SqlServer) in this process on a free port, with its data
''' in a fresh folder, and attaches a site database made from the schema that ships with
''' 020_libLockdown, as the program does.
''' </summary>
Public Class SiteDatabaseFixture
    Implements IDisposable

    Private ReadOnly _Server As SqlServer.TdsServer
    Private ReadOnly _Folder As String

    Public Sub New()
        _Folder = Path.Combine(Path.GetTempPath(), "libLockdownTests-" & Guid.NewGuid().ToString("N"))
        _Server = New SqlServer.TdsServer(New SqlServer.DatabaseHost(_Folder, Nothing))
        _Server.Start(0)
        Dim master As New clDatabase.Database(clDatabase.DataProviderType.SQLSERVER, ConnectionString(""))
        master.Attach("PelnoLioDB1", "PelnoLioDB1.mdf", "PelnoLioDB1.ldf")
    End Sub

    Public Function ConnectionString(ByVal DBName As String) As String
        Return "data source=""127.0.0.1," & _Server.Port & """;" & If(DBName.Length > 0, "initial catalog=" & DBName & ";", "") &
            "User ID=sa;Password=x;Connect Timeout=10"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _Server.Stop()
        Try
            Directory.Delete(_Folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
