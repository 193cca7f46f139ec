' Starts the main application from the launcher. Main first tries to replace the launcher with a
' newer copy from a shared folder, then runs the program named in settings and waits for it to
' exit. When that program is absent and its folder hasn't been built, LockdownBuilder copies it
' from the Install folder and Main restarts the launcher. A child exit code of 1 or 2 also
' restarts the launcher, and any other outcome exits with code 0. Progress and errors go to the
' Windows Application event log through EventLogEntry.
Imports System.IO
Module Module1
    ''' <summary>
    ''' Exit codes the child can return; LaunchLockdown also returns Upgrade after a fresh build.
    ''' </summary>
    Private Enum ExitCodes
        Normal = 0
        Upgrade = 1
        Reload = 2
    End Enum
    Public Sub Main()
        Dim ExCode As Integer = 0
        ' The inner Try keeps a failed self-update from stopping the launch.
        Try
            Try
                Update()
            Catch ex As Exception
                'Already logged by Update; continue with the launch.
            End Try
            ExCode = LaunchLockdown()
        Catch ex As Exception
            Module1.EventLogEntry("Lockdown Launcher Error:  " & vbNewLine & ex.ToString, EventLogEntryType.Error)
        Finally
            ' ExCode stays 0 after any exception, so errors always end in a plain exit rather than
            ' a restart.
            If ExCode = ExitCodes.Upgrade OrElse ExCode = ExitCodes.Reload Then
                Application.Restart()
            Else
                Environment.Exit(0)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the child's exit code, ExitCodes.Upgrade after a successful build, or 0 when nothing
    ''' was launched.
    ''' </summary>
    Private Function LaunchLockdown() As Integer
        Dim ProceesEC As Integer = 0
        Dim LockdownPInfo As New ProcessStartInfo
        Dim LaunchPath As String = My.Settings.LockdownPath
        ' A relative setting such as .\App\Main.exe is resolved against the launcher's folder
        ' rather than the working directory.
        LaunchPath = LaunchPath.Replace(".\", Application.StartupPath & "\")
        Dim FInfo As New FileInfo(LaunchPath)
        ' The reload comes after the path has been read, so only CmdArgs below sees the reloaded
        ' values.
        My.Settings.Reload()
        Module1.EventLogEntry("Launching Lockdown at:  " & LaunchPath, EventLogEntryType.Information)

        If FInfo.Exists Then
            LockdownPInfo.FileName = LaunchPath
            ' The child always gets -LAUNCHER ahead of the configured arguments.
            LockdownPInfo.Arguments = "-LAUNCHER " & My.Settings.CmdArgs
            LockdownPInfo.WorkingDirectory = FInfo.DirectoryName
            LockdownPInfo.UseShellExecute = False
            LockdownPInfo.WindowStyle = ProcessWindowStyle.Normal
            Using P As New Process
                P.StartInfo = LockdownPInfo
                P.Start()
                ' Blocks until the child ends, so its exit code can decide whether Main restarts.
                P.WaitForExit()
                ProceesEC = P.ExitCode
            End Using
        Else
            Try
                ' Builds only when the destination folder is missing. If the folder exists but the
                ' executable doesn't, nothing is built and 0 is returned.
                If Directory.Exists(Path.Combine(Application.StartupPath, "Lockdown10.0.0.0")) = False Then
                    LockdownBuilder.BuildLockdown(Application.StartupPath)
                    ' Upgrade makes Main restart the launcher, which then finds and starts the
                    ' newly copied program.
                    Return ExitCodes.Upgrade
                End If
            Catch ex As Exception
                Dim result As DialogResult = MessageBox.Show("There was a problem during the setup of Lockdown. Please contact technical support." & vbNewLine & vbNewLine & _
                        "Would you like to view the setup log?", "Lockdown Launcher", _
                            MessageBoxButtons.YesNo)

                If (result = DialogResult.Yes) Then
                    ' The file name carries the current date and time to the minute, so failures
                    ' within the same minute append to one log.
                    Dim FileToAppend As String = Path.Combine(Environment.CurrentDirectory, String.Format("SetupLog_{0}.txt", DateTime.Now.ToString("dd-MMM-yyyy HH-mm")))
                    ' Only the exception message is written; for a failed verification it includes
                    ' the list of missing files.
                    File.AppendAllText(FileToAppend, ex.Message)
                    Process.Start(FileToAppend)
                End If
            End Try
        End If
        Return ProceesEC
    End Function
    ''' <summary>
    ''' Reads config.ini from the working directory, whose second line names a shared folder; its
    ''' Upgrade subfolder may hold a newer launcher. Exceptions are logged and rethrown, and Main
    ''' ignores them.
    ''' </summary>
    Private Sub Update()
        Try
            Dim config As New FileInfo(IO.Path.Combine(Environment.CurrentDirectory, "config.ini"))
            If config.Exists Then
                Module1.EventLogEntry("config found", EventLogEntryType.Information)
                Dim fs As New FileStream(config.FullName, FileMode.Open, FileAccess.Read)
                Dim sr As New StreamReader(fs)
                Dim apppath As String = sr.ReadLine()
                Dim commnetpath As String = sr.ReadLine()
                sr.Close()
                fs.Close()
                ' A missing second line reads as Nothing, which VB string comparison treats as
                ' equal to String.Empty, so that case also lands here.
                If commnetpath <> String.Empty Then
                    Dim upgrade As New IO.DirectoryInfo(Path.Combine(commnetpath, "Upgrade"))
                    If upgrade.Exists Then

                        Dim newfile As IO.FileInfo() = upgrade.GetFiles("LockdownLauncher.exe")
                        Dim l As FileInfo = upgrade.GetFiles("LockdownLauncher.exe").Where(Function(f) f.Extension = ".exe").FirstOrDefault
                        If Not l Is Nothing AndAlso l.Exists Then
                            ' Version parsing throws when a file has no version or a malformed
                            ' one, and the Catch below logs that.
                            Dim newversion As New Version(FileVersionInfo.GetVersionInfo(l.FullName).FileVersion)
                            Dim oldversion As New Version(Process.GetCurrentProcess.MainModule.FileVersionInfo.FileVersion)
                            If newversion > oldversion Then
                                Dim newexefiles As New Process
                                Dim startinfo As New ProcessStartInfo
                                startinfo.FileName = "cmd.exe"
                                startinfo.CreateNoWindow = True
                                startinfo.UseShellExecute = False

                                Dim filename As String = Process.GetCurrentProcess.MainModule.FileName
                                Dim runingprocess As String = CStr(Process.GetCurrentProcess.Id)
                                Dim sb As New Text.StringBuilder
                                ' The cmd chain kills this process, deletes its executable, copies
                                ' the new one over it and starts it; each && step runs only if the
                                ' previous one succeeded.
                                sb.Append("/C taskkill /f /pid " & runingprocess)
                                sb.Append(" && del """ & filename & """")
                                sb.Append(" && copy """ & l.FullName & """ """ & filename & """")
                                sb.Append(" && """ & filename & """")
                                sb.Append(" && exit")
                                startinfo.Arguments = sb.ToString
                                Module1.EventLogEntry("running cmd to restart", EventLogEntryType.Information)
                                newexefiles.StartInfo = startinfo
                                newexefiles.Start()
                                ' Since taskkill ends this process, this wait normally never
                                ' returns.
                                newexefiles.WaitForExit()
                            End If
                        End If
                    Else
                        Module1.EventLogEntry("Update folder not found", EventLogEntryType.Information)
                    End If
                Else
                    Module1.EventLogEntry("shared folder not found", EventLogEntryType.Information)
                End If
            Else
                Module1.EventLogEntry("config not found", EventLogEntryType.Information)
            End If
        Catch ex As Exception
            Module1.EventLogEntry("Error updating Lockdown Launcher:  " & vbNewLine & ex.ToString, EventLogEntryType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Logs under the source LockdownLauncher in the Application log, creating the source first
    ''' when it's absent. Creating it can need administrative rights, and every failure is swallowed
    ''' so that logging never stops the launcher.
    ''' </summary>
    Public Sub EventLogEntry(ByVal Message As String, ByVal Type As EventLogEntryType)
        Try
            If Not EventLog.SourceExists("LockdownLauncher") Then
                EventLog.CreateEventSource("LockdownLauncher", "Application")
            End If
            Dim EL As New EventLog("Application")
            EventLog.WriteEntry("LockdownLauncher", Message, Type)
        Catch ex As Exception
            'Do nothing.
        End Try
    End Sub
End Module
