' Synchronizes residents from a comma-separated roster export. Each line is split on commas
' outside double quotes, mapped by fixed column positions into an ImportLine, and matched to an
' existing resident entity or a new one; its name, IDs, housing location, birthday, ethnic code
' and primary home contact are then written when they differ. Residents are looked up first in the
' active-resident list that BeforeImport loads, then in the database by resident ID string, then
' by booking ID. Every processed line records its resident ID in _ResidentsFound, and AfterImport
' closes active residents whose IDs were never recorded, after cancelling their active bonds. Bond
' fields accumulate in BondingInformation, and no-bond residents accumulate in _NoBondResidents.
Imports System.Text.RegularExpressions
Imports System.Globalization

Public Class SouthernSoftwareResidentSyncIO
    Inherits TFFileFromString

    ''' <summary>
    ''' Holds one parsed roster line. All text fields have surrounding double quotes stripped, and
    ''' DOB stays at its default Date.MinValue when the date column fails to parse.
    ''' </summary>
    Private Structure ImportLine
        Public BookingNumber As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public Floor As String
        Public Pod As String
        Public Cell As String
        Public Bed As String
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
        Public BondAgencyName As String
        Public BondAgencyAddress As String
        Public BondAgencyCity As String
        Public BondAgencyState As String
        Public BondAgencyZipCode As String
        Public BondAgencyPhone As String
        Public ArrestOCA As String
        Public WarrantNumber As String
        Public BondID As String
        Public CourtDate As String
        Public OffenseDate As String
        Public BondAmount As String
        Public ChargeDescription As String
        Public BondType As String
    End Structure

    ''' <summary>
    ''' Zero-based column index of each field after a line is split. ParseCyrelorResidentLine needs
    ''' at least 34 columns, up to ChargeDescription. LocalID at index 34 is read only when the line
    ''' has a 35th column and the local-ID option is on.
    ''' </summary>
    Public Enum CyrelorResidentFormat
        BookingNumber = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        Floor = 4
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
        BondAgency = 20
        BondAgencyAddress = 21
        BondAgencyCity = 22
        BondAgencyState = 23
        BondAgencyZipCode = 24
        BondAgencyPhone = 25
        ArrestOCA = 26
        WarrantNumber = 27
        BondID = 28
        BondType = 29
        CourtDate = 30
        OffenseDate = 31
        BondAmount = 32
        ChargeDescription = 33
        LocalID = 34
    End Enum

    Event ImportComplete()
    ''' <summary>
    ''' Holds one semicolon-separated bond record per imported line: the entity ID, then thirteen
    ''' bond fields from BondAgencyName through ChargeDescription, ending in a newline. It is only
    ''' appended to here, so it grows across imports run by the same instance.
    ''' </summary>
    Public BondingInformation As String = ""
    ''' <summary>
    ''' Active residents loaded by BeforeImport and reloaded in CloseInactiveInmates. Each line is
    ''' matched against this list before any database query is made.
    ''' </summary>
    Public _Residents As New FinancialEntityList
    ''' <summary>
    ''' Resident ID strings seen in this import; any active resident absent from it is closed by
    ''' CloseInactiveInmates. A resident listed on two lines appears twice.
    ''' </summary>
    Private _ResidentsFound As New ArrayList
    ''' <summary>
    ''' Distinct EntityIDs of residents whose trimmed BondType is exactly "No Bond".
    ''' </summary>
    Public _NoBondResidents As New ArrayList
    Private _Line As ImportLine

    ''' <summary>
    ''' Loads the active-resident cache that ProcessImportLine searches, so it has to run before any
    ''' line is processed.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    ''' <summary>
    ''' Matches or creates the resident for one line and rewrites its fields only when
    ''' ResidentsAreEqual reports a difference. It then refreshes the primary contact and appends
    ''' the line's bond data. A line whose inmate number is "0" throws and changes nothing.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim TargetResident As FinancialEntity
        Dim Contacts As New ContactList
        Dim ThisContact As Contact
        Dim tLine() As String
        Dim tData As ImportLine
        Dim ImportNote As String = ""
        Dim FoundResidents As New FinancialEntityList
        Dim newResident As Boolean = True

        tData = ParseCyrelorResidentLine(Line, LineNumber)

        ' With the local-ID option on, a blank ID falls back to the booking number. That booking
        ' number came from column 13 when a LocalID column exists, otherwise from the
        ' dash-stripped column 0.
        If tData.InmateNumber.Trim.Length = 0 Then
            If GlobalSettings.UserOptions.SouthernSoftwareSyncUseLocalID = True Then
                tData.InmateNumber = tData.BookingNumber.Trim
            End If
        End If

        If tData.InmateNumber <> "0" Then
            ' Lookup order is the cached active residents, then the database by resident ID
            ' string, then by booking number. If all of these miss, a new unsaved entity is used.
            ' Database queries run only on a cache miss.
            TargetResident = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, tData.InmateNumber.Trim)
            If TargetResident Is Nothing Then
                FoundResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, tData.InmateNumber.Trim)
                If FoundResidents.Count < 1 Then
                    FoundResidents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, tData.BookingNumber.Trim)
                    If FoundResidents.Count < 1 Then
                        TargetResident = FoundResidents.NewEntity
                    Else
                        TargetResident = FoundResidents.Item(0)
                    End If
                Else
                    TargetResident = FoundResidents.Item(0)
                End If
            End If

            ' On a match nothing below is written and newResident stays True. On a mismatch every
            ' mapped field is overwritten from the line, including blank values.
            If Not ResidentsAreEqual(tData, TargetResident) Then
                newResident = False
                TargetResident.ResidentIDString = tData.InmateNumber.Trim
                TargetResident.BookingID = tData.BookingNumber.Trim
                TargetResident.SocialSecurityID = tData.SSN.Trim
                ' Recorded here because ResidentsAreEqual records the ID only on a match. Between
                ' the two calls, every processed line keeps its resident from being closed by
                ' CloseInactiveInmates.
                _ResidentsFound.Add(TargetResident.ResidentIDString)
                TargetResident.LastName = tData.LastName.Trim
                TargetResident.FirstName = tData.FirstName.Trim
                TargetResident.MiddleName = tData.MiddleName.Trim
                TargetResident.Gender = tData.Gender.Trim
                TargetResident.PrivilegeLevel = 5
                TargetResident.Location1 = tData.Floor.Trim
                TargetResident.Location2 = tData.Pod.Trim
                TargetResident.Location3 = tData.Cell.Trim
                TargetResident.Location4 = tData.Bed.Trim
                TargetResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                ' Date.MinValue marks a DOB that failed to parse, so in that case the stored
                ' birthday is kept rather than cleared.
                If tData.DOB <> Date.MinValue Then
                    TargetResident.Birthday = tData.DOB
                End If
                ' Codes 1 to 5 map to ethnic groups; for example, "3" sets Hispanic. Any other
                ' number or non-numeric text leaves the existing code unchanged.
                If IsNumeric(tData.EthnicGroup) Then
                    Select Case CInt(tData.EthnicGroup)
                        Case 1
                            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                        Case 2
                            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                        Case 3
                            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
                        Case 4
                            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
                        Case 5
                            TargetResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
                    End Select
                End If
                ' New entities are opened with the admit-kit options and the current time.
                ' Existing ones are saved and then reopened if they had been closed, for example
                ' by an earlier CloseInactiveInmates pass.
                If TargetResident.IsNew Then
                    TargetResident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                Else
                    TargetResident.DBUpdate()
                    If TargetResident.IsActive = False Then
                        TargetResident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                    End If
                End If
            End If

            ' Uses the resident's first primary contact, or a new one when none exists. The check
            ' below skips writing only when the resident matched in ResidentsAreEqual (newResident
            ' still True) and street, city, state and ZIP all equal the contact's values.
            ' Otherwise the whole contact, including names and phone, is rewritten.
            Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, TargetResident.EntityID, Contact.ContactType.Primary)
            If Contacts.Count < 1 Then
                ThisContact = Contacts.NewContact
            Else
                ThisContact = Contacts.Item(0)
            End If

            'Check to see if there is anything that needs an address change.
            If Not ((newResident AndAlso _
                tData.Address.Trim = ThisContact.HomeStreet AndAlso _
                tData.City.Trim = ThisContact.HomeCity AndAlso _
                tData.State.Trim = ThisContact.HomeState) AndAlso _
                tData.ZIP.Trim = ThisContact.HomeZIP) Then
                'Changes required.

                ThisContact.HomeStreet = tData.Address.Trim
                ThisContact.HomeCity = tData.City.Trim
                ThisContact.HomeState = tData.State.Trim
                ThisContact.HomeZIP = tData.ZIP.Trim
                ' Contact names are copied from the resident's freshly set names. SurName is
                ' copied from whatever the entity already holds, because this import never sets
                ' it.
                ThisContact.FirstName = TargetResident.FirstName.Trim
                ThisContact.MiddleName = TargetResident.MiddleName.Trim
                ThisContact.LastName = TargetResident.LastName.Trim
                ThisContact.SurName = TargetResident.SurName.Trim
                ThisContact.EntityID = TargetResident.EntityID
                ThisContact.HomePhone = tData.Phone.Trim
                ThisContact.Type = Contact.ContactType.Primary
                ' DBNew inserts a contact that did not exist yet; DBUpdate saves the one that was
                ' loaded.
                If ThisContact.IsNew Then
                    ThisContact.DBNew()
                Else
                    ThisContact.DBUpdate()
                End If
            End If

        Else
            ' Thrown before the bond block, so a zero ID adds nothing to BondingInformation,
            ' _NoBondResidents or _ResidentsFound, and the exception leaves this method.
            Throw New Exception("Inmate number cannot be zero.")
        End If

        ' Each line appends one record even when the resident was unchanged. Errors in this block
        ' are swallowed, so they neither abort the line nor undo the resident and contact saves
        ' above.
        Try
            BondingInformation += CStr(TargetResident.EntityID) + ";"
            BondingInformation += tData.BondAgencyName + ";"
            BondingInformation += tData.BondAgencyAddress + ";"
            BondingInformation += tData.BondAgencyCity + ";"
            BondingInformation += tData.BondAgencyState + ";"
            BondingInformation += tData.BondAgencyZipCode + ";"
            BondingInformation += tData.BondAgencyPhone + ";"
            BondingInformation += tData.ArrestOCA + ";"
            BondingInformation += tData.WarrantNumber + ";"
            BondingInformation += tData.BondID + ";"
            BondingInformation += tData.CourtDate + ";"
            BondingInformation += tData.OffenseDate + ";"
            BondingInformation += tData.BondAmount + ";"
            BondingInformation += tData.ChargeDescription + ControlChars.NewLine
            ' This is an exact, case-sensitive match on the trimmed type, and the Contains check
            ' keeps each EntityID at most once.
            If tData.BondType.Trim = "No Bond" Then
                If Not _NoBondResidents.Contains(TargetResident.EntityID) Then
                    _NoBondResidents.Add(TargetResident.EntityID)
                End If
            End If
        Catch ex As Exception
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Closes residents missing from this file before signalling completion, so ImportComplete
    ''' handlers see the closed accounts and the finished BondingInformation.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        CloseInactiveInmates()
        RaiseEvent ImportComplete()
    End Function

    ''' <summary>
    ''' Reloads the active residents so entities created or reopened during the import are included.
    ''' For each one whose ID was not seen, it cancels every active bond and then closes the entity.
    ''' Depending on the option, it closes always or only at a zero primary balance. A failure on
    ''' one resident is logged and the loop continues; a failure loading the list is logged and ends
    ''' the pass.
    ''' </summary>
    Private Function CloseInactiveInmates() As String
        Dim tFinancialEntity As FinancialEntity
        Try
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each tFinancialEntity In _Residents
                Try

                    If Not _ResidentsFound.Contains(tFinancialEntity.ResidentIDString) Then
                        Dim tTransactionList As New TransactionList
                        tTransactionList.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, tFinancialEntity.EntityID)
                        tTransactionList.LoadDetailList()
                        For Each tTransaction In tTransactionList
                            ' Bonds are cancelled before the close decision, so they stay
                            ' cancelled even when a nonzero balance keeps the entity open.
                            Transaction.CancelBond(tTransaction, tTransaction.Detail, TransactionDetail.BondStatuses.Cancelled, DateNow, DateNow, "")
                        Next

                        If GlobalSettings.UserOptions.SouthernSofwareCloseAccountsWithBalance Then
                            tFinancialEntity.CloseEntity()
                        Else
                            If tFinancialEntity.GetPrimaryAccountBalance = 0 Then
                                tFinancialEntity.CloseEntity()
                            End If
                        End If
                    End If
                Catch ex As Exception
                    EventLogEntry(Me.GetType, "Southern Software Sync Interface Error: " + ex.Message, EventLogType.Error)
                End Try
            Next
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Southern Software Sync Interface Error: " + ex.Message, EventLogType.Error)
        End Try

    End Function

    ''' <summary>
    ''' Splits on commas outside double-quoted fields: the lookahead accepts a comma only when an
    ''' even number of quotes follows it up to the end. For example, "Doe, J",19900101 splits into
    ''' the quoted name and 19900101, and Trim then strips the outer quotes. A line with fewer than
    ''' 34 fields throws IndexOutOfRangeException.
    ''' </summary>
    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim tLine() As String
        Dim tData As ImportLine
        Dim Expr As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim r As New Regex(Expr)

        tLine = r.Split(Line)

        ' With the local-ID option and a 35th column, the resident ID comes from LocalID and the
        ' booking number from the inmate-number column, both with dashes removed. Otherwise the
        ' standard columns are used, and only the booking number loses its dashes, so "12-345"
        ' becomes "12345".
        If GlobalSettings.UserOptions.SouthernSoftwareSyncUseLocalID Then
            If tLine.Length > 34 Then
                tData.InmateNumber = tLine(CyrelorResidentFormat.LocalID).Trim(New Char(0) {""""}).Replace("-", "")
                tData.BookingNumber = tLine(CyrelorResidentFormat.InmateNumber).Trim(New Char(0) {""""}).Replace("-", "")
            Else
                GoTo UseAlternateFormat
            End If
        Else
UseAlternateFormat:
            tData.InmateNumber = tLine(CyrelorResidentFormat.InmateNumber).Trim(New Char(0) {""""})
            tData.BookingNumber = tLine(CyrelorResidentFormat.BookingNumber).Trim(New Char(0) {""""}).Replace("-", "")
        End If

        tData.LastName = tLine(CyrelorResidentFormat.LastName).Trim(New Char(0) {""""})
        tData.FirstName = tLine(CyrelorResidentFormat.FirstName).Trim(New Char(0) {""""})
        tData.MiddleName = tLine(CyrelorResidentFormat.MiddleName).Trim(New Char(0) {""""})
        tData.Floor = tLine(CyrelorResidentFormat.Floor).Trim(New Char(0) {""""})
        tData.Pod = tLine(CyrelorResidentFormat.Pod).Trim(New Char(0) {""""})
        tData.Cell = tLine(CyrelorResidentFormat.Cell).Trim(New Char(0) {""""})
        tData.Bed = tLine(CyrelorResidentFormat.Bed).Trim(New Char(0) {""""})
        Try
            ' Expects eight digits, year first; for example, "19850317" is 17 March 1985. On any
            ' parse failure DOB keeps Date.MinValue, which ProcessImportLine and ResidentsAreEqual
            ' treat as unknown.
            tData.DOB = Date.ParseExact(tLine(CyrelorResidentFormat.DOB).Trim(New Char(0) {""""}), "yyyyMMdd", DateTimeFormatInfo.InvariantInfo)
        Catch ex As Exception
        End Try
        tData.Gender = tLine(CyrelorResidentFormat.Gender).Trim(New Char(0) {""""})
        tData.EthnicGroup = tLine(CyrelorResidentFormat.EthnicGroup).Trim(New Char(0) {""""})
        tData.EyeColor = tLine(CyrelorResidentFormat.EyeColor).Trim(New Char(0) {""""})
        tData.HairColor = tLine(CyrelorResidentFormat.HairColor).Trim(New Char(0) {""""})
        tData.SSN = tLine(CyrelorResidentFormat.SSN).Trim(New Char(0) {""""})
        tData.Address = tLine(CyrelorResidentFormat.Address).Trim(New Char(0) {""""})
        tData.City = tLine(CyrelorResidentFormat.City).Trim(New Char(0) {""""})
        tData.State = tLine(CyrelorResidentFormat.State).Trim(New Char(0) {""""})
        tData.ZIP = tLine(CyrelorResidentFormat.ZIP).Trim(New Char(0) {""""})
        tData.Phone = tLine(CyrelorResidentFormat.Phone).Trim(New Char(0) {""""})
        tData.BondAgencyName = tLine(CyrelorResidentFormat.BondAgency).Trim(New Char(0) {""""})
        tData.BondAgencyAddress = tLine(CyrelorResidentFormat.BondAgencyAddress).Trim(New Char(0) {""""})
        tData.BondAgencyCity = tLine(CyrelorResidentFormat.BondAgencyCity).Trim(New Char(0) {""""})
        tData.BondAgencyState = tLine(CyrelorResidentFormat.BondAgencyState).Trim(New Char(0) {""""})
        tData.BondAgencyZipCode = tLine(CyrelorResidentFormat.BondAgencyZipCode).Trim(New Char(0) {""""})
        tData.BondAgencyPhone = tLine(CyrelorResidentFormat.BondAgencyPhone).Trim(New Char(0) {""""})
        tData.ArrestOCA = tLine(CyrelorResidentFormat.ArrestOCA).Trim(New Char(0) {""""})
        tData.WarrantNumber = tLine(CyrelorResidentFormat.WarrantNumber).Trim(New Char(0) {""""})
        tData.BondID = tLine(CyrelorResidentFormat.BondID).Trim(New Char(0) {""""})
        tData.CourtDate = tLine(CyrelorResidentFormat.CourtDate).Trim(New Char(0) {""""})
        tData.OffenseDate = tLine(CyrelorResidentFormat.OffenseDate).Trim(New Char(0) {""""})
        tData.BondAmount = tLine(CyrelorResidentFormat.BondAmount).Trim(New Char(0) {""""})
        tData.ChargeDescription = tLine(CyrelorResidentFormat.ChargeDescription).Trim(New Char(0) {""""})
        tData.BondType = tLine(CyrelorResidentFormat.BondType).Trim(New Char(0) {""""})

        Return tData
    End Function

    ''' <summary>
    ''' True only if names, the four location parts, DOB date, gender and both IDs match, the
    ''' resident is active, and the SSN matches. Names and locations compare case-insensitively. IDs
    ''' and the trimmed SSN compare case-sensitively. Any gender other than "F" counts as "M". On
    ''' a match the ID is recorded in _ResidentsFound.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ImportLine, ByVal Resident As FinancialEntity) As Boolean
        ' A DOB left at Date.MinValue by a failed parse matches any stored birthday. A known DOB
        ' is compared as a short date string, so any time part is ignored.
        Dim Result As Boolean = False

        If Resident Is Nothing Then
            Result = False
        ElseIf Not (String.Compare(Resident.FirstName, LineData.FirstName.Trim, True) = 0 AndAlso _
               String.Compare(Resident.LastName, LineData.LastName.Trim, True) = 0 AndAlso _
               String.Compare(Resident.MiddleName, LineData.MiddleName.Trim, True) = 0 AndAlso _
               String.Compare(Resident.Location1, LineData.Floor.Trim, True) = 0 AndAlso _
               String.Compare(Resident.Location2, LineData.Pod.Trim, True) = 0 AndAlso _
               String.Compare(Resident.Location3, LineData.Cell.Trim, True) = 0 AndAlso _
               String.Compare(Resident.Location4, LineData.Bed.Trim, True) = 0 AndAlso _
               (LineData.DOB = Date.MinValue OrElse Resident.Birthday.ToShortDateString = LineData.DOB.ToShortDateString) AndAlso _
               String.Compare(Resident.Gender.ToUpper, IIf(LineData.Gender.ToUpper = "F", "F", "M"), True) = 0 AndAlso _
               String.Compare(Resident.ResidentIDString, LineData.InmateNumber.Trim) = 0 AndAlso _
               String.Compare(Resident.BookingID, LineData.BookingNumber.Trim) = 0 AndAlso _
               Resident.IsActive) OrElse _
               String.Compare(Resident.SocialSecurityID, LineData.SSN.Trim) <> 0 Then
            Result = False
            EventLogEntry(Me.GetType, "Resident #" + Resident.ResidentIDString + " does not match.  Updating information.", EventLogType.Information)
        Else
            _ResidentsFound.Add(Resident.ResidentIDString)
            Result = True
        End If

        Return Result
    End Function

End Class
