' Each test gets its own temporary folder, a fresh site database served over TDS and a new
' resident, and points the shared GlobalSettings at them. A test writes one journal entry with
' AddEntry, then either runs the kiosk's recovery or reads the entry back, and checks the saved
' row or the journal files. Dispose stops the server and clears the database setting.
Imports System.Data.SqlClient
Imports libBookingKiosk

''' <summary>
''' A bill or coin is journalled to disk before it is saved; the service's recovery replays the
''' entries that are left, e.g. by a crash. The site database is the SQL Server stand-in
''' (stubs/SqlServer) hosted in this process, made from the schema that ships with 020.
''' </summary>
Public Class BookingJournalTests
    Implements IDisposable

    Private ReadOnly _Folder As String
    Private ReadOnly _Server As SqlServer.TdsServer
    Private ReadOnly _ConnectString As String
    Private ReadOnly _ResidentID As Integer

    Public Sub New()
        ' xUnit makes a new instance for each test, so the GUID gives every test its own folder,
        ' which ends with a directory separator.
        _Folder = Path.Combine(Path.GetTempPath(), "KioskTests-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Dim host As New SqlServer.DatabaseHost(Path.Combine(_Folder, "data"), Nothing)
        host.CreateDatabase("PelnoLioDB1", "SiteDatabase.sql")
        _Server = New SqlServer.TdsServer(host)
        _Server.Start(0)
        _ConnectString = "data source=""127.0.0.1," & _Server.Port & """;initial catalog=PelnoLioDB1;User ID=sa;Password=x;Connect Timeout=10"
        ' The resident's ID is taken as the highest EntityID right after its insert, and the
        ' recovery tests journal money for it.
        _ResidentID = CInt(Query("INSERT INTO Entities (EntityGroup) VALUES (4); SELECT MAX(EntityID) FROM Entities"))

        GlobalSettings.Log = New BookingLog(_Folder)
        GlobalSettings.Journal = New BookingJournal(_Folder)
        GlobalSettings.Database = New Database(_ConnectString)
        ' Station number 7 is the StationID that the first test expects to find in the saved row.
        GlobalSettings.Station = New Station(7, Environment.MachineName)
    End Sub

    Private Function Query(ByVal sql As String) As Object
        Using c As New SqlConnection(_ConnectString)
            c.Open()
            Return New SqlCommand(sql, c).ExecuteScalar()
        End Using
    End Function

    Private Function JournalFile(ByVal ItemGuid As Guid, ByVal Extension As String) As String
        Return Path.Combine(_Folder, "KioskJournal", ItemGuid.ToString & Extension)
    End Function

    <Fact>
    Public Sub EntryLeftByACrashIsSavedAsPendingCashLoad()
        Dim ItemGuid As Guid = Guid.NewGuid()
        ' The entity is set before AddEntry so that the entry records this resident.
        GlobalSettings.Journal.EntityId = CStr(_ResidentID)
        GlobalSettings.Journal.AddEntry(serBookingKiosk.BookingKiosk.DepositAmountEnum.TenDollar, ItemGuid.ToString)

        Using Kiosk As New serBookingKiosk.BookingKiosk
            ' Recovery should report one entry replayed, the one just journalled.
            Assert.Equal(1, Kiosk.RecoverPendingCashLoad())
            Dim Row As Object = Nothing
            ' The row is polled for up to 50 times 100 ms, since it may be saved after recovery
            ' returns.
            For i As Integer = 1 To 50
                ' Three columns are packed into one scalar: resident 12 with one ten-dollar bill
                ' at station 7 gives 12000 + 100 + 7 = 12107. This holds only while Qty10 is below
                ' 10 and StationID is below 100.
                Row = Query("SELECT EntityID * 1000 + Qty10 * 100 + StationID FROM PendingCashLoads WHERE ItemGuid = '" & ItemGuid.ToString & "'")
                If Row IsNot Nothing Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal(_ResidentID * 1000 + 100 + 7, CInt(Row))
        End Using
    End Sub

    <Fact>
    Public Sub EntryForAnUnknownEntityIsSetAside()
        Dim ItemGuid As Guid = Guid.NewGuid()
        GlobalSettings.Journal.EntityId = "999"
        GlobalSettings.Journal.AddEntry(serBookingKiosk.BookingKiosk.DepositAmountEnum.FiveDollar, ItemGuid.ToString)

        Using Kiosk As New serBookingKiosk.BookingKiosk
            ' No load is saved for this entity, and the asserts below show the file renamed to
            ' .jrn.bad rather than deleted.
            Assert.Equal(0, Kiosk.RecoverPendingCashLoad())
        End Using
        Assert.False(File.Exists(JournalFile(ItemGuid, ".jrn")))
        Assert.True(File.Exists(JournalFile(ItemGuid, ".jrn.bad")))
    End Sub

    <Fact>
    Public Sub EntryIsKeptWhileTheDatabaseIsUnreachable()
        Dim ItemGuid As Guid = Guid.NewGuid()
        GlobalSettings.Journal.EntityId = CStr(_ResidentID)
        GlobalSettings.Journal.AddEntry(serBookingKiosk.BookingKiosk.DepositAmountEnum.OneDollar, ItemGuid.ToString)
        ' A port where nothing listens any more.
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        Dim DeadPort As Integer = CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        Listener.Stop()
        ' The two-second connect timeout keeps the failed lookup short.
        GlobalSettings.Database = New Database("data source=""127.0.0.1," & DeadPort & """;initial catalog=PelnoLioDB1;User ID=sa;Password=x;Connect Timeout=2")

        ' Reading the entry while the database cannot be reached should give no entity and leave
        ' the .jrn file in place.
        Dim Entry As BookingJournal.Entry = GlobalSettings.Journal.ReadEntry(New FileInfo(JournalFile(ItemGuid, ".jrn")))
        Assert.Null(Entry.EntityID)
        Assert.True(File.Exists(JournalFile(ItemGuid, ".jrn")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Server.Stop()
        ' This keeps a later test from using a database whose server is stopped.
        GlobalSettings.Database = Nothing
    End Sub
End Class
