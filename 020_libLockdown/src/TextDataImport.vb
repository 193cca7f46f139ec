' Imports resident records from fixed-width text lines laid out as in the table below, creating or
' updating each resident and its primary contact. For each line the base class passes in,
' ParseTextDataResidentLine slices the fields into an ImportLine. ProcessImportLine then finds the
' resident by jail ID along with its primary contact, and CompareResident decides whether anything
' differs. Active residents whose fields all match are skipped; otherwise the entity is rewritten
' and opened, updated or reopened, and then the contact is saved. BeforeImport does nothing, and
' AfterImport raises ImportComplete.
Imports System.Globalization


'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
''
''Cyrelor data format is as follows
''Booking number 	0	15
''Jail ID 	15	15
''Last Name 	30	25
''First Name 	55	15
''Middle Name 	70	15
''Location 3 	85	5
''Location 1 	90	5
''Location 2 	95	5
''DOB 	100	8	YYYYMMDD
''SSN 	108	11
''Booked Date 	119	12	YYYYMMDDHHMM
''Release Date 	131	12	YYYYMMDDHHMM
''Gender 	143	1
''Race 		144	1
''Height 1 	145	1
''Height 2 	146	1
''Weight 	147	3
''Street 	150	35
''City 		185	35
''State 	220	2
''ZIP 		222	10
''Amount 	232	8	CC
''Diabetic 	240	1

''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

