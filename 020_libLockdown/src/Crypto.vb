Imports System.Security.Cryptography

''' <summary>
''' Encryption helpers: AES (Rijndael, CBC, PKCS7) of UTF-8 text, and RSA with an XML public key.
''' </summary>
Public Class Crypto

	''' <summary>
	''' Encrypts the text with the key and IV given.
	''' </summary>
	Public Shared Function EncryptAES(ByVal PlainText As String, ByVal Key() As Byte, ByVal IV() As Byte) As Byte()
		Using Aes As New RijndaelManaged()
			Aes.Mode = CipherMode.CBC
			Aes.Padding = PaddingMode.PKCS7
			Using Encryptor As ICryptoTransform = Aes.CreateEncryptor(Key, IV)
				Dim Data() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainText)
				Return Encryptor.TransformFinalBlock(Data, 0, Data.Length)
			End Using
		End Using
	End Function

	''' <summary>
	''' Encrypts the text with the IV given and the site's own key, its Lockdown Transfer access token
	''' (hex), the secret the site shares with the receiving service.
	''' </summary>
	Public Shared Function EncryptAESwithRandomIV(ByVal PlainText As String, ByVal IV() As Byte) As Byte()
		Return EncryptAES(PlainText, HexStringToByteArray(Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken), IV)
	End Function

	''' <summary>
	''' Encrypts the text (a TripleDES key and IV) with the RSA public key given as XML; the result
	''' is Base64.
	''' </summary>
	Public Shared Function RSAEncryptTripleDESKeyIV(ByVal KeyIV As String, ByVal PublicKeyXml As String) As String
		Using Rsa As New RSACryptoServiceProvider()
			Rsa.FromXmlString(PublicKeyXml)
			Return Convert.ToBase64String(Rsa.Encrypt(System.Text.Encoding.UTF8.GetBytes(KeyIV), False))
		End Using
	End Function

End Class
