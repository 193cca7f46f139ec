''' <summary>
''' Imports fixed-width resident records, creating or updating a resident entity by resident ID for
''' each line. When the line carries any address text, it also updates the resident's primary
''' contact. ParseCAImportLine pads the line to the full record and cuts fields at the
''' CiscoImportFormat offsets. ProcessImportLine copies those fields onto the entity, saves it, and
''' reopens it when the status is A, then saves the contact. BeforeImport loads nothing, so every
''' line queries the database on its own. AfterImport only raises ImportComplete.
''' </summary>
Public Class clCiscoCalrevelImport
    Inherits TFFileFromString

#Region "Parsing structures"

    ''' <summary>
    ''' Zero-based start offsets and lengths. The full record is Zip_Start + Zip_Length = 181 + 10 =
    ''' 191 characters, and offset 1, between the status and the SSN, belongs to no field.
    ''' </summary>
    Public Enum CiscoImportFormat
        Status_Start = 0
        Status_Length = 1

        SSN_Start = 2
        SSN_Length = 9

        Agency_Start = 11
        Agency_Length = 2

        ResidentID_Start = 13
        ResidentID_Length = 12

        PrisonerSFX_Start = 25
        PrisonerSFX_Length = 3

        BookingNo_Start = 28
        BookingNo_Length = 12

        LastName_Start = 40
        LastName_Length = 19

        FirstName_Start = 59
        FirstName_Length = 10

        MiddleName_Start = 69
        MiddleName_Length = 11

        Balance_Start = 80
        Balance_Length = 8

        CellBlock_Start = 88
        CellBlock_Length = 3

        CellNumber_Start = 91
        CellNumber_Length = 5

        Admitted_Start = 96
        Admitted_Length = 10

        DOB_Start = 106
        DOB_Length = 10

        SSE_Start = 116
        SSE_Length = 11

        HouseNumber_Start = 127
        HouseNumber_Length = 7

        StreetDir_Start = 134
        StreetDir_Length = 1

        Street_Start = 135
        Street_Length = 20

        Apartment_Start = 155
        Apartment_Length = 5

        City_Start = 160
        City_Length = 19

        State_Start = 179
        State_Length = 2

        Zip_Start = 181
        Zip_Length = 10
    End Enum
    ''' <summary>
    ''' Birthday, DateAdmitted and BookingNumber are kept untrimmed. HasAddress is set by the parser
    ''' from the address fields.
    ''' </summary>
    Private Structure ImportLine
        Dim PrisonerStatus As Char
        Dim SSNString As String
        Dim Agency As String
        Dim ResidentID As String
        Dim PrisonerSFX As String
        Dim BookingNumber As String
        Dim MiddleName As String
        Dim LastName As String
        Dim FirstName As String
        Dim Birthday As String
        Dim CellBlock As String
        Dim CellNumber As String
        Dim DateAdmitted As String


        Dim HouseNumber As String
        Dim StreetDir As String
        Dim Street As String
        Dim Apartment As String
        Dim City As String
        Dim state As String
        Dim Zip As String

        Dim HasAddress As Boolean
    End Structure

