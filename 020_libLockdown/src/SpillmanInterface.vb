' Imports residents from a fixed-width roster file, one record per line, cutting each field at the
' offsets in SpillFormat. Each line is matched to a resident by resident ID string, then by
' booking number, or else becomes a new entity. Names, suffix, gender, birthday, ethnic code and
' up to four dash-separated housing parts are then overwritten, and the entity is opened, saved or
' reopened with admit kits off. BeforeImport does nothing and AfterImport only raises
' ImportComplete, so no state carries between lines beyond the reused _Residents list.
Imports System.Globalization

Public Class SpillmanInterface
    Inherits TFFileFromString

    ''' <summary>
    ''' Parsed record. Text fields keep the file's space padding and are trimmed where
    ''' ProcessImportLine uses them; ParseSpillmanResidentLine fills only some of the fields.
    ''' </summary>
    Public Structure ImportLine
        Public BookingNumber As String
        Public InmateID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public DateOfBirth As Date
        Public Race As String
        Public Gender As String
        Public Height As String
        Public Weight As String
        Public ArrestingAgency As String
        Public ArrestDate As String
        Public HousingLocation As String
    End Structure

    ''' <summary>
    ''' Zero-based start and length of each fixed-width column. Each column starts where the
    ''' previous one ends, so every record must be at least 137 characters long (HousingLocation
    ''' ends at 113 + 24), or Substring throws.
    ''' </summary>
    Public Enum SpillFormat
        BookingNumber_Start = 0
        BookingNumber_Length = 9
        InmateNumber_Start = 9
        InmateNumber_Length = 9
        FirstName_Start = 18
        FirstName_Length = 15
        MiddleName_Start = 33
        MiddleName_Length = 15
        LastName_Start = 48
        LastName_Length = 30
        SuffixName_Start = 78
        SuffixName_Length = 5
        DateOfBirth_Start = 83
        DateOfBirth_Length = 8
        Race_Start = 91
        Race_Length = 1
        Gender_start = 92
        Gender_Length = 1
        Height_Start = 93
        Height_Length = 5
        Weight_Start = 98
        Weight_Length = 3
        ArrestingAgency_Start = 101
        ArrestingAgency_Length = 4
        ArrestDate_Start = 105
        ArrestDate_Length = 8
        HousingLocation_Start = 113
        HousingLocation_Length = 24
    End Enum
    Event ImportComplete()
    ''' <summary>
    ''' Holds the lookup result for the line currently being processed.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim TargetResident As FinancialEntity
        Dim tData As ImportLine = ParseSpillmanResidentLine(Line, LineNumber)


        ' Leading zeros are stripped from the inmate ID unless non-numeric IDs are allowed; for
        ' example, "000012345" becomes "12345". The same form is used for the lookup and for the
        ' stored ID.
        If GlobalSettings.UserOptions.ResidentIDAllowNonnumeric Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, tData.InmateID.Trim)
        Else
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, tData.InmateID.TrimStart(New Char(0) {"0"}).Trim)
        End If
        ' Falls back to the booking number only when it is non-blank. When both lookups come back
        ' empty, a new entity is created, and only a new entity takes its booking number from the
        ' file.
        If _Residents.Count < 1 Then
            If tData.BookingNumber.Trim.Length > 0 Then
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, tData.BookingNumber.Trim)
            End If
            If _Residents.Count < 1 Then
                TargetResident = _Residents.NewEntity
                TargetResident.BookingID = tData.BookingNumber
            Else
                TargetResident = _Residents.Item(0)
            End If
        Else
            TargetResident = _Residents.Item(0)
        End If

        If GlobalSettings.UserOptions.ResidentIDAllowNonnumeric Then
            TargetResident.ResidentIDString = tData.InmateID.Trim
        Else
            TargetResident.ResidentIDString = tData.InmateID.TrimStart(New Char(0) {"0"}).Trim
        End If

        Dim LocBreakNdx As Object = 0
        TargetResident.LastName = tData.LastName.Trim
        TargetResident.FirstName = tData.FirstName.Trim
        TargetResident.MiddleName = tData.MiddleName.Trim
        TargetResident.SurName = tData.Suffix.Trim
        TargetResident.Gender = tData.Gender.Trim
        TargetResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        TargetResident.Birthday = tData.DateOfBirth
        ' Single-letter race codes A, B, I, L and W map to groups. U, a blank, or any other letter
        ' becomes Unspecified.
        If tData.Race.ToUpper = "A" Then
            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
        ElseIf tData.Race.ToUpper = "B" Then
            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
        ElseIf tData.Race.ToUpper = "I" Then
            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
        ElseIf tData.Race.ToUpper = "L" Then
            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
        ElseIf tData.Race.ToUpper = "U" Then
            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        ElseIf tData.Race.ToUpper = "W" Then
            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
        Else
            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If

        ' Splits HousingLocation on dashes into at most four parts, with the fourth part keeping
        ' any further dashes. "A-2-15-B" gives A, 2, 15 and B, while "A-2" sets only Location1 and
        ' Location2 and leaves Location3 and Location4 as they were. LocBreakNdx is 0 on entry, so
        ' the first test scans the whole field.
        If tData.HousingLocation.Substring(LocBreakNdx).IndexOf("-") >= 0 Then
            TargetResident.Location1 = tData.HousingLocation.Substring(0, tData.HousingLocation.IndexOf("-")).Trim
            LocBreakNdx = tData.HousingLocation.IndexOf("-")
            tData.HousingLocation = tData.HousingLocation.Substring((LocBreakNdx + 1))
            If tData.HousingLocation.IndexOf("-") >= 0 Then
                TargetResident.Location2 = tData.HousingLocation.Substring(0, tData.HousingLocation.IndexOf("-")).Trim
                LocBreakNdx = tData.HousingLocation.IndexOf("-")
                tData.HousingLocation = tData.HousingLocation.Substring((LocBreakNdx + 1))
                If tData.HousingLocation.IndexOf("-") >= 0 Then
                    TargetResident.Location3 = tData.HousingLocation.Substring(0, tData.HousingLocation.IndexOf("-")).Trim
                    LocBreakNdx = tData.HousingLocation.IndexOf("-")
                    tData.HousingLocation = tData.HousingLocation.Substring((LocBreakNdx + 1))
                    TargetResident.Location4 = tData.HousingLocation.Trim
                Else
                    TargetResident.Location3 = tData.HousingLocation.Trim
                End If
            Else
                TargetResident.Location2 = tData.HousingLocation.Trim
            End If
        Else
            TargetResident.Location1 = tData.HousingLocation.Trim
        End If
        ' New entities open with both admit-kit flags off. Existing ones are saved and then
        ' reopened if they had been closed.
        If TargetResident.IsNew Then
            TargetResident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", CBool(False), Date.Now, Date.Now, "", 0, 0, CBool(False))
        Else
            TargetResident.DBUpdate()
            If Not TargetResident.IsActive Then
                TargetResident.ReopenEntity(CBool(False), CBool(False))
            End If
        End If
    End Function

    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()

    End Function

    ''' <summary>
    ''' Cuts fields at fixed offsets without trimming. A short line makes Substring throw. A
    ''' birthday that is not eight digits in month-day-year order, as in "03171985", makes
    ''' ParseExact throw, so that line fails.
    ''' </summary>
    Private Function ParseSpillmanResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim tData As ImportLine
        tData.BookingNumber = Line.Substring(SpillFormat.BookingNumber_Start, SpillFormat.BookingNumber_Length)
        tData.InmateID = Line.Substring(SpillFormat.InmateNumber_Start, SpillFormat.InmateNumber_Length)
        tData.DateOfBirth = Date.ParseExact(Line.Substring(SpillFormat.DateOfBirth_Start, SpillFormat.DateOfBirth_Length), "MMddyyyy", CultureInfo.InvariantCulture)
        tData.FirstName = Line.Substring(SpillFormat.FirstName_Start, SpillFormat.FirstName_Length)
        tData.MiddleName = Line.Substring(SpillFormat.MiddleName_Start, SpillFormat.MiddleName_Length)
        tData.LastName = Line.Substring(SpillFormat.LastName_Start, SpillFormat.LastName_Length)
        tData.Race = Line.Substring(SpillFormat.Race_Start, SpillFormat.Race_Length)
        tData.Suffix = Line.Substring(SpillFormat.SuffixName_Start, SpillFormat.SuffixName_Length)
        tData.HousingLocation = Line.Substring(SpillFormat.HousingLocation_Start, SpillFormat.HousingLocation_Length)
        tData.Gender = Line.Substring(SpillFormat.Gender_start, SpillFormat.Gender_Length)
        Return tData
    End Function

End Class
