' Fetches one HTTP response through the generic proxy service and offers it as a stream. The fetch
' happens only when the last import time in user options is older than the timer interval, and at
' most once per instance; otherwise GetStream returns Nothing. A text copy of the response is
' kept, and Archive or Failure writes that copy to a file named WebResponse. plus a timestamp in
' the matching directory.
Imports System.IO

Public Class WebStreamSource
    Inherits StreamSource

    ''' <summary>
    ''' Set after the first fetch so a loop that calls GetStream until Nothing ends after one
    ''' stream.
    ''' </summary>
    Private _RequestComplete As Boolean = False
    Private _WebResponse As MemoryStream
    Private _WebTextResponse As String
    Private _SecToken As String = "YOUR_SECURITY_TOKEN"
    Private _TimerIntervalMinutes As Integer

    Public Sub New(ByVal Path As String, ByVal ArchiveDir As DirectoryInfo, ByVal FailureDir As DirectoryInfo, ByVal TimerIntervalMinutes As Integer)
        MyBase.New(Path, ArchiveDir, FailureDir)
        _TimerIntervalMinutes = TimerIntervalMinutes
    End Sub

    Public Overrides Function GetStream() As System.IO.Stream
        Dim proxy As IGenericProxyService = ServiceWrappers.GetGenericProxyWrapper(GlobalSettings.UserOptions.GenericProxyEndpoint.ToString, GlobalSettings.UserOptions.LockdownTransferAccessToken, GlobalSettings.UserOptions.EmailSiteCode)
        ' Cleared first, so any call that does not fetch returns Nothing.
        _WebResponse = Nothing
        ' With a 15-minute interval, a last import 20 minutes ago triggers a fetch, while one 10
        ' minutes ago returns Nothing. The last-import time is updated right after the request,
        ' before the data is processed.
        If GlobalSettings.UserOptions.GenericJMSWSLastImport < modMisc.DateNow.AddMinutes(-_TimerIntervalMinutes) AndAlso Not _RequestComplete Then
            _WebResponse = proxy.GetHttpStream(_SecToken, _Path)
            GlobalSettings.UserOptions.GenericJMSWSLastImport = modMisc.DateNow()
            _RequestComplete = True
            'save a text version to write to archive

            _WebTextResponse = GetTextFromStream(_WebResponse)
        End If

        Return _WebResponse
    End Function

    ''' <summary>
    ''' Reads the whole response and then rewinds it to position 0, so the caller gets the stream
    ''' from its start. The reader is not disposed, because disposing a StreamReader also closes the
    ''' stream it reads.
    ''' </summary>
    Private Function GetTextFromStream(ByVal Stream As Stream) As String
        Dim reader As New StreamReader(Stream)
        Dim s As String = reader.ReadToEnd
        Stream.Position = 0
        Return s
    End Function

    ''' <summary>
    ''' Writes the saved text instead of moving anything, because there is no source file. With no
    ''' archive directory, nothing is written.
    ''' </summary>
    Public Overrides Sub Archive()
        If Not _ArchiveDirectory Is Nothing Then
            If Not _ArchiveDirectory.Exists Then _ArchiveDirectory.Create()
            Dim sw As StreamWriter = System.IO.File.CreateText(Path.Combine(_ArchiveDirectory.FullName, "WebResponse." & modMisc.DateNow().ToString("yyyyMMdd_HHmmss_fff")))
            sw.Write(_WebTextResponse)
            sw.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same as Archive but writes into the failure directory; nothing is written when no failure
    ''' directory is set.
    ''' </summary>
    Public Overrides Sub Failure()
        If Not _FailureDirectory Is Nothing Then
            If Not _FailureDirectory.Exists Then _FailureDirectory.Create()
            Dim sw As StreamWriter = System.IO.File.CreateText(Path.Combine(_FailureDirectory.FullName, "WebResponse." & modMisc.DateNow().ToString("yyyyMMdd_HHmmss_fff")))
            sw.Write(_WebTextResponse)
            sw.Close()
        End If
    End Sub
End Class
