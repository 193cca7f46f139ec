' Hands out the files of one import directory as streams, one per GetStream call, in the order set
' by a caller-supplied comparer. The file list is built once in the constructor; when FileAge is
' not zero, files written within the last FileAge minutes are dropped from it. A shared current
' index ties the calls together: GetStream advances it, and Archive or Failure then move or delete
' the file it points at. Callers are expected to alternate GetStream with Archive or Failure until
' GetStream returns Nothing.
Imports System.IO

Public Class FileStreamSource
    Inherits StreamSource

    ''' <summary>
    ''' Starts at -1 so the first GetStream moves it to 0, the first file.
    ''' </summary>
    Private _CurrentFileIndex As Integer = -1
    Private _FilesList As ArrayList

    ''' <summary>
    ''' Builds a snapshot of the directory, so files that arrive later are only seen by a new
    ''' instance.
    ''' </summary>
    Public Sub New(ByVal ImportPath As DirectoryInfo, ByVal ArchiveDir As DirectoryInfo, ByVal FailureDir As DirectoryInfo, ByVal FileAge As Integer, ByVal FileNamePattern As String, ByVal Comparer As IComparer)
        MyBase.New(ImportPath.FullName, ArchiveDir, FailureDir)
        ' Get all the files in this import dir and sort them.
        Dim filesarray() As FileInfo = ImportPath.GetFiles(FileNamePattern)
        ' The comparer decides the processing order; the age filter below keeps that order.
        System.Array.Sort(filesarray, Comparer)
        _FilesList = New ArrayList(filesarray)
        Dim fileIndex As Integer = _FilesList.Count - 1
        ' Check FileAge, and remove any from fileslist.
        If FileAge <> 0 Then
            ' Walks from the end so RemoveAt never shifts an index that has not been visited yet.
            While fileIndex >= 0
                Dim fileInf As FileInfo = CType(_FilesList(fileIndex), FileInfo)
                ' A file is kept only if it was last written at or before now minus FileAge
                ' minutes. For example, with FileAge 5 and a current time of 12:00, a file written
                ' at 11:58 is newer than 11:55, so it is skipped and removed; one written at 11:50
                ' is kept.
                If Not fileInf.LastWriteTimeUtc > modMisc.DateUtcNow.AddMinutes(-FileAge) Then
                    modMisc.LogToLog4Net("File Processed: " & fileInf.Name & " File Last Write Time: " & fileInf.LastWriteTimeUtc & " Compared Against: " & modMisc.DateUtcNow.AddMinutes(-FileAge), EventLogType.Debug, New LogWrapper(Me.GetType))
                Else
                    modMisc.LogToLog4Net("File Skipped: " & fileInf.Name & " File Last Write Time: " & fileInf.LastWriteTimeUtc & " Compared Against: " & modMisc.DateUtcNow.AddMinutes(-FileAge), EventLogType.Debug, New LogWrapper(Me.GetType))
                    _FilesList.RemoveAt(fileIndex)
                End If
                fileIndex -= 1
            End While
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing once every file has been handed out. The caller owns the returned stream and
    ''' should close it before Archive or Failure, because those calls move or delete the same file.
    ''' </summary>
    Public Overrides Function GetStream() As Stream
        Dim returnStream As Stream = Nothing
        'Get the next file
        _CurrentFileIndex += 1

        If _FilesList.Count > _CurrentFileIndex Then
            Dim fi As FileInfo = CType(_FilesList(_CurrentFileIndex), FileInfo)
            CurrentSourceName = fi.Name
            ' Open a stream on the file
            returnStream = fi.OpenRead()
        End If
        Return returnStream
    End Function

    ''' <summary>
    ''' Acts on the file last returned by GetStream, so it must only follow a GetStream call that
    ''' returned a stream.
    ''' </summary>
    Public Overrides Sub Archive()
        Dim fi As FileInfo = CType(_FilesList(_CurrentFileIndex), FileInfo)
        If Not _ArchiveDirectory Is Nothing Then
            If Not _ArchiveDirectory.Exists Then _ArchiveDirectory.Create()
            ' Appends a dot and a yyyyMMdd_HHmmss_fff timestamp, so repeated imports of the same
            ' file name don't collide in the archive directory.
            fi.MoveTo(Path.Combine(_ArchiveDirectory.FullName, fi.Name) & "." & modMisc.DateNow().ToString("yyyyMMdd_HHmmss_fff"))
        Else
            ' With no archive directory configured, a successfully processed file is deleted
            ' instead of kept.
            fi.Delete()
        End If
    End Sub

    Public Overrides Sub Failure()
        Dim fi As FileInfo = CType(_FilesList(_CurrentFileIndex), FileInfo)
        ' With no failure directory, the failed file stays in the import directory, and the next
        ' instance built over that directory will list it again.
        If Not _FailureDirectory Is Nothing Then
            If Not _FailureDirectory.Exists Then _FailureDirectory.Create()
            fi.MoveTo(Path.Combine(_FailureDirectory.FullName, fi.Name) & "." & modMisc.DateNow().ToString("yyyyMMdd_HHmmss_fff"))
        End If
    End Sub

End Class
