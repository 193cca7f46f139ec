''' <summary>
''' Imports residents from a semicolon-separated file into FinancialEntity accounts, each with a
''' primary home-address contact. ParseSmartResidentLine splits each line; ProcessImportLine
''' requires a numeric booking ID, matches a resident by booking ID, then by inmate ID, or else
''' makes a new one, and asks ResidentsAreEqual whether an existing resident needs writing. When it
''' does, the resident is opened, saved or reopened and its primary contact is inserted or updated.
''' AfterImport logs how many residents were written and raises ImportComplete; nothing here closes
''' residents missing from the file.
''' </summary>
Public Class BloodhoundInterface
    Inherits TFFileFromString

    '' Bloodhound format for resident_blood hound file
    Public Enum BloodhoundResidentFormat
        ''' <summary>
        ''' Member values are zero-based positions in a split line: the booking ID is part 0, the
        ''' inmate ID part 1 and the ZIP part 16.
        ''' </summary>
        InternalBookingID
        InmateID
        FirstName
        MiddleName
        LastName
        Race
        Sex
        DateofBirth
        BookinDate
        Location1
        Location2
        Location3
        Location4
        StreetAddr
        CityAddr
        StateAddr
        ZIPAddr
    End Enum

    Private Structure ImportLine
        Public InternalBookingID As String
        Public InmateID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Race As String
        Public Sex As String
        Public DateofBirth As String
        Public BookinDate As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public StreetAddr As String
        Public CityAddr As String
        Public StateAddr As String
        Public ZIPAddr As String
    End Structure

    Public Event ImportComplete()

    ''' <summary>
    ''' Reused for every line; each DBFind reloads it, so it only holds the current line's match.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Contacts As New ContactList
    Private _Line As ImportLine
    Private _ResidentsUpdated As Integer = 0

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Returns True only for an active resident whose inmate ID, names and first three locations
    ''' equal the trimmed line values; Location4 is compared only when the line carried it, the
    ''' birthday only when the line's birth date is valid, and the address fields not at all. A
    ''' Nothing resident gives False.
    ''' </summary>
    Private Function ResidentsAreEqual(Parseline As ImportLine, Resident As FinancialEntity, Contact As Contact)

        Dim EqualResidents As Boolean = False

        If Resident IsNot Nothing Then
            If Resident.ResidentIDString = Parseline.InmateID.Trim AndAlso
                Resident.FirstName = Parseline.FirstName.Trim AndAlso
                Resident.MiddleName = Parseline.MiddleName.Trim AndAlso
                Resident.LastName = Parseline.LastName.Trim AndAlso
                Resident.Location1 = Parseline.Location1.Trim AndAlso
                Resident.Location2 = Parseline.Location2.Trim AndAlso
                Resident.Location3 = Parseline.Location3.Trim AndAlso
                (Parseline.Location4 Is Nothing OrElse Resident.Location4 = Parseline.Location4.Trim) AndAlso
                (Not IsDate(Parseline.DateofBirth) OrElse Resident.Birthday = CDate(Parseline.DateofBirth)) AndAlso
                Resident.IsActive Then
                EqualResidents = True
            End If
        End If

        Return EqualResidents

    End Function


    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        Dim FieldValues() As String
        Dim ThisResident As FinancialEntity
        Dim ParseLine As ImportLine
        Dim ErrorMessage As String = ""
        Dim HouseHoldCount As Integer = 0

        ParseLine = ParseSmartResidentLine(Line, LineNumber)

        ' Checked before any lookup, so a line with a non-numeric booking ID writes nothing.
        If Not IsNumeric(ParseLine.InternalBookingID) Then
            Throw New Exception("Line " + LineNumber.ToString + " has a non-numeric internal booking ID.")
        End If

        ' The booking ID is tried first and the inmate ID second, so a resident whose stored
        ' booking ID differs from the line is still matched by inmate ID.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ParseLine.InternalBookingID.Trim)
        If _Residents.Count < 1 Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParseLine.InmateID.Trim)
            If _Residents.Count < 1 Then
                ThisResident = _Residents.NewEntity
            Else
                ThisResident = _Residents.Item(0)
            End If
        Else
            ThisResident = _Residents.Item(0)
        End If

        ' With no primary contact on file an unsaved one is made, and it is inserted with DBNew
        ' below.
        _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, ThisResident.EntityID, Contact.ContactType.Primary)

        Dim PrimaryContact As Contact
        If _Contacts.Count > 0 Then
            PrimaryContact = _Contacts.Item(0)
        Else
            PrimaryContact = _Contacts.NewContact
        End If

        ' A new resident is always written; an existing one is written when any compared field
        ' differs or it is inactive.
        If ThisResident.IsNew OrElse ResidentsAreEqual(ParseLine, ThisResident, PrimaryContact) = False Then
            'Is there a difference between inhouse and imported?  ie: housing... if so, then process
            ThisResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            ThisResident.FirstName = ParseLine.FirstName.Trim
            ThisResident.LastName = ParseLine.LastName.Trim
            ThisResident.MiddleName = ParseLine.MiddleName.Trim
            ' Compared exactly after trimming, so only an upper-case F gives F; f or any other
            ' value gives M.
            If ParseLine.Sex.Trim = "F" Then
                ThisResident.Gender = "F"
            Else
                ThisResident.Gender = "M"
            End If
            ' An empty race field gives Unspecified; otherwise the text is assigned to EthnicCode
            ' as read.
            If ParseLine.Race.Trim.Length > 0 Then
                ThisResident.EthnicCode = ParseLine.Race
            Else
                ThisResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If
            ' Every written resident gets privilege level 5, replacing any other level.
            ThisResident.PrivilegeLevel = 5

            ThisResident.Location1 = ParseLine.Location1.Trim
            ThisResident.Location2 = ParseLine.Location2.Trim
            ThisResident.Location3 = ParseLine.Location3.Trim
            ' Location4 is Nothing when the line had no address block, and the stored value is
            ' then kept.
            If ParseLine.Location4 IsNot Nothing Then
                ThisResident.Location4 = ParseLine.Location4.Trim
            End If
            ThisResident.ResidentIDString = ParseLine.InmateID.Trim
            ThisResident.BookingID = ParseLine.InternalBookingID.Trim
            ' A failed booking date parse leaves 1900-01-01 as text, which passes IsDate and is
            ' stored; a failed birth date parse leaves it empty, and only a new resident gets 1900-01-01.
            If IsDate(ParseLine.BookinDate) Then
                ThisResident.BookInDate = CDate(ParseLine.BookinDate)
            End If
            If IsDate(ParseLine.DateofBirth) Then
                ThisResident.Birthday = CDate(ParseLine.DateofBirth)
            ElseIf ThisResident.IsNew Then
                ThisResident.Birthday = New DateTime(1900, 1, 1)
            End If
            HouseHoldCount = 0
            If ThisResident.IsNew Then
                ' A new resident is opened as an import with a household count of 0 and the
                ' current time; an existing one is saved first and then reopened if inactive.
                ThisResident.OpenEntity(GlobalSettings.Database, HouseHoldCount, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(""), System.DateTime.Now, System.DateTime.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
            Else
                ThisResident.DBUpdate(Nothing)
                If Not ThisResident.IsActive Then
                    ThisResident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
                End If
            End If

            ' The contact is linked after the resident has been opened or saved, then inserted
            ' when new or updated otherwise; address values are stored untrimmed and are Nothing
            ' when the line had no address block.
            PrimaryContact.EntityID = ThisResident.EntityID
            PrimaryContact.Type = Contact.ContactType.Primary
            PrimaryContact.HomeStreet = ParseLine.StreetAddr
            PrimaryContact.HomeCity = ParseLine.CityAddr
            PrimaryContact.HomeState = ParseLine.StateAddr
            PrimaryContact.HomeZIP = ParseLine.ZIPAddr
            PrimaryContact.Type = Contact.ContactType.Primary

            If PrimaryContact.IsNew Then
                PrimaryContact.DBNew(Nothing)
            Else
                PrimaryContact.DBUpdate(Nothing)
            End If

            ' Counts each written line once, whether new or existing.
            _ResidentsUpdated += 1

        End If


    End Function

    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String

        ' Logs only when at least one resident was written.
        If _ResidentsUpdated > 0 Then
            modMisc.EventLogEntry(Me.GetType, "Bloodhound interface updated " + _ResidentsUpdated.ToString + " inmates.", EventLogType.Information)
        End If
        RaiseEvent ImportComplete()

    End Function

    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine

        Dim Parts() As String
        Dim ThisLine As ImportLine

        ' Splits on semicolons outside double-quoted text, using the same even-quote lookahead, so
        ' a;"b;c";d gives three parts.
        Dim CsvPattern As String = ";(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim CsvReg As New System.Text.RegularExpressions.Regex(CsvPattern)
        Parts = CsvReg.Split(Line)

        ' Only leading and trailing double quotes are stripped; spaces stay until
        ' ProcessImportLine trims most of the fields it compares and stores.
        ThisLine.InternalBookingID = Parts(BloodhoundResidentFormat.InternalBookingID).Trim(Chr(34))
        ThisLine.InmateID = Parts(BloodhoundResidentFormat.InmateID).Trim(Chr(34))

        ThisLine.LastName = Parts(BloodhoundResidentFormat.LastName).Trim(Chr(34))
        ThisLine.FirstName = Parts(BloodhoundResidentFormat.FirstName).Trim(Chr(34))
        ThisLine.MiddleName = Parts(BloodhoundResidentFormat.MiddleName).Trim(Chr(34))
        ThisLine.Race = Parts(BloodhoundResidentFormat.Race).Trim(Chr(34))
        ThisLine.Sex = Parts(BloodhoundResidentFormat.Sex).Trim(Chr(34))

        Try
            ' Parsed as MMddyyyy, then kept as text in the current culture's format; a parse
            ' failure leaves the birth date empty.
            ThisLine.DateofBirth = DateTime.ParseExact(Parts(BloodhoundResidentFormat.DateofBirth).Trim(Chr(34)), "MMddyyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        Catch ex As Exception
            ThisLine.DateofBirth = ""
        End Try
        Try
            ' The book-in date uses the same eight-digit month-day-year format as the birth date.
            ThisLine.BookinDate = DateTime.ParseExact(Parts(BloodhoundResidentFormat.BookinDate).Trim(Chr(34)), "MMddyyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        Catch ex As Exception
            ThisLine.BookinDate = New DateTime(1900, 1, 1)
        End Try

        ThisLine.Location1 = Parts(BloodhoundResidentFormat.Location1).Trim(Chr(34))
        ThisLine.Location2 = Parts(BloodhoundResidentFormat.Location2).Trim(Chr(34))
        ThisLine.Location3 = Parts(BloodhoundResidentFormat.Location3).Trim(Chr(34))
        ' The address block is read only when the line has more than 13 parts; otherwise Location4
        ' and the address fields stay Nothing.
        If Parts.Length > 13 Then
            ThisLine.Location4 = Parts(BloodhoundResidentFormat.Location4).Trim(Chr(34))
            ThisLine.StreetAddr = Parts(BloodhoundResidentFormat.StreetAddr).Trim(Chr(34))
            ThisLine.CityAddr = Parts(BloodhoundResidentFormat.CityAddr).Trim(Chr(34))
            ThisLine.StateAddr = Parts(BloodhoundResidentFormat.StateAddr).Trim(Chr(34))
            ThisLine.ZIPAddr = Parts(BloodhoundResidentFormat.ZIPAddr).Trim(Chr(34))
        End If


        Return ThisLine

    End Function

End Class
