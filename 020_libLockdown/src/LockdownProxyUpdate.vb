' A WCF service gives remote stations packaged update files and tells them whether a newer build
' exists. The constructor sets up global settings, the database and the site before any call is
' served. UpdateAvailable and DownloadUpdate both turn the requested process type into a folder
' under the shared update folder, through GetUpdateDirectoryName and GetUpdatePath.
' UpdateAvailable reads the file version of the executable named after that folder. DownloadUpdate
' zips the whole folder and streams it back in a RemoteFileInfo. The message contract classes at
' the end carry requests and replies, and RemoteFileInfo owns the file stream until WCF disposes
' it.
Imports clUpdate
Imports libDebitCards
Imports System.IO
Imports System.ServiceModel
Imports System.IO.Compression

''' <summary>
''' Exception details go into the faults sent back to clients. This matters for UpdateAvailable,
''' which rethrows; DownloadUpdate catches its own errors instead.
''' </summary>
<ServiceBehavior(IncludeExceptionDetailInFaults:=True)> _
Public Class LockdownProxyService
    Implements ILockdownProxyService

    ''' <summary>
    ''' Shared by every service instance, so only one request at a time copies the kiosk folders and
    ''' builds a zip.
    ''' </summary>
    Private Shared ReadOnly zipBuildLock As New Object

    ''' <summary>
    ''' Runs once per service instance. Global settings are initialized before StationConfig is
    ''' read. When no default database name is configured, the site is loaded by an empty name. The
    ''' site is initialized as the LockdownService process type only if a site came back.
    ''' </summary>
    Sub New()
        Dim db As DatabaseInitializer
        Dim loadedSite As Site

        db = New DatabaseInitializer
        Globals.InitGlobalSettings()

        db.InitializeForLogin()
        If GlobalSettings.StationConfig.DefaultDatabaseName.Length < 1 Then
            loadedSite = db.LoadSite("")
        Else
            loadedSite = db.LoadSite(GlobalSettings.StationConfig.DefaultDatabaseName)
        End If
        If Not loadedSite Is Nothing Then db.InitializeSite(loadedSite, Update.ProcessTypes.LockdownService, False)
    End Sub

    ''' <summary>
    ''' Returns a RemoteFileInfo whose stream is the zipped update folder for the requested type.
    ''' Any failure is logged and the bare RemoteFileInfo is still returned, with no name, zero
    ''' length and no stream, so the caller gets no fault.
    ''' </summary>
    Public Function DownloadUpdate(updateRequest As LockdownProxyUpdate) As RemoteFileInfo Implements ILockdownProxyService.DownloadUpdate

        Dim updatePath As String
        Dim zipPath As String
        Dim zipPath2 As String
        Dim clientPath2 As String
        Dim fInfo As FileInfo
        Dim fStream As FileStream
        Dim fileResponse As RemoteFileInfo

        fileResponse = New RemoteFileInfo()

        Try

            updatePath = GetUpdatePath(updateRequest.UpdateType)
            ' The zip goes in the parent of the update folder, e.g.
            ' SharedUpdateFolder\Lockdown\..\Lockdown_<id>.zip, so CreateFromDirectory does not pack
            ' the zip into itself. Each request gets its own zip file.
            zipPath = Path.Combine(updatePath, "..", updateRequest.UpdateType.ToString() & "_" & Guid.NewGuid().ToString("N") & ".zip")

            ' Copying and zipping both run under the shared lock, so one request cannot zip a
            ' folder while another is still copying into it.
            SyncLock zipBuildLock
            ' For Lockdown only, the sibling BookingKiosk and BookingMonitor folders, when
            ' present, are copied into the update folder with overwrite, so they end up inside the
            ' zip. They stay in the update folder afterwards.
            If updateRequest.UpdateType = Update.ProcessTypes.Lockdown Then
                zipPath2 = Path.Combine(updatePath, "..", "BookingKiosk")
                clientPath2 = Path.Combine(updatePath, "BookingKiosk")
                If IO.Directory.Exists(zipPath2) Then My.Computer.FileSystem.CopyDirectory(zipPath2, clientPath2, True)
                zipPath2 = Path.Combine(updatePath, "..", "BookingMonitor")
                clientPath2 = Path.Combine(updatePath, "BookingMonitor")
                If IO.Directory.Exists(zipPath2) Then My.Computer.FileSystem.CopyDirectory(zipPath2, clientPath2, True)
            End If

            ZipFile.CreateFromDirectory(updatePath, zipPath, CompressionLevel.Optimal, False)
            End SyncLock

            ' The reported Length is the size of this request's zip, read before the stream is
            ' opened.
            fInfo = New IO.FileInfo(zipPath)
            If Not fInfo.Exists Then
                Throw New FileNotFoundException("File not found", fInfo.Name)
            End If

            ' The stream stays open for WCF to send; RemoteFileInfo.Dispose closes it, which
            ' also deletes this request's zip file.
            fStream = New FileStream(zipPath, FileMode.Open, FileAccess.Read, FileShare.Read, 4096, FileOptions.DeleteOnClose)
            ' Clients always receive the plain type name, e.g. Lockdown.zip, not the unique name
            ' used on disk.
            fileResponse.FileName = updateRequest.UpdateType.ToString() & ".zip"
            fileResponse.Length = fInfo.Length
            fileResponse.FileByteStream = fStream

        Catch ex As Exception
            GlobalSettings.Station.LogUpdateError(updateRequest.UpdateType, "Error downloading update.  " & ex.ToString)
        End Try


        Return fileResponse
    End Function


    Private Function GetUpdatePath(ByVal updateType As Update.ProcessTypes) As String
        Return Path.Combine(GlobalSettings.StationConfig.SharedUpdateFolder, GetUpdateDirectoryName(updateType))
    End Function

    ''' <summary>
    ''' A process type with no case below gives an empty name, so GetUpdatePath returns the shared
    ''' update folder itself.
    ''' </summary>
    Private Function GetUpdateDirectoryName(ByVal updateType As Update.ProcessTypes) As String
        Dim updateDirectoryName As String = String.Empty

        Select Case updateType
            Case Update.ProcessTypes.LockdownService
                updateDirectoryName = "LockdownService"
            Case Update.ProcessTypes.EmailConnector
                updateDirectoryName = "EmailConnector"
            Case Update.ProcessTypes.PhoneConnector
                updateDirectoryName = "PhoneConnector"
            Case Update.ProcessTypes.LockdownUpdateService
                updateDirectoryName = "LockdownUpdateService"
            Case Update.ProcessTypes.Lockdown
                updateDirectoryName = "Lockdown"
            Case Update.ProcessTypes.TFBackup
                updateDirectoryName = "TFBackup"
        End Select

        Return updateDirectoryName
    End Function

    Public Function UpdateAvailable(update As LockdownProxyUpdate) As AvailableUpdate Implements ILockdownProxyService.UpdateAvailable

        Try

            Dim updateInfo As New AvailableUpdate()
            Dim updateFolder As New FileInfo(Path.Combine(GetUpdatePath(update.UpdateType), GetUpdateDirectoryName(update.UpdateType) & ".exe"))

            updateInfo.UpdateType = update.UpdateType
            updateInfo.CurrentVersion = update.CurrentVersion

            If updateFolder.Exists Then
                updateInfo.NewVersion = FileVersionInfo.GetVersionInfo(updateFolder.FullName).FileVersion

                Dim zipVersion As Object = New System.Version(updateInfo.NewVersion)
                Dim stationVersion As Object = New System.Version(updateInfo.CurrentVersion)

                ' Both versions are held as Object, so this comparison is late bound and uses
                ' System.Version's own > operator.
                If zipVersion > stationVersion Then
                    updateInfo.UpdateAvailable = True
                End If
            End If

            Return updateInfo

        Catch ex As Exception
            GlobalSettings.Station.LogUpdateError(update.UpdateType, "Error checking for updates.  " & ex.ToString)
            Throw
        End Try
    End Function

    Public Function Test() As String Implements ILockdownProxyService.Test
        Return "Test"
    End Function

