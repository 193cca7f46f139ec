' Fetches an update description and package from an FTP update server using the Xceed FTP and Zip
' libraries. The constructor synchronously downloads version.xml into the given folder and loads
' it, so GetVersion, GetSize and CheckVersion read that server copy. Upgrade then downloads the
' package named after that version on a worker thread and unpacks it into the upgrade subfolder.
' Progress and outcome reach the caller only through FtpEvent and ZipEvent, which fire on that
' worker thread.
Imports Xceed.Ftp
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports System.Xml
Imports System.Threading

Public Class clPatch

    'Variable definitions from the xceed stuff
    Private _ftp As FtpClient
    Private _AsyncFtp As AsyncFtpClient
    Private _zip As ZipArchive
    Private _zipFile As AbstractFile
    Private _targetPath As AbstractFolder

    Private _version As XmlDocument
    Private _XmlReader As XmlTextReader

    ''' <summary>
    ''' Folder that receives version.xml and the downloaded package; the package is unpacked into
    ''' its upgrade subfolder.
    ''' </summary>
    Private _path As String
    ' The maker's update server; the option LockdownUpgradeServer, which no screen sets, names another.
    Private ReadOnly _server As String = GlobalSettings.Registry.GetSettingDB("LockdownUpgradeServer", "ftp.updates.example", GlobalSettings.Database)

    'Define events
    Public Event FtpEvent(ByVal sender As Object, ByVal e As Integer)
    ''' <summary>
    ''' Raised with Decompressing after the download, then Done or zipError; FtpEvent carries the
    ''' bytes transferred so far, or -1 when an FTP error stopped the upgrade.
    ''' </summary>
    Public Event ZipEvent(ByVal sender As Object, ByVal e As zip)

    ''' <summary>
    ''' The connect, download and XML load all run here without a handler, so an unreachable server
    ''' or a missing version.xml makes construction throw.
    ''' </summary>
    Public Sub New(ByVal path As String)
        'Setup the xceed stuff
        Xceed.Ftp.Licenser.LicenseKey = "XCEED_FTP_LICENSE_KEY"
        Xceed.Zip.Licenser.LicenseKey = "XCEED_ZIP_LICENSE_KEY"

        _path = path

        _ftp = New FtpClient
        _ftp.Connect(_server)
        _ftp.Login("FTP_USER", "FTP_PASSWORD")
        _ftp.ChangeCurrentFolder("/updates/lockdown/")
        _ftp.ReceiveFile("version.xml", _path & "\version.xml")
        _ftp.Disconnect()

        AddHandler _ftp.FileTransferStatus, AddressOf FtpEventHandle

        _version = New XmlDocument
        _version.Load(_path & "\version.xml")

        _targetPath = New DiskFolder(_path & "\upgrade")

    End Sub

    ''' <summary>
    ''' Packs each dotted version as major*1000000 + minor*1000 + build, so 2.3.15 becomes 2003015,
    ''' and returns True when the server's version is no greater than the given one. Both strings
    ''' need at least three numeric parts, and each part must stay below 1000 for the packing to
    ''' keep order.
    ''' </summary>
    Public Function CheckVersion(ByVal version As String) As Boolean
        Dim upgrade As Boolean = False
        Dim versionnumber(2) As Integer
        Dim loadedversionNumber(3) As String
        Dim localVersion As String = GetVersion()

        loadedversionNumber = localVersion.Split(".")
        versionnumber(0) = Integer.Parse(loadedversionNumber(0))
        versionnumber(0) = (versionnumber(0) * 1000) + Integer.Parse(loadedversionNumber(1))
        versionnumber(0) = (versionnumber(0) * 1000) + Integer.Parse(loadedversionNumber(2))

        loadedversionNumber = version.Split(".")
        versionnumber(1) = Integer.Parse(loadedversionNumber(0))
        versionnumber(1) = (versionnumber(1) * 1000) + Integer.Parse(loadedversionNumber(1))
        versionnumber(1) = (versionnumber(1) * 1000) + Integer.Parse(loadedversionNumber(2))

        If versionnumber(0) <= versionnumber(1) Then upgrade = True
        If localVersion = version Then upgrade = True

        Return upgrade
    End Function

    ''' <summary>
    ''' Reads the text of the first version element; a document without one fails with
    ''' NullReferenceException.
    ''' </summary>
    Public Function GetVersion() As String
        'Extracts the version number
        Dim returnItem As XmlNodeList = _version.GetElementsByTagName("version")
        Dim node As XmlNode
        Dim version As String

        node = returnItem.Item(0)
        version = node.InnerText
        Return version

    End Function
    Public Function GetSize() As Integer
        Dim returnItem As XmlNodeList = _version.GetElementsByTagName("size")
        Dim node As XmlNode
        Dim size As Integer

        node = returnItem.Item(0)
        size = CInt(node.InnerText)
        Return size
    End Function
    ''' <summary>
    ''' Returns at once while UpgradeInternal runs on a new thread, so event handlers that touch UI
    ''' controls must marshal back to the UI thread.
    ''' </summary>
    Public Sub Upgrade()

        Try
            Dim upthread As New Thread(AddressOf UpgradeInternal)
            upthread.Start()

        Catch
        End Try

    End Sub
    Private Sub UpgradeInternal()

        Try
            ' With a server version of 2.3.15, this downloads LockdownV2.3.15.zip.
            Dim fileName As String = "LockdownV" & GetVersion() & ".zip"

            'Download the zip file
            _AsyncFtp = New AsyncFtpClient()
            AddHandler _AsyncFtp.FileTransferStatus, AddressOf FtpEventHandle
            _AsyncFtp.Connect(_server)
            _AsyncFtp.Login("FTP_USER", "FTP_PASSWORD")
            _AsyncFtp.ChangeCurrentFolder("/updates/lockdown/")
            _AsyncFtp.ReceiveFile(fileName, _path & "\" & fileName)
            _AsyncFtp.Disconnect()
            RaiseEvent ZipEvent(Me, zip.Decompressing)

            'Decompress the zip file
            _zipFile = New DiskFile(_path & "\" & fileName)

            If _zipFile IsNot Nothing Then

                _zip = New ZipArchive(_zipFile)
                ' Extracts the archive's entries into the upgrade subfolder of _path.
                _zip.CopyFilesTo(_targetPath, True, True, "*.*")
                RaiseEvent ZipEvent(Me, zip.Done)

            Else
                RaiseEvent ZipEvent(Me, zip.zipError)
            End If
        Catch ex As FtpException
            ' FTP failures arrive as FtpEvent with -1 rather than as a ZipEvent, so a listener
            ' that treats FtpEvent as a byte count must check for -1 first.
            RaiseEvent FtpEvent(Me, -1)
        Catch ex As ZipException
            RaiseEvent ZipEvent(Me, zip.zipError)
        Catch ex As FileSystemException
            RaiseEvent ZipEvent(Me, zip.zipError)
        End Try

    End Sub
    Private Sub FtpEventHandle(ByVal sender As Object, ByVal e As FileTransferStatusEventArgs)
        RaiseEvent FtpEvent(sender, e.BytesTransferred)

    End Sub
    Public Enum zip
        zipError = -1
        NotReady = 0
        Decompressing = 1
        Done = 2
    End Enum

End Class
