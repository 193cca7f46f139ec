Imports System.IO
Imports clDatabase

''' <summary>
''' The intent of this class was that was would abstract away everything in dealing with reading and writing the Diagnostic Log.
''' You would just initialize a DiagnosticLog object, and call WriteEntry tolog it.  The DiagnosticLog class would take care of create new files each day, 
''' check if logging was enabled at the moment, etc.
'''
''' However, we based our log filename off the Source Param specified in the class constructor.  The trouble is that ASPX pages create a new instance of 
''' the Session and Application class each time a client connects.  Any log entries from the Session or Application class are trapped in it's own scope,
''' meaning lost when not in use anymore.  This only became apparent in testing.
'''
''' So, We made a workaround by making a global static/shared Diagnostic object, initialized in the APP_START for global.asax 
''' that is to be called all the time to write entries regardless of the scope.  However to used our diagnostic class as intended, the filename has to be unique
''' and based on the source parameter. What we did to get around it was to change the class behavior ever so slightly using code in WriteEntry(..) 
''' that looks at the current DateTime, then compare it with _LogDate that was set either in the constructor or by
''' the last call to WriteEntry(...).  That data will let us know if the date has changed.
''' When that occurs, we create (or reuse) a file based on that datetime.  If that date results in a filename that we already saw on 
''' prior occasions (like if the program is running for over a month), we change filemode to Append instead of CreateNew.
'''
''' One final Gotcha.  Since the Log folder may not be available in the future (like if it was on a USB stick), we only open the file
''' when writing to the log and immediately close it afterwards.
''' </summary>
''' <remarks></remarks>
Public Class DiagnosticLog
    Implements System.IDisposable

    Private _LogFilename As String = "C:\LockLog.txt"

    ' Use this for the Main Log and Service Log versus Interface logs, but normally 0.  Interface logs are likely on a differnet
    ' tier, so the timestamp here has to be different.
    Public Enum Source
        Lockdown
        LockdownService
        InterfaceLog
        LockdownPhoneService
    End Enum

    Public Sub New(Source As DiagnosticLog.Source)
        SetLogName(Source.ToString())
    End Sub
    Public Sub New(Source As String)
        SetLogName(Source)
    End Sub
    Public Sub New(Source As DiagnosticLog.Source, UseLogOption As Boolean)
        _UseLogOption = UseLogOption
        SetLogName(Source.ToString())
    End Sub
    Public Sub New(Source As String, UseLogOption As Boolean)
        _UseLogOption = UseLogOption
        SetLogName(Source)
    End Sub
    Private Sub SetLogName(Source As String)
        _LogDate = DateTime.Now
        _LogFilename = Path.Combine(_LogFolder, Source & _LogDate.ToString("yyyy_MM_dd") & ".txt")
        _Source = Source
    End Sub

    Public Sub WriteEntry(Message As String)
        SyncLock _WriteLock
        Try
            ' Global Setting to toggle logging on global basis the application.  Not any more.  Leave it here for backwards compatibility.
            If Not _UseLogOption OrElse GlobalSettings.UserOptions.DebugLogEnabled Then

                ' Either first run of the day, or exported file needs to be refreshed.
                If (Not (DateTime.Now.Month = _LogDate.Month AndAlso DateTime.Now.Day = _LogDate.Day) OrElse Not DateTime.Now.Year = _LogDate.Year) Then
                    SetLogName(_Source)

                    ' Force open a new File.
                    If _rdrExport IsNot Nothing Then _rdrExport.Close()
                    _rdrExport = Nothing
                End If

                If _rdrExport Is Nothing Then
                    ' Create, Open or Append to file.
                    If File.Exists(_LogFilename) Then
                        _streamExport = New FileStream(_LogFilename, FileMode.Append, FileAccess.Write)
                    Else
                        _streamExport = New FileStream(_LogFilename, FileMode.CreateNew, FileAccess.Write)
                    End If

                    ' Write stream into the StreamWriter object.
                    _rdrExport = New StreamWriter(_streamExport)

                End If

                Try
                    _rdrExport.WriteLine(Now.ToString() & ";" & Now.Ticks & ";" & Message)
                Catch ex As Exception
                    ' Leave this blank.  Although the log file is nice, it's not worth 
                    ' stopping the app just because we can't log an error condition.
                End Try
            End If
        Catch ex As Exception
            Try
                If Not GlobalSettings.UserOptions.LogEventsInsteadOfEventViewer Then
                    EventLogEntry(Me.GetType(), "Failed to write to " & _Source.ToString & " log." & Environment.NewLine & ex.Message, EventLogType.Error)
                End If
            Catch ex2 As Exception
                ' Ignore failure, since we can't write a message that my log write failed.
            End Try
        Finally
            ' Flush and close file descriptors before leaving call.
            ' Removing the flush and close will resolve a System.ObjectDisposedException that occasionally pops up when the application closes.  
            ' This may introduce a performance penalty with disk thrashing if this code is ever changed to write to the log several times throughout.
            Try
                If _rdrExport IsNot Nothing Then
                    _rdrExport.Flush()
                    _rdrExport.Close()
                    _rdrExport = Nothing
                End If
                If _streamExport IsNot Nothing Then
                    _streamExport.Close()
                End If
            Catch ex3 As Exception
                ' Can't write to the log.
            End Try
        End Try
        End SyncLock
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _rdrExport Is Nothing Then _rdrExport.Close()
    End Sub

    Private Sub Archive(BaseDirectory As DirectoryInfo, ArchiveName As String)
        Try
            Dim ArchiveDirectory As New DirectoryInfo(Path.Combine(BaseDirectory.FullName, ArchiveName))

            If Not ArchiveDirectory.Exists Then ArchiveDirectory.Create()

            ' Move all non-todays files
            For Each fi As FileInfo In BaseDirectory.GetFiles("*.*")
                If Not (DateTime.Now.Subtract(fi.CreationTime).Days < 1) Then
                    fi.MoveTo(Path.Combine(ArchiveDirectory.FullName, fi.Name))
                End If
            Next

            FlushArchive(ArchiveDirectory, 30)
        Catch ex As Exception
            ' Do not worry if we can't archive.  End if this point.
        End Try
    End Sub
    Private Sub FlushArchive(ArchiveDirectory As DirectoryInfo, MaxDaysToStore As Integer)
        Try
            If ArchiveDirectory.Exists Then
                ' Remove all files older than MaxDaysToStore days.
                For Each fi As FileInfo In ArchiveDirectory.GetFiles("*.*")
                    If DateTime.Now.Subtract(fi.CreationTime).Days > MaxDaysToStore Then
                        Try
                            fi.Delete()
                        Catch ex As Exception
                        End Try
                    End If
                Next
            End If
        Catch ex As Exception
            ' Do not worry if we can't archive.  End if this point.
        End Try
    End Sub
    Private _LogDate As DateTime
    Private _Source As String
    Private _UseLogOption As Boolean

    Private _LogFolder As String = "C:\"
    Public Property LogFolder As String
        Get
            Return _LogFolder
        End Get
        Set(value As String)
            _LogFolder = value

            ' Create folder if not exist.
            Dim di As New DirectoryInfo(_LogFolder)
            If Not di.Exists Then
                Try
                    di.Create()
                Catch ex As Exception
                    EventLogEntry(Me.GetType(), "Could automatically create log folder at " & _LogFolder, EventLogType.Error)
                End Try
            End If

            ' Set new Filename.
            SetLogName(_Source)
        End Set
    End Property

    ' Handles for the log file.
    Private _streamExport As FileStream
    Private _rdrExport As StreamWriter
    Private ReadOnly _WriteLock As New Object()
End Class
