' The test writes a log file for an earlier day, opens a BookingLog on the folder and adds an
' entry. It then checks that the old file is gone and that a zip of the same base name holds it
' with its text unchanged.
Imports System.IO.Compression
Imports libBookingKiosk

''' <summary>
''' The kiosk's log archives an earlier day's file into a zip of the same name when it opens.
''' </summary>
Public Class BookingLogTests

    <Fact>
    Public Sub AnEarlierDaysLogIsMovedIntoItsOwnZip()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "KioskLog-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Try
            Dim OldLog As String = Path.Combine(Folder, "Kiosk2026-12-01.log")
            File.WriteAllText(OldLog, "08:00:00.000 | Service: started")
            ' The write time is set to the day in the file name, so the file reads as an earlier
            ' day's log by either.
            File.SetLastWriteTime(OldLog, New Date(2026, 12, 1))

            Dim Log As New BookingLog(Folder)
            Log.AddEntry(BookingLog.LogSource.BookingService, "today")

            Assert.False(File.Exists(OldLog))
            Using Archive As ZipArchive = ZipFile.OpenRead(Path.Combine(Folder, "Kiosk2026-12-01.zip"))
                ' Single throws unless the zip holds exactly one entry.
                Dim Entry As ZipArchiveEntry = Archive.Entries.Single
                Assert.Equal("Kiosk2026-12-01.log", Entry.Name)
                Using Reader As New StreamReader(Entry.Open())
                    Assert.Equal("08:00:00.000 | Service: started", Reader.ReadToEnd)
                End Using
            End Using
        Finally
            ' The folder is removed even when an assert fails.
            Directory.Delete(Folder, True)
        End Try
    End Sub

End Class
