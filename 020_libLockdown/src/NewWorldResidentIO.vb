''' <summary>
''' Imports resident records from comma-separated lines, one per person, with the columns in the
''' order of CyrelorResidentFormat. BeforeImport fills the two class-level lists with active
''' residents and their contacts. ProcessImportLine then looks up each resident and contact in those
''' lists first, and queries the database only when the cached lookup finds nothing. A resident is
''' matched on the jacket column, and a contact on the resident's EntityID. Records are written only
''' when CompareInformationFields returns True. AfterImport raises ImportComplete.
''' </summary>
Public Class NewWorldResidentIO
    Inherits libLockdown.TFFileFromString

    Public Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' Each member's ordinal is the zero-based column index read by ParseCyrelorResidentLine, from
    ''' BookingNumber at 0 to JacketNumber at 20, so reordering members changes which column fills
    ''' which field.
    ''' </summary>
    Public Enum CyrelorResidentFormat
        BookingNumber
        LastName
        FirstName
        MiddleName
        Facility
        Pod
        Cell
        Bed
        DOB
        Gender
        EthnicGroup
        EyeColor
        HairColor
        InmateNumber
        SSN
        Address
        City
        State
        ZIP
        Phone
        JacketNumber
    End Enum
    ''' <summary>
    ''' Filled by BeforeImport with active residents, and searched by jacket number before any
    ''' database lookup.
    ''' </summary>
    Dim _Residents As New FinancialEntityList
    ''' <summary>
    ''' Filled by BeforeImport with contacts of active entities, and searched for each resident's
    ''' primary contact.
    ''' </summary>
    Dim _Contacts As New ContactList

    Private Structure ImportLine
        Dim BookingNumber As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Facility As String
        Dim Pod As String
        Dim Cell As String
        Dim Bed As String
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
        Dim JacketNumber As String
    End Structure
    Dim _Line As ImportLine
    ''' <summary>
    ''' Each comma-separated line becomes one resident plus one primary contact, both created or
    ''' updated.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim x() As String
        Dim Person As FinancialEntity
        Dim PersonContacts As New ContactList
        Dim C As Contact
        Dim PersonList As New FinancialEntityList
        Dim I As ImportLine
        Dim ColName As String = ""

        ' Lines without a comma, such as blank lines, are skipped entirely.
        If (Line.Split(",").Length > 1) Then
            I = ParseCyrelorResidentLine(Line, LineNumber)
            ' The jacket column, not the booking number, is the key stored as ResidentIDString.
            Person = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, I.JacketNumber.Trim)
            If (Person Is Nothing) Then
                ' When the cached list has no match, the database is searched. If that also finds
                ' nothing, a new entity is created with PrivilegeLevel 5.
                PersonList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, I.JacketNumber.Trim)
                If (PersonList.Count < 1) Then
                    Person = _Residents.NewEntity
                    Person.PrivilegeLevel = 5
                Else
                    Person = PersonList(0)
                End If
            End If

            ' Only when this comparison returns True are the parsed values copied onto the person
            ' and saved.
            If (Person.CompareInformationFields(I.JacketNumber, I.BookingNumber, I.FirstName, I.MiddleName, I.LastName, Nothing, Nothing, _
                                                 I.DOB, #1/1/1900#, I.Facility, I.Pod, I.Cell, I.Bed, True, I.SSN, Nothing, Nothing, Nothing, Nothing, I.Gender, 0)) Then

                Person.ResidentIDString = I.JacketNumber.Trim
                Person.BookingID = I.BookingNumber.Trim
                Person.LastName = I.LastName.Trim
                Person.FirstName = I.FirstName.Trim
                Person.MiddleName = I.MiddleName.Trim
                Person.Gender = I.Gender.Trim
                ' Dashes are stripped, so "123-45-6789" is stored as "123456789".
                Person.SocialSecurityID = I.SSN.Replace("-", "").Trim
                Person.Location1 = I.Facility.Trim
                Person.Location2 = I.Pod.Trim
                Person.Location3 = I.Cell.Trim
                Person.Location4 = I.Bed.Trim
                Person.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                ' An unparsed DOB stays at Date.MinValue, and in that case the stored birthday is
                ' kept.
                If (I.DOB <> Date.MinValue) Then
                    Person.Birthday = I.DOB
                End If
                ' New people are opened as an Import-type addition stamped with the current time.
                ' Existing people are updated, and reopened if inactive.
                If (Person.IsNew) Then
                    Person.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                Else
                    Person.DBUpdate()
                    If (Not Person.IsActive) Then
                        Person.ReopenEntity()
                    End If
                End If
            End If

            'Do the primary contact now for the person we just added.
            C = _Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, Person.EntityID)
            ' The contact is found the same way as the person: cached list first, then a database
            ' query by entity and Primary type, and a new contact if both come up empty.
            If (C Is Nothing) Then
                PersonContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Person.EntityID, Contact.ContactType.Primary)
                If (PersonContacts.Count < 1) Then
                    C = PersonContacts.NewContact
                Else
                    C = PersonContacts(0)
                End If
            End If
            ' Name fields come from the person just saved, not from the line, so the contact
            ' follows the person's stored names.
            If (C.CompareInformationFields(I.Address, I.City, I.State, I.ZIP, I.Phone, Person.FirstName, Person.MiddleName, Person.LastName, Person.SurName) = True) Then
                C.HomeStreet = I.Address.Trim
                C.HomeCity = I.City.Trim
                C.HomeState = I.State.Trim
                C.HomeZIP = I.ZIP.Trim
                C.FirstName = Person.FirstName.Trim
                C.MiddleName = Person.MiddleName.Trim
                C.LastName = Person.LastName.Trim
                C.SurName = Person.SurName.Trim
                C.EntityID = Person.EntityID
                C.HomePhone = I.Phone.Trim
                C.Type = Contact.ContactType.Primary
                If (C.IsNew) Then
                    C.DBNew()
                Else
                    C.DBUpdate()
                End If
            End If
        End If
    End Function


    ''' <summary>
    ''' Loads the caches that ProcessImportLine searches. Without this, every line would fall
    ''' through to the database queries.
    ''' </summary>
    Protected Overloads Overrides Function BeforeImport() As String
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        _Contacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0)
    End Function

    ''' <summary>
    ''' Lets listeners refresh once all lines have been handled.
    ''' </summary>
    Protected Overloads Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

    ''' <summary>
    ''' Splits on every comma and trims surrounding double quotes from each field. A line with fewer
    ''' than 21 fields raises an index exception when a missing column is read.
    ''' </summary>
    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim LH() As String

        Dim y As String
        Dim z As String
        Dim YY As String
        Dim Q As String

        LH = Line.Split(",")

        With ParseCyrelorResidentLine
            .BookingNumber = LH((CyrelorResidentFormat.BookingNumber)).Trim(Chr(34))
            .LastName = LH((CyrelorResidentFormat.LastName)).Trim(Chr(34))
            .FirstName = LH((CyrelorResidentFormat.FirstName)).Trim(Chr(34))
            .MiddleName = LH((CyrelorResidentFormat.MiddleName)).Trim(Chr(34))
            .Facility = LH((CyrelorResidentFormat.Facility)).Trim(Chr(34))
            .Pod = LH((CyrelorResidentFormat.Pod)).Trim(Chr(34))
            .Cell = LH((CyrelorResidentFormat.Cell)).Trim(Chr(34))
            .Bed = LH((CyrelorResidentFormat.Bed)).Trim(Chr(34))
            Q = LH((CyrelorResidentFormat.DOB)).Trim(Chr(34))
            ' DOB arrives as yyyyMMdd. For example, "19850314" becomes 14 March 1985. Any other
            ' length leaves DOB at the default Date.
            If Q.Length = 8 Then
                y = Q.Substring(0, 4)
                z = Q.Substring(4, 2)
                YY = Q.Substring(6, 2)
                ' CInt raises an error on non-digit characters, and New Date raises an error on an
                ' impossible month or day, such as "19851301".
                .DOB = New Date(CInt(y), CInt(z), CInt(YY))
            End If
            .Gender = LH((CyrelorResidentFormat.Gender)).Trim(Chr(34))
            .EthnicGroup = LH((CyrelorResidentFormat.EthnicGroup)).Trim(Chr(34))
            .EyeColor = LH((CyrelorResidentFormat.EyeColor)).Trim(Chr(34))
            .HairColor = LH((CyrelorResidentFormat.HairColor)).Trim(Chr(34))
            .InmateNumber = LH((CyrelorResidentFormat.InmateNumber)).Trim(Chr(34))
            .SSN = LH((CyrelorResidentFormat.SSN)).Trim(Chr(34))
            .Address = LH((CyrelorResidentFormat.Address)).Trim(Chr(34))
            .City = LH((CyrelorResidentFormat.City)).Trim(Chr(34))
            .State = LH((CyrelorResidentFormat.State)).Trim(Chr(34))
            .ZIP = LH((CyrelorResidentFormat.ZIP)).Trim(Chr(34))
            .Phone = LH((CyrelorResidentFormat.Phone)).Trim(Chr(34))
            ' The jacket number is the last column, at index 20.
            .JacketNumber = LH((CyrelorResidentFormat.JacketNumber)).Trim(Chr(34))
        End With
    End Function
End Class
