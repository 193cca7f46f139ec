' Updates resident records from a pipe-delimited roster file. Each line after the first is split
' into fields, and its facility code is turned into a short location name. The line is skipped if
' that name is not in the configured allow list, or if the cached resident already matches it.
' Otherwise the resident is found by offender ID or created, its name, gender, ethnic group,
' location and dates are overwritten, and it is opened, reopened or updated. BeforeImport must
' fill _LockdownResidents first, because the match check reads only that cached list.
Imports clDatabase

Public Class WVIMISImport
    Inherits TFFileFromString

    ''' <summary>
    ''' Active residents loaded once in BeforeImport and never refreshed. Only ResidentsAreEqual
    ''' reads it; the write path queries the database again. Inactive or new residents are therefore
    ''' never matched and always get written, and a resident repeated in one file is written each
    ''' time.
    ''' </summary>
    Private _LockdownResidents As New FinancialEntityList

#Region "1|970054|2342|PERSON|FIRST|P|OTHER|19970506|WHITE|NRB|HOU|NCCF|||101L||||20090123||20090214"
    ''' <summary>
    ''' One parsed roster line. Birthday and BookingDate hold 1900-01-01 when their text does not
    ''' parse.
    ''' </summary>
    Private Structure ImportLine
        Dim OffenderId As String
        Dim LastName As String
        Dim Firstname As String
        Dim MiddleName As String
        Dim Suffix As String
        Dim Birthday As Date
        Dim Gender As String
        Dim Race As String
        Dim BookingNumber As String
        Dim BookingDate As Date
        Dim Facility As String
        Dim Building As String
        Dim Section As String
        Dim Room As String
        Dim Bed As String
    End Structure

    ''' <summary>
    ''' Field positions in the pipe-split line, which differ from the structure's order. For
    ''' example, Birthday is field 8 and BookingDate is field 16, so a line needs at least 17 fields
    ''' or ParseImportLine fails on indexing.
    ''' </summary>
    Private Enum WVIMISFormat
        OffenderID = 0
        BookingNumber
        LastName
        FirstName
        MiddleName
        Suffix
        Gender
        Race
        Birthday
        Facility
        Building
        Section
        Room
        Bed
        BedAssignDate
        BedTermDate
        BookingDate
    End Enum
#End Region

    ' 'DOC Number,Last Name,First Name,Middle Name,Facility,Building,Section,Cell,Bed
    Private Enum WVIMISFormat2
        DOCNumber = 0
        LastName
        FirstName
        MiddleName
        Suffix
        Facility
        Building
        Section
        Room
        Bed
    End Enum

    Protected Overrides Function ProcessImportLine(line As String, LineNumber As Integer) As String
        If LineNumber > 1 Then
            Dim nLine As ImportLine
            Dim aFacilityAllow() As String
            Dim bAllowed As Boolean = False

            nLine = ParseImportLine(line)

            ' The setting is a comma-separated list of facility names, compared trimmed against
            ' the mapped name from GetFacilityName. An entry of "Olive" therefore admits lines
            ' whose raw code is MOCC, while codes with no mapping must be listed as they appear.
            If GlobalSettings.UserOptions.WVIMISLocation("").IndexOf(",") >= 0 Then
                aFacilityAllow = GlobalSettings.UserOptions.WVIMISLocation("").Split(CChar(","))
            Else
                ReDim aFacilityAllow(0)
                aFacilityAllow(0) = GlobalSettings.UserOptions.WVIMISLocation("")
            End If

            ' An empty setting admits every facility.
            If GlobalSettings.UserOptions.WVIMISLocation("").Length = 0 Then
                bAllowed = True
            Else
                For Each szAllowed As String In aFacilityAllow
                    If nLine.Facility.Trim = szAllowed.Trim Then
                        bAllowed = True
                    End If
                Next
            End If

            If bAllowed Then
                If ResidentsAreEqual(nLine) = False Then
                    ' Get the FinancialEntity
                    Dim Entities As New FinancialEntityList
                    Dim Entity As FinancialEntity

                    ' The lookup is by offender ID whatever the active state, so a released
                    ' resident is reused and reopened rather than duplicated. A nonzero Count
                    ' converts to True.
                    Entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, nLine.OffenderId)
                    If Entities.Count Then
                        Entity = Entities(0)
                    Else
                        Entity = Entities.NewEntity
                    End If

                    Entity.ResidentIDString = nLine.OffenderId
                    Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    Entity.FirstName = nLine.Firstname.Trim
                    Entity.LastName = nLine.LastName.Trim
                    Entity.MiddleName = nLine.MiddleName.Trim
                    ' Suffix is stored untrimmed, while the names are trimmed. ResidentsAreEqual
                    ' compares them the same way, and the two must stay in step or every line will
                    ' look changed.
                    Entity.SurName = nLine.Suffix
                    ' Any gender text other than FEMALE (trimmed, any case), including blank,
                    ' becomes M. ResidentsAreEqual applies the same rule.
                    If nLine.Gender.Trim.ToUpper = "FEMALE" Then
                        Entity.Gender = "F"
                    Else
                        Entity.Gender = "M"
                    End If
                    Entity.EthnicCode = GetEthnicCode(nLine.Race)
                    Entity.Location1 = nLine.Facility
                    Entity.Location2 = nLine.Building
                    Entity.Location3 = nLine.Section
                    Entity.Location4 = nLine.Room
                    ' An unparsed booking date overwrites BookInDate with the 1900-01-01 marker,
                    ' but an unparsed birthday leaves the stored Birthday as it was.
                    Entity.BookInDate = nLine.BookingDate
                    If nLine.Birthday <> New Date(1900, 1, 1) Then Entity.Birthday = nLine.Birthday
                    ' New entities are opened with a zero amount as an import; inactive ones are
                    ' reopened and active ones updated.
                    If Entity.IsNew Then
                        Entity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "Imported " & DateNow.ToShortDateString, False, DateNow, DateNow)
                    Else
                        If Not Entity.IsActive Then
                            Entity.ReopenEntity()
                        Else
                            Entity.DBUpdate()
                        End If
                    End If
                End If
            End If
        End If
    End Function

    Private Function ParseImportLine(line As String) As ImportLine
        Dim Splitter() As String
        Dim nLine As ImportLine

        ' Fields are not trimmed here, so spaces in building, section, room or suffix are carried
        ' into the stored values.
        Splitter = line.Split(CChar("|"))

        nLine.OffenderId = Splitter(WVIMISFormat.OffenderID)
        nLine.LastName = Splitter(WVIMISFormat.LastName)
        nLine.Firstname = Splitter(WVIMISFormat.FirstName)
        nLine.MiddleName = Splitter(WVIMISFormat.MiddleName)
        nLine.Suffix = Splitter(WVIMISFormat.Suffix)
        nLine.Gender = Splitter(WVIMISFormat.Gender)

        nLine.Facility = GetFacilityName(Splitter(WVIMISFormat.Facility))

        nLine.Building = Splitter(WVIMISFormat.Building)
        nLine.Section = Splitter(WVIMISFormat.Section)
        nLine.Room = Splitter(WVIMISFormat.Room)
        nLine.Bed = Splitter(WVIMISFormat.Bed)
        nLine.Race = Splitter(WVIMISFormat.Race)
        ' IsDate and CDate parse by the current culture. Text they reject gets the 1900-01-01
        ' marker instead of raising an error.
        If IsDate(Splitter(WVIMISFormat.Birthday)) Then
            nLine.Birthday = CDate(Splitter(WVIMISFormat.Birthday))
        Else
            nLine.Birthday = New Date(1900, 1, 1)
        End If
        If IsDate(Splitter(WVIMISFormat.BookingDate)) Then
            nLine.BookingDate = CDate(Splitter(WVIMISFormat.BookingDate))
        Else
            nLine.BookingDate = New Date(1900, 1, 1)
        End If
        nLine.BookingNumber = Splitter(WVIMISFormat.BookingNumber)
        Return nLine
    End Function

    Private Function GetEthnicCode(ByVal EthnicString As String) As FinancialEntity.EthnicGroupEnum
        ' The race text is matched trimmed and in any case; unlisted or blank text gives
        ' Unspecified.
        Select Case EthnicString.Trim.ToUpper
            Case "WHITE"
                Return FinancialEntity.EthnicGroupEnum.White
            Case "BLACK"
                Return FinancialEntity.EthnicGroupEnum.Black
            Case "HISPANIC OR LATINO"
                Return FinancialEntity.EthnicGroupEnum.Hispanic
            Case "AMERICAN INDIAN/ALASKA NATIVE"
                Return FinancialEntity.EthnicGroupEnum.Native_American
            Case "ASIAN"
                Return FinancialEntity.EthnicGroupEnum.Oriental
            Case Else
                Return FinancialEntity.EthnicGroupEnum.Unspecified
        End Select
    End Function

    ''' <summary>
    ''' Codes are matched after trimming, and unknown codes are returned untrimmed: "HCC " becomes
    ''' "Huttn", but "XYZ " stays "XYZ ".
    ''' </summary>
    Private Function GetFacilityName(ByVal Facility As String) As String
        Select Case Facility.Trim
            Case "MOCC"
                Return "Olive"
            Case "ACC"
                Return "Antny"
            Case "DCC"
                Return "Denmr"
            Case "HCC"
                Return "Huttn"
            Case "LCC"
                Return "Lakin"
            Case "MCC"
                Return "Martn"
            Case "NCC"
                Return "North"
            Case "SMCC"
                Return "SMary"
        End Select
        Return Facility
    End Function

    ''' <summary>
    ''' Returns True only when the cached active resident exists and every compared field matches,
    ''' ignoring case. Bed and booking number are not compared, so a change in only those fields
    ''' writes nothing.
    ''' </summary>
    Private Function ResidentsAreEqual(LineData As ImportLine) As Boolean
        ' OK, check against exist Resident data, to see if we need to update
        Dim Resident As FinancialEntity
        Dim AreEqual As Boolean = False

        Resident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.OffenderId)
        If Resident Is Nothing Then
            AreEqual = False
        Else
            If String.Compare(Resident.ResidentIDString, LineData.OffenderId, True) = 0 AndAlso _
                String.Compare(Resident.FirstName, LineData.Firstname.Trim, True) = 0 AndAlso _
                String.Compare(Resident.LastName, LineData.LastName.Trim, True) = 0 AndAlso _
                String.Compare(Resident.MiddleName, LineData.MiddleName.Trim, True) = 0 AndAlso _
                String.Compare(Resident.SurName, LineData.Suffix, True) = 0 AndAlso _
                String.Compare(Resident.Location1, LineData.Facility, True) = 0 AndAlso _
                String.Compare(Resident.Location2, LineData.Building, True) = 0 AndAlso _
                String.Compare(Resident.Location3, LineData.Section, True) = 0 AndAlso _
                String.Compare(Resident.Location4, LineData.Room, True) = 0 AndAlso _
                Resident.BookInDate = LineData.BookingDate AndAlso _
                Resident.Birthday = LineData.Birthday AndAlso _
                Resident.EthnicCode = GetEthnicCode(LineData.Race) Then

                ' Gender is mapped to F or M exactly as the write path does before comparing.
                If String.Compare(Resident.Gender, CStr(IIf(LineData.Gender.Trim.ToUpper = "FEMALE", "F", "M")), True) <> 0 Then
                    AreEqual = False
                Else
                    AreEqual = True
                End If
            Else
                AreEqual = False
            End If
        End If
        Return AreEqual
    End Function

    Protected Overrides Function BeforeImport() As String
        ' Only active Resident-group entities are cached, which is why inactive residents always
        ' fail the match check.
        _LockdownResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function
End Class
'WV3952
