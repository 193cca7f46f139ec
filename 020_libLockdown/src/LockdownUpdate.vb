' Performs the Lockdown self-update. It builds a versioned folder beside the running executable's
' folder by copying the current files and then the shared update files over them, and checks the
' result with MD5Check. Only if the new Lockdown.exe is there does it refresh the booking kiosk
' and monitor folders and point the launcher config at that exe. Each stage logs its own message
' and rethrows, so the outer catch logs a second, general entry and the caller still gets the
' original exception.
Option Explicit On

Imports System.IO
Imports Xceed.FileSystem
Imports System.Xml


Public Class LockdownUpdate
    Inherits Update

    ''' <summary>
    ''' Name serves as both the shared update subfolder and the exe base name, so "Lockdown" means
    ''' the update reads SharedUpdateFolder\Lockdown and expects Lockdown.exe.
    ''' </summary>
    Public Sub New()
        Name = "Lockdown"
        ProcessType = ProcessTypes.Lockdown
    End Sub

    Protected Overrides Function GetUpdateSubDirectory() As String
        Return Name
    End Function

    Public Overrides Sub DoUpdate()

        Try

            MyBase.DoUpdate()

            Dim currentProcess = Diagnostics.Process.GetCurrentProcess()
            Dim currentFile As FileInfo = New FileInfo(currentProcess.MainModule.FileName)
            Dim currentDir As DirectoryInfo = New DirectoryInfo(currentFile.DirectoryName)
            Dim sourceDirectory = New DirectoryInfo(Path.Combine(GlobalSettings.StationConfig.SharedUpdateFolder, GetUpdateSubDirectory()))
            ' The version text is appended with no separator. Running from
            ' C:\App\Lockdown1.2\Lockdown.exe with RequestedVersion 1.3 gives C:\App\Lockdown1.3.
            Dim targetDirectory = Path.Combine(currentDir.Parent.FullName, GetUpdateSubDirectory()) & RequestedVersion.ToString()
            Dim newFile As FileInfo


            'First copy current commonfiles into new version folder.
            Try
                ' The current files are copied first so that files the update does not ship carry
                ' over. The next copy then overwrites whatever the update does supply.
                DirectoryCopy(currentFile.Directory, targetDirectory, True, True)
            Catch ex As Exception
                GlobalSettings.Station.LogUpdateError(ProcessType, "Failed Copying old files.  " & ex.ToString)
                Throw
            End Try

            'Copy the new version files over 
            Try
                DirectoryCopy(sourceDirectory, targetDirectory, True, True)
            Catch ex As Exception
                GlobalSettings.Station.LogUpdateError(ProcessType, "Failed copying new files.  " & ex.ToString)
                Throw
            End Try


            Try
                ' The check runs on the merged folder, after both copies, so a failure leaves a
                ' partly built version folder behind.
                MD5Check(targetDirectory)
            Catch ex As Exception
                GlobalSettings.Station.LogUpdateError(ProcessType, "Update Failed MD5 checksum.  " & ex.ToString)
                Throw
            End Try


            newFile = New FileInfo(Path.Combine(targetDirectory, GetUpdateSubDirectory() & ".exe"))
            ' If the new exe is missing, the booking and launcher steps are skipped and DoUpdate
            ' still returns normally.
            If newFile.Exists Then


                Try

                    'If we're in non-shared folder mode, then lets copy the files from the "SharedLockdown" dir to the "other" directories
                    '  used by the booking stuff
                    If GlobalSettings.StationConfig.AllowSharedFolders = False AndAlso GlobalSettings.StationConfig.IsServer = False Then
                        Dim strSourceDir As String = sourceDirectory.FullName
                        Dim strBookingKiosk As String = Path.Combine(strSourceDir, "BookingKiosk")
                        ' The ".." resolves to a sibling of the source folder.
                        ' SharedUpdateFolder\Lockdown\..\BookingKiosk becomes
                        ' SharedUpdateFolder\BookingKiosk, which is the folder
                        ' UpdateBookingServices reads from.
                        Dim strBookingKioskDest As String = Path.Combine(strSourceDir, "..", "BookingKiosk")
                        If Directory.Exists(strBookingKiosk) Then My.Computer.FileSystem.CopyDirectory(strBookingKiosk, strBookingKioskDest, True)

                        Dim strBookingMonitor As String = Path.Combine(strSourceDir, "BookingMonitor")
                        Dim strBookingMonitorDest As String = Path.Combine(strSourceDir, "..", "BookingMonitor")
                        If Directory.Exists(strBookingMonitor) Then My.Computer.FileSystem.CopyDirectory(strBookingMonitor, strBookingMonitorDest, True)
                    End If

                    ' Passing the running exe lets the BookingUpdates folder resolve relative to
                    ' the running folder's parent, not the new version folder.
                    UpdateBookingServices(currentFile)

                Catch ex As Exception
                    GlobalSettings.Station.LogUpdateError(ProcessType, "There was a problem updating the Booking services.  " & ex.ToString)
                    Throw
                End Try


                Try

                    'Change the Lockdown Launcher to point to the updated version.
                    Dim parentDirInfo As DirectoryInfo = currentFile.Directory.Parent
                    ' The launcher config sits in the parent folder, alongside the versioned
                    ' Lockdown folders. A name with no wildcard matches one file or none, so
                    ' FirstOrDefault yields Nothing when it is absent.
                    Dim launchConfig As FileInfo = parentDirInfo.GetFiles("LockdownLauncher.exe.config").FirstOrDefault()

                    If Not launchConfig Is Nothing AndAlso launchConfig.Exists() Then
                        Dim doc As XmlDocument = New XmlDocument()
                        doc.Load(launchConfig.FullName)
                        Dim xPathValue = doc.SelectSingleNode("/configuration/applicationSettings/LockdownLauncher.My.MySettings/setting[@name='LockdownPath']/value")
                        ' If the LockdownPath node is missing, the file is still saved unchanged
                        ' and the last error is still cleared.
                        If Not xPathValue Is Nothing Then xPathValue.InnerText = newFile.FullName
                        doc.Save(launchConfig.FullName)
                        GlobalSettings.Station.ClearLastError()
                    Else
                        ' A missing launcher config fails the update even though the new version
                        ' folder is already complete.
                        Throw New Exception("Launcher config file not found.")
                    End If


                Catch ex As Exception
                    GlobalSettings.Station.LogUpdateError(ProcessType, "There was a problem updating Launcher config.  " & ex.ToString)
                    Throw
                End Try

            End If


        Catch ex As Exception
            GlobalSettings.Station.LogUpdateError(ProcessType, "There was a problem updating..  " & ex.ToString)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Handles the kiosk and the monitor the same way but separately. A failure on the kiosk
    ''' rethrows before the monitor is checked.
    ''' </summary>
    Private Sub UpdateBookingServices(ProcessFileInfo As FileInfo)

        'Checks to see if any of the porject self updates were copied down.  If so copies them to the appropriate spots to be dealt with by the services themselves.

        'Get local and server file paths
        Dim ParentDirectory As DirectoryInfo = ProcessFileInfo.Directory.Parent
        ' Local copies live under <parent of running folder>\BookingUpdates\<product>. The shared
        ' copies come from SharedUpdateFolder\<product>.
        Dim SourceTarget As DirectoryInfo = New DirectoryInfo(Path.Combine(ParentDirectory.FullName, "BookingUpdates"))
        Dim SourceBooking As DirectoryInfo = New DirectoryInfo(Path.Combine(SourceTarget.FullName, "BookingKiosk"))
        Dim SourceMonitor As DirectoryInfo = New DirectoryInfo(Path.Combine(SourceTarget.FullName, "BookingMonitor"))


        Dim LocalBookingFileName As FileInfo = New FileInfo(Path.Combine(SourceBooking.FullName, "BookingKiosk.exe"))
        Dim LocalMonitorFileName As FileInfo = New FileInfo(Path.Combine(SourceMonitor.FullName, "BookingMonitor.exe"))


        Dim NewSharedBookingDir As DirectoryInfo = New DirectoryInfo(Path.Combine(GlobalSettings.StationConfig.SharedUpdateFolder, "BookingKiosk"))
        Dim NewSharedMonitorDir As DirectoryInfo = New DirectoryInfo(Path.Combine(GlobalSettings.StationConfig.SharedUpdateFolder, "BookingMonitor"))

        Dim NewBookingFileName As FileInfo = New FileInfo(Path.Combine(NewSharedBookingDir.FullName, "BookingKiosk.exe"))
        Dim NewMonitorFileName As FileInfo = New FileInfo(Path.Combine(NewSharedMonitorDir.FullName, "BookingMonitor.exe"))


        'Look for new BookingKiosk.exe in the updates directory
        If NewBookingFileName.Exists Then
            Try

                Dim DoCopy As Boolean = False

                If LocalBookingFileName.Exists Then

                    Dim LocalVer As System.Version = New System.Version(FileVersionInfo.GetVersionInfo(LocalBookingFileName.FullName).FileVersion)
                    Dim NewVer As System.Version = New System.Version(FileVersionInfo.GetVersionInfo(NewBookingFileName.FullName).FileVersion)

                    ' An equal version leaves DoCopy False, so the same build is not copied again.
                    If NewVer > LocalVer Then DoCopy = True
                Else
                    ' With no local exe there is nothing to compare, so the shared folder is
                    ' always copied.
                    DoCopy = True

                End If

                ' Copies the whole shared product folder, not just the exe.
                If DoCopy Then DirectoryCopy(NewSharedBookingDir, SourceBooking.FullName, True, True)

            Catch ex As Exception
                GlobalSettings.Station.LogUpdateError(ProcessType, "Failed copying new Booking Kiosk files.  " & ex.ToString)
                Throw
            End Try
        End If

        'Look for new BookingMonitor.exe in the updates
        If NewMonitorFileName.Exists Then
            Try

                Dim DoCopy As Boolean = False

                If LocalMonitorFileName.Exists Then

                    Dim LocalVer As System.Version = New System.Version(FileVersionInfo.GetVersionInfo(LocalMonitorFileName.FullName).FileVersion)
                    Dim NewVer As System.Version = New System.Version(FileVersionInfo.GetVersionInfo(NewMonitorFileName.FullName).FileVersion)

                    If NewVer > LocalVer Then DoCopy = True
                Else
                    DoCopy = True

                End If

                ' Follows the same rule as the kiosk: copy only when the shared exe is newer or
                ' there is no local copy.
                If DoCopy Then DirectoryCopy(NewSharedMonitorDir, SourceMonitor.FullName, True, True)

            Catch ex As Exception
                GlobalSettings.Station.LogUpdateError(ProcessType, "Failed copying new Booking Monitor files.  " & ex.ToString)
                Throw
            End Try
        End If

    End Sub

End Class
