' Holds two separate ciphers. EncryptASCII runs an ADFGVX cipher: TrimText filters the input,
' InitSquare builds a 6x6 substitution square from one key, and EncSquare turns each character
' into a pair of letters from A, D, F, G, V, X. InitColumnar then builds a column order from a
' second key, and EncColumn transposes the pairs. Decoding undoes the same steps in reverse order.
' The Init functions fill the shared arrays Square, SquareCode and Row, which the Enc and Dec
' functions read, so each Init must run first. Encryption wraps DES from the .NET crypto library
' and returns Base64 text, or an empty string on any exception.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class EncryptASCII
    ''Constants 'Coding Square
    Private UndoTemp As String
    Private numConv(10) As Byte
    Private Plain ' As object
    Private Code(28) As String
    ''' <summary>
    ''' Cells 1 to 36 hold the square in row-major order, six cells per row.
    ''' </summary>
    Private Square(36) As String
    ''' <summary>
    ''' Maps a row or column index from 0 to 5 to its ADFGVX letter.
    ''' </summary>
    Private SquareCode(5) As String
    ''' <summary>
    ''' Row(k) is the 1-based key position that is read k-th. UBound(Row) equals the key length.
    ''' </summary>
    Private Row() As Int16
    Private PlaySquare As String


    Public Function EncodeADFGVX(ByVal PlainIn As String, ByVal KeySquare As String, ByVal KeyCol As String) As String

        PlainIn = TrimText(PlainIn, True, True, False, False)
        ' When no character passes the filter, TrimText returns Nothing. VB's = treats that as
        ' equal to "", so this check stops on it.
        If PlainIn = "" Then Exit Function

        KeySquare = TrimText(KeySquare, True, False, False, False)
        If InitSquare(KeySquare) Then Exit Function
        EncodeADFGVX = EncSquare(PlainIn)
        If EncodeADFGVX = "" Then Exit Function

        KeyCol = TrimText(KeyCol, True, False, False, False)
        ' The column key is checked only after substitution. A short column key ends the function
        ' before transposition.
        If InitColumnar(KeyCol) Then Exit Function
        EncodeADFGVX = EncColumn(EncodeADFGVX)

    End Function

    Public Function DecodeADFGVX(ByVal CodeIn As String, ByVal KeySquare As String, ByVal KeyCol As String) As String

        'Workaround to make up for enhancement in trimtext() of alphanumeric with no spaces.
        CodeIn = TrimText(CodeIn, True, False, False, False)
        If CodeIn = "" Then Exit Function

        KeyCol = TrimText(KeyCol, True, False, False, False)
        If InitColumnar(KeyCol) Then Exit Function
        ' Transposition is undone first, because it was applied last when encoding.
        DecodeADFGVX = DecColumn(CodeIn)
        If DecodeADFGVX = "" Then Exit Function

        KeySquare = TrimText(KeySquare, True, False, False, False)
        If InitSquare(KeySquare) Then Exit Function
        DecodeADFGVX = DecSquare(DecodeADFGVX)

    End Function

    Private Function InitSquare(ByRef key As String) As Int16

        Dim ltr, khar As String, lcv, n As Int16
        ' The length is checked before repeated letters are removed, so a key such as "AAA"
        ' passes.
        If Len(key) < 3 Then
            MsgBox("The Square Key is too small.", MsgBoxStyle.Critical)
            InitSquare = 1
            Exit Function
        End If

        'Strip Repeating Characters
        ltr = Microsoft.VisualBasic.Left(key, 1)
        For lcv = 2 To Len(key)
            khar = Mid(key, lcv, 1)
            If InStr(1, ltr, khar) = 0 Then ltr = ltr & khar
        Next

        'Insert Ommitted Characters of Alphabet
        For lcv = 1 To 26
            khar = Chr(lcv + 64)
            If InStr(1, ltr, khar) = 0 Then ltr = ltr & khar
        Next

        'Set up the Array
        n = 1
        For lcv = 1 To 26
            khar = Mid(ltr, lcv, 1)
            Square(n) = khar
            If Asc(khar) > 64 And Asc(khar) < 75 Then
                n = n + 1
                'A-I map to 1-9, J maps to 0
                If Asc(khar) = 74 Then
                    Square(n) = "0"
                Else
                    ' Subtracting 16 moves a letter's code to its digit, so A (65) becomes 1 (49).
                    Square(n) = Chr(Asc(khar) - 16)
                End If
            Else
                Square(n) = khar
            End If
            n = n + 1
        Next lcv

        SquareCode(0) = "A"
        SquareCode(1) = "D"
        SquareCode(2) = "F"
        SquareCode(3) = "G"
        SquareCode(4) = "V"
        SquareCode(5) = "X"

    End Function

    Private Function EncSquare(ByRef PlainIn As String) As String

        Dim n, lcv, num, rowNum, x As Int16
        num = Len(PlainIn)

        'Get Proper Cartesian Coordinates
        For n = 1 To num

            For lcv = 1 To 36
                If Mid(PlainIn, n, 1) = Square(lcv) Then 'Map char to Square
                    ' A match at cell 8 gives row 1 and column 1, so the pair is "DD". A character
                    ' found in no cell adds nothing to the output.
                    rowNum = Int((lcv - 1) / 6) ' rowNum=row:(0-5)
                    x = lcv - 1 - (rowNum * 6) ' x=col:(0-5)
                    EncSquare = EncSquare & SquareCode(rowNum) & SquareCode(x)
                End If
            Next lcv

        Next n

    End Function

    Private Function DecSquare(ByRef CodeIn As String) As String

        Dim lcv, n, n1, n2 As Int16

        n = Len(CodeIn)
        For lcv = 1 To n Step 2
            n1 = GetADFGVXcode(Mid(CodeIn, lcv, 1))
            n2 = GetADFGVXcode(Mid(CodeIn, lcv + 1, 1))
            ' This inverts EncSquare: "DD" gives 1*6+1+1, which is cell 8. On an odd length, the
            ' last letter pairs with an empty string, and that empty string reads as 0.
            DecSquare = DecSquare & Square(n1 * 6 + n2 + 1)
        Next

    End Function

    Private Function GetADFGVXcode(ByRef CharIn As String) As Int16

        Dim i As Int16

        ' Any character that is not one of the six letters also gives 0, the same as A.
        For i = 0 To 5
            If CharIn = SquareCode(i) Then
                GetADFGVXcode = i
            End If
        Next

    End Function

    Private Function TrimText(ByRef TextIn As String, ByRef Letters As Boolean, ByRef Numbers As Boolean, ByRef Spaces As Boolean, ByRef Points As Boolean)
        'OPTIONS 
        'Allow Letters A-Z, a-z: Letters=True/False
        'Allow Numbers 0-9: Numbers=True/False
        'Allow Spaces (ASCII 32): Spaces=True/False
        'Allow Points (ASCII 46): Points=True/False

        Dim i As Integer, n As Byte

        For i = 1 To Len(TextIn)
            n = Asc(UCase(Mid(TextIn, i, 1)))
            ' After upper-casing, the letter test accepts every code from 65 to 122.
            If Letters And (n > 64 And n < 123) Then
                TrimText = TrimText & Chr(n)
            ElseIf Numbers And (n > 47 And n < 58) Then
                TrimText = TrimText & Chr(n)
            ElseIf Spaces And n = 32 Then
                TrimText = TrimText & Chr(n)
            ElseIf Points And n = 46 Then
                TrimText = TrimText & Chr(n)
            End If
        Next i

    End Function

    Private Function EncodeColumnar(ByVal PlainIn As String, ByVal key As String) As String

        'Workaround to make up for enhancement in trimtext() of alphanumeric with no spaces.
        PlainIn = TrimText(PlainIn, True, False, False, False)
        If PlainIn = "" Then Exit Function

        key = TrimText(key, True, False, False, False)
        If InitColumnar(key) Then Exit Function
        EncodeColumnar = EncColumn(PlainIn)

    End Function

    Private Function DecodeColumnar(ByVal CodeIn As String, ByVal key As String) As String

        'Workaround to make up for enhancement in trimtext() of alphanumeric with no spaces.
        CodeIn = TrimText(CodeIn, True, False, False, False)
        If CodeIn = "" Then Exit Function

        key = TrimText(key, True, False, False, False)
        If InitColumnar(key) Then Exit Function
        DecodeColumnar = DecColumn(CodeIn)

    End Function

    Private Function EncodeDoubleColumnar(ByVal PlainIn As String, ByVal keyCol1 As String, ByVal keyCol2 As String) As String

        'Workaround to make up for enhancement in trimtext() of alphanumeric with no spaces.
        PlainIn = TrimText(PlainIn, True, False, False, False)
        If PlainIn = "" Then Exit Function

        keyCol1 = TrimText(keyCol1, True, False, False, False)
        If InitColumnar(keyCol1) Then Exit Function
        EncodeDoubleColumnar = EncColumn(PlainIn)

        keyCol2 = TrimText(keyCol2, True, False, False, False)
        If InitColumnar(keyCol2) Then Exit Function
        EncodeDoubleColumnar = EncColumn(EncodeDoubleColumnar)

    End Function

    Private Function DecodeDoubleColumnar(ByVal CodeIn As String, ByVal keyCol1 As String, ByVal keyCol2 As String) As String

        'Workaround to make up for enhancement in trimtext() of alphanumeric with no spaces.
        CodeIn = TrimText(CodeIn, True, False, False, False)
        If CodeIn = "" Then Exit Function

        keyCol2 = TrimText(keyCol2, True, False, False, False)
        If InitColumnar(keyCol2) Then Exit Function
        ' Key 2 is undone first, because it was applied last when encoding.
        DecodeDoubleColumnar = DecColumn(CodeIn)

        keyCol1 = TrimText(keyCol1, True, False, False, False)
        If InitColumnar(keyCol1) Then Exit Function
        DecodeDoubleColumnar = DecColumn(DecodeDoubleColumnar)

    End Function

    Private Function InitColumnar(ByVal key As String) As Int16

        Dim n1 As Int16, n, n2 As Byte, lcv, y As Integer
        n1 = Len(key)

        ' The key needs at least 5 characters. Row is sized to the key length, and index 0 goes
        ' unused.
        If n1 < 5 Then
            MsgBox("The Columnar Key is too short.", MsgBoxStyle.Critical)
            InitColumnar = 1 : Exit Function
        Else
            ReDim Row(n1)
        End If

        'Organize ASCII Key into Numbers 1-KeyLength based on ASCII Sort.
        For lcv = 1 To n1
            ' Each pass picks the smallest code that remains. The strict < keeps the leftmost of
            ' any equal characters. The chosen spot is then overwritten with Chr(255), so later
            ' passes skip it. Key is ByVal, so only the local copy changes. For ZEBRA, Row becomes
            ' 5, 3, 2, 4, 1.
            n = 255
            For y = 1 To n1
                n2 = Asc(UCase(Mid(key, y, 1)))
                If n2 < n Then n = n2 : Row(lcv) = y
            Next
            Mid(key, Row(lcv), 1) = Chr(255)
        Next

    End Function

    Private Function EncColumn(ByVal PlainIn As String) As String

        Dim x, y As Integer

        ' Reads each key column in sorted order, taking every UBound(Row)-th character. With 7
        ' characters and Row 5, 3, 2, 4, 1, the output takes positions 5, 3, 2, 7, 4, 1 and 6.
        For x = 1 To UBound(Row)
            For y = Row(x) To Len(PlainIn) Step UBound(Row)
                EncColumn = EncColumn & Mid(PlainIn, y, 1)
            Next
        Next

    End Function

    Private Function DecColumn(ByVal CodeIn As String) As String

        Dim x, y, n As Integer

        ' The spaces give Mid assignment room to write each position.
        DecColumn = Space(Len(CodeIn))
        n = 1

        ' Walks the same position sequence as EncColumn and puts the ciphertext characters back in
        ' order. Each position is visited once, so the length stays the same.
        For x = 1 To UBound(Row)
            For y = Row(x) To Len(CodeIn) Step UBound(Row)
                Mid(DecColumn, y, 1) = Mid(CodeIn, n, 1)
                n = n + 1
            Next
        Next

    End Function

End Class


Public Class Encryption

    Public Shared Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        Dim byKey() As Byte
        ' The same fixed 8-byte IV appears in Decrypt, and the two must match for text to
        ' round-trip.
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}

        Try
            ' DES needs an 8-byte key. If the first 8 characters encode to a different number of
            ' UTF-8 bytes, the provider throws and the catch returns String.Empty.
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(strEncrKey, 8))

            Dim inputByteArray() As Byte = Encoding.UTF8.GetBytes(strText)
            Dim des As New DESCryptoServiceProvider
            Dim ms As New MemoryStream
            Dim cs As New CryptoStream(ms, des.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)

            cs.Write(inputByteArray, 0, inputByteArray.Length)
            ' Writes the final padded block, so that ms holds the complete ciphertext before it is
            ' read.
            cs.FlushFinalBlock()

            Return Convert.ToBase64String(ms.ToArray)

        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    Public Shared Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String
        Dim byKey() As Byte
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Dim inputByteArray(strText.Length) As Byte

        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(sDecrKey, 8))

            Dim des As New DESCryptoServiceProvider
            ' Replaces the array allocated above. Text that is not valid Base64 throws here and
            ' yields String.Empty.
            inputByteArray = Convert.FromBase64String(strText)
            Dim ms As New MemoryStream
            Dim cs As New CryptoStream(ms, des.CreateDecryptor(byKey, IV), CryptoStreamMode.Write)

            cs.Write(inputByteArray, 0, inputByteArray.Length)
            ' A wrong key or corrupted input usually fails on padding at this point, which also
            ' ends in String.Empty.
            cs.FlushFinalBlock()

            Dim enc As System.Text.Encoding = System.Text.Encoding.UTF8
            Return enc.GetString(ms.ToArray)

        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

End Class
