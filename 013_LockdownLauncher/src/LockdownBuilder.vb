' Copies each application's files from an Install folder beside the launcher into that
' application's own destination folder, then checks every copied file against an MD5 manifest
' built from the install copies. BuildLockdown is the entry point: it shows a progress form, runs
' StartBuild on a thread-pool thread and pumps window messages until the worker clears _Building.
' StartBuild calls CopyFiles once per application list. CopyFiles writes the manifest with
' GenerateMD5 before copying and checks it with MD5Check afterwards. Failures collect in the
' shared _BuildingFailed flag and _MissingFiles list, which BuildLockdown turns into one exception
' once the worker is done.
Imports System.IO
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports System.Text
''' <summary>
''' All state is Shared and is reset at the start of each BuildLockdown call, so overlapping builds
''' would share the same flags and lists.
''' </summary>
Public Class LockdownBuilder
    ''' <summary>
    ''' Source root, StartupPath\Install; every list entry below is a name relative to it, and
    ''' GenerateMD5 hashes the files found under it.
    ''' </summary>
    Private Shared _InstallPath As String
    Private Shared _StartupPath As String
    ''' <summary>
    ''' The worker thread clears this when it ends, and the UI thread's DoEvents loop polls it; that
    ''' loop ends only once this goes back to False.
    ''' </summary>
    Private Shared _Building As Boolean
    ''' <summary>
    ''' Raised once for each single file copied, never for a folder entry; BuildLockdown connects it
    ''' to the progress form only for the length of a build.
    ''' </summary>
    Public Shared Event FileCopied()
    Private Shared buildProgress As frmWait
    ''' <summary>
    ''' Each name is looked up directly under the install folder, and an entry that exists there as
    ''' a folder is copied whole. The same names also decide which files GenerateMD5 hashes, at any
    ''' depth.
    ''' </summary>
    Private Shared LockdownFiles As List(Of String) = _
        New List(Of String) From _
        {
            "GrapeCity.ActiveReports.Export.Image.v11.dll",
            "GrapeCity.ActiveReports.Export.Pdf.v11.dll",
            "GrapeCity.ActiveReports.Export.Rdf.v11.dll",
            "GrapeCity.ActiveReports.Export.Word.v11.dll",
            "GrapeCity.ActiveReports.Export.Xaml.v11.dll",
            "GrapeCity.ActiveReports.Export.Xml.v11.dll",
            "GrapeCity.ActiveReports.Extensibility.v11.dll",
            "GrapeCity.ActiveReports.v11.dll",
            "GrapeCity.ActiveReports.Viewer.Win.v11.dll",
            "GrapeCity.ActiveReports.Web.v11.dll",
            "ICSharpCode.SharpZipLib.dll",
            "Infragistics4.Documents.Core.v17.1.dll",
            "Infragistics4.Documents.Excel.v17.1.dll",
            "Infragistics4.Shared.v17.1.dll",
            "Infragistics4.Win.Misc.v17.1.dll",
            "Infragistics4.Win.UltraWinChart.v17.1.dll",
            "Infragistics4.Win.UltraWinDataSource.v17.1.dll",
            "Infragistics4.Win.UltraWinDock.v17.1.dll",
            "Infragistics4.Win.UltraWinEditors.v17.1.dll",
            "Infragistics4.Win.UltraWinExplorerBar.v17.1.dll",
            "Infragistics4.Win.UltraWinGrid.ExcelExport.v17.1.dll",
            "Infragistics4.Win.UltraWinGrid.v17.1.dll",
            "Infragistics4.Win.UltraWinListBar.v17.1.dll",
            "Infragistics4.Win.UltraWinMaskedEdit.v17.1.dll",
            "Infragistics4.Win.UltraWinSchedule.v17.1.dll",
            "Infragistics4.Win.UltraWinStatusBar.v17.1.dll",
            "Infragistics4.Win.UltraWinTabbedMdi.v17.1.dll",
            "Infragistics4.Win.UltraWinTabControl.v17.1.dll",
            "Infragistics4.Win.UltraWinToolbars.v17.1.dll",
            "Infragistics4.Win.UltraWinTree.v17.1.dll",
            "Infragistics4.Win.v17.1.dll",
            "InstallerConfiguration.InstallState",
            "Interop.QBFC2_1Lib.dll",
            "Interop.ScanToolsPlusLink.dll",
            "InTheHand.Net.Personal.dll",
            "libDebitCards.dll",
            "libLockdown.dll",
            "Lockdown.exe",
            "Lockdown.exe.config",
            "Microsoft.Web.Services2.dll",
            "NetworkCommsDotNet.dll",
            "Newtonsoft.Json.dll",
            "ScanTools Plus Link.dll",
            "SigPlusNET.dll",
            "SmartCardInterop.dll",
            "stdole.dll",
            "PelnoLioBlank.LDF",
            "PelnoLioBlank.MDF",
            "TFSitesBlank.LDF",
            "TFSitesBlank.mdf",
            "Xceed.Compression.dll",
            "Xceed.FileSystem.dll",
            "Xceed.Ftp.dll",
            "Xceed.Zip.dll",
            "Z101.SDS",
            "Z151.SDS",
            "Backgrounds",
            "Help",
            "billing.rtf",
            "billingoptions.rtf",
            "checkbookoptions.rtf",
            "checkoptions.rtf",
            "checkwriting.rtf",
            "clDatabase.dll",
            "DocumentFormat.OpenXml.dll",
            "EndUserAgree.rtf",
            "FirewallPorts.vbs",
            "GrapeCity.ActiveReports.ArsClient.v11.dll",
            "GrapeCity.ActiveReports.Chart.v11.dll",
            "GrapeCity.ActiveReports.Design.Win.v11.dll",
            "GrapeCity.ActiveReports.Diagnostics.v11.dll",
            "GrapeCity.ActiveReports.Document.v11.dll",
            "GrapeCity.ActiveReports.Export.Document.v11.dll",
            "GrapeCity.ActiveReports.Export.Excel.v11.dll",
            "GrapeCity.ActiveReports.Export.Html.v11.dll",
            "log4net.dll",
            "log4net.xml",
            "GrapeCity.ActiveReports.Export.Image.Unsafe.v11.dll"
        }
    ''' <summary>
    ''' Each further list pairs with one destination folder in StartBuild. Names repeat across lists
    ''' because every application gets its own copy of the libraries it shares with others.
    ''' </summary>
    Private Shared LockdownServiceFiles As List(Of String) =
        New List(Of String) From
        {
            "SmartCardInterop.dll",
            "Xceed.FileSystem.dll",
            "Xceed.Ftp.dll",
            "clDatabase.dll",
            "ICSharpCode.SharpZipLib.dll",
            "Interop.QBFC2_1Lib.dll",
            "Interop.ScanToolsPlusLink.dll",
            "InTheHand.Net.Personal.dll",
            "libDebitCards.dll",
            "libLockdown.dll",
            "libLockdown.tlb",
            "LockdownService.exe",
            "log4net.dll",
            "log4net.xml",
            "LockdownService.exe.config",
            "NetworkCommsDotNet.dll"
        }
    Private Shared BookingKioskFiles As List(Of String) =
        New List(Of String) From
        {
            "Xceed.FileSystem.dll",
            "Xceed.Ftp.dll",
            "Xceed.Zip.dll",
            "BookingKiosk.exe",
            "HiiF.dll",
            "ICSharpCode.SharpZipLib.dll",
            "Interop.ScanToolsPlusLink.dll",
            "libBookingKiosk.dll",
            "SmartCardInterop.dll",
            "log4net.dll",
            "log4net.xml",
            "Xceed.Compression.dll"
        }
    Private Shared BookingMonitorFiles As List(Of String) =
        New List(Of String) From
        {
            "libBookingKiosk.DLL",
            "SmartCardInterop.dll",
            "Xceed.FileSystem.dll",
            "Xceed.Ftp.dll",
            "BookingMonitor.exe",
            "HiiF.dll",
            "ICSharpCode.SharpZipLib.dll",
            "log4net.dll",
            "log4net.xml",
            "Interop.ScanToolsPlusLink.dll"
        }
    Private Shared EmailConnectorFiles As List(Of String) =
        New List(Of String) From
        {
            "SmartCardInterop.dll",
            "Xceed.FileSystem.dll",
            "Xceed.Ftp.dll",
            "clDatabase.dll",
            "EmailConnector.exe",
            "EmailConnector.exe.config",
            "ICSharpCode.SharpZipLib.dll",
            "Interop.ScanToolsPlusLink.dll",
            "libDebitCards.dll",
            "log4net.dll",
            "log4net.xml",
            "libLockdown.dll"
        }
    Private Shared PhoneConnectorFiles As List(Of String) =
        New List(Of String) From
        {
            "Xceed.FileSystem.dll",
            "Xceed.Ftp.dll",
            "clDatabase.dll",
            "ICSharpCode.SharpZipLib.dll",
            "Interop.ScanToolsPlusLink.dll",
            "libDebitCards.dll",
            "libLockdown.dll",
            "log4net.dll",
            "log4net.xml",
            "PhoneConnector.exe",
            "PhoneConnector.exe.config"
        }
    Private Shared LockdownUpdateServiceFiles As List(Of String) =
        New List(Of String) From
        {
            "Xceed.FileSystem.dll",
            "Xceed.Ftp.dll",
            "clDatabase.dll",
            "ICSharpCode.SharpZipLib.dll",
            "Interop.QBFC2_1Lib.dll",
            "libDebitCards.dll",
            "libLockdown.dll",
            "LockdownUpdateService.exe",
            "LockdownUpdateService.exe.config",
            "log4net.dll",
            "log4net.xml",
            "SmartCardInterop.dll"
        }
    Private Shared TFBackupFiles As List(Of String) =
        New List(Of String) From
        {
            "TFBackup.exe",
            "clDatabase.dll",
            "libDebitCards.dll",
            "libLockdown.dll",
            "log4net.dll",
            "log4net.xml",
            "SmartCardInterop.dll"
        }
    ''' <summary>
    ''' Set either by a copy exception in StartBuild or by a missing or changed file in MD5Check;
    ''' BuildLockdown reads it after the worker finishes.
    ''' </summary>
    Private Shared _BuildingFailed As Boolean = False
    ''' <summary>
    ''' Full destination paths that failed verification, listed in the exception message.
    ''' </summary>
    Private Shared _MissingFiles As New List(Of String)

    ''' <summary>
    ''' Blocks the caller until copying ends while keeping the UI responsive, and throws when
    ''' anything failed, so a normal return means every list was copied and verified.
    ''' </summary>
    Public Shared Sub BuildLockdown(ByVal StartupPath As String)
        ' Total of all entries across the eight lists, given to the progress form; folder entries
        ' count here but raise no FileCopied, so the events can add up to fewer.
        Dim CopySpeed As Integer = (LockdownFiles.Count + LockdownServiceFiles.Count + BookingKioskFiles.Count + BookingMonitorFiles.Count + EmailConnectorFiles.Count + PhoneConnectorFiles.Count + LockdownUpdateServiceFiles.Count + TFBackupFiles.Count)

        buildProgress = New frmWait(CopySpeed)
        buildProgress.Show()
        ' Attached before the worker starts so no copy event is missed; the handler runs on the
        ' worker thread, because RaiseEvent calls handlers synchronously.
        AddHandler FileCopied, AddressOf buildProgress.FileCopied

        Try
            _StartupPath = StartupPath
            _InstallPath = IO.Path.Combine(_StartupPath, "Install")
            ' Flags and list are reset before the worker is queued, since the loop below stops as
            ' soon as _Building is False.
            _Building = True
            _BuildingFailed = False
            _MissingFiles.Clear()
            ' Runs on a pool thread so the copying and hashing don't block the message loop below.
            ThreadPool.QueueUserWorkItem(Sub(a As Object) StartBuild())
            Do
                ' Processes pending window messages so the progress form repaints; the loop spins
                ' until StartBuild's Finally clears _Building.
                Application.DoEvents()
            Loop While _Building
        Finally
            ' Runs even if the setup above throws, detaching the handler before the form closes.
            RemoveHandler FileCopied, AddressOf buildProgress.FileCopied
            buildProgress.Close()
            ' Thrown from Finally after cleanup. The message lists the paths in _MissingFiles,
            ' which can be empty when the failure came from a copy exception.
            If _BuildingFailed Then Throw New Exception("Error Copying Files.  The following files may have been blocked by anti-virus software:  " & vbNewLine & GetMissingFilesString)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. Its outer Finally clears _Building whatever happens, without
    ''' which BuildLockdown would loop forever.
    ''' </summary>
    Private Shared Sub StartBuild()
        Try
            ' Each destination is a sibling of the Install folder under the startup path.
            Dim LockdownFolder As String = Path.Combine(_StartupPath, "Lockdown10.0.0.0")
            Dim LockdownServiceFolder As String = Path.Combine(_StartupPath, "LockdownService10.0.0.0")
            Dim BookingKioskFolder As String = Path.Combine(_StartupPath, "BookingKiosk10.0.0.0")
            Dim BookingMonitorFolder As String = Path.Combine(_StartupPath, "BookingMonitor10.0.0.0")
            Dim EmailConnectorFolder As String = Path.Combine(_StartupPath, "EmailConnector10.0.0.0")
            Dim PhoneConnectorFolder As String = Path.Combine(_StartupPath, "PhoneConnector10.0.0.0")
            Dim LockdownUpdateServiceFolder As String = Path.Combine(_StartupPath, "LockdownUpdateService10.0.0.0")
            Dim TFBackupFolder As String = Path.Combine(_StartupPath, "TFBackup")
            Try
                ' Lists are processed in this order, and an exception in any one skips all later
                ' lists. Verification failures don't throw, so the remaining lists still run after
                ' them.
                CopyFiles(LockdownFolder, LockdownFiles)
                CopyFiles(LockdownServiceFolder, LockdownServiceFiles)
                CopyFiles(BookingKioskFolder, BookingKioskFiles)
                CopyFiles(BookingMonitorFolder, BookingMonitorFiles)
                CopyFiles(EmailConnectorFolder, EmailConnectorFiles)
                CopyFiles(PhoneConnectorFolder, PhoneConnectorFiles)
                CopyFiles(LockdownUpdateServiceFolder, LockdownUpdateServiceFiles)
                CopyFiles(TFBackupFolder, TFBackupFiles)
            Catch ex As Exception
                ' Logged rather than rethrown, because an unhandled exception on a pool thread
                ' would end the process; the flag carries the failure back to BuildLockdown.
                EventLogEntry("Error Copying Files:" & ex.ToString, EventLogEntryType.Error)
                _BuildingFailed = True
            End Try
        Finally
            _Building = False
        End Try
    End Sub
    ''' <summary>
    ''' The manifest is written first so it describes the install copies, and MD5Check then compares
    ''' the copied files against it.
    ''' </summary>
    Private Shared Sub CopyFiles(ByVal FolderPath As String, ByVal ListOfFiles As List(Of String))
        ' The folder has to exist before GenerateMD5 writes FirstRunMD5.txt into it.
        If IO.Directory.Exists(FolderPath) = False Then IO.Directory.CreateDirectory(FolderPath)
        GenerateMD5(FolderPath, ListOfFiles)
        For Each sourcePath As String In ListOfFiles
            Dim CopyFrom As String = Path.Combine(_InstallPath, sourcePath)
            Dim CopyTo As String = Path.Combine(FolderPath, sourcePath)
            ' A folder entry overwrites existing files in the destination tree. An entry that is
            ' neither a folder nor a file in the install folder is skipped without error.
            If IsFolder(CopyFrom) Then My.Computer.FileSystem.CopyDirectory(CopyFrom, CopyTo, True)
            ' A path can't be both a folder and a file, so at most one of the two copies happens
            ' for each entry.
            If IsFile(CopyFrom) Then
                File.Copy(CopyFrom, CopyTo, True)
                RaiseEvent FileCopied()
            End If
        Next
        ' Any listed file found missing or changed here is added to _MissingFiles without
        ' throwing.
        MD5Check(FolderPath)
    End Sub

    Private Shared Function IsFolder(ByVal FilePath As String) As Boolean
        Return IO.Directory.Exists(FilePath)
    End Function

    Private Shared Function IsFile(ByVal FilePath As String) As Boolean
        Return IO.File.Exists(FilePath)
    End Function
    ''' <summary>
    ''' Writes FirstRunMD5.txt into FolderName, one line per hashed install file in the form
    ''' "relative\path","32 hex digits". Errors are logged and rethrown, so CopyFiles stops before
    ''' copying anything.
    ''' </summary>
    Public Shared Sub GenerateMD5(ByVal FolderName As String, ByVal ListOfFiles As List(Of String))
        Dim sb As New StringBuilder
        Try
            EventLogEntry("Upgrade Path: " & FolderName, EventLogEntryType.Information)
            ' Hashing always starts at the install root, not at the destination, so the manifest
            ' records the source contents.
            Dim dirInfo As New IO.DirectoryInfo(_InstallPath)
            RecursiveDirectoryHashAppend(dirInfo, sb, 0, ListOfFiles)
            Using ms As New MemoryStream
                Dim strWriter As New IO.StreamWriter(ms)
                strWriter.Write(sb.ToString)
                strWriter.Flush()
                ms.Position = 0
                ' GetStreamAsByteArray reads from the current position, which is why the stream is
                ' rewound to 0 just above.
                IO.File.WriteAllBytes(Path.Combine(FolderName, "FirstRunMD5.txt"), GetStreamAsByteArray(ms))
            End Using
        Catch ex As Exception
            Console.WriteLine("Error generating Md5 file: " & ex.ToString)
            EventLogEntry("Error generating Md5 file: " & ex.ToString, EventLogEntryType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Reads the manifest back and hashes the file at each line's relative path inside FolderPath.
    ''' An absent file or a differing hash marks the build failed and is recorded. Without a
    ''' manifest, nothing is checked.
    ''' </summary>
    Private Shared Sub MD5Check(ByVal FolderPath As String)
        Dim MD5FilePath As String = Path.Combine(FolderPath, "FirstRunMD5.txt")

        If File.Exists(MD5FilePath) Then
            Dim md5Lines As String() = File.ReadAllLines(MD5FilePath)

            For Each Md5Line As String In md5Lines
                ' Trim with an empty char array trims white space, so blank and whitespace-only
                ' lines are skipped.
                If Not String.IsNullOrEmpty(Md5Line.Trim(New Char(0) {})) Then
                    ' A real line holds two quoted fields and a 32-digit hash, far longer than 9
                    ' characters, so shorter lines are ignored.
                    If Md5Line.Length > 9 Then
                        ' Splits only on commas followed by an even number of quote marks, i.e.
                        ' commas outside quoted fields. For "a,b.dll","0f" the comma inside the
                        ' first field is kept, and the line splits in two.
                        Dim Pattern As String = ",(?=(?:[^" & Chr(34) & "]*" & Chr(34) & "[^" & Chr(34) & "]*" & Chr(34) & ")*(?![^" & Chr(34) & "]*" & Chr(34) & "))"
                        Dim r As New Regex(Pattern)
                        Dim LineElements() As String = r.Split(Md5Line)

                        ' Quotes are trimmed and the relative path is joined to the destination,
                        ' so an entry Help\x.chm is checked at FolderPath\Help\x.chm.
                        Dim FileName As String = Path.Combine(FolderPath, LineElements(0).Trim(Chr(34)))
                        Dim FinfO As New FileInfo(FileName)
                        If FinfO.Exists Then
                            ' The second field is the stored hex digest, turned back into bytes
                            ' for comparison.
                            Dim FileMD5Value As String = LineElements(1).Trim(Chr(34))
                            Using md5Hasher = MD5.Create

                                Dim hash() As Byte = md5Hasher.ComputeHash(File.ReadAllBytes(FileName))
                                Dim FileMD5 As Byte() = StringToByteArray(FileMD5Value)

                                If hash.Length = FileMD5.Length Then
                                    Dim Badfile As Boolean = False
                                    ' Every byte is compared, and any difference marks the file as
                                    ' bad.
                                    For i = 0 To hash.Length - 1
                                        If hash(i) <> FileMD5(i) Then
                                            Badfile = True
                                        End If
                                    Next
                                    If Badfile Then
                                        _BuildingFailed = True
                                        _MissingFiles.Add(FileName)
                                    End If
                                End If
                            End Using
                        Else
                            ' A manifest entry whose file is absent from the destination counts as
                            ' a failure too.
                            _BuildingFailed = True
                            _MissingFiles.Add(FileName)
                        End If
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Takes two hex digits per byte from each even index, so "0a1f" yields bytes 10 and 31. An
    ''' odd-length string throws on the last Substring.
    ''' </summary>
    Private Shared Function StringToByteArray(ByVal hex As String) As Byte()
        Return Enumerable.Range(0, hex.Length).
            Where(Function(x) x Mod 2 = 0).
            Select(Function(x) Convert.ToByte(hex.Substring(x, 2), 16)).
            ToArray()
    End Function
    ''' <summary>
    ''' Reads Length bytes from the current position, so the stream must be at 0. It also closes the
    ''' stream, so the caller can't use it afterwards.
    ''' </summary>
    Private Shared Function GetStreamAsByteArray(ByVal stream As System.IO.MemoryStream) As Byte()

        Dim streamLength As Integer = Convert.ToInt32(stream.Length)
        Dim data() As Byte = New Byte(streamLength - 1) {}
        ' Read the contents of the memory stream into the byte array
        stream.Read(data, 0, streamLength)

        ' Empty out the memory stream
        stream.Flush()

        ' Close the memory stream
        stream.Close()

        ' Return the filled-in byte array as the result
        Return data
    End Function
    ''' <summary>
    ''' Depth-first: subfolders come first, then this folder's files, so deeper files appear before
    ''' their parent's files in the manifest. RecursiveLevel counts the levels below the install
    ''' root.
    ''' </summary>
    Private Shared Sub RecursiveDirectoryHashAppend(ByVal DirInfo As IO.DirectoryInfo, ByRef sb As StringBuilder, ByVal RecursiveLevel As Integer, ByVal ListOfFiles As List(Of String))
        ' Folders more than 10 levels below the install root are not visited.
        If RecursiveLevel > 10 Then
            Exit Sub
        End If
        For Each SubDir As IO.DirectoryInfo In DirInfo.GetDirectories
            RecursiveDirectoryHashAppend(SubDir, sb, RecursiveLevel + 1, ListOfFiles)
        Next
        ' Walks RecursiveLevel parents up to the install root; for example, level 2 from
        ' Install\Help\Img reaches Install.
        Dim RootDir As IO.DirectoryInfo = DirInfo
        While RecursiveLevel > 0
            RootDir = RootDir.Parent
            RecursiveLevel -= 1
        End While
        For Each FileInDir As IO.FileInfo In DirInfo.GetFiles
            ' Matching is by bare file name, case-sensitive, so a file in any subfolder is hashed
            ' when its name is listed.
            If ListOfFiles.Contains(FileInDir.Name) Then
                Dim ms As New IO.MemoryStream(IO.File.ReadAllBytes(FileInDir.FullName))
                Dim Hash() As Byte = GetHash(ms, FileInDir.Name)
                ' Stripping the root prefix leaves a path relative to the install folder, which
                ' MD5Check later joins to the destination folder.
                sb.Append(Chr(34) & IO.Path.Combine(DirInfo.FullName, FileInDir.Name).Replace(RootDir.FullName & "\", String.Empty) & Chr(34) & "," & Chr(34))
                For Each Inthash As Byte In Hash
                    ' Each byte becomes two lower-case hex digits, giving 32 characters for an MD5
                    ' hash.
                    sb.AppendFormat("{0:x2}", Inthash)
                Next
                sb.Append(Chr(34) & vbNewLine)
                ms.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the stream into memory in 4095-byte chunks and returns the 16-byte MD5 of its
    ''' contents.
    ''' </summary>
    Private Shared Function GetHash(ByVal FS As Stream, ByVal FileName As String) As Byte()
        Using MS As New MemoryStream
            FS.CopyTo(MS, 4095)
            Using md5Hasher = MD5.Create
                Return md5Hasher.ComputeHash(MS.ToArray)
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Puts one path per line, each followed by a newline, for the exception message.
    ''' </summary>
    Private Shared Function GetMissingFilesString() As String
        Dim sb As New StringBuilder
        For Each lne As String In _MissingFiles
            sb.Append(lne)
            sb.Append(vbNewLine)
        Next
        Return sb.ToString
    End Function
End Class
