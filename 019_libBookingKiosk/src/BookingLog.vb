' Writes timestamped diagnostic lines to a daily file named Kiosk plus the date in yyyy-MM-dd
' form, with a .log extension, in the folder given to the constructor. The constructor, and the
' first AddEntry call on a new day, move older .log files into per-file zip archives through
' ZipExistingLogFiles before opening the current file. A change of day also runs
' DeleteOldLogFiles. Failures inside the class are reported to the Windows event log under the
' BookingKiosk source and are not thrown to callers.
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports System.IO

Public Class BookingLog
    Enum LogSource As Integer
        CoinAcceptor
        BillAcceptor
        Acceptors
        BookingService
        Database
        AcceptorLog
        BookingKiosk
    End Enum

    Private _LogFile As FileStream
    Private _CurrentDay As Date
    Private _path As String
    ''' <summary>
    ''' This instance lock guards both the switch of _LogFile to a new day and each write to it.
    ''' </summary>
    Private _Lock As Object = New Object

    Public Sub New(ByVal path As String)
        Try
            Try
                Licenser.LicenseKey = "YOUR-XCEED-ZIP-LICENSE-KEY"
            Catch ex As Exception
                WindowsEventLog("Error initializing zip: " + ex.ToString)
            End Try

            _CurrentDay = Date.Now
            _path = path
            ZipExistingLogFiles()
            ' Append mode continues the same day's file across restarts. ReadWrite sharing lets
            ' BackupLog copy the file while it is open.
            _LogFile = New FileStream(System.IO.Path.Combine(path, "Kiosk" + Date.Now.ToString("yyyy-MM-dd") + ".log"), FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
        Catch ex As Exception
            WindowsEventLog("Error creating/opening log file: " + ex.ToString)
        End Try
    End Sub

    Private Sub WindowsEventLog(ByVal message As String)
        Try
            ' Exceptions are swallowed here, so reporting a failure can't throw in turn.
            EventLog.WriteEntry("BookingKiosk", message)
        Catch
        End Try
    End Sub

    Public Sub BackupLog()
        Try
            Dim d As New System.IO.DirectoryInfo(_path)
            ' CopyTo does not overwrite, so a second call on the same day fails and the error goes
            ' to the event log.
            d.GetFiles("Kiosk" + Date.Now.ToString("yyyy-MM-dd") + ".log")(0).CopyTo(Path.Combine(_path, "Kiosk" + Date.Now.ToString("yyyy-MM-dd") + ".bak"))
        Catch ex As Exception
            WindowsEventLog("Error backing up log file: " + ex.ToString)
        End Try
    End Sub

    Public Sub AddEntry(ByVal source As LogSource, ByVal message As String)
        Try
            SyncLock _Lock
                ' Only calendar parts are compared, so the first entry after midnight starts the
                ' switch to a new file.
                If Date.Now.Month = _CurrentDay.Month And Date.Now.Day = _CurrentDay.Day And Date.Now.Year = _CurrentDay.Year Then
                Else
                    _LogFile.Close()
                    ' The stream is closed first, because the previous day's file has to be closed
                    ' before it can be moved into its zip.
                    ZipExistingLogFiles()
                    _CurrentDay = Date.Now
                    _LogFile = New FileStream(Path.Combine(_path, "Kiosk" + Date.Now.ToString("yyyy-MM-dd") + ".log"), FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
                    DeleteOldLogFiles(_path)
                End If
            End SyncLock
        Catch ex As Exception
            WindowsEventLog("Error creating/opening log file: " + ex.ToString)
        End Try
        Try
            SyncLock _Lock
            ' The writer is not closed, because closing it would also close _LogFile. Flushing
            ' both pushes the line to disk instead.
            Dim l As New StreamWriter(_LogFile)
            Dim s As String
            ' A line reads like 14:03:07.512 | CoinAcceptor: message, using the enum name of the
            ' source.
            s = Date.Now.ToString("HH:mm:ss.fff") + " | " + source.ToString + ": " + message
            Debug.WriteLine(s)
            l.WriteLine(s)
            l.Flush()
            _LogFile.Flush()
            End SyncLock
        Catch ex As Exception
            WindowsEventLog("Error writing to log file: " + ex.Message)
        End Try
    End Sub

    Public Sub DeleteOldLogFiles(ByVal LogLocation As String)
        Try
            Dim d As New System.IO.DirectoryInfo(LogLocation)
            Dim Files As FileInfo() = d.GetFiles()
            Dim o As System.IO.FileInfo
            For Each o In Files
                If o.Name.Length >= 5 Then
                    If o.Name.Substring(0, 5) = "Kiosk" Then
                        ' Age is taken from the creation time, so a Kiosk .log or .zip created 22
                        ' days ago is deleted. The .bak copies and other extensions are kept.
                        If o.CreationTime.AddDays(21) < Date.Now And (o.Extension = ".log" Or o.Extension = ".zip") Then
                            Try
                                o.Delete()
                            Catch ex As Exception
                                WindowsEventLog("Could not delete file " + o.Name + ": " + ex.Message)
                            End Try
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            WindowsEventLog("Error clearing old log files: " + ex.Message)
        End Try
    End Sub

    Private Sub ZipExistingLogFiles()
        Try
            Dim d As New DirectoryInfo(_path)
            For Each f As FileInfo In d.GetFiles("Kiosk*.log")
                ' Files created today are skipped, which leaves the current log, still held open,
                ' where it is.
                If f.CreationTime.Date <> Date.Today.Date Then
                    ' Archive the file to a zip archive.
                    Dim archive As New ZipArchive(New DiskFile(Path.Combine(_path, f.Name.Replace(f.Extension, "") + ".zip")))

                    ' If the zip archive does not exist yet...
                    If (Not archive.Exists) Then
                        ' ... create it.
                        archive.Create()
                    End If

                    Dim o As New DiskFile(f.FullName)

                    ' Open the archive.
                    archive.BeginUpdate()

                    ' Move the file into the archive.
                    o.MoveTo(archive, True)

                    ' Close the archive.
                    archive.EndUpdate()
                End If
            Next
        Catch ex As Exception
            WindowsEventLog("Error archiving old log files: " + ex.Message)
        End Try
    End Sub
End Class
