Imports System.Security.Cryptography
Imports System.Text

Public Class EncryptHash

    Private Const SaltLength As Int32 = 4

    Public Function CreateDBPassword(ByVal password As String) As Byte()
        ' Generate the unsalted password.
        Dim unsaltedPassword As Byte() = Me.CreatePasswordHash(password)

        ' Allocate memory for saltvalue byte array.
        Dim saltValue As Byte() = New Byte(SaltLength - 1) {}
        ' Create rng object.
        Dim rng As RNGCryptoServiceProvider = New RNGCryptoServiceProvider
        ' Generate random bytes.
        rng.GetBytes(saltValue)

        ' Generate the salted password.
        Return Me.CreateSaltedPassword(saltValue, unsaltedPassword)
    End Function

    Private Function CreatePasswordHash(ByVal password As String) As Byte()
        ' Create SHA1 managed object.
        Dim enc As SHA1Managed = New SHA1Managed
        Return enc.ComputeHash(Encoding.UTF8.GetBytes(password))
    End Function

    Private Function CreateSaltedPassword(ByVal saltValue As Byte(), ByVal unsaltedPassword As Byte()) As Byte()
        ' Allocate memory for salted password array.
        Dim rawSaltedPassword As Byte() = New Byte(unsaltedPassword.Length + saltValue.Length - 1) {}
        ' Copy the unsalted password into salted array.
        unsaltedPassword.CopyTo(rawSaltedPassword, 0)
        ' Copy the salt into the salted password array.
        saltValue.CopyTo(rawSaltedPassword, unsaltedPassword.Length)
        ' Create SHA1 managed object.
        Dim sha As SHA1Managed = New SHA1Managed
        ' Generate hash for salted password.
        Dim saltedPassword As Byte() = sha.ComputeHash(rawSaltedPassword)
        ' Allocate memory for actual salted password array.
        Dim rawSaltedPasswordWithSaltValue As Byte() = New Byte(saltedPassword.Length + saltValue.Length - 1) {}
        ' Copy the salted password into salted actual password array.
        saltedPassword.CopyTo(rawSaltedPasswordWithSaltValue, 0)
        ' Copy the salt into the salted actual password array.
        saltValue.CopyTo(rawSaltedPasswordWithSaltValue, saltedPassword.Length)
        ' Return the representation of the salted password.
        Return rawSaltedPasswordWithSaltValue
    End Function


    Public Function ComparePasswords(ByVal storedPassword As Byte(), ByVal suppliedPassword As String) As Boolean
        ' Allocate memory for salt value from stored password.
        Dim salt As Byte() = New Byte(SaltLength - 1) {}
        ' Get value of the stored password's salt value.
        For iLcv As Integer = 0 To SaltLength - 1
            salt(iLcv) = storedPassword(storedPassword.Length - SaltLength + iLcv)
        Next

        ' Generate hash value for supplied password.
        Dim suppliedPasswordHash As Byte() = Me.CreatePasswordHash(suppliedPassword)

        ' Generate hash value for supplied password being salted with stored password's salt value,
        ' as well as the actual hasehd value of the password.
        Dim saltedHash As Byte() = Me.CreateSaltedPassword(salt, suppliedPasswordHash)

        ' Finally, compare the salted hash of password you stored and the input password after being
        ' hashed and salted.
        Return Me.CompareByteArray(storedPassword, saltedHash)
    End Function

    Public Function CompareByteArray(ByVal arrayA As Byte(), ByVal arrayB As Byte()) As Boolean
        ' If arrayA's length is different from arrayB's, return false.
        If arrayA.Length <> arrayB.Length Then Return False

        ' Compare each byte array element, if one element is different, return false.
        For iLcv As Integer = 0 To arrayA.Length - 1
            If (Not arrayA(iLcv).Equals(arrayB(iLcv))) Then Return False
        Next

        ' Byte arrays are equal, return true.
        Return True
    End Function

End Class