Public Class TextDataImport
    Inherits TFFileFromString
    ''' <summary>
    ''' The same list is searched again for every line, and the found or new entity is taken from
    ''' it.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Holds the parsed fields of one line; BookingDate and ReleaseDate are Strings, so parsed
    ''' Dates pass through VB's implicit Date-to-String conversion.
    ''' </summary>
    Private Structure ImportLine
        Dim BookingNumber As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String
        Dim DOB As Date
        Dim Gender As String
        Dim EthnicGroup As String
        Dim JailID As String
        Dim SSN As String
        Dim Address As String
        Dim City As String
        Dim State As String
        Dim ZIP As String
        Dim BookingDate As String
        Dim ReleaseDate As String
        Dim Height1 As String
        Dim Height2 As String
        Dim Balance As Integer
        Dim Diabetic As Boolean

    End Structure
    Private _Line As ImportLine
    Public Event ImportComplete()
    ''' <summary>
    ''' Start and Length pairs in which each start equals the previous start plus its length, for
    ''' example JailIDStart 15 = 0 + 15; the last field read, ZIP, ends at 222 + 10 = 232.
    ''' </summary>
    Public Enum TextDataFields
        BookingNumberStart = 0
        BookingNumberLength = 15
        JailIDStart = 15
        JailIDLength = 15
        LastNameStart = 30
        LastNameLength = 25
        FirstNameStart = 55
        FirstNameLength = 15
        MiddleNameStart = 70
        MiddleNameLength = 15
        Location3Start = 85
        Location3Length = 5
        Location1Start = 90
        Location1Length = 5
        Location2Start = 95
        Location2Length = 5
        DOBStart = 100
        DOBLength = 8
        SSNStart = 108
        SSNLength = 11
        BookedDateStart = 119
        BookedDateLength = 12
        ReleaseDateStart = 131
        ReleaseDateLength = 12
        GenderStart = 143
        GenderLength = 1
        RaceStart = 144
        RaceLength = 1
        Height1Start = 145
        Height1Length = 1
        Height2Start = 146
        Height2Length = 1
        WeightStart = 147
        WeightLength = 3
        StreetStart = 150
        StreetLength = 35
        CityStart = 185
        CityLength = 35
        StateStart = 220
        StateLength = 2
        ZIPStart = 222
        ZIPLength = 10
        AmountStart = 232
        AmountLength = 8
        DiabeticStart = 240
        DiabeticLength = 1

    End Enum
    Public Enum CyrelorResidentFormat
        BookingNumber = 0
        JailID = 1
        LastName = 2
        FirstName = 3
        MiddleName = 4
        Location1 = 5
        Location2 = 6
        Location3 = 7
        DOB = 8
        SSN = 9
        BookingDate = 10
        BookingTime = 11
        ReleaseDate = 12
        ReleaseTime = 13
        Gender = 14
        EthnicGroup = 15
        Height1 = 16
        Height2 = 17
        Weight = 18

        EyeColor = 11
        HairColor = 12
        InmateNumber = 13
        Address = 14
        City = 15
        State = 16
        ZIP = 17
        Phone = 18

    End Enum

    ''' <summary>
    ''' Rejects a line whose jail ID is zero or blank and skips it when CompareResident reports no
    ''' change; otherwise it writes the entity and its primary contact.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim entity As FinancialEntity
        Dim contacts As New ContactList()
        Dim c As Contact
        Dim SplitName() As String
        Dim strBalance As String = ""
        Dim ParseLine As ImportLine
        Dim OpenPOSFields As Boolean
        Dim OpenPOSSecondFields As Boolean
        ParseLine = ParseTextDataResidentLine(Line, LineNumber)

        ' Val reads the leading digits, so "   0001234" gives 1234, while a blank or "0" ID gives
        ' 0 and leads to the exception below.
        If Val(ParseLine.JailID) <> 0 Then

            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParseLine.JailID.Trim())


            If _Residents.Count < 1 Then

                entity = _Residents.NewEntity()

            Else
                entity = _Residents.Item(0)
            End If
            ' The primary contact is looked up by the entity's ID; finding none means a new
            ' contact.
            contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, entity.EntityID, Contact.ContactType.Primary)
            If contacts.Count < 1 Then
                c = contacts.NewContact()
            Else
                c = contacts.Item(0)

            End If


            ' True here means every compared field already matches an active, saved resident and
            ' contact, so nothing is written.
            If CompareResident(ParseLine, entity, c) Then
                Return Nothing
            End If

            entity.ResidentIDString = ParseLine.JailID.Trim()
            entity.BookingID = ParseLine.BookingNumber.Trim()
            entity.LastName = ParseLine.LastName.Trim()
            entity.FirstName = ParseLine.FirstName.Trim()
            entity.MiddleName = ParseLine.MiddleName.Trim()
            entity.Gender = ParseLine.Gender.Trim()
            ' The SSN is stored untrimmed, while CompareResident strips hyphens and outer spaces
            ' before comparing.
            entity.SocialSecurityID = ParseLine.SSN
            entity.PrivilegeLevel = 5
            entity.Location1 = ParseLine.Location1.Trim()
            entity.Location2 = ParseLine.Location2.Trim()
            entity.Location3 = ParseLine.Location3.Trim()
            entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            entity.Birthday = ParseLine.DOB
            ' CDate turns the String form of the booking date back into a Date.
            entity.BookInDate = CDate(ParseLine.BookingDate)

            ' This mapping must stay in step with the one in CompareResident, or unchanged lines
            ' would be rewritten on every run.
            Select Case ParseLine.EthnicGroup
                Case "W"
                    entity.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                Case "B"
                    entity.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                Case Else
                    entity.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End Select
            OpenPOSFields = GlobalSettings.UserOptions.AdmitKitEnabled()
            OpenPOSSecondFields = GlobalSettings.UserOptions.SecondAdmitKitEnabled()

            If entity.IsNew Then
                ' New residents open with a zero balance, a comment stamped with the current time,
                ' and the admit kit options read just above.
                entity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "Imported " & DateNow.ToString("MM/dd/yyyy hh:mm tt"), OpenPOSFields, DateNow, DateNow, vbNullString, 0, 0, OpenPOSSecondFields)
            Else
                entity.DBUpdate()
                ' An existing resident is reopened only when inactive; active ones are only
                ' updated.
                If entity.IsActive = False Then
                    entity.ReopenEntity(OpenPOSFields, OpenPOSSecondFields)
                End If
            End If
            ' The contact is filled only after the entity has been opened or updated; it takes
            ' names from the entity and the address from the line.
            c.HomeStreet = ParseLine.Address.Trim()
            c.HomeCity = ParseLine.City.Trim()
            c.HomeState = ParseLine.State.Trim()
            c.HomeZIP = ParseLine.ZIP.Trim()
            c.FirstName = entity.FirstName.Trim()
            c.MiddleName = entity.MiddleName.Trim()
            c.LastName = entity.LastName.Trim()
            c.SurName = entity.SurName.Trim()
            c.EntityID = entity.EntityID
            c.Type = Contact.ContactType.Primary
            If c.IsNew Then
                c.DBNew()
            Else
                c.DBUpdate()
            End If
        Else
            ' A zero-valued ID aborts this line with an exception to the caller.
            Throw New Exception("Inmate number cannot be zero.")

        End If
    End Function
    Protected Overrides Function BeforeImport() As String

    End Function
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function
    ''' <summary>
    ''' Returns True only when the resident and contact are both saved, the resident is active, and
    ''' every compared field matches; the caller then skips the line. A False result always leads to
    ''' a full rewrite.
    ''' </summary>
    Private Function CompareResident(ByVal ParseLine As ImportLine, ByVal Resident As FinancialEntity, ByVal Contact As Contact) As Boolean
        CompareResident = False
        ' New or inactive records are never reported as matching, so they are always written and,
        ' if inactive, reopened.
        If Resident.IsNew = True OrElse Contact.IsNew = True OrElse Resident.IsActive = False Then
            Return CompareResident
        End If
        Dim _OKToWrite As Boolean
        ' Text fields are compared trimmed on both sides, and the SSN also drops hyphens, so
        ' "12-3" matches "123". The privilege level must already be 5, the value ProcessImportLine
        ' writes.
        If ParseLine.JailID.Trim = Resident.ResidentIDString.Trim AndAlso _
        ParseLine.FirstName.Trim = Resident.FirstName.Trim AndAlso _
        ParseLine.MiddleName.Trim = Resident.MiddleName.Trim AndAlso _
        ParseLine.LastName.Trim = Resident.LastName.Trim AndAlso _
        ParseLine.SSN.Replace("-", "").Trim = Resident.SocialSecurityID.Replace("-", "").Trim AndAlso _
        ParseLine.BookingNumber.Trim = Resident.BookingID.Trim AndAlso _
        ParseLine.Gender.Trim = Resident.Gender.Trim AndAlso _
        Resident.PrivilegeLevel = 5 AndAlso _
        Resident.Location1.Trim = ParseLine.Location1.Trim AndAlso _
        Resident.Location2.Trim = ParseLine.Location2.Trim AndAlso _
        Resident.Location3.Trim = ParseLine.Location3.Trim AndAlso _
        Resident.Birthday = ParseLine.DOB AndAlso _
        Resident.BookInDate = ParseLine.BookingDate Then

            ' The race letter must map to the same code that ProcessImportLine would assign.
            Select Case ParseLine.EthnicGroup
                Case "W"
                    If Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.White Then
                        _OKToWrite = True
                    Else
                        _OKToWrite = False
                    End If
                Case "B"
                    If Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black Then
                        _OKToWrite = True
                    Else
                        _OKToWrite = False
                    End If
                Case Else
                    If Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified Then
                        _OKToWrite = True
                    Else
                        _OKToWrite = False
                    End If
            End Select
        Else
            _OKToWrite = False
        End If

        If _OKToWrite Then
            ' Contact address fields are trimmed only on the line side, so stored values with
            ' extra spaces count as changed.
            If Contact.FirstName.Trim = ParseLine.FirstName.Trim AndAlso _
                Contact.MiddleName.Trim = ParseLine.MiddleName.Trim AndAlso _
                Contact.LastName.Trim = ParseLine.LastName.Trim AndAlso _
                Contact.HomeZIP = ParseLine.ZIP.Trim AndAlso _
            Contact.HomeCity = ParseLine.City.Trim AndAlso _
           Contact.HomeState = ParseLine.State.Trim AndAlso _
           Contact.HomeStreet = ParseLine.Address.Trim Then


                Return True
            Else
                _OKToWrite = False
            End If

        End If
        Return _OKToWrite
    End Function
    ''' <summary>
    ''' Slices each field at fixed offsets; a line shorter than 232 characters makes Substring throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Function ParseTextDataResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine

        ParseTextDataResidentLine.BookingNumber = Line.Substring(TextDataFields.BookingNumberStart, TextDataFields.BookingNumberLength)
        ParseTextDataResidentLine.JailID = Line.Substring(TextDataFields.JailIDStart, TextDataFields.JailIDLength)
        ParseTextDataResidentLine.LastName = Line.Substring(TextDataFields.LastNameStart, TextDataFields.LastNameLength)
        ParseTextDataResidentLine.FirstName = Line.Substring(TextDataFields.FirstNameStart, TextDataFields.FirstNameLength)
        ParseTextDataResidentLine.MiddleName = Line.Substring(TextDataFields.MiddleNameStart, TextDataFields.MiddleNameLength)
        ParseTextDataResidentLine.Location3 = Line.Substring(TextDataFields.Location3Start, TextDataFields.Location3Length)
        ParseTextDataResidentLine.Location1 = Line.Substring(TextDataFields.Location1Start, TextDataFields.Location1Length)
        ParseTextDataResidentLine.Location2 = Line.Substring(TextDataFields.Location2Start, TextDataFields.Location2Length)

        ' A date that cannot be parsed falls back to a fixed sentinel date instead of failing the
        ' line.
        Try
            ParseTextDataResidentLine.DOB = Date.ParseExact(Line.Substring(TextDataFields.DOBStart, TextDataFields.DOBLength), "yyyyMMdd", CultureInfo.InvariantCulture)
        Catch ex As Exception
            ParseTextDataResidentLine.DOB = New Date(1900, 1, 1)
        End Try
        ParseTextDataResidentLine.SSN = Line.Substring(TextDataFields.SSNStart, TextDataFields.SSNLength)
        Try
            ' The pattern yyyyMMddHHmm reads the 12-character booked field with 24-hour hours.
            ParseTextDataResidentLine.BookingDate = (Date.ParseExact(Line.Substring(TextDataFields.BookedDateStart, TextDataFields.BookedDateLength), "yyyyMMddHHmm", CultureInfo.InvariantCulture))
        Catch ex As Exception
            ParseTextDataResidentLine.BookingDate = (New Date(1900, 1, 1))
        End Try
        Try
            ParseTextDataResidentLine.ReleaseDate = (Date.ParseExact(Line.Substring(TextDataFields.ReleaseDateStart, TextDataFields.ReleaseDateLength), "yyyyMMddHHmm", CultureInfo.InvariantCulture))
        Catch ex As Exception
            ParseTextDataResidentLine.ReleaseDate = (New Date(1900, 1, 1))
        End Try
        ' Gender and race are single characters and are not trimmed here.
        ParseTextDataResidentLine.Gender = Line.Substring(TextDataFields.GenderStart, TextDataFields.GenderLength) 'rNSex
        ParseTextDataResidentLine.EthnicGroup = Line.Substring(TextDataFields.RaceStart, TextDataFields.RaceLength) 'rNRace
        ParseTextDataResidentLine.Height1 = Line.Substring(TextDataFields.Height1Start, TextDataFields.Height1Length)  'rNHeight1
        ParseTextDataResidentLine.Height2 = Line.Substring(TextDataFields.Height2Start, TextDataFields.Height2Length)  'rNHeight2
        ParseTextDataResidentLine.Address = Line.Substring(TextDataFields.StreetStart, TextDataFields.StreetLength)
        ParseTextDataResidentLine.City = Line.Substring(TextDataFields.CityStart, TextDataFields.CityLength)
        ParseTextDataResidentLine.State = Line.Substring(TextDataFields.StateStart, TextDataFields.StateLength)
        ParseTextDataResidentLine.ZIP = Line.Substring(TextDataFields.ZIPStart, TextDataFields.ZIPLength)
    End Function

End Class
