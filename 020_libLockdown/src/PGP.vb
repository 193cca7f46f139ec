Imports System.IO

''' <summary>
''' OpenPGP encryption of a file for a recipient whose public key is in the keyring of the PGP
''' application folder (the PGPApplicationDataFolder setting), done by the GnuPG program (gpg) the
''' site installs.
''' </summary>
Public Class PGP

	''' <summary>
	''' The gpg program: gpg.exe in the application folder when it is there, else gpg on the path.
	''' </summary>
	Private Function GpgProgram() As String
		Dim Folder As String = GlobalSettings.UserOptions.PGPApplicationDataFolder
		If Folder.Length > 0 AndAlso File.Exists(Path.Combine(Folder, "gpg.exe")) Then Return Path.Combine(Folder, "gpg.exe")
		Return "gpg"
	End Function

	''' <summary>
	''' Encrypts InputFile for the recipient key into EncryptedFile, then copies it to CopyTo (when
	''' given and different), replacing what is there.
	''' </summary>
	Public Sub Encrypt(ByVal RecipientKey As String, ByVal InputFile As String, ByVal EncryptedFile As String, ByVal CopyTo As String)
		If File.Exists(EncryptedFile) Then File.Delete(EncryptedFile)
		Dim Args As New System.Text.StringBuilder("--batch --yes --trust-model always")
		Dim Home As String = GlobalSettings.UserOptions.PGPApplicationDataFolder
		If Home.Length > 0 Then Args.Append(" --homedir """ & Home & """")
		Args.Append(" --recipient """ & RecipientKey & """ --output """ & EncryptedFile & """ --encrypt """ & InputFile & """")

		Dim Info As New ProcessStartInfo(GpgProgram(), Args.ToString)
		Info.UseShellExecute = False
		Info.CreateNoWindow = True
		Info.RedirectStandardError = True
		Using P As Process = Process.Start(Info)
			Dim Errors As String = P.StandardError.ReadToEnd()
			P.WaitForExit()
			If P.ExitCode <> 0 OrElse Not File.Exists(EncryptedFile) Then
				Throw New Exception("PGP encryption of " & InputFile & " failed: " & Errors)
			End If
		End Using

		If Not String.IsNullOrEmpty(CopyTo) AndAlso Not String.Equals(Path.GetFullPath(CopyTo), Path.GetFullPath(EncryptedFile), StringComparison.OrdinalIgnoreCase) Then
			File.Copy(EncryptedFile, CopyTo, True)
		End If
	End Sub

End Class
