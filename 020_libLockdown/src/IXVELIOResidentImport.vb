' Imports a comma-separated resident roster and keeps resident accounts and their primary contacts
' in step with it. Each line is split into an ImportLine by ParseSmartResidentLine and matched to
' an existing resident by ID or booking number. If nothing matches, a new resident is created.
' ProcessImportLine writes changes only when CompareResidents finds a difference, and either path
' records the resident ID in _FoundInmates. AfterImport then handles every active resident that
' was not recorded: residents with a zero balance are released, and the rest have their locations
' cleared. ImportComplete is raised at the end.
Imports System.Text.RegularExpressions

Public Class IXVELIOResidentImport
    Inherits TFFileFromString

    ''' <summary>
    ''' Zero-based column positions in a split roster line. The inmate ID is read from
    ''' PermanentNumber (column 13), not from column 0. Columns with no matching field in
    ''' ImportLine, such as Eye_Color and OldBooking, are never read.
    ''' </summary>
    Public Enum IXVELIOResidentFormat
        InternalBookingID = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        Location1 = 4
        Location2 = 5
        Location3 = 6
        Location4 = 7
        DateofBirth = 8
        Gender = 9
        Ethnic_Group = 10
        Eye_Color = 11
        Hair_Color = 12
        PermanentNumber = 13
        Street = 14
        City = 15
        State = 16
        Zip = 17
        Phone = 18
        SSN = 19
        OldBooking = 20
    End Enum

    ''' <summary>
    ''' One parsed roster line, each value with its surrounding quotes removed. DateofBirth holds
    ''' the text of the parsed date, or stays Nothing when the column does not parse as yyyyMMdd.
    ''' </summary>
    Private Structure ImportLine
        Dim InternalBookingID As String
        Dim InmateID As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim Race As String
        Dim Sex As String
        Dim DateofBirth As String
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String
        Dim Location4 As String
        Dim Street As String
        Dim City As String
        Dim State As String
        Dim Zip As String
        Dim Phone As String
        Dim SSN As String
    End Structure

    Private _ActiveInmates As New FinancialEntityList
    ''' <summary>
    ''' Resident ID strings seen in this run. AfterImport treats any active resident missing from
    ''' this list as no longer on the roster.
    ''' </summary>
    Private _FoundInmates As New ArrayList

    ''' <summary>
    ''' Reused by every ProcessImportLine call; each DBFind call reloads it before Count is checked.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine

    ''' <summary>
    ''' Resolves the line to a resident, updates the resident and its primary contact when any field
    ''' differs, and records the ID. It returns no value.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Resident As FinancialEntity
        Dim ResidentContact As Contact
        Dim strDriver As String = ""

        Dim Amount As Integer = 0
        Dim DateOpened As Date
        Dim Arrested As Date
        Dim BailAmount As Integer
        Dim Details As New InterfaceTransactionDetailList
        Dim Contacts As New ContactList

        Dim split() As String
        Dim Parseline As ImportLine = ParseSmartResidentLine(Line, LineNumber)
        ' Matching order is exact trimmed inmate ID, then the ID without leading zeros, then
        ' booking ID. If none of these match, a new entity is created.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Parseline.InmateID.Trim)

        If _Residents.Count < 1 Then
            ' For example, "000123" is retried as "123" for residents stored without padding.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Parseline.InmateID.TrimStart("0"c).Trim)
            If _Residents.Count < 1 Then
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, Parseline.InternalBookingID.Trim)
                If _Residents.Count < 1 Then
                    Resident = _Residents.NewEntity
                Else
                    Resident = _Residents(0)
                End If
            Else
                Resident = _Residents(0)
            End If
        Else
            Resident = _Residents(0)
        End If

        ' Loads the resident's Primary contact. A new contact is started when there is none, and
        ' it is linked to the resident further down.
        Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
        If Contacts.Count < 1 Then
            ResidentContact = Contacts.NewContact
        Else
            ResidentContact = Contacts(0)
        End If


        ' For an existing resident whose data all match, nothing is written. CompareResidents has
        ' already added the ID to _FoundInmates, so AfterImport will not release that resident.
        If Resident.IsNew OrElse Not CompareResidents(Resident, ResidentContact, Parseline) Then

            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Resident.FirstName = Parseline.FirstName.Trim
            Resident.LastName = Parseline.LastName.Trim
            Resident.MiddleName = Parseline.MiddleName.Trim

            ' Any value other than "F" or "f", including blank, is stored as "M".
            If String.Compare(Parseline.Sex.Trim, "F", True) = 0 Then
                Resident.Gender = "F"
            Else
                Resident.Gender = "M"
            End If

            ' A non-blank Race is taken as the numeric ethnic code. A blank Race maps to
            ' Unspecified, which mirrors the check in CompareResidents.
            If Parseline.Race.Trim.Length > 0 Then
                Resident.EthnicCode = CInt(Parseline.Race)
            Else
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If

            Resident.Location1 = Parseline.Location1.Trim
            Resident.Location2 = Parseline.Location2.Trim
            Resident.Location3 = Parseline.Location3.Trim
            Resident.Location4 = Parseline.Location4.Trim
            Resident.SocialSecurityID = Parseline.SSN.Trim
            Resident.ResidentIDString = Parseline.InmateID.Trim
            ' A blank booking ID leaves any stored booking ID in place.
            If Parseline.InternalBookingID.Length > 0 Then
                Resident.BookingID = Parseline.InternalBookingID.Trim
            End If
            If IsDate(Parseline.DateofBirth) Then
                Resident.Birthday = CDate(Parseline.DateofBirth)
            End If

            ' Set only when no password exists yet, from the two-digit month and the two-digit
            ' year. For example, a birthday in March 1985 gives "0385".
            If Resident.PhonePassword = 0 Then
                If IsDate(Parseline.DateofBirth) Then
                    Resident.PhonePassword = Resident.Birthday.Month.ToString.PadLeft(2, "0"c) & Resident.Birthday.ToString("yy")
                End If
            End If
            ' New residents are opened as imported with a zero amount. Then an inactive resident
            ' is reopened, and any other resident is saved with DBUpdate.
            If Resident.IsNew Then
                Resident.OpenEntity(Globals.GlobalSettings.Database, _
                                    Amount, _
                                    Transaction.AddTypeEnum.Import, _
                                    "IMPORTED", _
                                    Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), _
                                    Date.Now, _
                                    Date.Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
            End If
            If Not Resident.IsActive Then
                Resident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
            Else
                Resident.DBUpdate(Nothing)
            End If

            ' update contact
            ResidentContact.HomeStreet = Parseline.Street.Trim
            ResidentContact.HomeCity = Parseline.City.Trim
            ResidentContact.HomeState = Parseline.State.Trim
            ResidentContact.HomeZIP = Parseline.Zip.Trim
            ResidentContact.FirstName = Resident.FirstName.Trim
            ResidentContact.MiddleName = Resident.MiddleName.Trim
            ResidentContact.LastName = Resident.LastName.Trim
            ' The contact is tied to the resident's EntityID after the resident has been saved
            ' above.
            ResidentContact.EntityID = Resident.EntityID
            ResidentContact.HomePhone = Parseline.Phone.Trim
            ' set a type
            ResidentContact.Type = Contact.ContactType.Primary

            ' save
            If ResidentContact.IsNew Then
                ResidentContact.DBNew(Nothing)
            Else
                ResidentContact.DBUpdate(Nothing)
            End If


            ' Only changed or new residents reach here; unchanged ones were recorded by
            ' CompareResidents.
            _FoundInmates.Add(Resident.ResidentIDString)
        End If
    End Function


    ''' <summary>
    ''' Returns True only when every resident field and every contact address and phone field match
    ''' after trimming. SSNs are compared with dashes removed. A True result also records the
    ''' resident ID in _FoundInmates.
    ''' </summary>
    Private Function CompareResidents(ByVal Resident As FinancialEntity, ByVal Contact As Contact, ByVal Parseline As ImportLine) As Boolean
        Dim IsEqual As Boolean = False
        If Resident.ResidentIDString.Trim = Parseline.InmateID.Trim _
          AndAlso Resident.BookingID.Trim = Parseline.InternalBookingID.Trim _
          AndAlso Resident.FirstName.Trim = Parseline.FirstName.Trim _
          AndAlso Resident.MiddleName.Trim = Parseline.MiddleName.Trim _
          AndAlso Resident.LastName.Trim = Parseline.LastName.Trim _
          AndAlso Parseline.SSN.Replace("-", "").Trim = Resident.SocialSecurityID.Replace("-", "").Trim _
          AndAlso Parseline.Location1.Trim = Resident.Location1.Trim _
          AndAlso Parseline.Location2.Trim = Resident.Location2.Trim _
          AndAlso Parseline.Location3.Trim = Resident.Location3.Trim _
          AndAlso Parseline.Location4.Trim = Resident.Location4.Trim _
          AndAlso (Not IsDate(Parseline.DateofBirth) OrElse CDate(Parseline.DateofBirth) = Resident.Birthday) _
          AndAlso If(Parseline.Race.Trim.Length > 0, Parseline.Race.Trim = CInt(Resident.EthnicCode).ToString, Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified) _
          AndAlso Parseline.Sex = Resident.Gender Then

            If Parseline.Street.Trim = Contact.HomeStreet.Trim _
                AndAlso Parseline.City.Trim = Contact.HomeCity.Trim _
                AndAlso Parseline.State.Trim = Contact.HomeState.Trim _
                AndAlso Parseline.Zip.Trim = Contact.HomeZIP.Trim _
                AndAlso Parseline.Phone.Trim = Contact.HomePhone.Trim Then
                IsEqual = True
                _FoundInmates.Add(Resident.ResidentIDString)
            End If
        End If

        Return IsEqual
    End Function

    Protected Overrides Function BeforeImport() As String
        _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    ''' <summary>
    ''' Reloads the active residents so that residents created or reopened during the import are
    ''' included. Each one that no line matched is then released or has its location cleared.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        For Each Resident As FinancialEntity In _ActiveInmates
            If Not _FoundInmates.Contains(Resident.ResidentIDString) Then
                ' this inmate has not been bought in by the import.  Release him if he does not have a balance.

                If Resident.GetPrimaryAccountBalance = 0 Then
                    Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Automatic, _
                                                    "", _
                                                    "Automatic Interface Release", _
                                                    0, _
                                                    False, _
                                                    0, _
                                                    False, _
                                                    modMisc.DateNow(), _
                                                    modMisc.DateNow(), _
                                                    "", 0, 0, Nothing, Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))
                Else

                    ' clear the location of a resident that is not in the import but still has a balance
                    If (Resident.Location1.Trim & Resident.Location2.Trim & Resident.Location3.Trim & Resident.Location4.Trim).Trim.Length > 0 Then
                        Resident.Location1 = ""
                        Resident.Location2 = ""
                        Resident.Location3 = ""
                        Resident.Location4 = ""
                        Resident.DBUpdate(Nothing)
                    End If

                End If
            End If
        Next

        RaiseEvent ImportComplete()
    End Function


    ''' <summary>
    ''' Splits one line into an ImportLine. Every column read must exist in the split, so a line
    ''' with fewer than 20 fields fails on the first index it lacks.
    ''' </summary>
    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim ParseSmartResident As ImportLine
        Dim split() As String

        ' Matches only commas followed by an even number of quote characters up to the end of the
        ' line. Commas inside a quoted field therefore stay part of that field.
        Dim strPattern As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim r As Regex = New Regex(strPattern)

        split = r.Split(Line)

        ParseSmartResident.InternalBookingID = split(IXVELIOResidentFormat.InternalBookingID).Trim(""""c)
        ParseSmartResident.InmateID = split(IXVELIOResidentFormat.PermanentNumber).Trim(""""c)
        ParseSmartResident.LastName = split(IXVELIOResidentFormat.LastName).Trim(""""c)
        ParseSmartResident.FirstName = split(IXVELIOResidentFormat.FirstName).Trim(""""c)
        ParseSmartResident.MiddleName = split(IXVELIOResidentFormat.MiddleName).Trim(""""c)
        ParseSmartResident.Race = split(IXVELIOResidentFormat.Ethnic_Group).Trim(""""c)
        ParseSmartResident.Sex = split(IXVELIOResidentFormat.Gender).Trim(""""c)

        Try
            ' The birth date must be in yyyyMMdd form, for example 19850307. If it does not parse,
            ' the exception is swallowed and DateofBirth stays unset, so the birthday is neither
            ' changed nor compared.
            ParseSmartResident.DateofBirth = Date.ParseExact(split(IXVELIOResidentFormat.DateofBirth).Trim(""""c), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
        End Try
        ParseSmartResident.Location1 = split(IXVELIOResidentFormat.Location1).Trim(""""c)
        ParseSmartResident.Location2 = split(IXVELIOResidentFormat.Location2).Trim(""""c)
        ParseSmartResident.Location3 = split(IXVELIOResidentFormat.Location3).Trim(""""c)
        ParseSmartResident.Location4 = split(IXVELIOResidentFormat.Location4).Trim(""""c)
        ParseSmartResident.SSN = split(IXVELIOResidentFormat.SSN).Trim(""""c)
        ParseSmartResident.Street = split(IXVELIOResidentFormat.Street).Trim(""""c)
        ParseSmartResident.City = split(IXVELIOResidentFormat.City).Trim(""""c)
        ParseSmartResident.State = split(IXVELIOResidentFormat.State).Trim(""""c)
        ParseSmartResident.Zip = split(IXVELIOResidentFormat.Zip).Trim(""""c)
        ParseSmartResident.Phone = split(IXVELIOResidentFormat.Phone).Trim(""""c)
        Return ParseSmartResident
    End Function

    Public Event ImportComplete()

End Class
