' Imports pipe-delimited resident records into the financial system and then closes active
' residents who were missing from the file. ProcessImportLine runs once per line; it parses the
' line into an ImportLine, finds the matching resident and primary contact, and writes both only
' when AreResidentsEqual reports a difference. Every resident ID seen during the run goes into
' _FoundResidentIDs, whether it was updated or already matched. AfterImport then uses that list in
' CloseInmates, so the close pass depends on every line having been processed first.
Imports CDBNETCL

Public Class ElreNixResidentImport
    Inherits TFFileFromString

    ''' <summary>
    ''' Shared between the per-line lookup and CloseInmates; each DBFind call replaces its contents.
    ''' </summary>
    Private _Residents As FinancialEntityList = New FinancialEntityList
    ''' <summary>
    ''' Resident ID strings seen in this run, filled by both ProcessImportLine and
    ''' AreResidentsEqual, and read by CloseInmates to decide who stays open.
    ''' </summary>
    Private _FoundResidentIDs As ArrayList = New ArrayList
    Private _ResidentsUpdated As Integer = 0
    Private _Line As ImportLine

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim ErrMsg As String
        Dim Resident As FinancialEntity
        Dim ResContacts As ContactList = New ContactList
        Dim ResContact As Contact
        Dim MapFields As String()
        Dim ParseLine As ImportLine
        Dim LastMsg As String = ""

        ' Lines without a pipe, such as blank lines, are skipped. A parsed line needs at least 16
        ' fields, because the highest position in NORRARIXResidentFormat is 15.
        If Line.Split("|"c).Length > 1 Then
            ParseLine = ParseCyrelorResidentLine(Line, LineNumber)
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParseLine.PeopleID.Trim)
            If _Residents.Count < 1 Then
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParseLine.PeopleID.Trim)
                If _Residents.Count < 1 Then
                    ' No resident has this ID string, so a new unsaved entity is built and later
                    ' opened through OpenEntity.
                    Resident = _Residents.NewEntity
                    Resident.PrivilegeLevel = 5
                Else
                    Resident = _Residents.Item(0)
                End If
            Else
                Resident = _Residents.Item(0)
            End If

            ' Only the primary contact is used. If the resident has none, a new contact is created
            ' and saved further down with DBNew.
            ResContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
            If ResContacts.Count < 1 Then
                ResContact = ResContacts.NewContact
            Else
                ResContact = ResContacts.Item(0)
            End If
            Dim Update As Object
            Update = AreResidentsEqual(ParseLine, Resident, ResContact)
            ' False means the file differs from the stored resident or contact, or the resident is
            ' new or inactive. Those are the only cases where anything is written.
            If Update = False Then
                Resident.ResidentIDString = ParseLine.PeopleID.Trim
                Resident.BookingID = ParseLine.BookingNumber.Trim
                Resident.LastName = ParseLine.LastName.Trim
                Resident.FirstName = ParseLine.FirstName.Trim
                Resident.MiddleName = ParseLine.MiddleName.Trim
                Resident.Gender = ParseLine.Gender.Trim
                Resident.Location1 = ParseLine.Location1.Trim
                Resident.Location2 = ParseLine.Location2.Trim
                Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
                ' A blank agency in the file never clears an agency already stored, which matches
                ' the blank-agency rule in AreResidentsEqual.
                If ParseLine.ArrestingAgency.Trim.Length > 0 Then Resident.HeldForAgency = ParseLine.ArrestingAgency
                ' A date that failed to parse stays at Date.MinValue and is filtered out here. The
                ' phone password is set only while it is still 0, to the birth year, so a birth
                ' year of 1985 gives 1985, and later imports never change it.
                If IsDate(ParseLine.DateofBirth) AndAlso ParseLine.DateofBirth <> Date.MinValue AndAlso Resident.PhonePassword = 0 Then
                    Resident.Birthday = ParseLine.DateofBirth
                    Resident.PhonePassword = Resident.Birthday.Year
                End If
                If IsDate(ParseLine.ArrestDate) AndAlso ParseLine.ArrestDate <> Date.MinValue Then
                    Resident.BookInDate = ParseLine.ArrestDate
                End If
                ' New residents are opened as an Import, inactive residents are reopened, and
                ' active ones are simply updated. All three take admit-kit settings from the user
                ' options except the plain update.
                If Resident.IsNew Then
                    Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", _
                                        GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                Else
                    If Not Resident.IsActive Then
                        Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                    Else
                        Resident.DBUpdate(Nothing)
                    End If
                End If

                ResContact.HomeStreet = ParseLine.AddressStreet.Trim
                ResContact.HomeCity = ParseLine.City.Trim
                ResContact.HomeState = ParseLine.State.Trim
                ResContact.HomeZIP = ParseLine.ZIP.Trim
                ResContact.FirstName = Resident.FirstName.Trim
                ResContact.MiddleName = Resident.MiddleName.Trim
                ResContact.LastName = Resident.LastName.Trim
                ResContact.SurName = Resident.SurName.Trim
                ' The contact is linked to the resident's EntityID here, after the resident has
                ' been opened, reopened or updated.
                ResContact.EntityID = Resident.EntityID
                ResContact.Type = Contact.ContactType.Primary
                ResContact.HomePhone = ParseLine.Phone.Trim
                If ResContact.IsNew Then
                    ResContact.DBNew(Nothing)
                Else
                    ResContact.DBUpdate(Nothing)
                End If
                ' The counter counts only residents that were actually written. It feeds the
                ' summary in CloseInmates.
                _ResidentsUpdated += 1
                _FoundResidentIDs.Add(Resident.ResidentIDString)
            End If
        End If
        Return ErrMsg
    End Function


    ''' <summary>
    ''' Returns True only for an existing active resident whose stored resident and contact fields
    ''' all match the file. It then also records the ID as found, so an unchanged resident is not
    ''' closed at the end.
    ''' </summary>
    Private Function AreResidentsEqual(ByVal ParseLine As ImportLine, ByVal Resident As FinancialEntity, ByVal ResContact As Contact)
        Dim SamePerson As Boolean = False

        If Not Resident Is Nothing AndAlso Not Resident.IsNew AndAlso Resident.IsActive AndAlso Not ResContact Is Nothing Then
            ' Gender is compared without regard to case, and a blank arresting agency in the file
            ' counts as a match. A stored phone password of 0 forces a mismatch, so the update
            ' path can set it.
            If ParseLine.PeopleID.Trim = Resident.ResidentIDString AndAlso _
                ParseLine.BookingNumber = Resident.BookingID AndAlso _
                ParseLine.FirstName = Resident.FirstName AndAlso _
                ParseLine.MiddleName = Resident.MiddleName AndAlso _
                ParseLine.LastName = Resident.LastName AndAlso _
                IsDate(ParseLine.ArrestDate) AndAlso _
                ParseLine.ArrestDate = Resident.BookInDate AndAlso _
                ParseLine.Location1 = Resident.Location1 AndAlso _
                ParseLine.Location2 = Resident.Location2 AndAlso _
                ParseLine.Gender.ToUpper = Resident.Gender.ToUpper AndAlso _
                IsDate(ParseLine.DateofBirth) AndAlso _
                ParseLine.DateofBirth = Resident.Birthday AndAlso _
                Resident.PhonePassword <> 0 AndAlso _
                (Resident.HeldForAgency = ParseLine.ArrestingAgency OrElse ParseLine.ArrestingAgency = "") Then
                If ParseLine.AddressStreet = ResContact.HomeStreet AndAlso _
                    ParseLine.City = ResContact.HomeCity AndAlso _
                    ParseLine.State = ResContact.HomeState AndAlso _
                    ParseLine.ZIP = ResContact.HomeZIP AndAlso _
                    ParseLine.Phone.Replace("-", "") = ResContact.HomePhone.Replace("-", "") Then
                    SamePerson = True
                    _FoundResidentIDs.Add(Resident.ResidentIDString)
                End If
            End If
        End If
        Return SamePerson
    End Function

    Protected Overrides Function BeforeImport() As String

    End Function

    ''' <summary>
    ''' Runs after all lines are processed, so _FoundResidentIDs is complete before any resident is
    ''' closed.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        CloseInmates()
        RaiseEvent ImportComplete()
    End Function

    Private Sub CloseInmates()
        ' Reloads _Residents with every active resident, replacing whatever the last line's lookup
        ' left there.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim Closed As Integer = 0

        For Each Resident In _Residents
            If Not _FoundResidentIDs.Contains(Resident.ResidentIDString) Then
                ' A missing resident is released only when the primary account balance is exactly
                ' zero. Residents with money or debt stay open even though they were absent from
                ' the file.
                If Resident.GetPrimaryAccountBalance = 0 Then
                    Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Credit, "", "Automatic Close by Interface", 0, False, Nothing, False, DateNow, DateNow, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))
                    Closed += 1
                End If
            End If
        Next
        ' Logs how many residents were written and how many were closed in this run.
        EventLogEntry(Me.GetType, _ResidentsUpdated.ToString & " resident accounts updated. " & Closed.ToString & " resident accounts closed.", EventLogType.Information)
    End Sub

    Public Event ImportComplete()

    ''' <summary>
    ''' Gives the zero-based field position of each value in a pipe-delimited line.
    ''' </summary>
    Public Enum NORRARIXResidentFormat
        JacketNumber
        FirstName
        LastName
        MiddleName
        DOB
        BookingNum
        ArrestDate
        ArrestingAgency
        HomeAddress
        HomeCity
        HomeState
        HomePhone
        ZIP
        Gender
        Location1
        Location2
    End Enum

    Private Structure ImportLine
        Public PeopleID As String
        Public FirstName As String
        Public LastName As String
        Public MiddleName As String
        Public DateofBirth As Date
        Public BookingNumber As String
        Public ArrestDate As Date
        Public ArrestingAgency As String
        Public AddressStreet As String
        Public City As String
        Public State As String
        Public Phone As String
        Public ZIP As String
        Public SSN As String
        Public Gender As String
        Public Location1 As String
        Public Location2 As String
    End Structure


    ''' <summary>
    ''' Fields are read by position from NORRARIXResidentFormat, and every text field is trimmed.
    ''' </summary>
    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim MapFields As String() = Line.Split("|"c)
        Dim ParseLine As ImportLine

        ParseLine.AddressStreet = MapFields(NORRARIXResidentFormat.HomeAddress).Trim
        Try
            ' Dates must use a four-digit year, month, day, 24-hour time and milliseconds. A value
            ' that fails to parse is ignored and the field keeps its default, Date.MinValue, which
            ' callers treat as no date.
            ParseLine.ArrestDate = Date.ParseExact(MapFields(NORRARIXResidentFormat.ArrestDate).Trim, "yyyy-MM-dd HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try

        ParseLine.ArrestingAgency = MapFields(NORRARIXResidentFormat.ArrestingAgency).Trim
        ' BookingNumber is read from the JacketNumber position.
        ParseLine.BookingNumber = MapFields(NORRARIXResidentFormat.JacketNumber).Trim
        ParseLine.City = MapFields(NORRARIXResidentFormat.HomeCity).Trim
        Try
            ParseLine.DateofBirth = Date.ParseExact(MapFields(NORRARIXResidentFormat.DOB).Trim, "yyyy-MM-dd HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try

        ParseLine.FirstName = MapFields(NORRARIXResidentFormat.FirstName).Trim
        ParseLine.Gender = MapFields(NORRARIXResidentFormat.Gender).Trim
        ParseLine.LastName = MapFields(NORRARIXResidentFormat.LastName).Trim
        ParseLine.Location1 = MapFields(NORRARIXResidentFormat.Location1).Trim
        ParseLine.Location2 = MapFields(NORRARIXResidentFormat.Location2).Trim
        ParseLine.MiddleName = MapFields(NORRARIXResidentFormat.MiddleName).Trim
        ' PeopleID, the key used to find residents and to decide closures, is read from the
        ' BookingNum position.
        ParseLine.PeopleID = MapFields(NORRARIXResidentFormat.BookingNum).Trim
        ParseLine.Phone = MapFields(NORRARIXResidentFormat.HomePhone).Trim
        ParseLine.State = MapFields(NORRARIXResidentFormat.HomeState).Trim
        ParseLine.ZIP = MapFields(NORRARIXResidentFormat.ZIP).Trim

        Return ParseLine
    End Function


End Class
