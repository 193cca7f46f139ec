Imports System.IO.Compression

''' <summary>
''' The service's work with the maker's transfer server (the stand-in stubs/LockdownTransferService,
''' reached through the site's LockdownTransferEndpoint): its offsite backups and the files it sends.
''' </summary>
Partial Public Class LockdownServiceTests

    Private Const Token As String = "00112233445566778899aabbccddeeff00112233445566778899aabbccddeeff"

    ''' <summary>The stand-in on https, with the certificate its script makes and has Mono trust.</summary>
    Private Shared Function TransferServer() As LockdownTransferService.LockdownTransferServer
        Dim Folder As String = Path.GetDirectoryName(GetType(LockdownServiceTests).Assembly.Location)
        Using Trust As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Folder, "trust-certificate.sh") & """ """ & Folder & """") With {.UseShellExecute = False})
            Trust.WaitForExit()
            Assert.Equal(0, Trust.ExitCode)
        End Using
        Return New LockdownTransferService.LockdownTransferServer(0, Path.Combine(Folder, "tokenized.pfx"))
    End Function

    ''' <summary>Waits, at most 150 s, for the service's timers to do the work.</summary>
    Private Shared Function WaitFor(ByVal Done As Func(Of Boolean)) As Boolean
        Dim Until As Date = Date.Now.AddSeconds(150)
        Do Until Done() OrElse Date.Now > Until
            Threading.Thread.Sleep(2000)
        Loop
        Return Done()
    End Function

    ''' <summary>
    ''' The service's offsite backup (its own timer, logged in as the service's users): with offsite
    ''' backups on and a full backup due today, the site database is backed up, zipped and sent off
    ''' site to the transfer server, which holds the whole zip; the backup is marked uploaded and the
    ''' next full backup is set a week on.
    ''' </summary>
    <Fact>
    Public Sub TheOffsiteBackupTimerSendsADueFullBackupToTheTransferServer()
        _Fixture.LogIn()
        Using Server As LockdownTransferService.LockdownTransferServer = TransferServer()
            With Globals.GlobalSettings.UserOptions
                .EmailSiteCode = 4908
                .LockdownTransferEndpoint = Server.Url
                .LockdownTransferAccessToken = Token
                .FullBackupFrequency = 7
                .NextFullBackup = Date.Today
                .EnableOffsiteBackups = True
            End With
            Globals.GlobalSettings.SiteOptions.DBOffsiteBackupPath = Path.Combine(_Fixture.SharedFolder, "Offsite") & Path.DirectorySeparatorChar
            Try
                Dim Sent As Func(Of LockdownTransferService.LockdownTransferServer.HeldFile) = Function() Server.Backups("4908").FirstOrDefault(Function(b) b.Complete)
                Assert.True(WaitFor(Function() Sent() IsNot Nothing))
                Assert.Equal("Full", Sent().Type)
                Using Zip As New ZipArchive(New MemoryStream(Sent().Content))
                    Assert.EndsWith("_Full.bak", Zip.Entries.Single().Name)
                End Using
                Dim Uploaded As New AutoOffsiteBackupList
                ' The service saves the Completed status only after the server has answered the last chunk.
                Assert.True(WaitFor(Function()
                                        Uploaded.DBFind(True, AutoOffsiteBackupList.DBFindEnum.ByBackupStatus, AutoOffsiteBackup.BackupStatuses.Completed)
                                        Return Uploaded.Count > 0
                                    End Function))
                Assert.Equal(Path.GetFileNameWithoutExtension(Sent().Name) & ".bak", Uploaded.Cast(Of AutoOffsiteBackup).Single().FileName)
                _Fixture.LogIn()
                Assert.Equal(Date.Today.AddDays(7), Globals.GlobalSettings.UserOptions.NextFullBackup.Date)
            Finally
                Globals.GlobalSettings.UserOptions.EnableOffsiteBackups = False
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' A file the site queues for its warehouse (an order, FileTransfer.SendFile) is sent by the
    ''' service's ten-second work with web service file transfer, under the site's email code, and
    ''' the transfer is marked complete.
    ''' </summary>
    <Fact>
    Public Sub TheServiceSendsAQueuedFileToTheWarehouseThroughTheTransferServer()
        _Fixture.LogIn()
        Using Server As LockdownTransferService.LockdownTransferServer = TransferServer()
            Server.Register("4951")
            With Globals.GlobalSettings.UserOptions
                .EmailSiteCode = 4951
                .LockdownTransferEndpoint = Server.Url
                .LockdownTransferAccessToken = Token
                .WebserviceFileTransferEnabled = True
                .WarehouseCode = "WH49"
                .FileTransferEnabled = True
            End With
            _Fixture.AwaitNextTick()
            Try
                File.WriteAllText(Path.Combine(_Fixture.SharedFolder, "POrder51.txt"), "1001,12,2.50")
                ' The program's exports name their files in the shared folder with a backslash.
                FileTransfer.SendFile(_Fixture.SharedFolder & "\POrder51.txt", "WH49", True, "4951")
                Dim Transfers As New FileTransferList
                Assert.True(WaitFor(Function()
                                        Transfers.DBFind(True, FileTransferList.DBFindEnum.All, 0)
                                        Return Transfers.Cast(Of FileTransfer).Last().Type = FileTransfer.FileTransferType.Complete
                                    End Function))
                Assert.Equal("1001,12,2.50", Text.Encoding.ASCII.GetString(Server.Files("WH49", "4951", "FromSite").Single().Content))
            Finally
                Globals.GlobalSettings.UserOptions.FileTransferEnabled = False
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' An upload the transfer server refuses (the site not yet registered) stays claimed by the
    ''' service for its retry; two files queued after it are sent on the next ten-second tick.
    ''' </summary>
    <Fact>
    Public Sub FilesQueuedAfterARefusedUploadAreSentOnTheNextTick()
        _Fixture.LogIn()
        Using Server As LockdownTransferService.LockdownTransferServer = TransferServer()
            With Globals.GlobalSettings.UserOptions
                .EmailSiteCode = 4952
                .LockdownTransferEndpoint = Server.Url
                .LockdownTransferAccessToken = Token
                .WebserviceFileTransferEnabled = True
                .WarehouseCode = "WH52"
                .FileTransferEnabled = True
            End With
            _Fixture.AwaitNextTick()
            Dim Transfers As New FileTransferList
            Dim Mine = Function() As List(Of FileTransfer)
                           Transfers.DBFind(True, FileTransferList.DBFindEnum.All, 0)
                           Return Transfers.Cast(Of FileTransfer).Where(Function(t) t.FileName.Contains("Order52")).OrderBy(Function(t) t.FileName).ToList
                       End Function
            Try
                For Each Name As String In {"AOrder52", "BOrder52", "COrder52"}
                    File.WriteAllText(Path.Combine(_Fixture.SharedFolder, Name & ".txt"), Name)
                    FileTransfer.SendFile(_Fixture.SharedFolder & "\" & Name & ".txt", "WH52", True, "4952")
                    If Name = "AOrder52" Then
                        Assert.True(WaitFor(Function() Mine().Single().Retries > 0))
                        Server.Register("4952")
                    End If
                Next
                Assert.True(WaitFor(Function() Mine().Skip(1).All(Function(t) t.Type = FileTransfer.FileTransferType.Complete)))
                Assert.Equal({"BOrder52", "COrder52"}, Server.Files("WH52", "4952", "FromSite").Select(Function(f) Text.Encoding.ASCII.GetString(f.Content)).OrderBy(Function(s) s))
            Finally
                Globals.GlobalSettings.UserOptions.FileTransferEnabled = False
                ' The refused upload is retried no more.
                For Each t As FileTransfer In Mine().Take(1)
                    t.Type = FileTransfer.FileTransferType.Failed
                Next
                Transfers.DBUpdate()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' A transfer another station has just claimed is left to it, and the files queued before and
    ''' after it are tried in the same ten-second tick.
    ''' </summary>
    <Fact>
    Public Sub FilesQueuedAroundAnotherStationsTransferAreTriedInOneTick()
        _Fixture.LogIn()
        Using Server As LockdownTransferService.LockdownTransferServer = TransferServer()
            With Globals.GlobalSettings.UserOptions
                .FileTransferEnabled = False
                .EmailSiteCode = 4953
                .LockdownTransferEndpoint = Server.Url
                .LockdownTransferAccessToken = Token
                .WebserviceFileTransferEnabled = True
                .WarehouseCode = "WH53"
            End With
            Dim Transfers As New FileTransferList
            Dim Mine = Function() As List(Of FileTransfer)
                           Transfers.DBFind(True, FileTransferList.DBFindEnum.All, 0)
                           Return Transfers.Cast(Of FileTransfer).Where(Function(t) t.FileName.Contains("Order53")).OrderBy(Function(t) t.FileName).ToList
                       End Function
            Try
                For Each Name As String In {"AOrder53", "BOrder53", "COrder53"}
                    File.WriteAllText(Path.Combine(_Fixture.SharedFolder, Name & ".txt"), Name)
                    FileTransfer.SendFile(_Fixture.SharedFolder & "\" & Name & ".txt", "WH53", True, "4953")
                Next
                Dim Claimed As FileTransfer = Mine()(1)
                Claimed.Type = FileTransfer.FileTransferType.Transferring
                Claimed.StationName = "OTHERSTATION"
                Transfers.DBUpdate()
                ' The site is not registered, so the server refuses each try and the service counts it.
                Globals.GlobalSettings.UserOptions.FileTransferEnabled = True
                Assert.True(WaitFor(Function() Mine().First().Retries > 0))
                Threading.Thread.Sleep(1000)
                Assert.Equal({1, 0, 1}, Mine().Select(Function(t) t.Retries))
            Finally
                Globals.GlobalSettings.UserOptions.FileTransferEnabled = False
                For Each t As FileTransfer In Mine()
                    t.Type = FileTransfer.FileTransferType.Failed
                Next
                Transfers.DBUpdate()
            End Try
        End Using
    End Sub

End Class
