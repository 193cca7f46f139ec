' Creates or updates one resident and its primary contact for each fixed-width line of at least
' 239 characters. ParseNorthpointeResidentLine slices every field by the NorthpointeResidentFormat
' offsets. ProcessImportLine then copies the fields onto the resident found by ID through the
' shared _Residents list, or onto a new one. A new resident is opened with a zero balance; an
' existing one is saved and then reopened or auto-released, depending on its active state and
' whether the line carries a release date. BeforeImport does nothing and AfterImport only raises
' ImportComplete.
Imports System.Globalization

Public Class NorthepointeImport
    Inherits TFFileFromString

    ''' <summary>
    ''' One list serves every line, and after each lookup only its count and first element are read.
    ''' </summary>
    Dim _Residents As FinancialEntityList = New FinancialEntityList
    Dim _Line As ImportLine

    ''' <summary>
    ''' Every field stays text. Booking and release dates arrive as yyyyMMdd and are converted in
    ''' ProcessImportLine.
    ''' </summary>
    Private Structure ImportLine
        Public InmateID As String
        Public LastName As String
        Public MiddleName As String
        Public FirstName As String
        Public Location1 As String
        Public Location2 As String
        Public SocialSecurityID As String
        Public BookinDate As String
        Public ReleaseDate As String
        Public Gender As String
        Public Birthdate As String
        Public EthnicGroup As String
        Public Address As String
        Public City As String
        Public State As String
        Public ZipCode As String
        Public PrivilegeLevel As String
    End Structure

    ''' <summary>
    ''' Matches the resident by trimmed ID, copies the line's fields onto it, sets privilege and
    ''' status, then writes the primary contact. Returns Nothing.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim CurrentResident As FinancialEntity
        Dim FoundContacts As ContactList = New ContactList

        Dim CurrentContact As Contact
        Dim sLine() As String
        Dim Result As String = ""

        Dim CurrentLine As ImportLine

        CurrentLine = ParseNorthpointeResidentLine(Line, LineNumber)
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, CurrentLine.InmateID.Trim)

        If _Residents.Count < 1 Then
            CurrentResident = _Residents.NewEntity
            ' Level 5 applies only to new residents, and a valid level from the file overrides it
            ' below.
            CurrentResident.PrivilegeLevel = 5
        Else
            CurrentResident = _Residents(0)
        End If

        CurrentResident.ResidentIDString = CurrentLine.InmateID
        CurrentResident.LastName = CurrentLine.LastName.Trim
        CurrentResident.FirstName = CurrentLine.FirstName.Trim
        CurrentResident.MiddleName = CurrentLine.MiddleName.Trim
        CurrentResident.Gender = CurrentLine.Gender.Trim
        CurrentResident.Location1 = CurrentLine.Location1.Trim
        CurrentResident.Location2 = CurrentLine.Location2.Trim


        CurrentResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

        ' Dashes are stripped, so 12-34 becomes 1234.
        CurrentResident.SocialSecurityID = CurrentLine.SocialSecurityID.Trim.Replace("-", "")


        ' The birthday is assigned only when IsDate accepts the text; otherwise the stored value
        ' is kept.
        If IsDate(CurrentLine.Birthdate) Then
            CurrentResident.Birthday = CurrentLine.Birthdate
        End If

        Try
            Dim cultInfo As CultureInfo = CultureInfo.InvariantCulture
            ' ParseExact is the real test: it throws for blank or non-yyyyMMdd text, and the empty
            ' Catch leaves BookInDate unchanged. IsDate on the parsed Date itself always passes.
            If IsDate(DateTime.ParseExact(CurrentLine.BookinDate, "yyyyMMdd", cultInfo)) Then
                CurrentResident.BookInDate = DateTime.ParseExact(CurrentLine.BookinDate, "yyyyMMdd", cultInfo)
            End If
        Catch ex As Exception

        End Try

        If IsNumeric(CurrentLine.PrivilegeLevel) Then
            ' The file's level is shifted up by one, so 0 stores 1, 3 stores 4 and 98 stores 99. A
            ' level of 99 or above, a negative level or non-numeric text leaves the previous level
            ' in place.
            If CurrentLine.PrivilegeLevel < 99 AndAlso CurrentLine.PrivilegeLevel >= 0 Then
                CurrentResident.PrivilegeLevel = CurrentLine.PrivilegeLevel + 1
            End If
        End If

        If CurrentResident.IsNew = True Then
            ' New residents start at a zero balance, with both admit-kit flags taken from the user
            ' options.
            CurrentResident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Now, Now, , , , GlobalSettings.UserOptions.SecondAdmitKitEnabled)
        Else

            CurrentResident.DBUpdate()

            ' The sentinel means no release date. A release field that fails to parse leaves it in
            ' place.
            Dim ReleaseDate As Date = New Date(1800, 1, 1)
            Try
                Dim cultInfo As CultureInfo = CultureInfo.InvariantCulture
                If IsDate(DateTime.ParseExact(CurrentLine.ReleaseDate, "yyyyMMdd", cultInfo)) Then
                    ReleaseDate = DateTime.ParseExact(CurrentLine.ReleaseDate, "yyyyMMdd", cultInfo)
                End If
            Catch ex As Exception

            End Try


            ' An inactive resident with no release date is reopened. An active resident with any
            ' parsed release date is released only when the primary balance is zero. Every other
            ' combination leaves the status alone, so a resident with money left stays active.
            If CurrentResident.IsActive = False AndAlso ReleaseDate = New Date(1800, 1, 1) Then
                CurrentResident.ReopenEntity()
            ElseIf CurrentResident.IsActive = True AndAlso ReleaseDate > New Date(1800, 1, 1) Then
                If CurrentResident.GetPrimaryAccountBalance = 0 Then
                    ' Releases as AutoRelease labelled Auto Close, passing the
                    ' AutoPaymentRefundEnabled option.
                    CurrentResident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.AutoRelease, , "Auto Close", , , , , DateNow, DateNow, , , , Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                End If
            End If
        End If


        ' Only one primary contact is used: the first one found, or a new one.
        FoundContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, CurrentResident.EntityID, Contact.ContactType.Primary)
        If FoundContacts.Count < 1 Then
            CurrentContact = FoundContacts.NewContact
        Else
            CurrentContact = FoundContacts(0)
        End If

        ' The address comes from the line and the names from the resident just updated. SurName is
        ' copied from the resident because the line has no suffix field.
        CurrentContact.HomeStreet = CurrentLine.Address.Trim
        CurrentContact.HomeCity = CurrentLine.City.Trim
        CurrentContact.HomeState = CurrentLine.State.Trim
        CurrentContact.HomeZIP = CurrentLine.ZipCode.Trim
        CurrentContact.FirstName = CurrentResident.FirstName.Trim
        CurrentContact.MiddleName = CurrentResident.MiddleName.Trim
        CurrentContact.LastName = CurrentResident.LastName.Trim
        CurrentContact.SurName = CurrentResident.SurName.Trim
        CurrentContact.EntityID = CurrentResident.EntityID
        CurrentContact.Type = Contact.ContactType.Primary

        ' Inserts a contact created above and updates an existing one.
        If CurrentContact.IsNew Then
            CurrentContact.DBNew()
        Else
            CurrentContact.DBUpdate()
        End If


        Return Nothing
    End Function

    Protected Overrides Function BeforeImport() As String

        Return Nothing
    End Function


    Protected Overrides Function AfterImport() As String

        RaiseEvent ImportComplete()

        Return Nothing
    End Function

    Public Event ImportComplete()


    ''' <summary>
    ''' The columns are not contiguous: 90-99, 119-122, 131-134 and 145-150 are never read.
    ''' Location2 ending at 239 sets the minimum line length.
    ''' </summary>
    Enum NorthpointeResidentFormat
        PrivilegeLevel_Start = 0
        PrivilegeLevel_Length = 15
        InmateID_Start = 15
        InmateID_Length = 15
        LastName_Start = 30
        LastName_Length = 25
        FirstName_Start = 55
        FirstName_Length = 15
        MiddleName_Start = 70
        MiddleName_Length = 15
        Location1_Start = 85
        Location1_Length = 5
        SSN_Start = 100
        SSN_Length = 11
        BookinDate_Start = 111
        BookinDate_Length = 8
        ReleaseDate_Start = 123
        ReleaseDate_Length = 8
        Gender_Start = 135
        Gender_Length = 1
        Birthdate_Start = 136
        Birthdate_Length = 8
        Ethnicity_Start = 144
        Ethnicity_Length = 1
        Address_Start = 151
        Address_Length = 35
        City_Start = 186
        City_Length = 35
        State_Start = 221
        State_Length = 2
        Zip_Start = 223
        Zip_Length = 10
        Location2_Start = 233
        Location2_Length = 6
    End Enum

    ''' <summary>
    ''' Every field is cut with Substring and trimmed. A line shorter than 239 characters throws
    ''' ArgumentOutOfRangeException here, and values are not checked until ProcessImportLine.
    ''' </summary>
    Private Function ParseNorthpointeResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Result As ImportLine

        Result.Address = Line.Substring(NorthpointeResidentFormat.Address_Start, NorthpointeResidentFormat.Address_Length).Trim
        Result.Birthdate = Line.Substring(NorthpointeResidentFormat.Birthdate_Start, NorthpointeResidentFormat.Birthdate_Length).Trim
        Result.BookinDate = Line.Substring(NorthpointeResidentFormat.BookinDate_Start, NorthpointeResidentFormat.BookinDate_Length).Trim
        Result.City = Line.Substring(NorthpointeResidentFormat.City_Start, NorthpointeResidentFormat.City_Length).Trim
        Result.EthnicGroup = Line.Substring(NorthpointeResidentFormat.Ethnicity_Start, NorthpointeResidentFormat.Ethnicity_Length).Trim
        Result.FirstName = Line.Substring(NorthpointeResidentFormat.FirstName_Start, NorthpointeResidentFormat.FirstName_Length).Trim
        Result.Gender = Line.Substring(NorthpointeResidentFormat.Gender_Start, NorthpointeResidentFormat.Gender_Length).Trim
        Result.InmateID = Line.Substring(NorthpointeResidentFormat.InmateID_Start, NorthpointeResidentFormat.InmateID_Length).Trim
        Result.LastName = Line.Substring(NorthpointeResidentFormat.LastName_Start, NorthpointeResidentFormat.LastName_Length).Trim
        Result.Location1 = Line.Substring(NorthpointeResidentFormat.Location1_Start, NorthpointeResidentFormat.Location1_Length).Trim
        Result.Location2 = Line.Substring(NorthpointeResidentFormat.Location2_Start, NorthpointeResidentFormat.Location2_Length).Trim
        Result.MiddleName = Line.Substring(NorthpointeResidentFormat.MiddleName_Start, NorthpointeResidentFormat.MiddleName_Length).Trim
        Result.PrivilegeLevel = Line.Substring(NorthpointeResidentFormat.PrivilegeLevel_Start, NorthpointeResidentFormat.PrivilegeLevel_Length).Trim
        Result.ReleaseDate = Line.Substring(NorthpointeResidentFormat.ReleaseDate_Start, NorthpointeResidentFormat.ReleaseDate_Length).Trim
        Result.SocialSecurityID = Line.Substring(NorthpointeResidentFormat.SSN_Start, NorthpointeResidentFormat.SSN_Length).Trim
        Result.State = Line.Substring(NorthpointeResidentFormat.State_Start, NorthpointeResidentFormat.State_Length).Trim
        Result.ZipCode = Line.Substring(NorthpointeResidentFormat.Zip_Start, NorthpointeResidentFormat.Zip_Length).Trim

        Return Result
    End Function

End Class
