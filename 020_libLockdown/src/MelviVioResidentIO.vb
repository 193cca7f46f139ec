''' <summary>
''' Synchronises the resident roster with a comma-separated booking export and releases anyone
''' missing from it. BeforeImport caches active residents and their contacts. ProcessImportLine
''' matches each line to a cached resident by inmate ID, else to a database resident by inmate or
''' booking ID, else to a new one. When CompareInformationFields returns True, it copies the fields,
''' opens, reopens or saves the account, and writes the primary contact. AfterImport reloads the
''' active residents and releases each whose ID never reached _FoundInmates, so it depends on every
''' line having been processed first.
''' </summary>
Public Class MelviVioResidentIO
    Inherits TFFileFromString

    Private _Residents As New FinancialEntityList
    Private _Contacts As New ContactList
    ''' <summary>
    ''' Inmate IDs seen in the file, added whether or not the resident changed;
    ''' CloseInactiveResidents releases every active resident missing from it.
    ''' </summary>
    Private _FoundInmates As New ArrayList

    ''' <summary>
    ''' These counters and _FoundInmates are never reset in this class, so they accumulate over the
    ''' instance's lifetime.
    ''' </summary>
    Private _UpdatedResidents As Integer = 0
    Private _ClosedResidents As Integer = 0

    ''' <summary>
    ''' Zero-based field positions after the quote-aware split; Unknown2 (19) sets the minimum of 20
    ''' fields that ParseImportLine accepts.
    ''' </summary>
    Private Enum ImportFormat
        InmateID = 0
        BookingID = 1
        Unknown1 = 2
        LastName = 3
        Suffix = 4
        FirstName = 5
        MiddleName = 6
        Birthday = 7
        Ethnicity = 8
        Gender = 9
        Location = 10
        BookInDate = 11
        BookInTime = 12
        Address1 = 13
        Address2 = 14
        AddressCity = 15
        AddressState = 16
        AddressZip = 17
        HoldReason = 18
        Unknown2 = 19
    End Enum

    ''' <summary>
    ''' Location1 to Location4 come from one dash-separated Location column, not from separate
    ''' columns.
    ''' </summary>
    Private Structure ImportLine
        Public InmateID As String
        Public BookingID As String
        Public LastName As String
        Public Suffix As String
        Public FirstName As String
        Public MiddleName As String
        Public Birthday As Date
        Public Gender As String
        Public BookinDate As Date
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public Address1 As String
        Public Address2 As String
        Public AddressCity As String
        Public AddressState As String
        Public AddressZip As String
        Public HoldReason As String
    End Structure

    Protected Overrides Function BeforeImport() As String
        ' Lines can then be matched against already active residents in memory, and primary
        ' contacts can be found without a query per line.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        _Contacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0)
    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        ' Lines whose inmate ID is blank after trimming are skipped entirely and are not counted
        ' as found.
        Dim ImportLine As ImportLine = ParseImportLine(Line)
        'Make sure line has a valid ID
        If ImportLine.InmateID.Trim.Length > 0 Then
            ' The cache is searched first; a hit skips both database queries.
            Dim Resident As FinancialEntity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, ImportLine.InmateID)
            If Resident Is Nothing Then
                ' Not in the cache: the database is searched by inmate ID, then by booking ID, and
                ' a new entity is created only when both miss.
                Dim Residents As New FinancialEntityList
                Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportLine.InmateID)
                If Residents.Count = 0 Then
                    Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ImportLine.BookingID)
                    If Residents.Count = 0 Then
                        Resident = _Residents.NewEntity
                    Else
                        Resident = Residents(0)
                    End If
                Else
                    Resident = Residents(0)
                End If
            End If

            ' Fields are copied and saved only when CompareInformationFields returns True; a False
            ' result leaves the resident untouched, but the ID is still marked as found below.
            If Resident.CompareInformationFields(ImportLine.InmateID, ImportLine.BookingID, ImportLine.FirstName, ImportLine.MiddleName, ImportLine.LastName, ImportLine.Suffix, , ImportLine.Birthday, ImportLine.BookinDate, ImportLine.Location1, ImportLine.Location2, ImportLine.Location3, ImportLine.Location4, True, , , ImportLine.HoldReason, , , ImportLine.Gender, 5) Then
                'Reassign account info
                _UpdatedResidents += 1
                Resident.ResidentIDString = ImportLine.InmateID
                Resident.BookingID = ImportLine.BookingID
                Resident.FirstName = ImportLine.FirstName
                Resident.MiddleName = ImportLine.MiddleName
                Resident.LastName = ImportLine.LastName
                Resident.SurName = ImportLine.Suffix
                Resident.Gender = ImportLine.Gender
                Resident.Location1 = ImportLine.Location1
                Resident.Location2 = ImportLine.Location2
                Resident.Location3 = ImportLine.Location3
                Resident.Location4 = ImportLine.Location4
                Resident.PrivilegeLevel = 5I
                Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                Resident.Birthday = ImportLine.Birthday
                Resident.BookInDate = ImportLine.BookinDate
                Resident.HeldForAgency = ImportLine.HoldReason

                ' True only for a newly opened resident, and used below to skip the database
                ' contact lookup.
                Dim ReadmitDebitCard As Boolean = False
                If Resident.IsNew Then
                    Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "Imported " & DateNow, GlobalSettings.UserOptions.AdmitKitEnabled, , , , , , GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                    ReadmitDebitCard = True
                ElseIf Not Resident.IsActive Then
                    Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                Else
                    Resident.DBUpdate()
                End If

                '** Update resident's primary contact
                Dim Contact As Contact = _Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, Resident.EntityID)
                ' For an existing resident missing from the in-memory list, a query by entity ID
                ' and type Primary is tried, and the first row is taken.
                If Not ReadmitDebitCard AndAlso Contact Is Nothing Then
                    'Some weird paths through code can cause there to be a primary contact in the db, but not in the contact list
                    Dim colContacts As New ContactList
                    colContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
                    If colContacts.Count > 0 Then Contact = colContacts(0)
                End If
                ' A contact is created when none was found, which always happens for a new
                ' resident.
                If Contact Is Nothing Then Contact = _Contacts.NewContact
                ' Both address lines are joined with a space, so an empty Address2 leaves a
                ' trailing space.
                Contact.HomeStreet = ImportLine.Address1 & " " & ImportLine.Address2
                Contact.HomeCity = ImportLine.AddressCity
                Contact.HomeState = ImportLine.AddressState
                Contact.HomeZIP = ImportLine.AddressZip
                Contact.FirstName = Resident.FirstName
                Contact.MiddleName = Resident.MiddleName
                Contact.LastName = Resident.LastName
                Contact.SurName = Resident.SurName
                Contact.EntityID = Resident.EntityID
                Contact.Type = Contact.ContactType.Primary
                ' DBNew inserts a newly created contact and DBUpdate saves an existing one; either
                ' way the contact's names mirror the resident's.
                If Contact.IsNew Then Contact.DBNew() Else Contact.DBUpdate()
            End If
            _FoundInmates.Add(ImportLine.InmateID)
        End If
    End Function

    Private Function ParseImportLine(Line As String) As ImportLine
        Dim Parsed() As String
        Dim p As ImportLine

        ' Splits on commas followed by an even number of double quotes, that is, commas outside
        ' quoted fields: a,"b,c",d gives three fields, and the quotes are trimmed from each field
        ' afterwards.
        Dim Regex As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim SplitLine As New System.Text.RegularExpressions.Regex(Regex)
        Parsed = SplitLine.Split(Line)

        ' Fewer than 20 fields throws out of ProcessImportLine before any resident is touched.
        If Parsed.Length <= ImportFormat.Unknown2 Then
            Throw New Exception("Line missing fields.")
        Else
            p.InmateID = Parsed(ImportFormat.InmateID).Trim(""""c)
            p.BookingID = Parsed(ImportFormat.BookingID).Trim(""""c)
            p.FirstName = Parsed(ImportFormat.FirstName).Trim(""""c)
            p.MiddleName = Parsed(ImportFormat.MiddleName).Trim(""""c)
            p.LastName = Parsed(ImportFormat.LastName).Trim(""""c)
            p.Suffix = Parsed(ImportFormat.Suffix).Trim(""""c)
            p.Gender = Parsed(ImportFormat.Gender).Trim(""""c)

            Try
                ' Birthday must be exactly dd/MM/yyyy, so 07/03/1985 is 7 March 1985; anything
                ' else becomes 1 January 1900.
                p.Birthday = Date.ParseExact(Parsed(ImportFormat.Birthday).Trim(""""c), "dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
            Catch ex As Exception
                p.Birthday = New Date(1900, 1, 1)
            End Try

            Try
                ' The book-in date and time columns are joined and parsed together; any failure
                ' falls back to DateNow.
                p.BookinDate = Date.ParseExact(Parsed(ImportFormat.BookInDate).Trim(""""c) & " " & Parsed(ImportFormat.BookInTime).Trim(""""c), "dd/MM/yyyy HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)
            Catch ex As Exception
                p.BookinDate = DateNow
            End Try

            p.Address1 = Parsed(ImportFormat.Address1).Trim(""""c)
            p.Address2 = Parsed(ImportFormat.Address2).Trim(""""c)
            p.AddressCity = Parsed(ImportFormat.AddressCity).Trim(""""c)
            p.AddressState = Parsed(ImportFormat.AddressState).Trim(""""c)
            ' ZIP+4 values keep only the first five characters, so 12345-6789 becomes 12345.
            If Parsed(ImportFormat.AddressZip).Trim(""""c).Length > 5 Then
                p.AddressZip = Parsed(ImportFormat.AddressZip).Trim(""""c).Substring(0, 5)
            Else
                p.AddressZip = Parsed(ImportFormat.AddressZip).Trim(""""c)
            End If

            Dim ImportedLocation As String = Parsed(ImportFormat.Location).Trim(""""c)
            ' Splits on dashes into up to four parts: B-2-14 gives Location1 B, Location2 2,
            ' Location3 14 and an empty Location4; parts past the fourth are dropped.
            Dim ImportedLocationParts() As String = ImportedLocation.Split("-"c)
            If ImportedLocationParts.Length > 0 Then
                p.Location1 = ImportedLocationParts(0)
            Else
                p.Location1 = String.Empty
            End If
            If ImportedLocationParts.Length > 1 Then
                p.Location2 = ImportedLocationParts(1)
            Else
                p.Location2 = String.Empty
            End If
            If ImportedLocationParts.Length > 2 Then
                p.Location3 = ImportedLocationParts(2)
            Else
                p.Location3 = String.Empty
            End If
            If ImportedLocationParts.Length > 3 Then
                p.Location4 = ImportedLocationParts(3)
            Else
                p.Location4 = String.Empty
            End If
            Try
                p.HoldReason = Parsed(ImportFormat.HoldReason).Trim(""""c)
            Catch ex As Exception
                p.HoldReason = String.Empty
            End Try
        End If
        Return p
    End Function

    Protected Overrides Function AfterImport() As String
        ' Reloading after all lines picks up residents opened or reopened during this import, so
        ' they are also checked against _FoundInmates.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        CloseInactiveResidents()
        EventLogEntry(Me.GetType, "St. Mary's Interface updated " & _UpdatedResidents.ToString & " residents and closed " & _ClosedResidents.ToString & " residents.", EventLogType.Information)
    End Function

    Private Sub CloseInactiveResidents()
        ' The match is case-sensitive string equality between ResidentIDString and the raw inmate
        ' IDs collected from the file.
        For Each Resident As FinancialEntity In _Residents
            If Not _FoundInmates.Contains(Resident.ResidentIDString) Then
                Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.AutomaticRelease, , "Automatic release by interface")
                _ClosedResidents += 1
            End If
        Next
    End Sub

End Class
