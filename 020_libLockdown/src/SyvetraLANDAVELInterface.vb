''' <summary>
''' Imports residents from fixed-width lines. ParseSyvetraLANDAVELLine slices each line at the
''' SyvetraFormat offsets into an ImportLine. ProcessImportLine matches that ImportLine by PrimaryID
''' against the Residents cache and then the database, and it creates, updates or reopens the
''' FinancialEntity. It saves the primary Contact only when the address differs or none exists.
''' BeforeImport fills the Residents cache with active residents, and AfterImport does nothing but
''' raise importcomplete.
''' </summary>
Public Class SyvetraLANDAVELInterface

    Inherits TFFileFromString
    ''' <summary>
    ''' Active residents loaded by BeforeImport. New entities are also created through it.
    ''' </summary>
    Private Residents As New FinancialEntityList

    Private Structure ImportLine
        Dim PrimaryID As String
        Dim SecID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Location1 As String
        Dim Location2 As String
        Dim SSN As String
        Dim BookDate As Date
        Dim Birthdate As Date
        Dim Ethnicity As String
        Dim Address1 As String
        Dim City As String
        Dim Zip As String
        Dim State As String
    End Structure

    ''' <summary>
    ''' Zero-based character offsets and lengths passed to Substring. The last field ends at
    ''' character 220, so any shorter line throws ArgumentOutOfRangeException during parsing.
    ''' </summary>
    Public Enum SyvetraFormat As Integer
        'MasterTinNumber
        'InmateID_Start
        'InmateID_Length
        'SecId_Start
        'SecID_Length
        'InmateLastName
        'InmateFirstName
        'InmateMidName
        'facilityId
        'House
        'Unit
        'Cell
        'CitizenshipCd
        'InmateSex
        'InmateRace
        'InmateHeight
        'InmateWeight
        'InmateBirthDate
        'Offense
        'LegalStatus
        'BookStateCd
        'BookLocalCd
        'FirstBookDate
        'Last Book Date
        'OriginalBIS
        'Current BIS
        'Arresting Officer name
        'Religion Code
        'CommunityCust Code
        'CriminOrigin Code
        'UniqueInmateId Code
        'UniqueCaseID
        'Status Date
        'Status Time
        'Status Start DateTime
        'status 
        'AddressCat
        'AddressLine1
        'AddressLine2
        'AddressLine3
        'AddressCity
        'AddressState
        'AddressZipCode
        'AddressStartDate
        'AddressStartTime
        'AddressBegin
        'AddressEndDate
        'AddressEndTime
        'AddressStop
        'AddressPhoneNumber

        'Height, Weight, ethnicity, BischargeDate (commitment date on LANDAVEL Screen)
        'FirstBookDate, LastBookDate, OrginalBI#, CurrentBi#, AknowledgementType
        'CasePoId, Case file Id, Status


        'MasterTinNumber
        InmateID_Start = 0
        InmateID_Length = 15
        SecID_Start = 15
        SecID_Length = 15
        LastName_Start = 30
        LastName_Length = 25
        FirstName_Start = 55
        FirstName_Length = 15
        MiddleName_Start = 70
        MiddleName_Length = 15
        Location1_Start = 85
        Location1_Length = 10
        'House Start/Length
        'Unit Start\Length
        Location2_Start = 90
        Location2_Length = 5

        'InmateCitenzshipCd
        'InmateSex

        'InmateRace
        SSN_Start = 100
        SSN_Length = 11
        'InmateHeight
        'InmateWeight
        'InmateBirthDate?
        BookDate_Start = 111
        BookDate_Length = 12
        'Offense
        'LegalStatus
        'BookStateCd
        'BookLocalCd
        'FirstBookDate
        'LastBookDate
        'OrginialBIS
        'CurrentBIS
        'Arresting Officer name 'Various locations so it's variable length to denote many entries.
        'Religion Code
        'CommunityCust Code
        Birthdate_start = 123
        Birthdate_Length = 8
        'CrimOrigin Code
        'UniqueInmateId Code
        Race_Start = 131
        Race_Length = 1
        'UniqueCaseID (Can be multiple numbers Denote with double byte ¡¡1101¡¡1201¡¡1301"
        'StatusDate
        'StatusTime
        'StatusStartDateTime
        'Satus
        'Category
        Address1_Start = 138
        Address1_Length = 35
        City_Start = 173
        City_Length = 35
        State_start = 208
        State_Length = 2

        Zip_Start = 210
        Zip_Length = 10
        'AddressBegin
        'AddressEndDate
        'Address End Time
        'Address end when?
        'AddressPhoneNumber

        'entrance type
        'CriminologyOriginationType
        'CaseID/Docket
        'CaseDocketID
        'Bail info – transaction (bndclectype = TXCCBON)
        'Bail -- transaction (bndclctype = TXCCRELBON)

    End Enum

    ''' <summary>
    ''' A line with a blank PrimaryID throws instead of importing. Otherwise the resident is looked
    ''' up in the cache first and then in the database, and a new one is created only when neither
    ''' finds it.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim myID As String

        Dim Db As clDatabase.Database = Globals.GlobalSettings.Database

        Dim L As ImportLine

        Dim bChanged As Boolean = False
        Dim cCon As New ContactList
        Dim Con As Contact

        L = ParseSyvetraLANDAVELLine(Line, LineNumber)
        If L.PrimaryID.Trim <> "" Then 'dont import a zero syvetra ID
            Dim Resident As FinancialEntity = Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, L.PrimaryID)
            If Resident Is Nothing Then
                Dim tmpResidents As New FinancialEntityList
                tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, L.PrimaryID)
                If tmpResidents.Count < 1 Then
                    Resident = Residents.NewEntity
                    ' A new resident is marked changed so that it takes the creation path.
                    bChanged = True
                Else
                    Resident = tmpResidents.Item(0)
                End If
            End If

            Resident.ResidentIDString = L.PrimaryID.Trim
            Resident.BookingID = L.SecID.Trim

            ' Only name, birth date and location differences set bChanged. The IDs, SSN, race,
            ' group and PrivilegeLevel are assigned on every line, but a difference in them alone
            ' does not trigger the DBUpdate below.
            If Resident.LastName <> L.LastName.Trim Then
                Resident.LastName = L.LastName.Trim
                bChanged = True
            End If
            If Resident.FirstName <> L.FirstName.Trim Then
                Resident.FirstName = L.FirstName.Trim
                bChanged = True
            End If
            If Resident.MiddleName <> L.MiddleName.TrimEnd Then
                Resident.MiddleName = L.MiddleName.Trim
                bChanged = True
            End If
            If Resident.Birthday <> L.Birthdate Then
                Resident.Birthday = L.Birthdate
                bChanged = True
            End If
            If Resident.Location1 <> L.Location1.Trim Then
                Resident.Location1 = L.Location1.Trim
                bChanged = True
            End If
            If Resident.Location2 <> L.Location2.Trim Then
                Resident.Location2 = L.Location2.Trim
                bChanged = True
            End If
            Resident.PrivilegeLevel = 5
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            ' Dashes are removed, so 123-45-6789 is stored as 123456789.
            Resident.SocialSecurityID = L.SSN.Replace("-", "").Trim

            ' Matching is exact and case-sensitive, so a lowercase or unlisted code becomes
            ' Unspecified.
            If L.Ethnicity = "W" Then
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            ElseIf L.Ethnicity = "B" Then
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            ElseIf L.Ethnicity = "A" Then
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
            ElseIf L.Ethnicity = "I" Then
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
            ElseIf L.Ethnicity = "U" Then
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            Else
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If

            ' OpenEntity handles a new resident. An existing one is saved only when bChanged is
            ' set, and it is reopened if it is inactive.
            If Resident.IsNew Then
                Resident.OpenEntity(Db, Nothing, Transaction.AddTypeEnum.Import,
                                    "", Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now,
                                    "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Else
                If bChanged Then Resident.DBUpdate(Nothing)
                If Resident.IsActive = False Then
                    Resident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                End If
            End If

            ' Finds the resident's primary contact after the resident is saved, so EntityID is
            ' available for a new one.
            cCon.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)

            If cCon.Count < 1 Then
                Con = cCon.NewContact
            Else
                Con = cCon.Item(0)
            End If

            ' Incoming values are trimmed but stored values are not, so stored trailing spaces
            ' count as a difference and cause a rewrite.
            If Con.IsNew OrElse L.Address1.Trim <> Con.HomeStreet OrElse _
                L.City.Trim <> Con.HomeCity OrElse _
                L.State.Trim <> Con.HomeState OrElse _
                L.Zip.Trim <> Con.HomeZIP Then


                Con.HomeStreet = L.Address1.Trim
                Con.HomeCity = L.City.Trim
                Con.HomeState = L.State.Trim
                Con.HomeZIP = L.Zip.Trim

                Con.FirstName = Resident.FirstName.Trim
                Con.MiddleName = Resident.MiddleName.Trim
                Con.LastName = Resident.LastName.Trim
                Con.SurName = Resident.SurName.Trim

                Con.EntityID = Resident.EntityID
                Con.Type = Contact.ContactType.Primary

                ' A new contact is inserted and an existing one is updated.
                If Con.IsNew Then
                    Con.DBNew(Nothing)
                Else
                    Con.DBUpdate(Nothing)
                End If

            End If

        Else
            Throw New Exception("Inmate number cannot be zero.")
        End If

        Return myID
    End Function

    Private Function ParseSyvetraLANDAVELLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim L As ImportLine
        ' SecID comes from the field at offset 0 and PrimaryID from the field at offset 15.
        L.SecID = Line.Substring(SyvetraFormat.InmateID_Start, SyvetraFormat.InmateID_Length)
        L.PrimaryID = Line.Substring(SyvetraFormat.SecID_Start, SyvetraFormat.SecID_Length)
        L.LastName = Line.Substring(SyvetraFormat.LastName_Start, SyvetraFormat.LastName_Length)
        L.FirstName = Line.Substring(SyvetraFormat.FirstName_Start, SyvetraFormat.FirstName_Length)
        L.MiddleName = Line.Substring(SyvetraFormat.MiddleName_Start, SyvetraFormat.MiddleName_Length)
        L.Ethnicity = Line.Substring(SyvetraFormat.Race_Start, SyvetraFormat.Race_Length)

        Try
            ' Eight digits, year then month then day. A parse failure yields 1/1/1900, and
            ' ProcessImportLine stores that value as the birthday.
            L.Birthdate = Date.ParseExact(Line.Substring(SyvetraFormat.Birthdate_start, SyvetraFormat.Birthdate_Length), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            L.Birthdate = #1/1/1900#
        End Try
        L.Location1 = Line.Substring(SyvetraFormat.Location1_Start, SyvetraFormat.Location1_Length)
        L.Location2 = Line.Substring(SyvetraFormat.Location2_Start, SyvetraFormat.Location2_Length)
        L.SSN = Line.Substring(SyvetraFormat.SSN_Start, SyvetraFormat.SSN_Length)
        ' Twelve digits covering year, month, day, hour and minute. There is no Try here, so a
        ' malformed book date throws out of the parse and the line fails.
        L.BookDate = Date.ParseExact(Line.Substring(SyvetraFormat.BookDate_Start, SyvetraFormat.BookDate_Length), "yyyyMMddHHmm", System.Globalization.CultureInfo.InvariantCulture)
        L.Address1 = Line.Substring(SyvetraFormat.Address1_Start, SyvetraFormat.Address1_Length)
        L.City = Line.Substring(SyvetraFormat.City_Start, SyvetraFormat.City_Length)
        L.State = Line.Substring(SyvetraFormat.State_start, SyvetraFormat.State_Length)
        L.Zip = Line.Substring(SyvetraFormat.Zip_Start, SyvetraFormat.Zip_Length)
        Return L
    End Function

    Public Event importcomplete()
    Protected Overrides Function AfterImport() As String
        ' Only raises the event, with no closing of absent residents and no summary log.
        RaiseEvent importcomplete()
    End Function

    Protected Overrides Function BeforeImport() As String

        ' Fills the cache that ProcessImportLine searches first.
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

End Class
