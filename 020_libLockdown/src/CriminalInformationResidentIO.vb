''' <summary>
''' Imports semicolon-delimited resident lines into financial entities and their primary contact
''' addresses. Each line is split by column position into an ImportLine, then matched to an existing
''' resident by booking ID, then by resident ID string, or a new entity is created. New entities are
''' opened and existing ones are updated, and reopened if inactive. When the address columns are
''' present, the primary contact is created or updated. The _Residents and _Contacts lists are
''' shared across lines and re-queried for each line, and AfterImport raises ImportComplete.
''' </summary>
Public Class CriminalInformationResidentIO
    Inherits TFFileFromString
    ''' <summary>
    ''' The enum values are the zero-based column positions in the split line, for example Location1
    ''' = 10 and ReferenceID = 18.
    ''' </summary>
    Enum TFCriminalInfoResidentFormat
        InternalBookingID
        InmateID
        FirstName
        MiddleName
        LastName
        Suffix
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
        ReferenceID
    End Enum
    Private _Residents As New FinancialEntityList
    Private _Contacts As New ContactList
    Private _Line As ImportLine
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
    ''' Returns an empty string. A non-numeric booking ID, a non-integer Race value or a short line
    ''' throws to the base class.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim strReturn As String = ""
        Dim e As FinancialEntity
        Dim sa As String()
        Dim inputLine As ImportLine
        Dim s As String = ""
        Dim tid As Integer = 0

        inputLine = ParseCriminalInfoResidentLine(Line, LineNumber)
        If Not IsNumeric(inputLine.InternalBookingID) Then
            Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric internal booking ID.")
        End If

        ' Booking ID is tried first and the resident ID string second. Only when both find nothing
        ' is a new entity created.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, inputLine.InternalBookingID.Trim)
        If _Residents.Count < 1 Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, inputLine.InmateID.Trim)
            If _Residents.Count < 1 Then
                e = _Residents.NewEntity
            Else
                e = _Residents.Item(0)
            End If
        Else
            e = _Residents.Item(0)
        End If

        e.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        e.FirstName = inputLine.FirstName.Trim
        e.LastName = inputLine.LastName.Trim
        e.MiddleName = inputLine.MiddleName.Trim
        e.SurName = inputLine.Suffix.Trim
        ' Only "F" after trimming maps to female; any other value, including blank, becomes "M".
        If inputLine.Sex.Trim = "F" Then
            e.Gender = "F"
        Else
            e.Gender = "M"
        End If
        If inputLine.Race.Trim.Length > 0 Then
            ' A non-blank Race value must be integer text, for example "3" becomes 3; otherwise
            ' CInt throws.
            e.EthnicCode = CInt(inputLine.Race)
        Else
            e.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If
        ' Every imported resident gets privilege level 5.
        e.PrivilegeLevel = 5
        e.Location1 = inputLine.Location1.Trim
        e.Location2 = inputLine.Location2.Trim
        e.Location3 = inputLine.Location3.Trim
        ' Location4 stays Nothing when the line has 14 or fewer fields, so its existing value is
        ' kept.
        If Not inputLine.Location4 Is Nothing Then
            e.Location4 = inputLine.Location4.Trim
        End If
        e.ResidentIDString = inputLine.InmateID.Trim
        e.BookingID = inputLine.InternalBookingID.Trim
        ' Unparseable or blank dates leave the entity's stored dates unchanged.
        If IsDate(inputLine.BookinDate) Then
            e.BookInDate = CDate(inputLine.BookinDate)
        End If
        If IsDate(inputLine.DateofBirth) Then
            e.Birthday = CDate(inputLine.DateofBirth)
        End If
        tid = 0

        If e.IsNew Then
            e.OpenEntity(GlobalSettings.Database, tid, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
        Else
            e.DBUpdate()
            ' An inactive resident who reappears in the file is reopened with the same admit-kit
            ' options used for new entities.
            If Not e.IsActive Then
                e.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            End If
        End If

        ' The address fields are read only when all four address columns are present, so short
        ' lines never touch the contact.
        If Not inputLine.StreetAddr Is Nothing Then
            ' Uses the EntityID just assigned or loaded, so this step must come after the entity
            ' is opened or updated.
            _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, e.EntityID, Contact.ContactType.Primary)
            Dim c As Contact
            If _Contacts.Count > 0 Then
                c = _Contacts.Item(0)
            Else
                c = _Contacts.NewContact
            End If
            c.EntityID = e.EntityID
            c.Type = Contact.ContactType.Primary
            c.HomeStreet = inputLine.StreetAddr
            c.HomeCity = inputLine.CityAddr
            c.HomeState = inputLine.StateAddr
            c.HomeZIP = inputLine.ZIPAddr
            c.Type = Contact.ContactType.Primary
            If c.IsNew Then
                c.DBNew()
            Else
                c.DBUpdate()
            End If

        End If

        Return strReturn
    End Function
    Protected Overrides Function BeforeImport() As String
        Dim strReturn As String

        Return strReturn
    End Function
    Protected Overrides Function AfterImport() As String
        Dim strReturn As String
        RaiseEvent ImportComplete()
        Return strReturn
    End Function
    Public Event ImportComplete()

    Private Function ParseCriminalInfoResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        ' Indices 0 to 9 are read without a length check, so a line with fewer than ten fields
        ' throws.
        Dim sa() As String = Line.Split(";"c)
        Dim strReturn As ImportLine

        strReturn.InternalBookingID = sa(TFCriminalInfoResidentFormat.InternalBookingID)
        Dim ssn As String = sa(TFCriminalInfoResidentFormat.InmateID)
        ' InmateID must be at least 20 characters. The first five, with leading zeros removed, are
        ' joined to characters 14 to 19; for example, "00123abcdefghi456789" gives "123456789".
        Dim ss1 As String = ssn.Substring(0, 5)
        Dim ss2 As String = ssn.Substring(14, 6)
        strReturn.InmateID = ss1.TrimStart("0"c) & ss2
        strReturn.LastName = sa(TFCriminalInfoResidentFormat.LastName)
        strReturn.FirstName = sa(TFCriminalInfoResidentFormat.FirstName)
        strReturn.MiddleName = sa(TFCriminalInfoResidentFormat.MiddleName)
        strReturn.Suffix = sa(TFCriminalInfoResidentFormat.Suffix)
        strReturn.Race = sa(TFCriminalInfoResidentFormat.Race)
        strReturn.Sex = sa(TFCriminalInfoResidentFormat.Sex)
        strReturn.DateofBirth = sa(TFCriminalInfoResidentFormat.DateofBirth)
        strReturn.BookinDate = sa(TFCriminalInfoResidentFormat.BookinDate)

        ' Location1 to Location3 default to empty when their columns are missing, so the later
        ' Trim calls are safe.
        If sa.Length > 10 Then
            strReturn.Location1 = sa(TFCriminalInfoResidentFormat.Location1)
        Else
            strReturn.Location1 = String.Empty
        End If

        If sa.Length > 11 Then
            strReturn.Location2 = sa(TFCriminalInfoResidentFormat.Location2)
        Else
            strReturn.Location2 = String.Empty
        End If

        If sa.Length > 12 Then
            strReturn.Location3 = sa(TFCriminalInfoResidentFormat.Location3)
        Else
            strReturn.Location3 = String.Empty
        End If

        If sa.Length > 13 Then
            strReturn.Location4 = sa(TFCriminalInfoResidentFormat.Location4)
        End If

        ' Requires at least 18 fields, so all four address columns (14 to 17) are read together.
        If sa.Length > 17 Then
            strReturn.StreetAddr = sa(TFCriminalInfoResidentFormat.StreetAddr)
            strReturn.CityAddr = sa(TFCriminalInfoResidentFormat.CityAddr)
            strReturn.StateAddr = sa(TFCriminalInfoResidentFormat.StateAddr)
            strReturn.ZIPAddr = sa(TFCriminalInfoResidentFormat.ZIPAddr)
        End If

        If sa.Length > 18 Then strReturn.ReferenceID = sa(TFCriminalInfoResidentFormat.ReferenceID)

        Return strReturn
    End Function
End Class
