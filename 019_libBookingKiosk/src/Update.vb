' Lets a BookingKiosk or BookingMonitor Windows service replace itself with a newer build from a
' shared update folder. GetUpdater finds the service name from the current process ID.
' UpdateRequired compares the running file version with the shared executable and stores that
' version in RequestedVersion, which DoUpdate needs to name its target folder. DoUpdate copies the
' new build beside the current install, keeps local files the build lacks, checks md5.txt, points
' the service at the new executable and restarts it. CleanupOldVersions deletes sibling version
' folders other than the running one.
Imports System.Management
Imports System.Text.RegularExpressions
Imports System.ServiceProcess
Imports System.IO
Imports System.Security.Cryptography

Public Class Update
    ''' <summary>
    ''' Shared, so a handler added once hears messages from every Update instance.
    ''' </summary>
    Public Shared Event LogEvent(ByVal Message As String, ByVal Type As EventLogEntryType)

    Public Enum ProcessTypes

        Unspecified = 0
        BookingKiosk = 6
        BookingMonitor = 7
    End Enum

    Public Property ProcessType As ProcessTypes = ProcessTypes.Unspecified
    Public Property Name As String = String.Empty
    Public Property RequestedVersion As New System.Version

    Public Function UpdateRequired() As Boolean

        Dim Update As Boolean = False

        Dim ProcessVersion As New Version(Process.GetCurrentProcess.MainModule.FileVersionInfo.FileVersion)

        ' Looks for SharedUpdateFolder\BookingKiosk\BookingKiosk.exe (or the BookingMonitor
        ' equivalent); with Unspecified the subfolder name is empty.
        Dim RequestedPath As New FileInfo(Path.Combine(Path.Combine(GlobalSettings.StationConfig.SharedUpdateFolder, GetUpdateSubDirectory()), GetUpdateSubDirectory() & ".exe"))

        If RequestedPath.Exists Then

            RequestedVersion = New Version(FileVersionInfo.GetVersionInfo(RequestedPath.FullName).FileVersion)

            If RequestedPath.Exists AndAlso RequestedVersion > ProcessVersion Then

                Update = True

            End If

        End If

        Return Update

    End Function

    Public Function CleanupOldVersions() As Boolean

        Dim Diagnostics As Boolean = False

        Dim CurrentProcessDirectory As String = New FileInfo(Process.GetCurrentProcess.MainModule.FileName).DirectoryName

        Dim ParentPath As DirectoryInfo = New DirectoryInfo(CurrentProcessDirectory).Parent

        ' Matches any sibling folder whose name starts with the subfolder name, such as
        ' BookingKiosk2.1.0.3. Deletions are best effort, and the return value stays False.
        For Each UpdateDirectory In ParentPath.GetDirectories(GetUpdateSubDirectory() & "*")

            If UpdateDirectory.FullName <> CurrentProcessDirectory Then
                For Each SubDirectory In Directory.GetDirectories(UpdateDirectory.FullName)
                    Try
                        Directory.Delete(SubDirectory, True)
                    Catch ex As Exception


                    End Try
                Next
                For Each FileName In Directory.GetFiles(UpdateDirectory.FullName)
                    Try
                        File.Delete(FileName)
                    Catch ex As Exception

                    End Try
                Next
                Try
                    UpdateDirectory.Delete(True)
                Catch ex As Exception

                End Try
            End If
        Next

        Return Diagnostics

    End Function

    Public Sub DoUpdate()

        Dim CurrentProcessPath As New FileInfo(Process.GetCurrentProcess.MainModule.FileName)
        Dim UpdatePath As New DirectoryInfo(Path.Combine(GlobalSettings.StationConfig.SharedUpdateFolder, GetUpdateSubDirectory))
        ' The subfolder name and the version are joined without a separator, next to the folder
        ' the service runs from.
        Dim UpdateToPath As String = Path.Combine(New DirectoryInfo(CurrentProcessPath.DirectoryName).Parent.FullName, GetUpdateSubDirectory) & RequestedVersion.ToString

        DirectoryCopy(UpdatePath, UpdateToPath, True, True)
        ' Copies without overwriting, so only files missing from the new build are carried over
        ' from the running install.
        DirectoryCopy(CurrentProcessPath.Directory, UpdateToPath, True, False)

        ' Throws on a hash mismatch, which stops the update before the service is touched.
        MD5Check(UpdateToPath)

        Dim UpdateExecutable As New FileInfo(Path.Combine(UpdateToPath, GetUpdateSubDirectory() & ".exe"))

        If UpdateExecutable.Exists Then

            If ProcessType = ProcessTypes.BookingMonitor Then
                RestartBookingKiosk()
            End If

            Dim SCCommandLineInfo As New ProcessStartInfo
            SCCommandLineInfo.FileName = "cmd.exe"
            SCCommandLineInfo.CreateNoWindow = True
            SCCommandLineInfo.UseShellExecute = False

            Dim CommandLine As New Text.StringBuilder
            ' Chained with &&, so each step runs only if the previous one succeeded. The chain
            ' runs in its own cmd.exe, so it can continue after net stop ends this service.
            CommandLine.Append("/C sc config """ & Name & """ binpath= """ & UpdateExecutable.FullName & """")
            CommandLine.Append(" && net stop """ & Name & """")
            CommandLine.Append(" && net start """ & Name & """")
            CommandLine.Append(" && exit")

            SCCommandLineInfo.Arguments = CommandLine.ToString

            Systemlog("Restarting service to update", EventLogEntryType.Information)
            Process.Start(SCCommandLineInfo)

        End If

    End Sub

    Private Shared Sub DirectoryCopy( _
    ByVal sourceDir As DirectoryInfo, ByVal destDirName As String, _
    ByVal copySubDirs As Boolean, ByVal Overwrite As Boolean)

        If Not sourceDir.Exists Then
            Throw New DirectoryNotFoundException( _
                "Source directory does not exist or " & _
                "could not be found: " & sourceDir.Name)
        End If

        Dim subDirs As DirectoryInfo() = sourceDir.GetDirectories()

        If Not Directory.Exists(destDirName) Then
            Directory.CreateDirectory(destDirName)
        End If

        Dim files As FileInfo() = sourceDir.GetFiles()
        For Each File In files
            Dim temppath As String = Path.Combine(destDirName, File.Name)

            ' Copies when overwriting is allowed or the target file does not exist yet.
            If Overwrite OrElse (Not Overwrite AndAlso Not New FileInfo(temppath).Exists) Then
                File.CopyTo(temppath, Overwrite)
            End If
        Next


        If copySubDirs Then
            For Each SubDir In subDirs
                Dim temppath As String = Path.Combine(destDirName, SubDir.Name)
                DirectoryCopy(SubDir, temppath, copySubDirs, Overwrite)
            Next
        End If
    End Sub

    Public Shared Function GetUpdater(ByVal ProcessType As ProcessTypes) As Update

        Dim Name As String = String.Empty

        ' Matches the service hosting this process; if none is found, taking the first object
        ' fails with an exception.
        Dim WMIQuery As New WqlObjectQuery(String.Format("SELECT * FROM Win32_Service WHERE ProcessID = '{0}'", Process.GetCurrentProcess.Id))
        Dim ObjectSearcher As New ManagementObjectSearcher(WMIQuery)
        Dim Objects As ManagementObjectCollection = ObjectSearcher.Get
        Dim first As ManagementObject = Objects.Cast(Of Object)()(0)

        Name = first.GetPropertyValue("Name").ToString

        Dim Updater As New Update
        Updater.Name = Name
        Updater.ProcessType = ProcessType

        Return Updater

    End Function

    Private Function GetUpdateSubDirectory() As String

        Dim SubDirectory As String = String.Empty

        Select Case Me.ProcessType
            Case ProcessTypes.BookingKiosk
                SubDirectory = "BookingKiosk"
            Case ProcessTypes.BookingMonitor
                SubDirectory = "BookingMonitor"
        End Select

        Return SubDirectory

    End Function


    ''' <summary>
    ''' Each line of md5.txt holds a quoted relative path and a hex MD5, separated by a comma. Lines
    ''' of 9 characters or fewer are skipped, and without the file nothing is checked.
    ''' </summary>
    Private Sub MD5Check(ByVal FolderPath As String)
        Dim MD5Txt As String = Path.Combine(FolderPath, "md5.txt")

        If File.Exists(MD5Txt) Then

            Dim MD5Contents() As String = File.ReadAllLines(MD5Txt)

            For Each Line In MD5Contents

                If Not String.IsNullOrEmpty(Line.Trim(Chr(0))) AndAlso Line.Length > 9 Then

                    Dim FileEntry() As String

                    ' Splits only on commas followed by an even number of quotes, so commas inside
                    ' a quoted path are kept.
                    Dim SplitPattern As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
                    Dim SplitRegex As New Regex(SplitPattern)

                    FileEntry = SplitRegex.Split(Line)
                    Dim FilePath As String = Path.Combine(FolderPath, FileEntry(0).Trim(""""c))
                    Dim FileHash As String = FileEntry(1).Trim(""""c)

                    Using MD5Pro As MD5 = MD5.Create

                        Dim ComputedHash() As Byte = MD5Pro.ComputeHash(File.ReadAllBytes(FilePath))

                        Dim BytesStored() As Byte = StringToByteArray(FileHash)

                        If ComputedHash.Length = BytesStored.Length Then
                            For i As Integer = 0 To ComputedHash.Length - 1

                                If Not ComputedHash(i) = BytesStored(i) Then

                                    Throw New Exception("Update Failed MD5 checksum.")

                                End If

                            Next
                        End If

                    End Using

                End If

            Next

        End If

    End Sub
    ''' <summary>
    ''' Reads two hex digits per even index, so "0AFF" gives bytes 10 and 255; an odd-length string
    ''' throws on its last character.
    ''' </summary>
    Public Shared Function StringToByteArray(ByVal hex As String) As Byte()
        Return Enumerable.Range(0, hex.Length).Where(Function(x) x Mod 2 = 0).[Select](Function(x) Convert.ToByte(hex.Substring(x, 2), 16)).ToArray()
    End Function

    ''' <summary>
    ''' Only a running BookingKiosk service is restarted. WaitForStatus has no timeout, and any
    ''' exception is swallowed.
    ''' </summary>
    Private Sub RestartBookingKiosk()

        Systemlog("Restarting booking kiosk for update", EventLogEntryType.Information)

        Dim ServiceList As ServiceController() = ServiceController.GetServices()
        Dim Service As ServiceController
        For Each Service In ServiceList

            Try

                If Service.ServiceName = "BookingKiosk" Then
                    If Service.Status = ServiceControllerStatus.Running Then

                        Service.Stop()
                        Service.WaitForStatus(ServiceControllerStatus.Stopped)

                        Service.Start()
                        Service.WaitForStatus(ServiceControllerStatus.Running)

                        Systemlog("Booking Kiosk restarted", EventLogEntryType.Information)
                    End If
                End If

            Catch ex As Exception

            End Try

        Next

    End Sub


    ''' <summary>
    ''' Exceptions thrown by event handlers are swallowed so that logging cannot abort an update.
    ''' </summary>
    Private Sub Systemlog(ByVal message As String, Optional ByVal type As EventLogEntryType = EventLogEntryType.Information)

        'internal logging
        Try
            RaiseEvent LogEvent(message, type)
        Catch

        End Try

    End Sub

End Class
