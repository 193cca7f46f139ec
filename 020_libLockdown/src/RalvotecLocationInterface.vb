''' <summary>
''' Imports fixed-width resident records into resident financial entities. ProcessImportLine handles
''' one line at a time. It uses ParseRalvotecResidentLine to cut the line into fields at the offsets
''' in RalvotecLine, then looks up the resident by inmate ID in the shared _Residents list. It then
''' creates or updates the account and opens or reopens it. AfterImport raises ImportComplete.
''' </summary>
Public Class RalvotecLocationInterface
    Inherits TFFileFromString

    ''' <summary>
    ''' Reused for every line; each lookup runs DBFind on it and reads the result from Count and
    ''' Item(0).
    ''' </summary>
    Private _Residents As New FinancialEntityList

    ''' <summary>
    ''' Character offsets and widths of each field. The fields sit end to end, e.g. InmateID covers
    ''' 0 to 9 and State starts at 10. ReleaseDate ends at offset 100, so a line needs at least 101
    ''' characters after commas are removed, or Substring throws.
    ''' </summary>
    Public Enum RalvotecLine
        InmateID_Start = 0
        InmateID_Length = 10
        State_Start = 10
        State_Length = 2
        StateNO_Start = 12
        StateNO_Length = 6
        SEQ_Start = 18
        SEQ_Length = 2
        LastName_Start = 20
        LastName_Length = 20
        FirstName_Start = 40
        FirstName_Length = 20
        MiddleName_Start = 60
        MiddleName_Length = 10
        Birthdate_Start = 70
        Birthdate_Length = 8
        Bookin_Start = 78
        Bookin_Length = 8
        Dorm_Start = 86
        Dorm_Length = 2
        Bed_Start = 88
        Bed_Length = 3
        Race_Start = 91
        Race_Length = 1
        Gender_Start = 92
        Gender_Length = 1
        ReleaseDate_Start = 93
        ReleaseDate_Length = 8
    End Enum
    ''' <summary>
    ''' One parsed record; a date field keeps Date's default value when its source text is skipped.
    ''' </summary>
    Private Structure ImportLine
        Dim InmateID As String
        Dim State As String
        Dim StateNO As Integer
        Dim SEQ As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Birthdate As Date
        Dim BookIn As Date
        Dim Dorm As String
        Dim Bed As String
        Dim Race As String
        Dim Gender As String
        Dim ReleaseDate As Date
    End Structure

    ''' <summary>
    ''' With no match on the inmate ID, a new Resident entity is created and both its resident ID
    ''' and booking ID get that ID; otherwise the first match is used. Every other field is then
    ''' overwritten from the line, so the file's values replace what was stored.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim tcon As Contact
        Dim tcons As New ContactList
        Dim temp As String = ""
        Dim tstr() As String
        Dim tf As FinancialEntity
        Dim tilfr As ImportLine

        tilfr = ParseRalvotecResidentLine(Line, LineNumber)

        ' The key is the inmate ID with leading zeros stripped, e.g. "0000012345" is looked up as
        ' "12345".
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, tilfr.InmateID)
        If _Residents.Count < 1 Then
            tf = _Residents.NewEntity()
            tf.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            tf.ResidentIDString = tilfr.InmateID
            tf.BookingID = tilfr.InmateID
        Else
            tf = _Residents.Item(0)
        End If

        tf.FirstName = tilfr.FirstName
        tf.MiddleName = tilfr.MiddleName
        tf.LastName = tilfr.LastName
        ' StateNO went through CInt, so leading zeros are lost, e.g. "001234" is stored as "1234".
        tf.DOCNumber = CStr(tilfr.StateNO)
        tf.Location1 = tilfr.Dorm
        tf.Location2 = tilfr.Bed
        tf.Gender = tilfr.Gender
        ' Only "W" and "B" map to an ethnic group; any other code gives Unspecified, while the raw
        ' letter is still kept in Race.
        If tilfr.Race = "W" Then
            tf.EthnicCode = FinancialEntity.EthnicGroupEnum.White
        ElseIf tilfr.Race = "B" Then
            tf.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
        Else
            tf.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If
        tf.Race = tilfr.Race
        tf.Birthday = tilfr.Birthdate
        tf.BookInDate = tilfr.BookIn
        tf.ScheduledReleaseDate = tilfr.ReleaseDate
        ' A new entity is opened as an import at the current time. An existing one is saved, and
        ' an inactive one is reopened so that a returning resident is active again.
        If tf.IsNew Then
            tf.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Import, "", False, Now, Now, "", 0L, 0L, False)
        Else
            tf.DBUpdate(Nothing)
            If Not tf.IsActive Then
                tf.ReopenEntity(False, False)
            End If
        End If

    End Function

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

    ''' <summary>
    ''' Commas are stripped from the whole line before slicing, so the offsets apply to the
    ''' comma-free text. Text fields are not trimmed and keep their padding spaces.
    ''' </summary>
    Private Function ParseRalvotecResidentLine(Line As String, LineNumber As Integer) As ImportLine
        Dim myprovider As New System.Globalization.DateTimeFormatInfo
        Dim tbirthdatestr As String
        Dim tbookinstr As String
        Dim treleasedatestr As String

        myprovider.ShortDatePattern = "yyyyMMdd"

        Line = Line.Replace(",", "")

        ParseRalvotecResidentLine.InmateID = Line.Substring(RalvotecLine.InmateID_Start, RalvotecLine.InmateID_Length).TrimStart("0"c)
        ParseRalvotecResidentLine.FirstName = Line.Substring(RalvotecLine.FirstName_Start, RalvotecLine.FirstName_Length)
        ParseRalvotecResidentLine.MiddleName = Line.Substring(RalvotecLine.MiddleName_Start, RalvotecLine.MiddleName_Length)
        ParseRalvotecResidentLine.LastName = Line.Substring(RalvotecLine.LastName_Start, RalvotecLine.LastName_Length)
        ParseRalvotecResidentLine.SEQ = Line.Substring(RalvotecLine.SEQ_Start, RalvotecLine.SEQ_Length)
        ParseRalvotecResidentLine.State = Line.Substring(RalvotecLine.State_Start, RalvotecLine.State_Length)
        ' CInt throws if these six characters are not numeric.
        ParseRalvotecResidentLine.StateNO = CInt(Line.Substring(RalvotecLine.StateNO_Start, RalvotecLine.StateNO_Length))
        ParseRalvotecResidentLine.Dorm = Line.Substring(RalvotecLine.Dorm_Start, RalvotecLine.Dorm_Length)
        ParseRalvotecResidentLine.Bed = Line.Substring(RalvotecLine.Bed_Start, RalvotecLine.Bed_Length)
        ParseRalvotecResidentLine.Race = Line.Substring(RalvotecLine.Race_Start, RalvotecLine.Race_Length)
        ParseRalvotecResidentLine.Gender = Line.Substring(RalvotecLine.Gender_Start, RalvotecLine.Gender_Length)

        tbirthdatestr = Line.Substring(RalvotecLine.Birthdate_Start, RalvotecLine.Birthdate_Length)
        tbookinstr = Line.Substring(RalvotecLine.Bookin_Start, RalvotecLine.Bookin_Length)
        treleasedatestr = Line.Substring(RalvotecLine.ReleaseDate_Start, RalvotecLine.ReleaseDate_Length)

        ' An all-zero date is skipped and the field keeps Date's default value, which is then
        ' written to the account. A blank release date is also skipped. A blank birth or book-in
        ' date, or any malformed date, makes ParseExact throw.
        If (tbirthdatestr.Length > 0) AndAlso (tbirthdatestr <> "00000000") Then
            ParseRalvotecResidentLine.Birthdate = Date.ParseExact(tbirthdatestr, "yyyyMMdd", myprovider)
        End If

        If (tbookinstr.Length > 0) AndAlso (tbookinstr <> "00000000") Then
            ParseRalvotecResidentLine.BookIn = Date.ParseExact(tbookinstr, "yyyyMMdd", myprovider)
        End If

        If (treleasedatestr.Trim().Length > 0) AndAlso (treleasedatestr <> "00000000") Then
            ParseRalvotecResidentLine.ReleaseDate = Date.ParseExact(treleasedatestr, "yyyyMMdd", myprovider)
        End If

    End Function

End Class
