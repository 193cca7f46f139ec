''' <summary>
''' Turns semicolon-separated resident lines into saved resident entities and their contacts.
''' ProcessImportLine parses a line with ParseAbbeyResidentLine, then finds the resident by ID or
''' creates one. It copies names, demographics, locations, IDs and dates onto the resident, and
''' saves it as a newly opened entity or an updated one, reopening it if it is inactive. When the
''' line carries a street address, it also creates or updates the resident's primary contact and an
''' employer contact. The resident and contact lists are fields queried again for every line, and
''' AfterImport raises ImportComplete.
''' </summary>
Public Class AbbeyResidentImport
    Inherits TFFileFromString
    ''' <summary>
    ''' Holds the result of the per-line resident lookup, where index 0 is the record to update if
    ''' any matched.
    ''' </summary>
    Private _Residents As FinancialEntityList = New FinancialEntityList
    ''' <summary>
    ''' Reused for both contact lookups of a line, first the primary contact and then the employer
    ''' contact.
    ''' </summary>
    Private _Contacts As ContactList = New ContactList
    ''' <summary>
    ''' Zero-based positions of fields within a split line, used directly as array indexes by
    ''' ParseAbbeyResidentLine.
    ''' </summary>
    Public Enum TFAbbeyResidentFormat
        InternalBookingID = 0
        InmateID = 1
        FirstName = 2
        MiddleName = 3
        LastName = 4
        Suffix = 5
        Race = 6
        Sex = 7
        DateofBirth = 8
        BookinDate = 9
        Location1 = 10
        Location2 = 11
        Location3 = 12
        Location4 = 13
        StreetAddr = 14
        CityAddr = 15
        StateAddr = 16
        ZIPAddr = 17
        ReferenceID = 18
        DOCNumber = 19
        InmatePhone = 20
        EmployerName = 21
        EmployerStreet = 22
        EmployerCity = 23
        EmployerState = 24
        EmployerZIP = 25
        DLN = 26
        Classification = 27
    End Enum
    ''' <summary>
    ''' One parsed line kept as raw strings; fields past the end of a short line stay Nothing.
    ''' </summary>
    Private Structure ImportLine
        Dim InternalBookingID As String
        Dim InmateID As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim Suffix As String
        Dim Race As String
        Dim Sex As String
        Dim DateofBirth As String
        Dim BookinDate As String
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String
        Dim Location4 As String
        Dim StreetAddr As String
        Dim CityAddr As String
        Dim StateAddr As String
        Dim ZIPAddr As String
        Dim ReferenceID As String
        Dim DOCnumber As String
        Dim InmatePhone As String
        Dim EmployerName As String
        Dim EmployerStreet As String
        Dim EmployerCity As String
        Dim EmployerState As String
        Dim EmployerZIP As String
        Dim DLN As String
        Dim Classification As String
    End Structure

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim r As ImportLine
        Dim resident As FinancialEntity
        Dim id As Integer = 0

        ' Parsing throws when the line has fewer than 13 fields, because Location3 at index 12 is
        ' always read.
        r = ParseAbbeyResidentLine(Line, LineNumber)


        'Find the resident
        'Is the reference id set?
        If GlobalSettings.UserOptions.SmartInterfaceReferenceID("") Then
            ' With the option on, residents are matched on ReferenceID (index 18), otherwise on
            ' the cleaned InmateID; the same choice sets ResidentIDString below, so a later import
            ' of the same person finds this record.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, r.ReferenceID.Trim)
        Else
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, r.InmateID.Trim)
        End If
        ' No match creates a new entity, and with several matches only the first is updated.
        If _Residents.Count < 1 Then
            resident = _Residents.NewEntity
        Else
            resident = _Residents(0)
        End If
        resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        resident.FirstName = r.FirstName.Trim
        resident.LastName = r.LastName.Trim
        resident.MiddleName = r.MiddleName.Trim
        resident.SurName = r.Suffix.Trim
        ' Only a trimmed "F" gives female; a blank or any other value is stored as "M".
        If r.Sex.Trim = "F" Then resident.Gender = "F" Else resident.Gender = "M"
        If r.Race.Trim.Length > 0 Then
            ' Race codes other than W, B or H map to Unspecified, as does a blank race.
            Select Case r.Race
                Case "W"
                    resident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                Case "B"
                    resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                Case "H"
                    resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
                Case Else
                    resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End Select
        Else
            resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If
        resident.Location1 = r.Location1.Trim
        resident.Location2 = r.Location2.Trim
        resident.Location3 = r.Location3.Trim
        ' Location4 is parsed only when the line has more than 13 fields, so it can be Nothing
        ' here, unlike the first three locations.
        If r.Location4 IsNot Nothing Then resident.Location4 = r.Location4.Trim
        If GlobalSettings.UserOptions.SmartInterfaceReferenceID("") Then
            resident.ResidentIDString = r.ReferenceID.Trim
        Else
            resident.ResidentIDString = r.InmateID.Trim
        End If

        resident.BookingID = r.InternalBookingID.Trim
        ' A missing or unparseable date leaves the resident's existing booking date or birthday
        ' unchanged.
        If IsDate(r.BookinDate) Then
            resident.BookInDate = CDate(r.BookinDate)
        End If
        If IsDate(r.DateofBirth) Then resident.Birthday = CDate(r.DateofBirth)
        ' DOC number and license are copied untrimmed and are Nothing for lines of 20 fields or
        ' fewer.
        resident.DOCNumber = r.DOCnumber
        resident.DriversLicense = r.DLN
        id = 0
        ' New residents are opened as an import with the admit kit options and the current time
        ' for both dates. Existing ones are saved and, if inactive, reopened with the same kit
        ' options.
        If resident.IsNew Then
            resident.OpenEntity(GlobalSettings.Database, id, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0L, 0L, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
        Else
            resident.DBUpdate(Nothing)
            If Not resident.IsActive Then resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
        End If
        ' Contacts are written only when a street address was parsed, and only after the resident
        ' is opened or updated, because they are found and linked by resident.EntityID.
        If r.StreetAddr IsNot Nothing AndAlso r.StreetAddr.Length > 0 Then
            _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, resident.EntityID, Contact.ContactType.Primary)
            Dim c As Contact
            If _Contacts.Count > 0 Then
                c = _Contacts(0)
            Else
                c = _Contacts.NewContact
            End If
            ' The primary contact mirrors the resident's names and takes its home address and
            ' phone from the line.
            c.EntityID = resident.EntityID
            c.Type = Contact.ContactType.Primary
            c.FirstName = resident.FirstName
            c.MiddleName = resident.MiddleName
            c.LastName = resident.LastName
            c.SurName = resident.SurName
            c.HomeStreet = r.StreetAddr
            c.HomeCity = r.CityAddr
            c.HomeState = r.StateAddr
            c.HomeZIP = r.ZIPAddr
            c.HomePhone = r.InmatePhone
            If c.IsNew Then
                c.DBNew(Nothing)
            Else
                c.DBUpdate(Nothing)
            End If

            If r.StreetAddr IsNot Nothing AndAlso r.StreetAddr.Length > 0 Then
                ' The list is queried again, so c now refers to the employer contact, whose
                ' FirstName holds the employer's name.
                _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, resident.EntityID, Contact.ContactType.ResidentEmployer)
                If _Contacts.Count > 0 Then
                    c = _Contacts(0)
                Else
                    c = _Contacts.NewContact
                End If
                c.EntityID = resident.EntityID
                c.Type = Contact.ContactType.ResidentEmployer
                c.FirstName = r.EmployerName
                c.HomeStreet = r.EmployerStreet
                c.HomeCity = r.EmployerCity
                c.HomeState = r.EmployerState
                c.HomeZIP = r.EmployerZIP
                If c.IsNew Then
                    c.DBNew(Nothing)
                Else
                    c.DBUpdate(Nothing)
                End If
            End If

        End If

    End Function
    ''' <summary>
    ''' Splits on semicolons without quote handling and reads fields by fixed index, so the line's
    ''' field count decides which groups of fields get filled.
    ''' </summary>
    Private Function ParseAbbeyResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim r As ImportLine
        Dim i As String()
        i = Line.Split(";"c)
        r.InternalBookingID = i(TFAbbeyResidentFormat.InternalBookingID)
        ' Trims 'A' from both ends and then leading zeros, so "A00123" becomes "123".
        r.InmateID = i(TFAbbeyResidentFormat.InmateID).Trim("A"c).TrimStart("0"c)
        r.LastName = i(TFAbbeyResidentFormat.LastName)
        r.FirstName = i(TFAbbeyResidentFormat.FirstName)
        r.MiddleName = i(TFAbbeyResidentFormat.MiddleName)
        r.Suffix = i(TFAbbeyResidentFormat.Suffix)
        r.Race = i(TFAbbeyResidentFormat.Race)
        r.Sex = i(TFAbbeyResidentFormat.Sex)
        r.DateofBirth = i(TFAbbeyResidentFormat.DateofBirth)
        r.BookinDate = i(TFAbbeyResidentFormat.BookinDate)
        r.Location1 = i(TFAbbeyResidentFormat.Location1)
        r.Location2 = i(TFAbbeyResidentFormat.Location2)
        r.Location3 = i(TFAbbeyResidentFormat.Location3)
        ' The address group needs the line to reach index 17, ReferenceID needs index 18, and the
        ' last group reads up to index 27, so it needs 28 fields.
        If i.Length > 13 Then
            r.Location4 = i(TFAbbeyResidentFormat.Location4)
            r.StreetAddr = i(TFAbbeyResidentFormat.StreetAddr)
            r.CityAddr = i(TFAbbeyResidentFormat.CityAddr)
            r.StateAddr = i(TFAbbeyResidentFormat.StateAddr)
            r.ZIPAddr = i(TFAbbeyResidentFormat.ZIPAddr)
        End If
        If i.Length > 18 Then r.ReferenceID = i(TFAbbeyResidentFormat.ReferenceID)
        If i.Length > 19 Then
            r.InmatePhone = i(TFAbbeyResidentFormat.InmatePhone)
            r.DOCnumber = i(TFAbbeyResidentFormat.DOCNumber)
            r.DLN = i(TFAbbeyResidentFormat.DLN)
            r.Classification = i(TFAbbeyResidentFormat.Classification)
            r.EmployerName = i(TFAbbeyResidentFormat.EmployerName)
            r.EmployerCity = i(TFAbbeyResidentFormat.EmployerCity)
            r.EmployerStreet = i(TFAbbeyResidentFormat.EmployerStreet)
            r.EmployerState = i(TFAbbeyResidentFormat.EmployerState)
            r.EmployerZIP = i(TFAbbeyResidentFormat.EmployerZIP)
        End If
        Return r
    End Function

    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String

        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()


End Class