End Class

''' <summary>
''' Every field of this reply travels as a SOAP header that the receiver must understand, leaving
''' the body empty.
''' </summary>
<MessageContract()> _
Public Class AvailableUpdate

    <MessageHeader(MustUnderstand:=True)> _
    Public Property UpdateType() As Update.ProcessTypes
    <MessageHeader(MustUnderstand:=True)> _
    Public Property UpdateAvailable() As Boolean
    <MessageHeader(MustUnderstand:=True)> _
    Public Property CurrentVersion() As String
    <MessageHeader(MustUnderstand:=True)> _
    Public Property NewVersion() As String

End Class

<MessageContract()> _
Public Class LockdownProxyUpdate

    <MessageBodyMember()> _
    Public Property UpdateType() As Update.ProcessTypes
    <MessageBodyMember()> _
    Public Property CurrentVersion() As String

End Class


''' <summary>
''' WCF streaming allows only the stream in the message body, so the name and length are sent as
''' headers.
''' </summary>
<MessageContract()> _
Public Class RemoteFileInfo
    Implements IDisposable

    <MessageHeader(MustUnderstand:=True)> _
    Public Property FileName() As String
    <MessageHeader(MustUnderstand:=True)> _
    Public Property Length() As Int64
    <MessageBodyMember(Order:=1)> _
    Public Property FileByteStream() As Stream

    ''' <summary>
    ''' Clearing the property after closing makes a second Dispose call do nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not IsNothing(FileByteStream) Then
            FileByteStream.Close()
            FileByteStream = Nothing
        End If
    End Sub
End Class
