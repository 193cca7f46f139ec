''' <summary>
''' Imports residents from comma-separated text lines, with ProcessImportLine, BeforeImport and
''' AfterImport overriding hooks of TFFileFromString. Each line is stripped to printable ASCII,
''' split into an ImportLine by fixed field positions, and matched to a resident first by BookingID
''' and then by ResidentIDString, creating one if neither matches. The resident's names, gender,
''' ethnic code, location, IDs and dates are set, a new resident is opened with a zero balance, and
''' an existing one is saved and reopened when its booking date is after its close date. The
''' resident's primary contact address is then written, reusing the shared _Residents and _Contacts
''' lists for every line, and AfterImport raises ImportComplete.
''' </summary>
Public Class InterSLamResidentIO
	Inherits TFFileFromString
    ' Members
	Private _Residents As New FinancialEntityList             ' For reverse-finding codes from strings
	Private _Contacts As New ContactList
    Private _Line As ImportLine

#Region "/// Enums ///"

    ''' <summary>
    ''' Parsed line with every field kept as text; Race holds the numeric code chosen by the parser
    ''' rather than the letter from the file.
    ''' </summary>
    Private Structure ImportLine
        Dim InmateID As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim Race As String
        Dim Sex As String
        Dim Location1 As String
        Dim StreetAddr1 As String
        Dim StreetAddr2 As String
        Dim StreetAddr3 As String
        Dim StreetAddr4 As String
        Dim CityAddr As String
        Dim StateAddr As String
        Dim ZIPAddr As String
        Dim DateofBirth As String
        Dim BookinDate As String

    End Structure

    ''' <summary>
    ''' Zero-based comma field positions in each line, so InmateID is field 0 and BookinDate is
    ''' field 15.
    ''' </summary>
    Public Enum TFInterSLamResidentFormat
        InmateID
        FirstName
        MiddleName
        LastName
        Race
        Sex
        Location1
        StreetAddr1
        StreetAddr2
        StreetAddr3
        StreetAddr4
        CityAddr
        StateAddr
        ZIPAddr
        DateofBirth
        BookinDate
    End Enum

#End Region

    Protected Overrides Function ProcessImportLine( _
          ByVal Line As String, _
          ByVal LineNumber As Integer _
        ) As String

        Dim ResidentEntity As FinancialEntity
        Dim ParseLine As ImportLine
        Dim sngCharge As Integer = 0

        ParseLine = ParseInterSLamResidentLine(Line, LineNumber)
        ' Lines whose first field is not numeric, such as a header line, are skipped.
        If Not IsNumeric(ParseLine.InmateID) Then
            Return ""
        End If

        ' Look for a resident record with this resident code
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ParseLine.InmateID.Trim)
        If _Residents.Count < 1 Then     ' If not found
            ' Now, look for a resident record with this resident description
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParseLine.InmateID.Trim)
            If _Residents.Count < 1 Then     ' If not found
                ResidentEntity = _Residents.NewEntity
            Else
                ResidentEntity = _Residents.Item(0)
            End If
        Else
            ResidentEntity = _Residents.Item(0)
        End If

        ' Set defaults
        With ResidentEntity
            .EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            .FirstName = ParseLine.FirstName.Trim
            .LastName = ParseLine.LastName.Trim
            .MiddleName = ParseLine.MiddleName.Trim
            ' Only a trimmed uppercase F gives F; every other value, blank included, gives M.
            Select Case ParseLine.Sex.Trim
                Case "F"
                    .Gender = "F"
                Case Else
                    .Gender = "M"
            End Select

            ' The parser always stores a numeric code here, so CInt receives text such as 6 or 0.
            If ParseLine.Race.Trim.Length > 0 Then
                .EthnicCode = CInt(ParseLine.Race)
            End If

            .PrivilegeLevel = 5
            .Location1 = ParseLine.Location1.Trim
            .ResidentIDString = ParseLine.InmateID.Trim
            .BookingID = ParseLine.InmateID.Trim
            If IsDate(ParseLine.BookinDate) Then
                .BookInDate = ParseLine.BookinDate
            End If
            If IsDate(ParseLine.DateofBirth) Then
                .Birthday = ParseLine.DateofBirth
            End If

            ' New residents start with a zero balance, and the admit kit settings are passed to
            ' OpenEntity.
            sngCharge = 0
            If ResidentEntity.IsNew Then
                .OpenEntity( _
                    GlobalSettings.Database, _
                    sngCharge, _
                    libLockdown.Transaction.AddTypeEnum.Import, _
                    "IMPORTED", _
                    GlobalSettings.UserOptions.AdmitKitEnabled, _
                    Date.Now, _
                    Date.Now, _
                    "", _
                    0, _
                    0, _
                    GlobalSettings.UserOptions.SecondAdmitKitEnabled _
                    )
            Else
                .DBUpdate(Nothing)
                ' Reopens only an inactive resident whose booking date parses and falls after
                ' DateClosed; a booking date on or before the close date leaves the resident
                ' closed.
                If Not .IsActive AndAlso IsDate(ParseLine.BookinDate) AndAlso .DateClosed < CDate(ParseLine.BookinDate) Then
                    .ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
                End If

            End If

            ' Assign the contact
            Contact(ParseLine, ResidentEntity)

        End With
    End Function

    Private Sub Contact( _
        ByVal ParseLine As ImportLine, _
        ByVal Resident As FinancialEntity)

        Dim PrimaryContact As libLockdown.Contact
        ' The address is written only when StreetAddr3 is not Nothing.
        If ParseLine.StreetAddr3 Is Nothing Then
        Else
            _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, _
                    Resident.EntityID, libLockdown.Contact.ContactType.Primary)
            If _Contacts.Count > 0 Then
                PrimaryContact = _Contacts.Item(0)
            Else
                PrimaryContact = _Contacts.NewContact
            End If
            PrimaryContact.EntityID = Resident.EntityID
            PrimaryContact.Type = libLockdown.Contact.ContactType.Primary
            ' The four street parts are joined with single spaces, so empty parts leave extra
            ' spaces in the result.
            PrimaryContact.HomeStreet = ParseLine.StreetAddr1 & " " & ParseLine.StreetAddr2 & " " & ParseLine.StreetAddr3 & " " & ParseLine.StreetAddr4
            PrimaryContact.HomeCity = ParseLine.CityAddr
            PrimaryContact.HomeState = ParseLine.StateAddr
            PrimaryContact.HomeZIP = ParseLine.ZIPAddr
            PrimaryContact.Type = libLockdown.Contact.ContactType.Primary
            ' A new contact is inserted and an existing primary contact is updated in place.
            If PrimaryContact.IsNew Then
                PrimaryContact.DBNew(Nothing)
            Else
                PrimaryContact.DBUpdate(Nothing)
            End If

        End If
    End Sub

    ''' <summary>
    ''' No preparation is done before this import.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String

    End Function

    ''' <summary>
    ''' Only raises ImportComplete.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

