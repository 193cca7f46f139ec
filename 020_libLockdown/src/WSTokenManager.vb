''' <summary>
''' Base of the service wrappers that authenticate with the site's Lockdown transfer access token:
''' Creds holds the site's e-mail code and the answer encrypted with that token, which the wrappers
''' send with every call (as two arguments, or as the proxy's AnswerComponents object).
''' </summary>
Public Class WSTokenManager

	Public Structure Credentials
		Public EncryptedAnswer As String
		Public EmailCode As Integer
	End Structure

	Protected Creds As Credentials

	''' <summary>
	''' Uses the access token and e-mail site code of the current user options.
	''' </summary>
	Public Sub New()
		Me.New(Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken, Globals.GlobalSettings.UserOptions.EmailSiteCode)
	End Sub

	Public Sub New(ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer)
		Creds.EmailCode = EmailSiteCode
		Creds.EncryptedAnswer = CreateEncryptedAnswer(LockdownTransferAccessToken)
	End Sub

	''' <summary>
	''' The verification answer encrypted with the access token (hex text), as the services expect it.
	''' A site has no token until one is set, and text that is no AES key in hex is none: the answer
	''' is then empty, so the credentials can still be made and the service refuses a call with them.
	''' </summary>
	Public Shared Function CreateEncryptedAnswer(ByVal AccessToken As String) As String
		If Not {32, 48, 64}.Contains(AccessToken.Length) OrElse Not AccessToken.All(AddressOf Uri.IsHexDigit) Then Return ""
		Dim Encrypted() As Byte = Crypto.EncryptAES(modMisc.CryptoComponents.VerificationString, HexStringToByteArray(AccessToken), modMisc.CryptoComponents.TokenIV)
		Return System.Text.Encoding.Unicode.GetString(Encrypted)
	End Function

	''' <summary>
	''' Copies the credentials into a proxy's generated AnswerComponents type (its EncryptedAnswer
	''' and EmailCode properties).
	''' </summary>
	Public Shared Function GetServiceAnswerComponents(Of T As New)(ByVal Creds As Credentials) As T
		Dim Answer As New T
		Dim AnswerType As Type = GetType(T)
		AnswerType.GetProperty("EncryptedAnswer").SetValue(Answer, Creds.EncryptedAnswer, Nothing)
		AnswerType.GetProperty("EmailCode").SetValue(Answer, Creds.EmailCode, Nothing)
		Return Answer
	End Function

End Class
