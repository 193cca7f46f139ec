' Encrypts and decrypts strings with DES, using the first eight characters of a caller-supplied
' key and a fixed IV shared by both methods. Ciphertext travels as Base64. Any failure returns an
' empty string instead of throwing.
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Public Class Encryption

   Public Shared Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String

      Dim byKey() As Byte
      ' This IV must match the one in Decrypt byte for byte, or decryption fails.
      Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}

      Try

         ' DES needs exactly 8 key bytes; a shorter key, or non-ASCII characters that encode to
         ' more bytes, makes CreateEncryptor throw, and the method returns an empty string.
         byKey = System.Text.Encoding.UTF8.GetBytes(Left(strEncrKey, 8))
         Dim InputByteArray() As Byte = Encoding.UTF8.GetBytes(strText)
         Dim des As New DESCryptoServiceProvider
         Dim ms As New MemoryStream()
         Dim cs As New CryptoStream(ms, des.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)
         cs.Write(InputByteArray, 0, InputByteArray.Length)
         cs.FlushFinalBlock()
         Return Convert.ToBase64String(ms.ToArray)

      Catch ex As Exception
         ' An empty result can mean either a failure or empty input text that failed to encrypt.
         Return String.Empty
      End Try

   End Function

   Public Shared Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String

      Dim byKey() As Byte
      Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
      ' strText must not be Nothing, since Length is read outside the Try; the array is replaced
      ' by the Base64 result anyway.
      Dim inputByteArray(strText.Length) As Byte

      Try
         byKey = System.Text.Encoding.UTF8.GetBytes(Left(sDecrKey, 8))
         Dim des As New DESCryptoServiceProvider
         ' Input that is not valid Base64, or a wrong key, throws here or at FlushFinalBlock.
         inputByteArray = Convert.FromBase64String(strText)
         Dim ms As New MemoryStream()
         Dim cs As New CryptoStream(ms, des.CreateDecryptor(byKey, IV), CryptoStreamMode.Write)
         cs.Write(inputByteArray, 0, inputByteArray.Length)
         cs.FlushFinalBlock()
         Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
         Return encoding.GetString(ms.ToArray)

      Catch ex As Exception
         ' Errors are swallowed, so a wrong key gives an empty string rather than an exception.
         Return String.Empty
      End Try

   End Function

End Class