#Region "/// Parsing ///"

    ''' <summary>
    ''' Keeps only characters 32 to 126, which drops tabs, line breaks and non-ASCII text, then
    ''' splits on every comma; a field containing a comma shifts later fields, and a line with fewer
    ''' than 16 fields throws IndexOutOfRangeException.
    ''' </summary>
    Private Function ParseInterSLamResidentLine( _
          ByVal Line As String, _
          ByVal LineNumber As Integer _
          ) As ImportLine

        ' Create a new list entity object
        Dim ResidentLine As ImportLine
        Dim strCharge As String
        Dim i As Object
        Dim CleanLine As String = ""
        For i = 0 To (Line.Length - 1)
            Select Case Line.Chars(i)
                Case Chr(32) To Chr(126)
                    CleanLine &= Line.Chars(i)
            End Select
        Next i


        Dim Fields() As String = CleanLine.Split(",")
        ResidentLine.InmateID = Fields(TFInterSLamResidentFormat.InmateID)
        ResidentLine.LastName = Fields(TFInterSLamResidentFormat.LastName)
        ResidentLine.FirstName = Fields(TFInterSLamResidentFormat.FirstName)
        ResidentLine.MiddleName = Fields(TFInterSLamResidentFormat.MiddleName)

        ' The race letter is matched case-insensitively, and U or any unlisted value gives 0.
        Select Case Fields(TFInterSLamResidentFormat.Race).Trim
            Case "W", "w"
                strCharge = 6
            Case "B", "b"
                strCharge = 3
            Case "A", "a"
                strCharge = 5
            Case "I", "i"
                strCharge = 1
            Case "U", "u"
                strCharge = 0
            Case Else
                strCharge = 0
        End Select

        ' The integer code is stored as its string form.
        ResidentLine.Race = strCharge
        ResidentLine.Sex = Fields(TFInterSLamResidentFormat.Sex)
        ResidentLine.Location1 = Fields(TFInterSLamResidentFormat.Location1)
        ResidentLine.StreetAddr1 = Fields(TFInterSLamResidentFormat.StreetAddr1)
        ResidentLine.StreetAddr2 = Fields(TFInterSLamResidentFormat.StreetAddr2)
        ResidentLine.StreetAddr3 = Fields(TFInterSLamResidentFormat.StreetAddr3)
        ResidentLine.StreetAddr4 = Fields(TFInterSLamResidentFormat.StreetAddr4)
        ResidentLine.CityAddr = Fields(TFInterSLamResidentFormat.CityAddr)
        ResidentLine.StateAddr = Fields(TFInterSLamResidentFormat.StateAddr)
        ResidentLine.ZIPAddr = Fields(TFInterSLamResidentFormat.ZIPAddr)
        ResidentLine.DateofBirth = Fields(TFInterSLamResidentFormat.DateofBirth)
        ResidentLine.BookinDate = Fields(TFInterSLamResidentFormat.BookinDate)
        Return ResidentLine

    End Function

#End Region

End Class
