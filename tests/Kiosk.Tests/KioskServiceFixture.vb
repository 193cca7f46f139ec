Imports System.Data.SqlClient
Imports System.ServiceModel

''' <summary>
''' The kiosk service as it runs: BookingKiosk.exe under mono-service with libptyserial.so preloaded,
''' its config.ini pointing at the SQL Server stand-in hosted in this process (TFSites and the site
''' database with this station, a resident and the kiosk's settings: bill acceptor on, MEI coin
''' acceptor), and a process named Lockdown standing for the open desktop program. The bill acceptor stand-in (Acceptors.exe) is linked as a serial port in /dev, which
''' needs root; the coin acceptor's driver stand-in reads coins from the file $HIIF_COINS.
''' Once both acceptors are found, a session is opened for the resident through ICommunication.
''' </summary>
Public Class KioskServiceFixture
    Implements IDisposable

    Public ReadOnly Folder As String
    Public ReadOnly ConnectString As String
    Public ReadOnly ResidentID As Integer
    Public ReadOnly Coins As String
    Public ReadOnly BillAcceptor As Process
    Private ReadOnly _Server As SqlServer.TdsServer
    Private ReadOnly _Service As Process
    Private ReadOnly _Desktop As Process
    Private ReadOnly _Link As String

    Public Sub New()
        Folder = Path.Combine(Path.GetTempPath(), "KioskService-" & Guid.NewGuid().ToString("N"))
        Dim host As New SqlServer.DatabaseHost(Path.Combine(Folder, "data"), Nothing)
        host.CreateDatabase("TFSites", "TFSites.sql")
        host.CreateDatabase("PelnoLioDB1", "SiteDatabase.sql")
        _Server = New SqlServer.TdsServer(host)
        _Server.Start(0)
        ConnectString = "data source=""127.0.0.1," & _Server.Port & """;initial catalog=PelnoLioDB1;User ID=sa;Password=x;Connect Timeout=10"
        Using c As New SqlConnection(ConnectString.Replace("PelnoLioDB1", "TFSites"))
            c.Open()
            Call New SqlCommand("INSERT INTO Sites (Name, Code) VALUES ('Site', 'S1'); INSERT INTO Stations (ComputerName) VALUES ('" & Environment.MachineName & "')", c).ExecuteNonQuery()
        End Using
        ResidentID = CInt(Query("INSERT INTO Entities (EntityGroup) VALUES (4); SELECT MAX(EntityID) FROM Entities"))
        Dim KioskPort As Integer = FreePort()
        For Each Setting As String() In From s In {"EnableBookingKiosk=True", "KioskBillAccEnable=True", "CoinEnable=True", "KioskCoinType=1",
                                                 "KioskPort=" & KioskPort, "LockdownAutoUpdatingEnabled=False"} Select s.Split("="c)
            Query("INSERT INTO RegPriorityAssignments (Name, Priority) VALUES ('" & Setting(0) & "', 500); INSERT INTO Registry (Priority, ID, Name, Value) VALUES (500, 0, '" & Setting(0) & "', '" & Setting(1) & "')")
        Next

        ' The service's folder, with config.ini one folder above it.
        Dim Here As String = AppDomain.CurrentDomain.BaseDirectory
        Dim Bin As String = Path.Combine(Folder, "bin")
        Directory.CreateDirectory(Bin)
        For Each Name As String In {"BookingKiosk.exe", "libBookingKiosk.dll", "libBookingKiosk.dll.config", "libhiif.so", "log4net.dll", "Xceed.Zip.dll", "Xceed.FileSystem.dll"}
            File.Copy(Path.Combine(Here, Name), Path.Combine(Bin, Name))
        Next
        File.WriteAllLines(Path.Combine(Folder, "config.ini"), {"12", Folder, Folder, "127.0.0.1," & _Server.Port, Folder, "", "", "", "10", "sa", "", "", "", "0", "", "", "True", "True"})

        _Link = "/dev/ttyUSB" & (90 + New Random().Next(900))
        BillAcceptor = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Here, "Acceptors.exe") & """ --link " & _Link) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        BillAcceptor.StandardOutput.ReadLine()

        Coins = Path.Combine(Folder, "coins.txt")
        File.WriteAllText(Coins, "")
        Dim Start As New ProcessStartInfo("mono-service", "--no-daemon -l:" & Path.Combine(Folder, "kiosk.lock") & " " & Path.Combine(Bin, "BookingKiosk.exe")) With {.UseShellExecute = False, .WorkingDirectory = Bin}
        Start.EnvironmentVariables("LD_PRELOAD") = PtySerial(Here)
        Start.EnvironmentVariables("HIIF_COINS") = Coins
        _Service = Process.Start(Start)

        ' The service ends a session when no "Lockdown" process (the desktop program) runs.
        File.Copy("/bin/sleep", Path.Combine(Folder, "Lockdown"))
        _Desktop = Process.Start(New ProcessStartInfo(Path.Combine(Folder, "Lockdown"), "600") With {.UseShellExecute = False})

        Dim Factory As New ChannelFactory(Of serBookingKiosk.ICommunication)(New BasicHttpBinding(), "http://localhost:" & KioskPort & "/BookingKiosk")
        Dim Kiosk As serBookingKiosk.ICommunication = Factory.CreateChannel()
        For i As Integer = 1 To 120
            Try
                If Kiosk.FoundBillAcceptor() AndAlso Kiosk.FoundCoinAcceptor() Then Exit For
            Catch ex As CommunicationException
            End Try
            Threading.Thread.Sleep(250)
        Next
        Kiosk.EnableKiosk(CStr(ResidentID), "Resident", 0)
    End Sub

    Private Shared Function PtySerial(ByVal Here As String) As String
        Dim d As New DirectoryInfo(Here)
        While Not File.Exists(Path.Combine(d.FullName, "stubs", "Acceptors", "bin", "libptyserial.so"))
            d = d.Parent
        End While
        Return Path.Combine(d.FullName, "stubs", "Acceptors", "bin", "libptyserial.so")
    End Function

    Private Shared Function FreePort() As Integer
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        FreePort = CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        Listener.Stop()
    End Function

    Public Function Query(ByVal sql As String) As Object
        Using c As New SqlConnection(ConnectString)
            c.Open()
            Return New SqlCommand(sql, c).ExecuteScalar()
        End Using
    End Function

    ''' <summary>The resident's pending cash loads of the session with this quantity set, once one is saved.</summary>
    Public Function WaitForLoad(ByVal Column As String) As Integer
        Dim Count As Integer = 0
        For i As Integer = 1 To 100
            Count = CInt(Query("SELECT COUNT(*) FROM PendingCashLoads WHERE EntityID = " & ResidentID & " AND " & Column & " = 1 AND StationID = 1"))
            If Count > 0 Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Return Count
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p As Process In {_Service, BillAcceptor, _Desktop}
            If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
        Next
        If File.Exists(_Link) Then File.Delete(_Link)
        _Server.Stop()
        Directory.Delete(Folder, True)
    End Sub
End Class
