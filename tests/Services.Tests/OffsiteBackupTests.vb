Imports System.IO.Compression

Partial Public Class LockdownServiceTests

    ''' <summary>
    ''' The service's offsite backup (its own timer, logged in as the service's users): with offsite
    ''' backups on and a full backup due today, the site database is backed up, zipped and sent off
    ''' site to the transfer server (the stand-in stubs/LockdownTransferService, reached through the
    ''' site's LockdownTransferEndpoint), which holds the whole zip; the backup is marked uploaded and
    ''' the next full backup is set a week on.
    ''' </summary>
    <Fact>
    Public Sub TheOffsiteBackupTimerSendsADueFullBackupToTheTransferServer()
        _Fixture.LogIn()
        Dim Folder As String = Path.GetDirectoryName(GetType(LockdownServiceTests).Assembly.Location)
        Using Trust As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Folder, "trust-certificate.sh") & """ """ & Folder & """") With {.UseShellExecute = False})
            Trust.WaitForExit()
            Assert.Equal(0, Trust.ExitCode)
        End Using
        Dim Backups As String = Path.Combine(_Fixture.SharedFolder, "Offsite") & Path.DirectorySeparatorChar
        Using Server As New LockdownTransferService.LockdownTransferServer(0, Path.Combine(Folder, "tokenized.pfx"))
            With Globals.GlobalSettings.UserOptions
                .EmailSiteCode = 4908
                .LockdownTransferEndpoint = Server.Url
                .LockdownTransferAccessToken = "00112233445566778899aabbccddeeff00112233445566778899aabbccddeeff"
                .FullBackupFrequency = 7
                .NextFullBackup = Date.Today
                .EnableOffsiteBackups = True
            End With
            Globals.GlobalSettings.SiteOptions.DBOffsiteBackupPath = Backups
            Try
                Dim Sent As Func(Of LockdownTransferService.LockdownTransferServer.HeldFile) = Function() Server.Backups("4908").FirstOrDefault(Function(b) b.Complete)
                Dim Until As Date = Date.Now.AddSeconds(150)
                Do While Sent() Is Nothing AndAlso Date.Now < Until
                    Threading.Thread.Sleep(2000)
                Loop
                Assert.NotNull(Sent())
                Assert.Equal("Full", Sent().Type)
                Using Zip As New ZipArchive(New MemoryStream(Sent().Content))
                    Assert.EndsWith("_Full.bak", Zip.Entries.Single().Name)
                End Using
                Dim Uploaded As New AutoOffsiteBackupList
                Uploaded.DBFind(True, AutoOffsiteBackupList.DBFindEnum.ByBackupStatus, AutoOffsiteBackup.BackupStatuses.Completed)
                Assert.Equal(Path.GetFileNameWithoutExtension(Sent().Name) & ".bak", Uploaded.Cast(Of AutoOffsiteBackup).Single().FileName)
                _Fixture.LogIn()
                Assert.Equal(Date.Today.AddDays(7), Globals.GlobalSettings.UserOptions.NextFullBackup.Date)
            Finally
                Globals.GlobalSettings.UserOptions.EnableOffsiteBackups = False
            End Try
        End Using
    End Sub

End Class