#End Region

    Private _Contacts As New ContactList
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        ' Uses the other format's bound, 122 + 28 = 150. Shorter lines are skipped with no error,
        ' so the parser's own check with the same bound never throws from here. A line of 150 to
        ' 190 characters passes, and the parser pads it with spaces to the full record.
        If Line.Length < CISJMSInterface.CISImportFormat.Housing_Start + CISJMSInterface.CISImportFormat.Housing_Length Then Exit Function
        Dim Database As clDatabase.Database = Globals.GlobalSettings.Database
        Dim Entities As New FinancialEntityList

        Dim CurImport As ImportLine = ParseCAImportLine(Line, LineNumber)
        Dim Entity As FinancialEntity

        If CurImport.ResidentID = "" Then Exit Function
        ' The trimmed ID is searched in the database, and the first match is used. When there is
        ' none, a new entity is created from Entities.
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, CurImport.ResidentID.Trim)
        If Entities.Count < 1 Then
            Entity = Entities.NewEntity
        Else
            Entity = Entities(0)
        End If

        ' Unlike the other record format, there is no change tracking here. Every field is copied
        ' and an existing entity is saved on every line.
        Entity.ResidentIDString = CurImport.ResidentID
        Entity.LastName = CurImport.LastName
        Entity.FirstName = CurImport.FirstName
        Entity.MiddleName = CurImport.MiddleName

        Entity.Location1 = CurImport.CellBlock
        Entity.Location2 = CurImport.CellNumber
        ' IsDate tests the raw ten-character field. When it is not a date, the stored birthday is
        ' kept; otherwise the string is converted by Visual Basic's culture-aware String-to-Date
        ' conversion.
        If IsDate(CurImport.Birthday) Then
            Entity.Birthday = CurImport.Birthday
        End If
        Entity.PrivilegeLevel = 5
        Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Entity.BookingID = CurImport.BookingNumber
        Entity.SocialSecurityID = CurImport.SSNString
        ' A new entity is opened whatever its status. An existing one is updated, and is reopened
        ' only when the status is A and it is inactive.
        If Entity.IsNew Then
            Entity.OpenEntity(Database, 0, Transaction.AddTypeEnum.Import, "", Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Now, Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
        Else
            Entity.DBUpdate(Nothing)
            If CurImport.PrisonerStatus = "A" Then
                If Entity.IsActive = False Then Entity.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
            End If
        End If
        If CurImport.HasAddress Then
            ' _Contacts is reused for every line. The first Primary contact found for the entity is
            ' taken; when there is none, a new Primary contact is created.
            _Contacts.DBFind(ContactList.DBFindEnum.ByEntityID, Entity.EntityID)
            Dim curContact As Contact = _Contacts.FindPrimary()
            If curContact Is Nothing Then
                curContact = _Contacts.NewContact
            End If
            curContact.EntityID = Entity.EntityID
            curContact.Type = Contact.ContactType.Primary
            curContact.HomeStreet = ""

            ' Parts are joined in this order: house number, apartment, direction, street. For
            ' example, "123", "4B", "N" and "Main" give "123 4B N Main". A blank direction still
            ' adds its space, so "123" and "Main" alone give "123  Main".
            If CurImport.HouseNumber <> "" Then
                curContact.HomeStreet = CurImport.HouseNumber & " "
            End If

            If CurImport.Apartment <> "" Then
                curContact.HomeStreet &= CurImport.Apartment & " "
            End If
            curContact.HomeStreet &= CurImport.StreetDir & " " & CurImport.Street

            curContact.HomeCity = CurImport.City
            curContact.HomeState = CurImport.state
            curContact.HomeZIP = CurImport.Zip

            curContact.Type = Contact.ContactType.Primary
            If curContact.IsNew Then
                curContact.DBNew(Nothing)
            Else
                curContact.DBUpdate(Nothing)
            End If
        End If

    End Function
    Private Function ParseCAImportLine(Line As String, LineNumber As Integer) As ImportLine
        Dim RetVal As ImportLine

        If Line.Length < CISJMSInterface.CISImportFormat.Housing_Start + CISJMSInterface.CISImportFormat.Housing_Length Then Throw New Exception("Import failure.  Line " & LineNumber & " does not contain enough data.")
        ' Padding to 191 characters lets a line of 150 characters or more be read at every offset.
        ' Fields past the line's end come back as spaces and become blank after Trim.
        Line = Line.PadRight(CiscoImportFormat.Zip_Start + CiscoImportFormat.Zip_Length)

        RetVal.HasAddress = False
        ' CLng drops leading zeros, so "000000012345" is stored as "12345". A blank or non-numeric
        ' field leaves the ID blank, so the line is skipped.
        Dim rawID As String = Line.Substring(CiscoImportFormat.ResidentID_Start, CiscoImportFormat.ResidentID_Length).Trim
        If IsNumeric(rawID) Then RetVal.ResidentID = CStr(CLng(rawID)) Else RetVal.ResidentID = ""
        ' Returning here leaves every other field at its default value, and the caller skips the
        ' line because of the blank ID.
        If RetVal.ResidentID = "" Then Return RetVal
        RetVal.SSNString = Line.Substring(CiscoImportFormat.SSN_Start, CiscoImportFormat.SSN_Length).Trim
        RetVal.PrisonerStatus = Line.Substring(CiscoImportFormat.Status_Start, CiscoImportFormat.Status_Length).Trim
        RetVal.PrisonerSFX = Line.Substring(CiscoImportFormat.PrisonerSFX_Start, CiscoImportFormat.PrisonerSFX_Length).Trim
        RetVal.MiddleName = Line.Substring(CiscoImportFormat.MiddleName_Start, CiscoImportFormat.MiddleName_Length).Trim
        RetVal.FirstName = Line.Substring(CiscoImportFormat.FirstName_Start, CiscoImportFormat.FirstName_Length).Trim
        RetVal.LastName = Line.Substring(CiscoImportFormat.LastName_Start, CiscoImportFormat.LastName_Length).Trim
        RetVal.state = Line.Substring(CiscoImportFormat.State_Start, CiscoImportFormat.State_Length).Trim
        RetVal.Street = Line.Substring(CiscoImportFormat.Street_Start, CiscoImportFormat.Street_Length).Trim
        RetVal.StreetDir = Line.Substring(CiscoImportFormat.StreetDir_Start, CiscoImportFormat.StreetDir_Length).Trim
        RetVal.Zip = Line.Substring(CiscoImportFormat.Zip_Start, CiscoImportFormat.Zip_Length).Trim
        RetVal.HouseNumber = Line.Substring(CiscoImportFormat.HouseNumber_Start, CiscoImportFormat.HouseNumber_Length).Trim
        RetVal.DateAdmitted = Line.Substring(CiscoImportFormat.Admitted_Start, CiscoImportFormat.Admitted_Length)
        RetVal.City = Line.Substring(CiscoImportFormat.City_Start, CiscoImportFormat.City_Length).Trim
        RetVal.CellNumber = Line.Substring(CiscoImportFormat.CellNumber_Start, CiscoImportFormat.CellNumber_Length).Trim
        RetVal.CellBlock = Line.Substring(CiscoImportFormat.CellBlock_Start, CiscoImportFormat.CellBlock_Length).Trim
        RetVal.Agency = Line.Substring(CiscoImportFormat.Agency_Start, CiscoImportFormat.Agency_Length).Trim
        RetVal.Birthday = Line.Substring(CiscoImportFormat.DOB_Start, CiscoImportFormat.DOB_Length)
        RetVal.Apartment = Line.Substring(CiscoImportFormat.Apartment_Start, CiscoImportFormat.Apartment_Length).Trim
        ' The booking number keeps its padding and is stored on the entity as BookingID with any
        ' trailing spaces.
        RetVal.BookingNumber = Line.Substring(CiscoImportFormat.BookingNo_Start, CiscoImportFormat.BookingNo_Length)

        ' Only address fields count. A line with names but no address text leaves HasAddress
        ' False, so that resident's contact is not touched.
        Dim addr As String = RetVal.Apartment & RetVal.HouseNumber & RetVal.Zip & RetVal.Street & RetVal.StreetDir & RetVal.City & RetVal.state
        If addr.Trim.Length > 0 Then
            RetVal.HasAddress = True
        End If

        Return RetVal
    End Function
    Public Event ImportComplete()
    ''' <summary>
    ''' Only raises ImportComplete. Nothing is returned.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        Dim entities As New TransactionList
        RaiseEvent ImportComplete()
    End Function

    Protected Overrides Function BeforeImport() As String

    End Function
End Class
