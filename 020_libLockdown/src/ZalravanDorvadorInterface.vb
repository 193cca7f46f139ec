''' <summary>
''' Imports a fixed-width resident file, creating or updating one resident entity and its primary
''' contact per line. ParseInmateLine cuts each line into an ImportLine of trimmed text using the
''' offsets in DorvadorFileLayout. ProcessImportLine matches an existing resident by resident ID,
''' then by booking ID, and copies the line's fields onto it. New residents are opened, while
''' existing ones are saved and then reopened or released according to the line's release date. The
''' _Residents list is reused for every lookup, so the entity being edited is always an item from
''' the latest search.
''' </summary>
Public Class ZalravanDorvadorInterface
    Inherits TFFileFromString

#Region "Private Data"
    ''' <summary>
    ''' Zero-based start and length of each field; each start is the previous start plus its length
    ''' (BookingID 9 = 0 + 9, PermanentID 21 = 9 + 12). HousedFor ends at 308, so a line shorter
    ''' than 308 characters makes Substring throw.
    ''' </summary>
    Public Enum DorvadorFileLayout

        ORI_Start = 0
        ORI_Length = 9
        BookingID_Start = 9
        BookingID_Length = 12
        PermanentID_Start = 21
        PermanentID_Length = 9

        LastName_Start = 30
        LastName_Length = 50
        FirstName_Start = 80
        FirstName_Length = 25
        MiddleName_Start = 105
        MiddleName_Length = 15
        Suffix_Start = 120
        Suffix_Length = 4
        Location1_Start = 124
        Location1_Length = 4
        Location2_Start = 128
        Location2_Length = 4
        Location3_Start = 132
        Location3_Length = 4
        SSN_Start = 136
        SSN_Length = 9

        AdmitDate_Start = 145
        AdmitDate_Length = 8
        AdmitTime_Start = 153
        AdmitTime_Length = 6
        ReleaseDate_Start = 159
        ReleaseDate_Length = 8
        ReleaseTime_Start = 167
        ReleaseTime_Length = 6
        Gender_Start = 173
        Gender_Length = 4
        Birthdate_Start = 177
        Birthdate_Length = 8
        Race_Start = 185
        Race_Length = 4
        Height_Start = 189
        Height_Length = 3
        Weight_Start = 192
        Weight_Length = 3
        StreetNumber_Start = 195
        StreetNumber_Length = 8
        StreetExtension_Start = 203
        StreetExtension_Length = 5
        Direction_Start = 208
        Direction_Length = 4
        StreetName_Start = 212
        StreetName_Length = 35
        StreetSuffix_Start = 247
        StreetSuffix_Length = 4
        City_Start = 251
        City_Length = 25
        State_Start = 276
        State_Length = 4
        Zip_Start = 280
        Zip_Length = 10
        BookedBy_Start = 290
        BookedBy_Length = 9
        HousedFor_Start = 299
        HousedFor_Length = 9
    End Enum
#End Region

#Region "Private Data"
    ''' <summary>
    ''' Holds the text of one parsed line; HeldFor is read from the HousedFor field, and ResidentID
    ''' has only its leading zeros stripped.
    ''' </summary>
    Public Structure ImportLine
        Public BookingID As String
        Public ResidentID As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public Suffix As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public SSN As String
        Public Gender As String
        Public Birthdate As String
        Public Race As String
        Public StreetNumber As String
        Public StreetExtension As String
        Public Direction As String
        Public StreetName As String
        Public StreetSuffix As String
        Public City As String
        Public State As String
        Public Zip As String
        Public HeldFor As String
        Public ReleaseDate As String
        Public ORI As String
    End Structure

    ''' <summary>
    ''' One search list reused for every line; each DBFind replaces the set that Entity is drawn
    ''' from.
    ''' </summary>
    Private _Residents As New FinancialEntityList

#End Region

#Region "Construction / Destruction"

#End Region

