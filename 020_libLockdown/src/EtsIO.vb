' Imports residents from comma-separated text. Each line is split on commas that fall outside
' double quotes, and the fields are read by position into an ImportLine. That record is used to
' find or create a resident by booking number, and then to fill in or create its primary contact
' address. The base class supplies the lines through ProcessImportLine, which assigns no return
' value and so adds no warning text. AfterImport raises ImportComplete.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class EtsIO
    Inherits TFFileFromString
    ''Description: Imports residents from the ETS comma-separated resident format.
    ''Created: 05/03/04

    Enum ETSResidentFormat As Integer
        'Enum for ETS resident export format
        BookingNumber = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        Floor = 4
        Unit = 5
        Room = 6
        JailLocationPlaceholder = 7
        DOB = 8
        Gender = 9
        EthnicGroup = 10
        EyeColor = 11
        HairColor = 12
        InmateNumber = 13
        ''' <summary>
        ''' The address columns 14 to 17 and Phone at 18 come before SSN, which is the last column
        ''' at index 19. Parsing uses these indexes, not the order of the ImportLine fields.
        ''' </summary>
        Address = 14
        City = 15
        State = 16
        ZIP = 17
        Phone = 18
        SSN = 19
    End Enum

    ''' <summary>
    ''' The lookup list is held at class level, so every line's search runs through the same list,
    ''' and the match is read from Item(0).
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine
    Private Structure ImportLine
        Public BookingNumber As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public Floor As String
        Public Unit As String
        Public Room As String
        Public JailLocationPlaceholder As String
        Public DOB As DateTime
        Public Gender As String
        Public EthnicGroup As String
        Public EyeColor As String
        Public HairColor As String
        Public InmateNumber As String
        Public SSN As String
        Public Address As String
        Public City As String
        Public State As String
        Public ZIP As String
        Public Phone As String
    End Structure

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        'Called for each line in the file.  Return the text of import errors
        'or warnings on the given line to be included in the final send to the user
        Dim newResident As FinancialEntity
        Dim contacts As New ContactList
        Dim primaryContact As Contact
        Dim ResidentString As String = ""
        Dim parsedLine As ImportLine

        'Parse the line
        parsedLine = ParseCyrelorResidentLine(Line, LineNumber)

        'Look for existing resident
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, parsedLine.BookingNumber.Trim)
        ' When the first search finds nothing, the same search runs again. A new entity is created
        ' only if the second search also comes back empty.
        If _Residents.Count < 1 Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, parsedLine.BookingNumber.Trim)
            If _Residents.Count < 1 Then
                newResident = _Residents.NewEntity
            Else
                newResident = _Residents.Item(0)
            End If
        Else
            newResident = _Residents.Item(0)

        End If

        With newResident
            ' The trimmed booking number goes into both ResidentIDString and BookingID.
            ' ResidentIDString is the key searched above, so re-importing the same number updates
            ' this record.
            .ResidentIDString = parsedLine.BookingNumber.Trim
            .BookingID = parsedLine.BookingNumber.Trim
            .LastName = parsedLine.LastName.Trim
            .FirstName = parsedLine.FirstName.Trim
            .MiddleName = parsedLine.MiddleName.Trim
            .Gender = parsedLine.Gender.Trim
            .PrivilegeLevel = 5
            .Location1 = parsedLine.Unit.Trim
            .Location2 = parsedLine.Room.Trim
            .EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            ' MinValue marks a date that could not be parsed, and in that case an existing
            ' birthday is kept.
            If parsedLine.DOB <> DateTime.MinValue Then .Birthday = parsedLine.DOB
            ' Codes 1 to 5 map to ethnic groups, so "3" gives Hispanic. Any other number, or any
            ' non-numeric text, leaves EthnicCode unchanged. CInt rounds, so "2.6" becomes 3.
            If IsNumeric(parsedLine.EthnicGroup) Then
                Select Case CInt(parsedLine.EthnicGroup)
                    Case 1
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.White
                    Case 2
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                    Case 3
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
                    Case 4
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
                    Case 5
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
                End Select
            End If

            ' New entities are opened with the Import add type, while existing ones are updated
            ' and reopened if inactive. This save comes before the contact step, which reads
            ' newResident.EntityID.
            If .IsNew Then
                .OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", False, DateTime.Now, DateTime.Now, "", 0, 0, False)
            Else
                .DBUpdate()
                If Not .IsActive Then .ReopenEntity(False)
            End If
        End With

        'Add an address
        contacts.DBFind(ContactList.DBFindEnum.ByEntityID, newResident.EntityID)
        ' The first contact found for the entity is reused as the primary one, and any other
        ' contacts are left as they are.
        If contacts.Count < 1 Then
            primaryContact = contacts.NewContact
        Else
            primaryContact = contacts.Item(0)
        End If

        With primaryContact
            .HomeStreet = parsedLine.Address.Trim
            .HomeCity = parsedLine.City.Trim
            .HomeState = parsedLine.State.Trim
            .HomeZIP = parsedLine.ZIP.Trim
            .FirstName = newResident.FirstName.Trim
            .MiddleName = newResident.MiddleName.Trim
            .LastName = newResident.LastName.Trim
            ' SurName is copied from the resident, but this import never sets it.
            .SurName = newResident.SurName.Trim
            .EntityID = newResident.EntityID
            .HomePhone = parsedLine.Phone.Trim

            .Type = Contact.ContactType.Primary
            If .IsNew Then
                .DBNew()
            Else
                .DBUpdate()
            End If

        End With

    End Function

    ''' <summary>
    ''' Has no body, so it returns Nothing.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        'Triggered before the import process starts
    End Function

    ''' <summary>
    ''' Raises ImportComplete once the base class has finished processing the lines.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        'Triggered after the import process finishes
        RaiseEvent ImportComplete()
    End Function

    Event ImportComplete()

    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        ' The lookahead matches a comma only when an even number of quote characters follows it up
        ' to the end of the line, which means the comma sits outside any quoted field. For
        ' example, "Doe, Jr",John splits into two fields. Each field then has its surrounding
        ' quotes trimmed off.
        Dim pattern As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim input As Regex = New Regex(pattern)
        Dim fields() As String
        Dim parsedLine As ImportLine

        ' A line with fewer than 20 fields makes the indexing below throw
        ' IndexOutOfRangeException.
        fields = input.Split(Line)

        parsedLine.BookingNumber = fields(ETSResidentFormat.BookingNumber).Trim(Chr(34))
        parsedLine.LastName = fields(ETSResidentFormat.LastName).Trim(Chr(34))
        parsedLine.FirstName = fields(ETSResidentFormat.FirstName).Trim(Chr(34))
        parsedLine.MiddleName = fields(ETSResidentFormat.MiddleName).Trim(Chr(34))
        parsedLine.Floor = fields(ETSResidentFormat.Floor).Trim(Chr(34))
        parsedLine.Unit = fields(ETSResidentFormat.Unit).Trim(Chr(34))
        parsedLine.Room = fields(ETSResidentFormat.Room).Trim(Chr(34))
        parsedLine.JailLocationPlaceholder = fields(ETSResidentFormat.JailLocationPlaceholder).Trim(Chr(34))

        Dim temp As String = fields(ETSResidentFormat.DOB).Trim(Chr(34))
        ' The date is read as yyyyMMdd, so "19750412" becomes 12 April 1975. A value like
        ' "19751312" makes the DateTime constructor throw, and non-digit characters make CInt
        ' throw.
        If temp.Length = 8 Then
            Dim year, month, day As String
            year = temp.Substring(0, 4)
            month = temp.Substring(4, 2)
            day = temp.Substring(6, 2)
            parsedLine.DOB = New DateTime(CInt(year), CInt(month), CInt(day))
        End If
        parsedLine.Gender = fields(ETSResidentFormat.Gender).Trim(Chr(34))
        parsedLine.EthnicGroup = fields(ETSResidentFormat.EthnicGroup).Trim(Chr(34))
        parsedLine.EyeColor = fields(ETSResidentFormat.EyeColor).Trim(Chr(34))
        parsedLine.HairColor = fields(ETSResidentFormat.HairColor).Trim(Chr(34))
        parsedLine.InmateNumber = fields(ETSResidentFormat.InmateNumber).Trim(Chr(34))
        parsedLine.SSN = fields(ETSResidentFormat.SSN).Trim(Chr(34))
        parsedLine.Address = fields(ETSResidentFormat.Address).Trim(Chr(34))
        parsedLine.City = fields(ETSResidentFormat.City).Trim(Chr(34))
        parsedLine.State = fields(ETSResidentFormat.State).Trim(Chr(34))
        parsedLine.ZIP = fields(ETSResidentFormat.ZIP).Trim(Chr(34))
        parsedLine.Phone = fields(ETSResidentFormat.Phone).Trim(Chr(34))

        Return parsedLine


    End Function
End Class
