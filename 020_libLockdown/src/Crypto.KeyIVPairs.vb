Imports System.Security.Cryptography

''' <summary>
''' An AES key and IV, as made by GenerateCompletelyRandomKeyIVString and read back by KeyIVFromString.
''' </summary>
Public Class AESKeyIVPair
	Public Property Key As Byte()
	Public Property IV As Byte()
End Class

Partial Public Class Crypto

	''' <summary>
	''' A new random AES-256 key and IV as text: the Base64 key, a colon, the Base64 IV.
	''' </summary>
	Public Shared Function GenerateCompletelyRandomKeyIVString() As String
		Using Aes As New RijndaelManaged()
			Aes.KeySize = 256
			Aes.GenerateKey()
			Aes.GenerateIV()
			Return Convert.ToBase64String(Aes.Key) & ":" & Convert.ToBase64String(Aes.IV)
		End Using
	End Function

	Public Shared Function KeyIVFromString(ByVal KeyIV As String) As AESKeyIVPair
		Dim Parts() As String = KeyIV.Split(":"c)
		If Parts.Length <> 2 Then Throw New ArgumentException("The key and IV text is not in the form key:IV.")
		Return New AESKeyIVPair With {.Key = Convert.FromBase64String(Parts(0)), .IV = Convert.FromBase64String(Parts(1))}
	End Function

End Class
