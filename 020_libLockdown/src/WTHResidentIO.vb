''' <summary>
''' Imports semicolon-separated resident lines and keeps each resident's details and primary address
''' up to date. ParseWTHResidentLine splits a line into an ImportLine, reading the address and extra
''' columns only when the line is long enough. ProcessImportLine then finds the resident by booking
''' ID, falling back to the resident ID string, or creates one. It overwrites names, gender, ethnic
''' code, locations and dates, then opens a new account with a zero balance or saves and reopens an
''' existing one. When an address was parsed, the resident's primary contact is created or updated.
''' AfterImport raises ImportComplete.
''' </summary>
Public Class WTHResidentIO
    Inherits TFFileFromString

    ''' <summary>
    ''' One list for residents and one for contacts are reused by every ProcessImportLine call
    ''' instead of being created per line.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Contacts As New ContactList
    Private _Line As ImportLine

    ''' <summary>
    ''' Fields not present in a short line stay Nothing, and ProcessImportLine checks Location4 and
    ''' StreetAddr for Nothing to tell which layout was read.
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

    End Structure

    ''' <summary>
    ''' Column indexes. With 17 or more fields, Location4 and the address come from columns 12 to
    ''' 16. With 19 or more, the ReferenceID is read; with 24 or more, the address is rebuilt from
    ''' columns 18 to 23, replacing the first.
    ''' </summary>
    Enum TFWTHResidentFormat

        InternalBookingID
        InmateID
        LastName
        FirstName
        MiddleName
        Suffix
        Race
        Sex
        DateofBirth
        Location1
        Location2
        Location3
        Location4
        StreetAddr
        CityAddr
        StateAddr
        ZIPAddr
        ReferenceID
        ''' <summary>
        ''' Columns StreetNum to Zip appear only in the 24-column layout and override the address
        ''' taken from columns 13 to 16.
        ''' </summary>
        StreetNum
        StreetDir
        Street
        City
        State
        Zip

    End Enum

    Public Delegate Sub ImportCompleteEventHandler()

    Public Event ImportComplete As ImportCompleteEventHandler

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        Dim tFE As FinancialEntity
        Dim thisContact As Contact
        Dim sValues() As String
        Dim rLine As ImportLine
        Dim sScheduledActions As String = ""
        Dim iBookingID As Integer = 0

        rLine = ParseWTHResidentLine(Line, LineNumber)

        ' A booking ID such as "A123" throws before any lookup, so a bad line changes no resident.
        If Not IsNumeric(rLine.InternalBookingID) Then
            Throw New Exception($"Line {LineNumber.ToString} has a non-numeric internal booking ID.")
        End If

        ' The trimmed booking ID is stored in both BookingID and ResidentIDString further down, so
        ' either lookup can find a resident saved by this import.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, rLine.InternalBookingID.Trim)
        If _Residents.Count < 1 Then

            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, rLine.InternalBookingID.Trim)

            If _Residents.Count < 1 Then
                tFE = _Residents.NewEntity
            Else
                tFE = _Residents(0)
            End If
        Else
            tFE = _Residents(0)
        End If

        tFE.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

        tFE.FirstName = rLine.FirstName.Trim
        tFE.LastName = rLine.LastName.Trim
        tFE.MiddleName = rLine.MiddleName.Trim
        tFE.SurName = rLine.Suffix.Trim         'put suffix in surname field
        ' Any value other than "F", including a blank, is imported as "M".
        If rLine.Sex.Trim = "F" Then
            tFE.Gender = "F"
        Else
            tFE.Gender = "M"
        End If

        If rLine.Race.Trim.Length > 0 Then
            ' Race is compared trimmed: W or B map; anything else is Unspecified.
            If rLine.Race.Trim = "W" Then
                tFE.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            ElseIf rLine.Race.Trim = "B" Then
                tFE.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            Else
                tFE.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If
        Else
            tFE.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If

        ' Every imported resident is set to PrivilegeLevel 5, whatever level it held before.
        tFE.PrivilegeLevel = 5

        'the below location fields are actually director,deputy director,phone - but these fields are not used in the current organization
        'so the import will use the first 3 fields for location 1, 2 and 3
        tFE.Location1 = rLine.Location1.Trim
        tFE.Location2 = rLine.Location2.Trim
        tFE.Location3 = rLine.Location3.Trim
        'will keep field above 3 for outside contact
        'also above are literally the last name and first name of inmate
        If rLine.Location4 IsNot Nothing Then
            tFE.Location4 = rLine.Location4.Trim
        End If

        tFE.ResidentIDString = rLine.InternalBookingID.Trim
        tFE.BookingID = rLine.InternalBookingID.Trim

        ' Dates that fail IsDate leave the stored value unchanged, and CDate reads them in the
        ' current culture's date order.
        If IsDate(rLine.BookinDate) Then
            tFE.BookInDate = CDate(rLine.BookinDate)
        End If

        If IsDate(rLine.DateofBirth) Then
            tFE.Birthday = CDate(rLine.DateofBirth)
        End If

        ' Despite its name, this is the opening balance passed to OpenEntity, so new residents
        ' always start at zero.
        iBookingID = CInt(0)

        If tFE.IsNew Then
            ' Whether admit kits are issued on opening comes from the two user options.
            tFE.OpenEntity(GlobalSettings.Database, iBookingID, Transaction.AddTypeEnum.Import,
            "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
        Else
            ' An existing resident is saved first and reopened only if inactive, with the same
            ' admit kit options as a new one.
            tFE.DBUpdate(Nothing)
            If Not tFE.IsActive Then
                tFE.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
            End If
        End If

        ' A contact is written only when the line had at least 17 fields. Its primary contact is
        ' looked up by entity ID, so each resident keeps at most one record updated here.
        If rLine.StreetAddr IsNot Nothing Then
            _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, tFE.EntityID, Contact.ContactType.Primary)
            If _Contacts.Count > 0 Then
                thisContact = _Contacts(0)
            Else
                thisContact = _Contacts.NewContact
            End If
            thisContact.EntityID = tFE.EntityID
            thisContact.Type = Contact.ContactType.Primary
            thisContact.HomeStreet = rLine.StreetAddr
            thisContact.HomeCity = rLine.CityAddr
            thisContact.HomeState = rLine.StateAddr
            thisContact.HomeZIP = rLine.ZIPAddr
            If thisContact.IsNew Then
                thisContact.DBNew(Nothing)
            Else
                thisContact.DBUpdate(Nothing)
            End If
        End If

    End Function

    Protected Overrides Function BeforeImport() As String


    End Function

    Protected Overrides Function AfterImport() As String

        RaiseEvent ImportComplete()

    End Function

    ''' <summary>
    ''' The line is split on every semicolon without quote handling, and a line with fewer than 12
    ''' fields fails when Location3 is read.
    ''' </summary>
    Private Function ParseWTHResidentLine(Line As String, LineNumber As Integer) As ImportLine

        Dim tLine() As String
        tLine = Line.Split(";")
        With ParseWTHResidentLine
            .InternalBookingID = tLine(TFWTHResidentFormat.InternalBookingID)
            .InmateID = tLine(TFWTHResidentFormat.InmateID)
            .LastName = tLine(TFWTHResidentFormat.LastName)
            .FirstName = tLine(TFWTHResidentFormat.FirstName)
            .MiddleName = tLine(TFWTHResidentFormat.MiddleName)
            .Suffix = tLine(TFWTHResidentFormat.Suffix)
            .Race = tLine(TFWTHResidentFormat.Race)
            .Sex = tLine(TFWTHResidentFormat.Sex)
            .DateofBirth = tLine(TFWTHResidentFormat.DateofBirth)
            .Location1 = tLine(TFWTHResidentFormat.Location1)
            .Location2 = tLine(TFWTHResidentFormat.Location2)
            .Location3 = tLine(TFWTHResidentFormat.Location3)
            ' A length greater than 16 means at least 17 fields, which is enough to include
            ' Location4 and the four address columns.
            If tLine.Length > TFWTHResidentFormat.ZIPAddr Then      'handle two file formats.  Either 4 fields to construct address line
                '...or the false 'street' field is blank and it instead is the resident line 4
                .Location4 = tLine(TFWTHResidentFormat.Location4)
                .StreetAddr = tLine(TFWTHResidentFormat.StreetAddr)
                .CityAddr = tLine(TFWTHResidentFormat.CityAddr)
                .StateAddr = tLine(TFWTHResidentFormat.StateAddr)
                .ZIPAddr = tLine(TFWTHResidentFormat.ZIPAddr)
            End If
            ' A length greater than 18 means at least 19 fields, which is enough to include
            ' ReferenceID.
            If tLine.Length > TFWTHResidentFormat.StreetNum Then .ReferenceID = tLine(TFWTHResidentFormat.ReferenceID)
            If tLine.Length > TFWTHResidentFormat.Zip Then
                ' With at least 24 fields the street is built from its parts, e.g. "12", "N",
                ' "Main St" gives "12 N Main St". With a blank direction, "12", "", "Main" gives
                ' "12 Main" because the inner Trim drops the extra space.
                .StreetAddr = ((tLine(TFWTHResidentFormat.StreetNum) & " " & tLine(TFWTHResidentFormat.StreetDir)).Trim & " " & tLine(TFWTHResidentFormat.Street)).Trim
                .CityAddr = tLine(TFWTHResidentFormat.City)
                .StateAddr = tLine(TFWTHResidentFormat.State)
                .ZIPAddr = tLine(TFWTHResidentFormat.Zip)
            End If
        End With

    End Function
End Class
