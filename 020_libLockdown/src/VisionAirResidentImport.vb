' Turns each comma-separated line of a resident export file into a resident record and that
' resident's primary contact. The base class hands lines to ProcessImportLine. It calls
' ParseCyrelorResidentLine to split the line by column position into an ImportLine. It then looks
' for an existing resident through a chain of identifier lookups, copies the parsed fields over,
' and opens, updates or reopens the resident. Last, it creates or updates the primary contact. The
' VisionAirInterfaceStripJCA option changes both how the booking number is parsed and which
' lookups are tried, and AfterImport raises ImportComplete when the run ends.
Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Imports the resident file from VisionAir.
''' </summary>
''' <remarks></remarks>
Public Class VisionAirResidentImport
    Inherits TFFileFromString
    ''' <summary>
    ''' Shared by every line and refilled by DBFind for each lookup; ProcessImportLine reads its
    ''' Count and first item right after each search.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine

    ''' <summary>
    ''' Cyrelor/Central Square's resident format.
    ''' </summary>
    ''' <remarks></remarks>
    Private Structure ImportLine
        ''' <summary>
        ''' One parsed line with surrounding quotes removed; the parser sets every string field,
        ''' giving short lines empty optional fields, so the Trim calls in ProcessImportLine never
        ''' see Nothing.
        ''' </summary>
        Dim BookingNumber As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Facility As String
        Dim Pod As String
        Dim Cell As String
        Dim Bed As String
        ''' <summary>
        ''' Parsed strictly by the parser, so a line with a bad date fails before any lookup or save
        ''' happens.
        ''' </summary>
        Dim DOB As Date
        Dim Gender As String
        Dim EthnicGroup As String
        Dim EyeColor As String
        Dim HairColor As String
        Dim InmateNumber As String
        Dim SSN As String
        Dim Address As String
        Dim City As String
        Dim State As String
        Dim ZIP As String
        Dim Phone As String
    End Structure

    ''' <summary>
    ''' Zero-based column positions within a line. SSN is the last column (19), after Address
    ''' through Phone, which differs from the structure's field order; columns 0 to 13 must always
    ''' be present.
    ''' </summary>
    Enum VisionAirResidentFormat
        BookingNumber = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        Facility = 4
        Pod = 5
        Cell = 6
        Bed = 7
        DOB = 8
        Gender = 9
        EthnicGroup = 10
        EyeColor = 11
        HairColor = 12
        InmateNumber = 13
        Address = 14
        City = 15
        State = 16
        ZIP = 17
        Phone = 18
        SSN = 19
    End Enum

    ''' <summary>
    ''' Builds or updates one resident per line: parse, find by identifier, copy fields, save the
    ''' resident, then save its primary contact; any exception leaves the resident and contact
    ''' unsaved for this line.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim Resident As FinancialEntity
        Dim Contacts As New ContactList
        Dim NewContact As Contact
        Dim LineFields() As String
        Dim ErrorOutput As String = ""
        Dim tmpLine As ImportLine

        ' Parsing errors such as too few columns or a bad date propagate from here before any
        ' database work.
        tmpLine = ParseCyrelorResidentLine(Line, LineNumber)

        ' Only a numeric booking number equal to zero, for example "000", rejects the line;
        ' non-numeric values pass through.
        If IsNumeric(tmpLine.BookingNumber) AndAlso CDbl(tmpLine.BookingNumber) = 0 Then
            Throw New Exception("Inmate number cannot be zero.")
        End If

        ' Lookup chain: first by ResidentIDString, then by BookingID. With the strip option on,
        ' booking "12345" and inmate number "678" try ResidentIDString "12345", then BookingID
        ' "678", then ResidentIDString "JCA12345". With the option off, the second try is
        ' BookingID "12345".
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, tmpLine.BookingNumber.Trim)

        If _Residents.Count < 1 Then
            If GlobalSettings.UserOptions.VisionAirInterfaceStripJCA = False Then
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, tmpLine.BookingNumber.Trim)
            Else
                If tmpLine.InmateNumber.Trim.Length > 0 Then
                    _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, tmpLine.InmateNumber.Trim)
                    If _Residents.Count < 1 Then
                        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, String.Concat("JCA", tmpLine.BookingNumber.Trim))
                    End If
                Else
                    _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, String.Concat("JCA", tmpLine.BookingNumber.Trim))
                End If
            End If
            ' No match anywhere gives a new entity from the list; otherwise the first match is
            ' used even if several records matched.
            If _Residents.Count < 1 Then
                Resident = _Residents.NewEntity
            Else
                Resident = _Residents.Item(0)
            End If
        Else
            Resident = _Residents.Item(0)
        End If


        ' The identifiers are overwritten from the line. A resident found as "JCA12345" is saved
        ' back as "12345", so the first lookup finds it directly next time.
        Resident.ResidentIDString = tmpLine.BookingNumber.Trim
        Resident.BookingID = tmpLine.InmateNumber.Trim
        Resident.LastName = tmpLine.LastName.Trim
        Resident.FirstName = tmpLine.FirstName.Trim
        Resident.MiddleName = tmpLine.MiddleName.Trim
        Resident.Gender = tmpLine.Gender.Trim
        ' Every import sets the privilege level to Med, replacing whatever level the resident had.
        Resident.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Med
        Resident.Location1 = tmpLine.Facility.Trim
        Resident.Location2 = tmpLine.Pod.Trim
        Resident.Location3 = tmpLine.Cell.Trim
        Resident.Location4 = tmpLine.Bed.Trim
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        ' The parser already guarantees a valid DOB, so the birthday is always overwritten here.
        If IsDate(tmpLine.DOB) Then
            Resident.Birthday = tmpLine.DOB
        End If
        ' Only codes 1 to 5 map to an ethnic group; any other number or a non-numeric value leaves
        ' the existing EthnicCode unchanged.
        If IsNumeric(tmpLine.EthnicGroup) Then
            Select Case CInt(tmpLine.EthnicGroup)
                Case 1
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                Case 2
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                Case 3
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
                Case 4
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
                Case 5
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
            End Select
        End If
        ' New residents are opened as an import with the admit kit options; existing ones are
        ' saved first and then reopened if they are inactive.
        If Resident.IsNew Then
            Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
        Else
            Resident.DBUpdate()
            If Not Resident.IsActive Then
                Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(), GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            End If
        End If


        ' Runs after the resident is opened or updated because the contact is keyed by
        ' Resident.EntityID; the first primary contact found is reused, otherwise a new one is
        ' created.
        Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
        If Contacts.Count < 1 Then
            NewContact = Contacts.NewContact
        Else
            NewContact = Contacts.Item(0)
        End If

        NewContact.HomeStreet = tmpLine.Address.Trim
        NewContact.HomeCity = tmpLine.City.Trim
        NewContact.HomeState = tmpLine.State.Trim
        NewContact.HomeZIP = tmpLine.ZIP.Trim
        ' The contact's name is copied from the resident just saved, so it follows any name change
        ' from the line.
        NewContact.FirstName = Resident.FirstName.Trim
        NewContact.MiddleName = Resident.MiddleName.Trim
        NewContact.LastName = Resident.LastName.Trim
        NewContact.SurName = Resident.SurName.Trim
        NewContact.EntityID = Resident.EntityID

        NewContact.HomePhone = tmpLine.Phone.Trim
        NewContact.Type = Contact.ContactType.Primary

        If NewContact.IsNew Then
            NewContact.DBNew()
        Else
            NewContact.DBUpdate()
        End If

    End Function

    Protected Overrides Function BeforeImport() As String


    End Function

#Region "After Import actions"
    ''' <summary>
    ''' Triggered when the resident import has been completed, successfully or not.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event ImportComplete()

    ''' <summary>
    ''' Raises ImportComplete so listeners learn the run has finished.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function
#End Region


#Region "import file parsing"
    ''' <summary>
    ''' Parses a line form the file.
    ''' </summary>
    ''' <param name="Line"></param>
    ''' <param name="LineNumber">The line's number in the file being imported.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim strRegexPattern As String
        Dim Regex As System.Text.RegularExpressions.Regex
        Dim arrLineFields() As String

        Dim ParsedLine As ImportLine
        ' Splits on commas that are followed by an even number of quote characters up to the end
        ' of the line, so commas inside quoted fields are kept: a,"b,c",d gives a | "b,c" | d. The
        ' quotes stay on each field and are trimmed off per field below.
        strRegexPattern = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Regex = New System.Text.RegularExpressions.Regex(strRegexPattern)

        arrLineFields = Regex.Split(Line)
        ' Dashes are always removed, and with the strip option the literal "JCA" is removed too
        ' (case-sensitive): "JCA12-345" becomes "12345".
        If GlobalSettings.UserOptions.VisionAirInterfaceStripJCA = False Then

            ParsedLine.BookingNumber = arrLineFields(VisionAirResidentFormat.BookingNumber).Trim(""""c).Replace("-", "")
        Else
            ParsedLine.BookingNumber = arrLineFields(VisionAirResidentFormat.BookingNumber).Trim(""""c).Replace("-", "").Replace("JCA", "")
        End If

        ' Columns 1 to 13 are indexed without a length check, so a line with fewer than 14 fields
        ' throws IndexOutOfRangeException and fails.
        ParsedLine.LastName = arrLineFields(VisionAirResidentFormat.LastName).Trim(""""c)
        ParsedLine.FirstName = arrLineFields(VisionAirResidentFormat.FirstName).Trim(""""c)
        ParsedLine.MiddleName = arrLineFields(VisionAirResidentFormat.MiddleName).Trim(""""c)
        ParsedLine.Facility = arrLineFields(VisionAirResidentFormat.Facility).Trim(""""c)
        ParsedLine.Pod = arrLineFields(VisionAirResidentFormat.Pod).Trim(""""c)
        ParsedLine.Cell = arrLineFields(VisionAirResidentFormat.Cell).Trim(""""c)
        ParsedLine.Bed = arrLineFields(VisionAirResidentFormat.Bed).Trim(""""c)
        ' Accepts only eight digits in year-month-day order under the invariant culture; an empty
        ' or differently formatted value throws FormatException.
        ParsedLine.DOB = Date.ParseExact(arrLineFields(VisionAirResidentFormat.DOB).Trim(""""c), "yyyyMMdd", DateTimeFormatInfo.InvariantInfo)
        ParsedLine.Gender = arrLineFields(VisionAirResidentFormat.Gender).Trim(""""c)
        ParsedLine.EthnicGroup = arrLineFields(VisionAirResidentFormat.EthnicGroup).Trim(""""c)
        ParsedLine.EyeColor = arrLineFields(VisionAirResidentFormat.EyeColor).Trim(""""c)
        ParsedLine.HairColor = arrLineFields(VisionAirResidentFormat.HairColor).Trim(""""c)
        ParsedLine.InmateNumber = arrLineFields(VisionAirResidentFormat.InmateNumber).Trim(""""c)
        ' Each optional trailing column is read only when the array reaches its index. A 15-field
        ' line gets Address (index 14) while City through Phone and SSN stay empty, and SSN needs
        ' all 20 fields.
        If arrLineFields.Length > VisionAirResidentFormat.SSN Then
            ParsedLine.SSN = arrLineFields(VisionAirResidentFormat.SSN).Trim(""""c)
        Else
            ParsedLine.SSN = ""
        End If
        If arrLineFields.Length > VisionAirResidentFormat.Address Then
            ParsedLine.Address = arrLineFields(VisionAirResidentFormat.Address).Trim(""""c)
        Else
            ParsedLine.Address = ""
        End If
        If arrLineFields.Length > VisionAirResidentFormat.City Then
            ParsedLine.City = arrLineFields(VisionAirResidentFormat.City).Trim(""""c)
        Else
            ParsedLine.City = ""
        End If
        If arrLineFields.Length > VisionAirResidentFormat.State Then
            ParsedLine.State = arrLineFields(VisionAirResidentFormat.State).Trim(""""c)
        Else
            ParsedLine.State = ""
        End If
        If arrLineFields.Length > VisionAirResidentFormat.ZIP Then
            ParsedLine.ZIP = arrLineFields(VisionAirResidentFormat.ZIP).Trim(""""c)
        Else
            ParsedLine.ZIP = ""
        End If
        If arrLineFields.Length > VisionAirResidentFormat.Phone Then
            ParsedLine.Phone = arrLineFields(VisionAirResidentFormat.Phone).Trim(""""c)
        Else
            ParsedLine.Phone = ""
        End If
        Return ParsedLine

    End Function
#End Region

End Class
