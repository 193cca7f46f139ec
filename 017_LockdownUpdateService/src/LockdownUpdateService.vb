' Runs as a Windows service that, once a minute, logs into the local site as a service user,
' reports version information to web services, and asks a software-update web service whether an
' update package is queued. When one is, the package bytes are unzipped into a temporary folder,
' checked against an optional md5.txt list and copied into the shared update folder. The copied
' executable's version is then sent back for verification, and the shared library's updater
' applies or cleans up local versions. The timer handler drives everything; the fields
' _ProcessingTask, _FailedAttempts, _Identifier and FileVersion carry state between the helper
' methods and across ticks.
Option Strict On
Imports System.IO
Imports System.ServiceProcess
Imports System.Timers
Imports Microsoft.Win32
Imports System.IO.Compression
Imports ICSharpCode
Imports libLockdown

''' <summary>
''' The service class; Main hosts one instance, OnStart wires logging and starts the timer, and all
''' update work happens in the timer's Elapsed handler.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class LockdownUpdateService
	Inherits System.ServiceProcess.ServiceBase

	''' <summary>
	''' Passed as the first argument of every call made to the software-update service from this
	''' class.
	''' </summary>
	Const SecurityToken As String = "YOUR_SECURITY_TOKEN"
	Public _log As log4net.ILog
	''' <summary>
	''' Fires Elapsed every 60000 ms (one minute) on a thread-pool thread; the handler skips a tick
	''' while _ProcessingTask is set.
	''' </summary>
	Private WithEvents timUpdateTimer As New System.Timers.Timer(60000)
	''' <summary>
	''' Version of the executable in the shared update folder, set only by SetFileVersion; it is
	''' Nothing until the first successful call, so the first CheckForUpdate in a process sends
	''' Nothing.
	''' </summary>
	Dim FileVersion As String
	''' <summary>
	''' Set from the site code after a successful login; sent to the update service and used as the
	''' identifier in the client-list upload.
	''' </summary>
	Dim _Identifier As String
	''' <summary>
	''' True while a tick is working; the outer Finally of the handler resets it on every path.
	''' </summary>
	Dim _ProcessingTask As Boolean = False
	''' <summary>
	''' Persists across ticks: raised by exceptions in the handler and by failed status reports,
	''' cleared by a successful status report or UpdateFailed report.
	''' </summary>
	Dim _FailedAttempts As Int32 = 0

	''' <summary>
	''' Numeric values are what gets sent as the software type; only Lockdown is used here.
	''' </summary>
	Enum SoftwareTypes
		PodKioskShell = 1
		TabletStationFirmware = 2
		Lockdown = 3
	End Enum
	''' <summary>
	''' Compared against the operation code returned by GetCurrentOperation and sent back through
	''' OperationComplete, so the numeric values are what matters.
	''' </summary>
	Enum UpdateStatus
		Idle = 0
		UpdateResquested = 1
		UpdateDownloaded = 2
		PreUpdateScript = 3
		PostUpdateScript = 4
		UpdateFailed = 5
		Queued = 6
		UpdateDownloading = 7
	End Enum
	''' <summary>
	''' Filled by splitting the configured service user names on commas; each name is tried in turn.
	''' </summary>
	Dim _Users() As String
	Public Sub New()
		InitializeComponent()
	End Sub
	Protected Overrides Sub OnStop()
	End Sub
	''' <summary>
	''' Asks the shared library's updater whether an update is required and either applies it or
	''' removes old versions; the timer handler calls it once per tick after the login loop and
	''' ignores the returned updater.
	''' </summary>
	Private Function DoUpdate() As libLockdown.Update
		Dim LockdownUpdater As libLockdown.Update
		LockdownUpdater = libLockdown.Update.GetUpdater(libLockdown.Update.ProcessTypes.Lockdown)
		If LockdownUpdater.UpdateRequired Then
			'  The download process will verify the update

			LockdownUpdater.DoUpdate()
		Else
			LockdownUpdater.CleanupOldVersions()
		End If
		Return LockdownUpdater
	End Function
	''' <summary>
	''' Logging is configured first because the Catch below and every tick write through _log.
	''' </summary>
	Protected Overrides Sub OnStart(ByVal args() As String)
		' Setup logging
		Dim filePath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "log4net.xml")
		Dim fileInfo As New System.IO.FileInfo(filePath)
		log4net.Config.XmlConfigurator.ConfigureAndWatch(fileInfo)
		Me._log = New libLockdown.LogWrapper(Me.GetType)

		Try
			timUpdateTimer.Start()
			Me._log.Info("Update Timer Tick: " & timUpdateTimer.Interval & " Processing Task: " & _ProcessingTask)
			' Enables TLS 1.0, 1.1 and 1.2 process-wide for the web-service calls made from later
			' ticks.
			System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12 Or System.Net.SecurityProtocolType.Tls11 Or System.Net.SecurityProtocolType.Tls
		Catch ex As Exception
			Me._log.Error(ex.Message & vbCrLf & ex.StackTrace)
			' Rethrowing lets the service control manager see a failed start.
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Runs one update cycle: load the site, log in each service user, report versions, then act on
	''' the operation the update service says is current.
	''' </summary>
	Private Sub timUpdateTimer_tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timUpdateTimer.Elapsed
		Me._log.Info("Update Timer Tick: " & timUpdateTimer.Interval & " Processing Task: " & _ProcessingTask)
		'if we have a request perform update
		If _ProcessingTask = False Then
			' The client is created per tick and closed or aborted in the outer Finally below.
			Dim UpdateService As New Global.LockdownUpdateService.SoftwareUpdateService.SoftwareUpdateServiceClient("WSHttpBinding_ISoftwareUpdateService")
			_ProcessingTask = True
			Try
			Dim opResp As SoftwareUpdateService.wsUpdateOperationCompleteReponse
			Dim Init As New libLockdown.DatabaseInitializer
			libLockdown.Globals.InitGlobalSettings()
			Init.InitializeForLogin()
			Dim site As libLockdown.Site
			' An empty default database name falls back to LoadSite("").
			If libLockdown.Globals.GlobalSettings.StationConfig.DefaultDatabaseName.Length < 1 Then
				site = Init.LoadSite("")
			Else
				site = Init.LoadSite(libLockdown.Globals.GlobalSettings.StationConfig.DefaultDatabaseName)
			End If
			If site IsNot Nothing Then
				Try
					Init.InitializeSite(site, libLockdown.Update.ProcessTypes.Lockdown, libLockdown.Globals.GlobalSettings.StationConfig.ServiceUserName)
					' For example "svcA,svcB" yields two names, and the whole query-and-download
					' sequence below runs once for each name that logs in.
					_Users = libLockdown.Globals.GlobalSettings.StationConfig.ServiceUserName.Split(","c)
					Dim LockdownUpdater As libLockdown.Update
					LockdownUpdater = libLockdown.Update.GetUpdater(libLockdown.Update.ProcessTypes.Lockdown)

					'Need to attempt to Login
					'UserLogin
					'setting the current user is part of the UserLogin's goodresults 
					For Each user In Me._Users
						If Init.LoginUser(site, user, "<service-user-password>") Then

							libLockdown.Globals.GlobalSettings.CurrentUser.IsServiceUser = True
							' The site code becomes the identifier for this station in all service
							' calls of this tick.
							_Identifier = CStr(libLockdown.Globals.GlobalSettings.UserOptions.EmailSiteCode(""))
							Me.UploadLockdownVersion()
							Dim CurrentOperation As SoftwareUpdateService.wsUpdateGetOperationResponse = UpdateService.GetCurrentOperation(SecurityToken, SoftwareTypes.Lockdown, _Identifier, libLockdown.WSTokenManager.GetServiceAnswerComponents(Of SoftwareUpdateService.AccessTokenAnswerComponents)(libLockdown.modMisc.GetCreds()))
							' AndAlso binds tighter than OrElse, so this is Queued OrElse
							' ((UpdateDownloading OrElse UpdateDownloaded) AndAlso _FailedAttempts
							' > 0); for example UpdateDownloaded with zero failures skips this
							' branch and reaches the ElseIf.
							If CurrentOperation.Operation = UpdateStatus.Queued OrElse (CurrentOperation.Operation = UpdateStatus.UpdateDownloading OrElse CurrentOperation.Operation = UpdateStatus.UpdateDownloaded) AndAlso _FailedAttempts > 0 Then
								Dim dlOpResp As New SoftwareUpdateService.wsUpdateResponse
								opResp = New SoftwareUpdateService.wsUpdateOperationCompleteReponse 'update
								Dim dlCRCResp As New SoftwareUpdateService.wsUpdateVerificationReponse
								Dim tentPath As String = ""
								dlOpResp = UpdateService.CheckForUpdate(SecurityToken, SoftwareTypes.Lockdown, _Identifier, FileVersion, libLockdown.WSTokenManager.GetServiceAnswerComponents(Of SoftwareUpdateService.AccessTokenAnswerComponents)(libLockdown.modMisc.GetCreds()))
								If dlOpResp.Success Then
									Dim canDownload As Boolean = False
									' An empty file array means the service has no newer package,
									' which is logged in the Else branch.
									If dlOpResp.File.Length > 0 Then
										'notify of download
										Try
											'notify of download status
											UpdateService.OperationComplete(SecurityToken, SoftwareTypes.Lockdown, _Identifier, UpdateStatus.UpdateDownloaded, libLockdown.WSTokenManager.GetServiceAnswerComponents(Of SoftwareUpdateService.AccessTokenAnswerComponents)(libLockdown.modMisc.GetCreds()))
										Catch ex As Exception
										End Try
										' Relative to the process's current directory, not the
										' executable's folder.
										tentPath = Path.Combine(Environment.CurrentDirectory, "tempUpgrade")

										Dim sdi As New DirectoryInfo(tentPath)
										If Not sdi.Exists Then
											Directory.CreateDirectory(tentPath)
										End If

										'clean up old files
										For Each fi As FileInfo In sdi.GetFiles("*", SearchOption.AllDirectories)
											Try
												fi.Delete()
											Catch ex As Exception
											End Try
										Next

										' No password is passed, so entries are read unencrypted.
										ExtractZipFile(dlOpResp.File, "", tentPath)

										Dim MD5FileName As String = Path.Combine(tentPath, "md5.txt")
										' Verification runs only when the package contains
										' md5.txt; without it every extracted file is copied
										' unchecked.
										If System.IO.File.Exists(MD5FileName) Then
											Dim md5Strings() As String = System.IO.File.ReadAllLines(MD5FileName)
											For Each MD5Line In md5Strings
												Dim Validation() As String
												' Splits on commas that have an even number of
												' double quotes after them, i.e. commas outside
												' quoted fields, so a quoted file name may contain
												' commas.
												Dim pattern As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
												Dim regex As New System.Text.RegularExpressions.Regex(pattern)
												Validation = regex.Split(MD5Line)
												' File names in md5.txt are relative to the
												' extraction folder; surrounding quotes are stripped
												' from both fields.
												Dim hashFileName As String = Path.Combine(tentPath, Validation(0).Trim(""""c))
												Dim md5string As String = Validation(1).Trim(""""c)

												' simple shortcut to get an MD5 file hash (not the whole file checksum)
												Using md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
													Dim filehash As Byte() = md5.ComputeHash(IO.File.ReadAllBytes(hashFileName))
													Dim stringHash As Byte() = StringToByteArray(md5string)
													' The byte-by-byte comparison happens only when both
													' hashes have the same length; any differing byte
													' throws, which lands in the Catch and counts as a
													' failed attempt.
													If filehash.Length = stringHash.Length Then
														For x As Integer = 0 To filehash.Length - 1
															If filehash(x) <> stringHash(x) Then
																Throw New System.Exception("Update Failed MD5 checksum.")
															End If
														Next
													End If
												End Using
											Next
										End If
										' Copies the whole extracted tree, overwriting existing
										' files but leaving out any config.ini.
										DirectoryCopy(New DirectoryInfo(tentPath), libLockdown.Globals.GlobalSettings.StationConfig.SharedUpdateFolder, True)
										' Must follow the copy because it reads the version of the
										' executable that was just placed in the shared folder.
										Me.SetFileVersion()
										dlCRCResp = UpdateService.VerifyUpdate(SecurityToken, SoftwareTypes.Lockdown, _Identifier, FileVersion, libLockdown.WSTokenManager.GetServiceAnswerComponents(Of SoftwareUpdateService.AccessTokenAnswerComponents)(libLockdown.modMisc.GetCreds()))

									Else
										_log.Info("The software update's targeted version is already in place.")
									End If
								Else
									Throw New System.Exception("Check for update web service call returned an error: " & dlOpResp.Message)
								End If
							ElseIf (CurrentOperation.Operation = UpdateStatus.UpdateDownloaded OrElse CurrentOperation.Operation = UpdateStatus.UpdateDownloading) AndAlso Not LockdownUpdater.UpdateRequired Then
								opResp = SendStatusUpdate(UpdateService, SecurityToken, SoftwareTypes.Lockdown, _Identifier, UpdateStatus.Idle)
							End If
						Else
							libLockdown.modMisc.EventLogEntry(Me.GetType, "Lockdown Login Failure for " & user, libLockdown.EventLogType.Error)
						End If
					Next
					' Runs even when no user logged in, as long as the site loaded.
					DoUpdate()
				Catch ex As Exception
					' Any exception from login, download, checksum or copy counts as one failed
					' attempt.
					_FailedAttempts += 1
					_log.Error(ex.Message & vbCrLf & ex.StackTrace)
					' LogUpdateError
					libLockdown.Globals.GlobalSettings.Station.LogUpdateError(libLockdown.Update.ProcessTypes.Lockdown, "Error getting update.  " & ex.Message)
				Finally
					'Reset the command
					Try
						' After three counted failures the service is told UpdateFailed; the
						' counter clears only if that call reports success, so otherwise it is
						' retried next tick.
						If _FailedAttempts >= 3 Then
							opResp = UpdateService.OperationComplete(SecurityToken, SoftwareTypes.Lockdown, _Identifier, UpdateStatus.UpdateFailed, libLockdown.WSTokenManager.GetServiceAnswerComponents(Of SoftwareUpdateService.AccessTokenAnswerComponents)(libLockdown.modMisc.GetCreds()))
							If opResp.Success Then
								_FailedAttempts = 0
							End If
						End If
					Catch ex As Exception
					End Try
					_ProcessingTask = False
				End Try
			Else
				_ProcessingTask = False
			End If
			Finally
				_ProcessingTask = False
				Try
					' A faulted channel is aborted because Close on a faulted WCF client throws;
					' Abort in the Catch covers a Close that fails.
					If UpdateService.State = System.ServiceModel.CommunicationState.Faulted Then
						UpdateService.Abort()
					Else
						UpdateService.Close()
					End If
				Catch ex As Exception
					UpdateService.Abort()
				End Try
			End Try
		End If
	End Sub

	''' <summary>
	''' Recursively copies a directory tree, overwriting files of the same name and skipping every
	''' file named config.ini at any level.
	''' </summary>
	Private Shared Sub DirectoryCopy(ByVal sourceDir As DirectoryInfo, ByVal destDirName As String, ByVal copySubDirs As Boolean)


		If (Not sourceDir.Exists) Then
			Throw New DirectoryNotFoundException("Source directory does not exist or could not be found: " & sourceDir.Name)
		End If

		' Subdirectories are listed before the destination is created, so a destination nested
		' inside the source is not copied into itself.
		Dim sourceDirs As DirectoryInfo() = sourceDir.GetDirectories()
		' If the destination directory doesn't exist, create it.
		If (Not Directory.Exists(destDirName)) Then
			Directory.CreateDirectory(destDirName)
		End If

		' Get the file contents of the directory to copy.
		For Each file As FileInfo In sourceDir.GetFiles().Where(Function(o) o.Name <> "config.ini")
			' Create the path to the new copy of the file.
			Dim temppath As String = Path.Combine(destDirName, file.Name)
			' Copy the file.
			file.CopyTo(temppath, True)
		Next

		' If copySubDirs is true, copy the subdirectories.
		If (copySubDirs) Then

			For Each subdir As DirectoryInfo In sourceDirs
				' Create the subdirectory.
				Dim temppath As String = Path.Combine(destDirName, subdir.Name)
				' Copy the subdirectories.
				DirectoryCopy(subdir, temppath, copySubDirs)
			Next subdir
		End If
	End Sub

	''' <summary>
	''' Reads two hex digits per byte: "0aFF" gives indices 0 and 2 and bytes 10 and 255; an
	''' odd-length string makes the last Substring throw.
	''' </summary>
	Public Shared Function StringToByteArray(ByVal hex As String) As Byte()
		Return Enumerable.Range(0, hex.Length).Where(Function(x) x Mod 2 = 0).[Select](Function(x) Convert.ToByte(hex.Substring(x, 2), 16)).ToArray()
	End Function

	''' <summary>
	''' Unpacks an in-memory zip into outFolder, recreating entry folders and refusing any entry
	''' whose resolved path leaves that folder.
	''' </summary>
	Public Sub ExtractZipFile(ByVal archiveFileIn As Byte(), ByVal password As String, ByVal outFolder As String)
		Dim zf As ICSharpCode.SharpZipLib.Zip.ZipFile = Nothing
		Try
			Dim fs As New MemoryStream(archiveFileIn)
			zf = New ICSharpCode.SharpZipLib.Zip.ZipFile(fs)
			If Not String.IsNullOrEmpty(password) Then
				zf.Password = password
			End If

			' An empty outFolder falls back to the current directory; the path is made absolute so
			' the StartsWith check compares like with like.
			Dim baseFolder As String = Path.GetFullPath(If(String.IsNullOrEmpty(outFolder), Environment.CurrentDirectory, outFolder))
			' The trailing separator stops a sibling such as "tempUpgrade2" from passing the
			' StartsWith check for "tempUpgrade".
			If Not baseFolder.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
				baseFolder &= Path.DirectorySeparatorChar
			End If

			For Each zipEntry As ICSharpCode.SharpZipLib.Zip.ZipEntry In zf
				' Directory entries are skipped; their folders are created from the file paths
				' below.
				If Not zipEntry.IsFile Then
					Continue For
				End If
				Dim entryFileName As [String] = zipEntry.Name
				' Optionally match entrynames against a selection list here to skip as desired.
				' The unpacked length is available in the zipEntry.Size property.

				Dim buffer As Byte() = New Byte(4095) {}
				' 4K is optimum
				Dim zipStream As Stream = zf.GetInputStream(zipEntry)

				' Manipulate the output filename here as desired.
				Dim fullZipToPath As String = Path.GetFullPath(Path.Combine(baseFolder, entryFileName))
				' Entry names like "..\x.dll" resolve outside baseFolder and are rejected here
				' before any file is written.
				If Not fullZipToPath.StartsWith(baseFolder, StringComparison.OrdinalIgnoreCase) Then
					Throw New System.Exception("Update package entry is outside the extraction folder: " & entryFileName)
				End If
				Dim directoryName As String = Path.GetDirectoryName(fullZipToPath)
				If directoryName.Length > 0 Then
					Directory.CreateDirectory(directoryName)
				End If

				' Unzip file in buffered chunks. This is just as fast as unpacking to a buffer the full size
				' of the file, but does not waste memory.
				' The "Using" will close the stream even if an exception occurs.
				Using streamWriter As FileStream = File.Create(fullZipToPath)
					ICSharpCode.SharpZipLib.Core.StreamUtils.Copy(zipStream, streamWriter, buffer)
				End Using
			Next
		Finally
			If zf IsNot Nothing Then
				' Setting IsStreamOwner makes Close also close the MemoryStream wrapping the
				' package bytes.
				zf.IsStreamOwner = True
				' Makes close also shut the underlying stream
				zf.Close()
				' Ensure we release resources
			End If
		End Try
	End Sub
	Private Sub SetFileVersion()
		' The version is read from the service executable inside the shared update folder, not
		' from the running process.
		Dim TargetFile As New FileInfo(Path.Combine(libLockdown.Globals.GlobalSettings.StationConfig.SharedUpdateFolder, "LockdownUpdateService\LockdownUpdateService.exe"))
		If TargetFile.Exists Then
			Dim VersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(TargetFile.FullName)
			Me.FileVersion = VersionInfo.FileVersion.ToString
		Else
			' Thrown inside the tick's Try, so a missing executable counts as a failed attempt.
			Throw New System.Exception("Configuration error. Could not find file at " & TargetFile.FullName)
		End If
	End Sub
	''' <summary>
	''' Reports a status to the update service and adjusts _FailedAttempts: success resets it to 0,
	''' failure adds 1.
	''' </summary>
	Private Function SendStatusUpdate(ByRef UpdateService As SoftwareUpdateService.SoftwareUpdateServiceClient, ByVal SecurityToken As String, ByVal Type As Int32, ByVal Identifier As String, ByVal UpdateStatus As Int32) As SoftwareUpdateService.wsUpdateOperationCompleteReponse
		Dim opResp As SoftwareUpdateService.wsUpdateOperationCompleteReponse
		opResp = UpdateService.OperationComplete(SecurityToken, Type, Identifier, UpdateStatus, libLockdown.WSTokenManager.GetServiceAnswerComponents(Of SoftwareUpdateService.AccessTokenAnswerComponents)(libLockdown.modMisc.GetCreds()))
		If opResp.Success Then
			_FailedAttempts = 0
		Else
			_FailedAttempts += 1
		End If
		Return opResp
	End Function
	''' <summary>
	''' Pushes version data to the transaction web service in three independent Try blocks, so a
	''' failure in one does not stop the others and no failure reaches the caller.
	''' </summary>
	Private Sub UploadLockdownVersion()
		Dim LockdownWebService As libLockdown.LockdownTransactionsWeb.LockdownWeb = libLockdown.Globals.GlobalSettings.GetLockdownTransactionWebService
		Try
			' The site's own upload needs the option enabled, not running under unit tests, and a
			' non-empty credit-card site code.
			If libLockdown.Globals.GlobalSettings.UserOptions.UploadLockdownVersionNumber("") AndAlso libLockdown.ServiceWrappers.UnitTesting = False AndAlso libLockdown.Globals.GlobalSettings.UserOptions.CreditCardSiteCode("") <> String.Empty Then
				Dim currentVersion As Version = System.Reflection.Assembly.GetExecutingAssembly.GetName().Version
				Dim lastVersion As Version = libLockdown.Globals.GlobalSettings.UserOptions.LastLockdownVersionNumber("")
				' Uploads only when the stored last version is older than this assembly's version;
				' the stored value is updated only after a successful response.
				If lastVersion.CompareTo(currentVersion) < 0 Then
					Try
						Dim VersionUploadResponse As libLockdown.LockdownTransactionsWeb.wsUpdateLockdownVersionResponse = LockdownWebService.UploadLockdownVersion(libLockdown.Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken(""), libLockdown.Globals.GlobalSettings.UserOptions.CreditCardSiteCode(""), currentVersion.ToString, libLockdown.WSTokenManager.GetServiceAnswerComponents(Of libLockdown.LockdownTransactionsWeb.AnswerComponents)(libLockdown.modMisc.GetCreds))
						If VersionUploadResponse.ResponseCode = libLockdown.LockdownTransactionsWeb.ResponseCodeEnum.Success Then
							libLockdown.Globals.GlobalSettings.UserOptions.LastLockdownVersionNumber("") = currentVersion
						Else
							Throw New System.Exception("ResponseCode: " & VersionUploadResponse.ResponseCode & "; " & VersionUploadResponse.Message)
						End If
					Catch ex As Exception
						'We do what we can
					End Try
					Try
						'Only top level facilities need to contact the web service (so we relay credit card voids)
						Dim fl As New libLockdown.FacilityList
						fl.DBFind(FacilityList.DBFindEnum.FilterOutAlvoZaKiosk, 0, True)
						' With more than one facility, each facility that has a site code gets its
						' own upload; the first non-success response throws and ends the loop for
						' the remaining facilities.
						If fl.Count > 1 Then
							For Each fac As libLockdown.Facility In fl
								If fac.UserOptions.CreditCardSiteCode("") <> "" Then
									Dim LockdownWebService2 As LockdownTransactionsWeb.LockdownWeb = libLockdown.Globals.GlobalSettings.GetLockdownTransactionWebService
									Dim response As LockdownTransactionsWeb.wsUpdateLockdownVersionResponse = LockdownWebService2.UploadLockdownVersion(libLockdown.Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken(""), fac.UserOptions.CreditCardSiteCode(""), currentVersion.ToString, libLockdown.WSTokenManager.GetServiceAnswerComponents(Of libLockdown.LockdownTransactionsWeb.AnswerComponents)(libLockdown.modMisc.GetCreds))
									If response.ResponseCode <> LockdownTransactionsWeb.ResponseCodeEnum.Success Then
										Throw New System.Exception("ResponseCode: " & response.ResponseCode & "; " & response.Message)
									End If
								End If
							Next
						End If
					Catch ex As Exception
						'We do what we can
					End Try
				End If
			End If
		Catch ex As Exception
			'We do what we can
		End Try

		Try
			'We need to upload all the client versions
			Dim clientsList As New List(Of libLockdown.LockdownTransactionsWeb.Client)
			Dim clientIndex As Integer = 0
			' Every station's version, name and last error are sent in one list.
			Dim sl As New StationList
			sl.DBFind(StationList.DBFindEnum.All, 0)
			For Each station As libLockdown.Station In sl
				Dim tlc As New libLockdown.LockdownTransactionsWeb.Client
				tlc.LockdownVersion = station.Version
				tlc.MachineName = station.Name
				tlc.LastError = station.LastError
				clientsList.Add(tlc)
			Next
			Dim responseClient As LockdownTransactionsWeb.wsUpdateLockdownVersionResponse = LockdownWebService.UploadClientList(libLockdown.Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken(""), _Identifier, clientsList.ToArray, libLockdown.WSTokenManager.GetServiceAnswerComponents(Of libLockdown.LockdownTransactionsWeb.AnswerComponents)(libLockdown.modMisc.GetCreds))
			' Stations' last errors are cleared only after the list was accepted, so errors are
			' resent until an upload succeeds.
			If responseClient.ResponseCode = LockdownTransactionsWeb.ResponseCodeEnum.Success Then
				For Each station As libLockdown.Station In sl
					station.ClearLastError()
				Next
			End If
		Catch ex As Exception

		End Try

		Try
			' The running process's file version is stored on this station's record; a version
			' string that Version cannot parse throws and is ignored.
			Dim lockdownVersion = New Version(Process.GetCurrentProcess.MainModule.FileVersionInfo.FileVersion)
			Dim lockdownStat = libLockdown.Globals.GlobalSettings.GetStation
			lockdownStat.Version = lockdownVersion.ToString
			lockdownStat.DBUpdate(Nothing)
		Catch ex As Exception

		End Try

	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			' Disposes designer components only on an explicit Dispose, then always lets the base
			' class release its resources.
			If disposing AndAlso (Not components Is Nothing) Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	<MTAThread()> _
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Shared Sub Main()
		Dim ServicesToRun() As System.ServiceProcess.ServiceBase

		' More than one NT Service may run within the same process. To add
		' another service to this process, change the following line to
		' create a second service object.
		ServicesToRun = New System.ServiceProcess.ServiceBase() {New LockdownUpdateService}

		' Blocks, handing control to the service control manager, which calls OnStart and OnStop.
		System.ServiceProcess.ServiceBase.Run(ServicesToRun)
	End Sub

	'Required by the Component Designer
	Private components As System.ComponentModel.IContainer

	' NOTE: The following procedure is required by the Component Designer
	' It can be modified using the Component Designer.  Do not modify it
	' using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		components = New System.ComponentModel.Container()
		Me.ServiceName = "LockdownUpdateService"
	End Sub

End Class
