Option Strict On
Option Explicit On

''' <summary>
''' Builds six-digit phonetic codes so names that sound alike can be matched. The table is built
''' once and shared for the life of the process.
''' </summary>
Friend Module modSoundex

    '-----------------------------------------------------------------------
    '   Daitch-Mokotoff match table declarations
    '-----------------------------------------------------------------------
    Private Structure DM_Structure
        Dim DM_String As String 'What we matched
        Dim DM_Matchlen As Integer 'Our match length
        Dim DM_Start As String 'Our starting soundex if this is position 1
        Dim DM_Vowel As String 'Our vowel encoding
        Dim DM_Other As String 'Our all other encoding
    End Structure
    ''' <summary>
    ''' Keys are letter sequences. Each value is a "Start;Vowel;Other" string that FindDMMatch
    ''' splits on each match.
    ''' </summary>
    Private DM_Table As Collections.Hashtable
    Private DM_TableLoaded As Boolean
    ''' <summary>
    ''' Makes the one-time table build safe when first calls arrive on several threads.
    ''' </summary>
    Private _LockObject As New Object
    '-----------------------------------------------------------------------
    '   Encodes a name using Soundex2 (Daitch-Mokotoff Soundex)
    '-----------------------------------------------------------------------
    Public Function SoundEx(strToEncode As String) As String
        ' Empty input, or input with no letters, leaves the loop unrun and returns "000000".
        Dim intInputLen As Integer
        Dim intInputPos As Integer
        Dim strLastSingleCode As String
        Dim lDM As DM_Structure
        Dim sTemp As String
        Dim strEncodedString As String
        Dim strUpcaseInput As String
        Dim strOKChars As String
        '-----convert to uppercase and remove all non-valid chars from input first
        LoadDMTable()
        strUpcaseInput = Trim(UCase(strToEncode))
        strOKChars = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        ' Everything outside A-Z is dropped after uppercasing, so "O'Brien" and "OBRIEN" give the
        ' same code.
        strToEncode = RemoveNotChars(strUpcaseInput, strOKChars)
        '----------end edit
        intInputLen = Len(strToEncode)
        strEncodedString = ""
        strLastSingleCode = ""
        For intInputPos = 1 To intInputLen
            'the max Daitch-Mokotoff length is 6 chars, so we're done when we encode that many.
            If Len(strEncodedString) >= 6 Then
                SoundEx = Left$(strEncodedString, 6)
                Exit Function
            End If
            FindDMMatch(intInputPos, strToEncode, lDM)
            ' Every single letter A-Z is a key, so for letters-only input this never triggers.
            If lDM.DM_Matchlen = -1 Then
                MsgBox("No Match found via DM lookup", 0, "SoundEx Error")
                SoundEx = "000000"
                Exit Function
            End If
            'If this is the first position, use DM_Start
            If intInputPos = 1 Then
                ' The first position uses the Start code. A leading "A" therefore adds "0", while
                ' a later "A" adds nothing.
                AddToEncodedString(strEncodedString, strLastSingleCode, lDM.DM_Start)
            Else
                ' position > 1, if but if if first two char are "HA", "HE", "HI", "HO", "HU", or "HY", then use DM_Vowel
                If lDM.DM_Matchlen = 2 And lDM.DM_Other = "-1" And InStr("AEIOUJY", Mid$(strToEncode, intInputPos + lDM.DM_Matchlen, 1)) <> 0 Then
                    AddToEncodedString(strEncodedString, strLastSingleCode, lDM.DM_Vowel)
                Else
                    'in general, if the next char is a vowel, use DM_vowel
                    'first, check for special case H followed by a vowel...which we still encode
                    If lDM.DM_String = "H" And InStr("AEIOUJY", Mid$(strToEncode, intInputPos + lDM.DM_Matchlen, 1)) <> 0 Then
                        AddToEncodedString(strEncodedString, strLastSingleCode, lDM.DM_Vowel)
                    Else
                        ' All other possible cases, use DM_Other
                        AddToEncodedString(strEncodedString, strLastSingleCode, lDM.DM_Other)
                    End If
                End If
            End If
            'advance position past this match, remember, loop will also increment pos by 1 also
            intInputPos = intInputPos + lDM.DM_Matchlen - 1
        Next intInputPos
        'always return six chars, so pad on zeroes, and truncate to six
        sTemp = strEncodedString & "000000"
        ' For example, "LEE" gives "8" for L, nothing for either E, and is padded to "800000".
        SoundEx = Left$(sTemp, 6)
    End Function

    '-----------------------------------------------------------------------
    '   Adds strToAdd to strToAddTo
    '-----------------------------------------------------------------------
    Private Sub AddToEncodedString(ByRef strToAddTo As String, ByRef strLastCode As String, ByRef strToAdd As String)

        ' Equal codes next to each other collapse, so "LL" gives "8". A -1 still becomes the last
        ' code, so "LAL" gives "88".
        If strToAdd <> strLastCode Then

            strLastCode = strToAdd

            '   Don't return single vowels at the start of the name
            '       so no need to code it
            If strToAdd <> "-1" Then
                strToAddTo = strToAddTo & strToAdd
            End If
        Else
            'Repeated single code...skip it
        End If

    End Sub


    '-----------------------------------------------------------------------
    '   Loads module-level DM-Table
    '   called by SoundEx.  This stays block memory until the program exits
    '-----------------------------------------------------------------------
    Private Sub LoadDMTable()
        SyncLock _LockObject
            ' The flag is set only after every entry has been added, so a later call never sees a
            ' half-built table.
            If DM_TableLoaded Then
                'already loaded
            Else
                Dim strLoadParams As String
                DM_Table = New Collections.Hashtable
                'my load string consists of the soundex code followed by the three possible
                '   sounds.  Parameters are terminated by a semicolon and separated by commas
                '   Trailers of commas allowed
                '   A code of "-1" has special significance
                strLoadParams = "AI,AJ,AY;0;1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "AU;0;7;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "A;0;-1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "B;7;7;7"
                LoadDMElements(strLoadParams)
                strLoadParams = "CHS;5;54;54"
                LoadDMElements(strLoadParams)
                strLoadParams = "CH;5;5;5"
                LoadDMElements(strLoadParams)
                strLoadParams = "CK;5;5;5"
                LoadDMElements(strLoadParams)
                strLoadParams = "CZ,CS,CSZ,CZS;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "C;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "DRZ,DRS;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "DS,DSH,DSZ;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "DZ,DZH,DZS;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "D,DT;3;3;3"
                LoadDMElements(strLoadParams)
                strLoadParams = "EI,EJ,EY;0;1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "EU;1;1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "E;0;-1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "FB;7;7;7"
                LoadDMElements(strLoadParams)
                strLoadParams = "F;7;7;7"
                LoadDMElements(strLoadParams)
                strLoadParams = "G;5;5;5"
                LoadDMElements(strLoadParams)
                strLoadParams = "H;5;5;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "IA,IE,IO,IU;1;-1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "I;0;-1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "J;1;-1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "KS;5;54;54"
                LoadDMElements(strLoadParams)
                strLoadParams = "KH;5;5;5"
                LoadDMElements(strLoadParams)
                strLoadParams = "K;5;5;5"
                LoadDMElements(strLoadParams)
                strLoadParams = "L;8;8;8"
                LoadDMElements(strLoadParams)
                ' MN and NM have Start -1, so at the start of a name they add nothing. Later they
                ' add "66".
                strLoadParams = "MN;-1;66;66"
                LoadDMElements(strLoadParams)
                strLoadParams = "M;6;6;6"
                LoadDMElements(strLoadParams)
                strLoadParams = "NM;-1;66;66"
                LoadDMElements(strLoadParams)
                strLoadParams = "N;6;6;6"
                LoadDMElements(strLoadParams)
                strLoadParams = "OI,OJ,OY;0;1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "O;0;-1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "P,PF,PH;7;7;7"
                LoadDMElements(strLoadParams)
                strLoadParams = "Q;5;5;5"
                LoadDMElements(strLoadParams)
                strLoadParams = "RZ,RS;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "R;9;9;9"
                LoadDMElements(strLoadParams)
                strLoadParams = "SCHTSCH,SCHTSH,SCHTCH;2;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "SCH;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "SHTCH,SHCH,SHTSH;2;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "SHT,SCHT,SCHD;2;43;43"
                LoadDMElements(strLoadParams)
                strLoadParams = "SH;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "STCH,STSCH,SC;2;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "STRZ,STRS,STSH;2;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "ST;2;43;43"
                LoadDMElements(strLoadParams)
                strLoadParams = "SZCZ,SZCS;2;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "SZT,SHD,SZD,SD;2;43;43"
                LoadDMElements(strLoadParams)
                strLoadParams = "SZ;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "S;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "TCH,TTCH,TTSCH;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "TH;3;3;3"
                LoadDMElements(strLoadParams)
                strLoadParams = "TRZ,TRS;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "TSCH,TSH;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "TS,TTS,TTSZ,TC;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "TZ,TTZ,TZS,TSZ;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "T;3;3;3"
                LoadDMElements(strLoadParams)
                strLoadParams = "UI,UJ,UY;0;1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "U,UE;0;-1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "V;7;7;7"
                LoadDMElements(strLoadParams)
                strLoadParams = "W;7;7;7"
                LoadDMElements(strLoadParams)
                strLoadParams = "X;5;54;54"
                LoadDMElements(strLoadParams)
                strLoadParams = "Y;1;-1;-1"
                LoadDMElements(strLoadParams)
                strLoadParams = "ZDZ,ZDZH,ZHDZH;2;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "ZD,ZHD;2;43;43"
                LoadDMElements(strLoadParams)
                strLoadParams = "ZH,ZS,ZSCH,ZSH;4;4;4"
                LoadDMElements(strLoadParams)
                strLoadParams = "Z;4;4;4"
                LoadDMElements(strLoadParams)
                DM_TableLoaded = True
            End If
        End SyncLock
    End Sub


    '-----------------------------------------------------------------------
    '   Loads given DM Value(s)  from '?AAA,AAA,AAA;DM_Start;DM_Vowel;DM_Other'
    '       for each value
    '
    '                    ..into  DM_Structure (module-level DM_Table)
    '-----------------------------------------------------------------------
    Private Sub LoadDMElements(ByRef strLoadString As String)

        Dim strCurrentKey As String
        Dim strCurrentValue As String
        Dim intFoundPos As Integer
        Dim strKeys As String

        '---need to handle keys and the '-1' special meaning...
        intFoundPos = InStr(1, strLoadString, ";")
        ' A string with no semicolon shows a message and adds no keys.
        If intFoundPos = 0 Then
            MsgBox("invalid parameter to LoadDMElements: " & strLoadString)
            Exit Sub
        Else
            ' A comma is appended so the loop below also picks up the last key.
            strKeys = Left$(strLoadString, intFoundPos - 1) & ","
            strCurrentValue = Mid$(strLoadString, intFoundPos + 1)
            'strCurrentValue is DM_Start;DM_vowel;DM_Other...just the value for each key
        End If

        Do
            intFoundPos = InStr(1, strKeys, ",")
            If intFoundPos = 0 Then
                Exit Sub
            End If
            strCurrentKey = Left$(strKeys, intFoundPos - 1)
            strKeys = Mid$(strKeys, intFoundPos + 1)
            ' Every key in one group gets the same value string.
            DM_Table.Add(strCurrentKey, strCurrentValue)
        Loop


    End Sub

    '-----------------------------------------------------------------------
    '   Starts at intStartMatchPos of input 'strToTest' to determine possible match.
    '       Maximum match length is 7 chars, so start with as many as possible. Reduces
    '       by one char until a match occurs, or it's not.
    '
    '       Sets DM_Structure with any match found via call by reference
    '-----------------------------------------------------------------------
    Private Sub FindDMMatch(ByRef intStartMatchPos As Integer, ByRef strToTest As String, ByRef dmLocalDM As DM_Structure)
        Dim strTestString As String
        Dim intTestLen As Integer
        Dim strFoundString As String
        Dim intFoundPos As Integer

        ' The window is at most 7 letters and no longer than what remains. Ten letters at position
        ' 8 give 3. No key is longer than 7 letters.
        intTestLen = CInt(Min(7, Len(strToTest) - intStartMatchPos + 1))

        '   start with largest portion of string
        For intTestLen = intTestLen To 1 Step -1
            'setup a possible match
            strTestString = Mid$(strToTest, intStartMatchPos, intTestLen)

            'this is a hash table, not a string table
            If DM_Table.ContainsKey(strTestString) Then
                strFoundString = CType(DM_Table(strTestString), String)
            Else
                strFoundString = ""
            End If

            ' An empty value is treated the same as a missing key.
            If strFoundString <> "" Then
                'match found, set up the return structure
                dmLocalDM.DM_String = strTestString
                dmLocalDM.DM_Matchlen = intTestLen
                'pick apart the strFoundString
                'find next semicolon..everything before it is DM_Start
                intFoundPos = InStr(1, strFoundString, ";")
                ' Expects two semicolons in the value; every table value has them.
                dmLocalDM.DM_Start = Left$(strFoundString, intFoundPos - 1)
                strFoundString = Mid$(strFoundString, intFoundPos + 1)
                'find next semicolon..everything before it is DM_vowel
                intFoundPos = InStr(1, strFoundString, ";")
                dmLocalDM.DM_Vowel = Left$(strFoundString, intFoundPos - 1)
                strFoundString = Mid$(strFoundString, intFoundPos + 1)
                'everything else is DM_Other
                dmLocalDM.DM_Other = strFoundString
                Exit Sub

            Else

                'continue looking for a shorter match
            End If
        Next intTestLen
        '   shouldn't get here, but just in case (can't happen as all combos are loaded)
        dmLocalDM.DM_Matchlen = -1
        MsgBox("String not found in DM table." & vbCr & "String: '" & strToTest & "'" & vbCr & "at position: " & intStartMatchPos, 0, "FindDMMatch Error")
    End Sub

    '-----------------------------------------------------------------------
    '   Returns the lower of two numbers
    '-----------------------------------------------------------------------
    Public Function Min(lNumber1 As Long, lNumber2 As Long) As Long
        If lNumber1 < lNumber2 Then
            Min = lNumber1
        Else
            Min = lNumber2
        End If
    End Function
    '-----------------------------------------------------------------------
    '   Returns a string consisting only of the strOKChars from the strToCleanup
    '       Starts at intStartPosition (or 1 if not specified)
    '-----------------------------------------------------------------------
    Public Function RemoveNotChars(ByRef strToCleanUp As String, ByRef strCharsToKeep As String, Optional ByVal varStartPosition As Integer = -1) As String
        Dim lngCounter As Integer
        Dim lngStartFrom As Integer
        Dim strReturnString As String
        Dim strSingleChar As String

        '   Handle obvious return conditions
        RemoveNotChars = ""
        strReturnString = ""
        If Len(strToCleanUp) = 0 Or Len(strCharsToKeep) = 0 Then
            Exit Function
        End If

        If varStartPosition < 0 Then
            'Assume they want it all
            lngStartFrom = 1
            strReturnString = ""
        Else
            'Need to start in middle of strToCleanup
            If Not (IsNumeric(varStartPosition)) Or varStartPosition <= 0 Then
                MsgBox("StartPosition must be numeric, greater than zero", 0, "RemoveChars Error")
                Exit Function
            End If
            lngStartFrom = varStartPosition
            strReturnString = Left(strToCleanUp, varStartPosition - 1)
        End If

        For lngCounter = lngStartFrom To Len(strToCleanUp)
            strSingleChar = Mid(strToCleanUp, lngCounter, 1)
            'only keep if it's one we want to keep
            If InStr(strCharsToKeep, strSingleChar) <> 0 Then
                strReturnString = strReturnString & strSingleChar
            End If
        Next lngCounter

        RemoveNotChars = strReturnString

    End Function

End Module