#Region "Public Methods"

    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String


    End Function

    ''' <summary>
    ''' A match on resident ID wins over a match on booking ID; with neither, a new entity is
    ''' created, and IsNew later selects open rather than update.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        Dim DorvadorLine As ImportLine
        Dim Entity As FinancialEntity
        Dim Contact As Contact
        Dim BirthdateString() As String

        DorvadorLine = ParseInmateLine(Line, LineNumber)

        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, DorvadorLine.ResidentID.Trim())

        If _Residents.Count() < 1 Then

            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, DorvadorLine.BookingID.Trim())

            If _Residents.Count() < 1 Then
                Entity = _Residents.NewEntity()
            Else
                Entity = _Residents.Item(0)
            End If

        Else
            Entity = _Residents.Item(0)

        End If

        Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Entity.FirstName = DorvadorLine.FirstName.Trim()
        Entity.LastName = DorvadorLine.LastName.Trim()
        Entity.MiddleName = DorvadorLine.MiddleName.Trim()
        Entity.SurName = DorvadorLine.Suffix.Trim()

        ' An empty gender leaves the stored value unchanged; any other value besides F
        ' (case-insensitive) is stored as M.
        If DorvadorLine.Gender.Trim().Length() > 0 Then

            If String.Compare(DorvadorLine.Gender.Trim(), "F", True) = 0 Then
                Entity.Gender = "F"
            Else
                Entity.Gender = "M"
            End If

        End If

        If DorvadorLine.Race.Trim().Length() > 0 Then
            ' ParseInmateLine already trimmed Race, so a one-letter code compares directly; any
            ' other text maps to Unspecified.
            If DorvadorLine.Race = "w" Or DorvadorLine.Race = "W" Then
                Entity.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            ElseIf DorvadorLine.Race = "B" Or DorvadorLine.Race = "b" Then
                Entity.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            ElseIf DorvadorLine.Race = "H" Or DorvadorLine.Race = "h" Then
                Entity.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
            Else
                Entity.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If

        Else
            Entity.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified

        End If

        Entity.Location1 = DorvadorLine.Location1.Trim()
        Entity.Location2 = DorvadorLine.Location2.Trim()
        Entity.Location3 = DorvadorLine.Location3.Trim()
        ' The ID is stored in the same zero-stripped, trimmed form used in the lookup above, so a
        ' later import of the same line finds this entity.
        Entity.ResidentIDString = DorvadorLine.ResidentID.Trim()
        Entity.BookingID = DorvadorLine.BookingID.Trim()
        Entity.PhoneOrderID = DorvadorLine.BookingID.Trim()


        ' A blank or non-yyyyMMdd birthdate throws and is ignored, leaving the stored Birthday
        ' unchanged.
        Try
            Dim MyFormat As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture

            Entity.Birthday = Date.ParseExact(DorvadorLine.Birthdate, "yyyyMMdd", MyFormat)
        Catch ex As Exception

        End Try

        ' These three HeldFor values map to fixed privilege levels 9, 8 and 7; every other value
        ' gets the default level from the user options.
        If DorvadorLine.HeldFor.ToUpper() = "VA0420000" Then
            Entity.PrivilegeLevel = 9
        ElseIf DorvadorLine.HeldFor.ToUpper() = "VA0420100" Then
            Entity.PrivilegeLevel = 8
        ElseIf DorvadorLine.HeldFor.ToUpper() = "033" Then
            Entity.PrivilegeLevel = 7
        Else
            Entity.PrivilegeLevel = GlobalSettings.UserOptions.DefaultPrivilegeLevel
        End If

        Entity.SocialSecurityID = DorvadorLine.SSN
        Entity.HeldForAgency = DorvadorLine.HeldFor

        ' New entities are opened with the import add type, the "IMPORTED" note and the current
        ' date; the release date is not checked for them.
        If Entity.IsNew() Then
            Entity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now(), Date.Now(), "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)

        Else
            Entity.DBUpdate()

            Dim RelDate As Date

            Try
                Dim MyFormat As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture

                ' A blank or unparsable release date becomes New Date(1800, 1, 1), which the
                ' checks below treat as having no release date.
                RelDate = Date.ParseExact(DorvadorLine.ReleaseDate, "yyyyMMdd", MyFormat)
            Catch ex As Exception
                RelDate = New Date(1800, 1, 1)
            End Try

            ' An inactive resident is reopened when there is no release date or it is still in the
            ' future. An active one is released when the release date is on or before midnight
            ' today, so a release date of today releases. A failure during release is ignored so
            ' the contact update still runs.
            If Not Entity.IsActive And (RelDate = New Date(1800, 1, 1) Or RelDate > Date.Now()) Then

                Entity.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            ElseIf Entity.IsActive And (RelDate <> New Date(1800, 1, 1) And RelDate <= CDate(Date.Now().ToShortDateString())) Then
                Try
                    Entity.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.MovedTransferred, "", "Auto Release", 0, False, 0, False, DateNow(), DateNow(), "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                Catch ex As Exception

                End Try
            End If

        End If

        ' Loads the entity's primary contact or inserts a new one, so the address fields below
        ' always land on a saved record.
        Dim Contacts As New ContactList()
        Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Entity.EntityID, Contact.ContactType.Primary)

        If Contacts.Count() > 0 Then
            Contact = Contacts.Item(0)
        Else
            Contact = Contacts.NewContact()
            Contact.Type = Contact.ContactType.Primary
            Contact.EntityID = Entity.EntityID
            Contact.DBNew()
        End If


        Contact.HomeCity = DorvadorLine.City
        Contact.HomeState = DorvadorLine.State
        ' The parts are joined with fixed spaces, two after the number, and are not trimmed, so
        ' empty parts leave extra spaces in the street.
        Contact.HomeStreet = DorvadorLine.StreetNumber & "  " & DorvadorLine.StreetExtension & " " & DorvadorLine.Direction & " " & DorvadorLine.StreetName & " " & DorvadorLine.StreetSuffix
        Contact.HomeZIP = DorvadorLine.Zip
        Contact.DBUpdate()

    End Function

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Slices each field by start and length, then trims it. ResidentID only loses its leading
    ''' zeros ("000012345" gives "12345"), and any trailing spaces are trimmed in ProcessImportLine.
    ''' </summary>
    Public Function ParseInmateLine(Line As String, LineNumber As Integer) As ImportLine

        Dim DorvadorLine As New ImportLine

        DorvadorLine.Birthdate = Line.Substring(DorvadorFileLayout.Birthdate_Start, DorvadorFileLayout.Birthdate_Length).Trim()
        DorvadorLine.BookingID = Line.Substring(DorvadorFileLayout.BookingID_Start, DorvadorFileLayout.BookingID_Length).Trim()
        DorvadorLine.City = Line.Substring(DorvadorFileLayout.City_Start, DorvadorFileLayout.City_Length).Trim()
        DorvadorLine.Direction = Line.Substring(DorvadorFileLayout.Direction_Start, DorvadorFileLayout.Direction_Length).Trim()
        DorvadorLine.FirstName = Line.Substring(DorvadorFileLayout.FirstName_Start, DorvadorFileLayout.FirstName_Length).Trim()
        DorvadorLine.Gender = Line.Substring(DorvadorFileLayout.Gender_Start, DorvadorFileLayout.Gender_Length).Trim()
        DorvadorLine.HeldFor = Line.Substring(DorvadorFileLayout.HousedFor_Start, DorvadorFileLayout.HousedFor_Length).Trim()
        DorvadorLine.LastName = Line.Substring(DorvadorFileLayout.LastName_Start, DorvadorFileLayout.LastName_Length).Trim()
        DorvadorLine.Location1 = Line.Substring(DorvadorFileLayout.Location1_Start, DorvadorFileLayout.Location1_Length).Trim()
        DorvadorLine.Location2 = Line.Substring(DorvadorFileLayout.Location2_Start, DorvadorFileLayout.Location2_Length).Trim()
        DorvadorLine.Location3 = Line.Substring(DorvadorFileLayout.Location3_Start, DorvadorFileLayout.Location3_Length).Trim()
        DorvadorLine.MiddleName = Line.Substring(DorvadorFileLayout.MiddleName_Start, DorvadorFileLayout.MiddleName_Length).Trim()
        DorvadorLine.Race = Line.Substring(DorvadorFileLayout.Race_Start, DorvadorFileLayout.Race_Length).Trim()
        DorvadorLine.ResidentID = Line.Substring(DorvadorFileLayout.PermanentID_Start, DorvadorFileLayout.PermanentID_Length).TrimStart("0"c)
        DorvadorLine.SSN = Line.Substring(DorvadorFileLayout.SSN_Start, DorvadorFileLayout.SSN_Length).Trim()
        DorvadorLine.State = Line.Substring(DorvadorFileLayout.State_Start, DorvadorFileLayout.State_Length).Trim()
        DorvadorLine.StreetExtension = Line.Substring(DorvadorFileLayout.StreetExtension_Start, DorvadorFileLayout.StreetExtension_Length).Trim()
        DorvadorLine.StreetName = Line.Substring(DorvadorFileLayout.StreetName_Start, DorvadorFileLayout.StreetName_Length).Trim()
        DorvadorLine.StreetNumber = Line.Substring(DorvadorFileLayout.StreetNumber_Start, DorvadorFileLayout.StreetNumber_Length).Trim()
        DorvadorLine.StreetSuffix = Line.Substring(DorvadorFileLayout.StreetSuffix_Start, DorvadorFileLayout.StreetSuffix_Length).Trim()
        DorvadorLine.Suffix = Line.Substring(DorvadorFileLayout.Suffix_Start, DorvadorFileLayout.Suffix_Length).Trim()
        DorvadorLine.Zip = Line.Substring(DorvadorFileLayout.Zip_Start, DorvadorFileLayout.Zip_Length).Trim()
        DorvadorLine.ReleaseDate = Line.Substring(DorvadorFileLayout.ReleaseDate_Start, DorvadorFileLayout.ReleaseDate_Length).Trim()
        DorvadorLine.ORI = Line.Substring(DorvadorFileLayout.ORI_Start, DorvadorFileLayout.ORI_Length).Trim()

        Return DorvadorLine

    End Function

#End Region
End Class
