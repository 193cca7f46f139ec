' Decides whether a newer build of the running program is available and installs it, in one of two
' modes chosen by the station config. When the station neither allows shared folders nor is a
' server, the check and the download go through the shared proxy client. Otherwise the check
' compares the version of an executable in the shared update folder. GetUpdater picks the concrete
' subclass, which supplies the update subfolder name; UpdateRequired fills RequestedVersion,
' DoUpdate fetches and unpacks the package in proxy mode, and MD5Check and CleanupOldVersions work
' on the resulting folders.
Imports System.ServiceModel
Imports System.IO.Compression
Imports System.ServiceModel.Channels
Imports System.Net.Security
Imports System.Text.RegularExpressions
Imports Globals

Public MustInherit Class Update

	<Runtime.Serialization.DataContract> Public Enum ProcessTypes
		<Runtime.Serialization.EnumMember> Unspecified
		<Runtime.Serialization.EnumMember> Lockdown
		<Runtime.Serialization.EnumMember> LockdownService
		<Runtime.Serialization.EnumMember> EmailConnector
		<Runtime.Serialization.EnumMember> PhoneConnector
		<Runtime.Serialization.EnumMember> LockdownUpdateService
		<Runtime.Serialization.EnumMember> TFBackup
	End Enum

	''' <summary>
	''' Passed to the error log and mapped to the proxy's own enum, so it should match the program
	''' being updated.
	''' </summary>
	Protected ProcessType As ProcessTypes = ProcessTypes.Unspecified
	Protected Name As String = String.Empty
	''' <summary>
	''' Filled by UpdateRequired with the newer version found, either from the file or from the
	''' proxy.
	''' </summary>
	Protected RequestedVersion As New Version
	''' <summary>
	''' Shared by every instance, so constructing any updater replaces the client that all instances
	''' use.
	''' </summary>
	Protected Shared UpdateClient As LockdownProxy.LockdownProxyServiceClient

	Protected MustOverride Function GetUpdateSubDirectory() As String

	Public Sub New()
		Dim binding As New BasicHttpBinding

		Dim UseHTTPS As Boolean = GlobalSettings.UserOptions.LockdownProxyServerUsesHttps("") = True
		If UseHTTPS = True Then
			binding.Security.Mode = BasicHttpSecurityMode.Transport
			binding.Security.Transport.ClientCredentialType = HttpClientCredentialType.None
		End If
		' Raised to about 2 GB so a whole update package can arrive in one reply.
		binding.MaxReceivedMessageSize = 2000000000L
		If UpdateClient IsNot Nothing Then
			' The old client is closed before being replaced; if closing fails, for example on a
			' faulted channel, it is aborted instead.
			Try
				UpdateClient.Close()
			Catch ex As Exception
				UpdateClient.Abort()
			End Try
		End If
		UpdateClient = New LockdownProxy.LockdownProxyServiceClient(binding, New EndpointAddress(String.Format("http{0}://{1}:{2}/proxy", If(UseHTTPS, "s", ""), GlobalSettings.UserOptions.LockdownProxyServerAddress(""), GlobalSettings.UserOptions.LockdownProxyServerPort(""))))

	End Sub

	Public Overridable Function GetCurrentVersion() As Version
		Return New Version(Process.GetCurrentProcess.MainModule.FileVersionInfo.FileVersion)
	End Function

	Private Function UpdateRequiredFileBased() As Boolean
		Dim UpdateFileExists As Boolean = False

		Dim CurrentVersion As Version = GetCurrentVersion()
		' Looks for SharedUpdateFolder\<sub>\<sub>.exe, where <sub> is the subclass's update
		' subfolder name.
		Dim UpdateFile As New IO.FileInfo(IO.Path.Combine(IO.Path.Combine(GlobalSettings.StationConfig.SharedUpdateFolder, GetUpdateSubDirectory), GetUpdateSubDirectory & ".exe"))

		If UpdateFile.Exists = True Then
			' RequestedVersion is set from the file even when that file is not newer.
			RequestedVersion = New Version(FileVersionInfo.GetVersionInfo(UpdateFile.FullName).FileVersion)
		Else
			Return UpdateFileExists
		End If

		If UpdateFile.Exists = True Then
			If RequestedVersion > CurrentVersion Then
				UpdateFileExists = True
			End If
		End If

		Return UpdateFileExists
	End Function

	Private Function UpdateRequiredProxyBased() As Boolean
		Dim CurrentVersion As String = GetCurrentVersion.ToString
		Dim requestedVersionProcessType As LockdownProxy.UpdateProcessTypes = GetProxyUpdateTypeFrom(ProcessType)

		Dim availableVersion As String

		Dim updateAvailable As Boolean
		' The proxy returns the available version string and reports through the ByRef flag
		' whether it is newer than the version sent.
		availableVersion = UpdateClient.UpdateAvailable(CurrentVersion, requestedVersionProcessType, updateAvailable)

		If updateAvailable = True Then
			Me.RequestedVersion = New Version(availableVersion)
		End If

		Return updateAvailable
	End Function

	Private Function GetProxyUpdateTypeFrom(ByVal type As ProcessTypes) As LockdownProxy.UpdateProcessTypes
		Dim proxyType As LockdownProxy.UpdateProcessTypes

		' Maps each local process type to the proxy enum member of the same name.
		Select Case type
			Case ProcessTypes.Unspecified
				proxyType = LockdownProxy.UpdateProcessTypes.Unspecified
			Case ProcessTypes.Lockdown
				proxyType = LockdownProxy.UpdateProcessTypes.Lockdown
			Case ProcessTypes.LockdownService
				proxyType = LockdownProxy.UpdateProcessTypes.LockdownService
			Case ProcessTypes.EmailConnector
				proxyType = LockdownProxy.UpdateProcessTypes.EmailConnector
			Case ProcessTypes.PhoneConnector
				proxyType = LockdownProxy.UpdateProcessTypes.PhoneConnector
			Case ProcessTypes.LockdownUpdateService
				proxyType = LockdownProxy.UpdateProcessTypes.LockdownUpdateService
			Case ProcessTypes.TFBackup
				proxyType = LockdownProxy.UpdateProcessTypes.TFBackup
		End Select

		Return proxyType
	End Function

	Public Function UpdateRequired() As Boolean
		Try
			' This condition picks proxy mode and matches the one in DoUpdate, so the check and
			' the download use the same source.
			If Not GlobalSettings.StationConfig.AllowSharedFolders AndAlso Not GlobalSettings.StationConfig.IsServer Then
				Return UpdateRequiredProxyBased()
			Else
				Return UpdateRequiredFileBased()
			End If
		Catch ex As Exception
			GlobalSettings.Station.LogUpdateError(ProcessType, "Error checking for updates.  " & ex.ToString)
			Throw
		End Try
	End Function

	Public Function CleanupOldVersions() As Boolean
		Try
			Dim Result As Boolean = False

			Dim strCurFolder As String = New IO.FileInfo(Process.GetCurrentProcess.MainModule.FileName).DirectoryName
			Dim diCurFolder As New IO.DirectoryInfo(strCurFolder)
			Dim diParent As IO.DirectoryInfo = diCurFolder.Parent

			' The pattern is not anchored, so it matches the subfolder name followed by dotted
			' version digits anywhere in a folder name; with sub App, App1.2.3 matches but App1
			' does not.
			Dim r As New Regex(GetUpdateSubDirectory & "\d+(\.\d+)+")
			For Each d As IO.DirectoryInfo In diParent.GetDirectories
				' Sibling folders are scanned, and the folder the current executable runs from is
				' always skipped.
				If d.FullName <> strCurFolder Then
					If r.IsMatch(d.Name) = True Then
						' Subfolders and files are deleted one by one, each error ignored, so a
						' locked item does not stop the rest; the final folder delete is tried
						' after that.
						For Each SubDirectory As String In IO.Directory.GetDirectories(d.FullName)
							Try
								IO.Directory.Delete(SubDirectory, True)
							Catch ex As Exception

							End Try
						Next
						For Each File As String In IO.Directory.GetFiles(d.FullName)
							Try
								IO.File.Delete(File)
							Catch ex As Exception

							End Try
						Next
						Try
							d.Delete(True)
						Catch ex As Exception

						End Try
					End If
				End If
			Next

			Return Result
		Catch ex As Exception
			GlobalSettings.Station.LogUpdateError(ProcessType, "Error removing old versions.  " & ex.ToString)
			Throw
		End Try
	End Function

	Public Overridable Sub DoUpdate()
		If Not GlobalSettings.StationConfig.AllowSharedFolders AndAlso Not GlobalSettings.StationConfig.IsServer Then
			Dim currentVersion As String = GetCurrentVersion.ToString
			Dim updateProcessType As LockdownProxy.UpdateProcessTypes = GetProxyUpdateTypeFrom(ProcessType)

			Dim directoryToPlaceUpdate As String = IO.Path.Combine(GlobalSettings.StationConfig.SharedUpdateFolder, GetUpdateSubDirectory)


			Dim updateFileSize As Int64
			Dim updateStream As IO.Stream = New IO.MemoryStream
			' The package body is written into updateStream, its size into updateFileSize, and the
			' server's file name is returned.
			Dim serverFilePath As String = UpdateClient.DownloadUpdate(currentVersion, updateProcessType, updateFileSize, updateStream)

			Dim updateFolderFullPath As String = IO.Path.GetFullPath(directoryToPlaceUpdate).TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
			' The server's file name is resolved under the update folder, and anything that lands
			' outside it, such as ..\x.zip, is rejected before any file is touched.
			serverFilePath = IO.Path.GetFullPath(IO.Path.Combine(directoryToPlaceUpdate, serverFilePath))
			If Not serverFilePath.StartsWith(updateFolderFullPath, StringComparison.OrdinalIgnoreCase) Then
				updateStream.Close()
				Throw New IO.IOException("Update file name resolves outside the update folder: " & serverFilePath)
			End If

			If IO.Directory.Exists(directoryToPlaceUpdate) = True Then
				' The old update folder is renamed to a sibling tmp and then deleted. A leftover
				' tmp is removed first because Directory.Move fails when the target exists.
				Dim tmpPath As String = IO.Path.Combine(directoryToPlaceUpdate, "..", "tmp")
				If IO.Directory.Exists(tmpPath) = True Then
					IO.Directory.Delete(tmpPath, True)
				End If
				IO.Directory.Move(directoryToPlaceUpdate, tmpPath)
				IO.Directory.Delete(tmpPath, True)
			End If
			IO.Directory.CreateDirectory(directoryToPlaceUpdate)

			Using writeStream As New IO.FileStream(serverFilePath, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.None)

				' The buffer holds 65001 bytes, but each read asks for at most 65000, and the loop
				' ends when Read returns 0.
				Dim buffer() As Byte = New Byte(65000) {}
				Dim length As Integer = 0
				length = updateStream.Read(buffer, 0, 65000)
				Do While (length > 0)
					writeStream.Write(buffer, 0, length)
					length = updateStream.Read(buffer, 0, 65000)
				Loop

				writeStream.Close()
				updateStream.Close()

			End Using
			' The package is unpacked into the same folder it was saved to, so the zip file stays
			' next to its contents.
			IO.Compression.ZipFile.ExtractToDirectory(serverFilePath, directoryToPlaceUpdate)
		End If
	End Sub

	Protected Shared Sub DirectoryCopy(ByVal sourceDir As IO.DirectoryInfo, ByVal destDirName As String, ByVal copySubDirs As Boolean, ByVal Overwrite As Boolean)

		' Subfolder names and files are copied recursively, and the destination folders are
		' created as needed.
		If sourceDir.Exists = False Then
			Throw New IO.DirectoryNotFoundException("Source directory does not exist or could not be found: " + sourceDir.Name)
		End If


		Dim dirs As IO.DirectoryInfo() = sourceDir.GetDirectories()
		If IO.Directory.Exists(destDirName) = False Then
			IO.Directory.CreateDirectory(destDirName)
		End If

		Dim files As IO.FileInfo() = sourceDir.GetFiles()
		For Each file As IO.FileInfo In files
			Dim temppath As String = IO.Path.Combine(destDirName, file.Name)
			' With Overwrite off, files that already exist are skipped instead of making CopyTo
			' throw.
			If Overwrite = True OrElse (Overwrite = False AndAlso New IO.FileInfo(temppath).Exists = False) Then
				file.CopyTo(temppath, Overwrite)
			End If
		Next file

		If copySubDirs Then
			For Each subdir As IO.DirectoryInfo In dirs
				Dim temppath As String = IO.Path.Combine(destDirName, subdir.Name)
				DirectoryCopy(subdir, temppath, copySubDirs, Overwrite)
			Next subdir
		End If

	End Sub

	Public Shared Function GetUpdater(ByVal ProcessType As Update.ProcessTypes) As Update
		Dim objUpdate As Update = Nothing

		Try
			If ProcessType = ProcessTypes.Lockdown Then
				objUpdate = New LockdownUpdate

			ElseIf ProcessType = ProcessTypes.TFBackup Then
				objUpdate = New TFBackupUpdate

			Else 'If It's a service
				' Every type other than Lockdown and TFBackup, including Unspecified, gets a
				' ServiceUpdate.
				objUpdate = New ServiceUpdate(ProcessType)


			End If
		Catch ex As Exception
			GlobalSettings.Station.LogUpdateError(ProcessType, "Error getting process information for update.  " & ex.ToString)
			Throw
		End Try

		Return objUpdate
	End Function

	Protected Sub MD5Check(ByVal FolderPath As String)
		Dim md5File As String = IO.Path.Combine(FolderPath, "md5.txt")
		' A folder without md5.txt passes without any check.
		If Not IO.File.Exists(md5File) Then
			Return
		End If

		Dim lines() As String = IO.File.ReadAllLines(md5File)
		For Each line In lines
			' Blank lines and lines of nine characters or fewer are ignored.
			If String.IsNullOrEmpty(line.Trim(New Char(0) {})) OrElse line.Length <= 9 Then
				Continue For
			End If

			Dim parts() As String
			' Line is of the format: C:\path\to\file,md5sum
			' The following splits the line at the last comma... (but not if it the file contains a comma)
			Dim expression As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
			Dim r As New Regex(expression)
			parts = r.Split(line)

			' File paths in md5.txt are joined with FolderPath, and an absolute path there
			' replaces the folder entirely.
			Dim filePath As String = IO.Path.Combine(FolderPath, parts(0).Trim(New Char() {""""c}))
			Dim expectedHash As String = parts(1).Trim(New Char() {""""c})
			Using md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
				Dim fileHash() As Byte = md5.ComputeHash(IO.File.ReadAllBytes(filePath))
				Dim expectedHashAsBytes() As Byte = StringToByteArray(expectedHash)
				' Compare the hashes
				If fileHash.Length = expectedHashAsBytes.Length Then
					For i = 0 To fileHash.Length - 1
						If fileHash(i) <> expectedHashAsBytes(i) Then
							' One differing byte stops the update with an exception.
							Throw New Exception("Update Failed MD5 checksum.")
						End If
					Next
				End If
			End Using

		Next
	End Sub

	Private Shared Function StringToByteArray(ByVal hex As String) As Byte()
		' Reads two hex characters at each even index; for example, "0aff" gives {&H0A, &HFF}.
		Return Enumerable.Range(0, hex.Length).Where(Function(x) x Mod 2 = 0).[Select](Function(x) Convert.ToByte(hex.Substring(x, 2), 16)).ToArray()
	End Function

End Class
