Imports System.Security.Cryptography

''' <summary>
''' The AES key and IV text that the deposit export keeps in its settings, and the encryption made
''' with it.
''' </summary>
Public Class CryptoTests

    <Fact>
    Public Sub TextEncryptedWithAStoredKeyIVDecryptsWithThatKeyAndIV()
        Dim KeyIV As AESKeyIVPair = Crypto.KeyIVFromString(Crypto.GenerateCompletelyRandomKeyIVString())
        Dim Encrypted() As Byte = Crypto.EncryptAES("12345|SMITH, JOHN|25.00", KeyIV.Key, KeyIV.IV)

        Using Aes As New RijndaelManaged With {.Mode = CipherMode.CBC, .Padding = PaddingMode.PKCS7}
            Using Decryptor As ICryptoTransform = Aes.CreateDecryptor(KeyIV.Key, KeyIV.IV)
                Assert.Equal(32, KeyIV.Key.Length)
                Assert.Equal("12345|SMITH, JOHN|25.00", System.Text.Encoding.UTF8.GetString(Decryptor.TransformFinalBlock(Encrypted, 0, Encrypted.Length)))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub KeyIVTextWithoutTheColonIsRefused()
        Assert.Throws(Of ArgumentException)(Function() Crypto.KeyIVFromString("bm90IGEga2V5"))
    End Sub

End Class
