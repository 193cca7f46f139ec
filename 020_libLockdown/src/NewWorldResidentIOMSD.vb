''' <summary>
''' Imports resident records from comma-separated lines into the resident and contact tables, one
''' line at a time, through the TFFileFromString overrides. BeforeImport loads active residents and
''' contacts into the list fields. ProcessImportLine parses each line into an ImportLine and matches
''' or creates the resident. It writes the resident only when fields differ, bills intake fees when
''' a resident is activated, and then syncs the primary contact. Every processed resident ID goes
''' into _FoundResidents; AfterImport reloads active residents and, when the option is on, closes
''' those the file did not contain. The updated and closed counters feed a final event log entry,
''' and then ImportComplete is raised.
''' </summary>
Public Class NewWorldResidentIOMSD
    Inherits TFFileFromString

    ''' <summary>
    ''' Column positions in a split line. Each member's value is the zero-based index of its field,
    ''' so BookingNumber is field 0 and InmateType is field 21, and a line needs all 22 fields.
    ''' </summary>
    Public Enum CyrelorResidentFormat
        BookingNumber = 0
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
        InmateType
    End Enum

    ''' <summary>
    ''' One parsed line. Every field is a string with quotes and NUL characters stripped, except
    ''' DOB, which ParseCyrelorResidentLine converts to a Date.
    ''' </summary>
    Private Structure ImportLine
        Public BookingNumber As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public Facility As String
        Public Pod As String
        Public Cell As String
        Public Bed As String
        Public DOB As Date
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
        Public JacketNumber As String
        Public InmateType As String
    End Structure

    ''' <summary>
    ''' Active residents, loaded by BeforeImport and reloaded by AfterImport. Per-line lookups
    ''' search this list before querying the database.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Contacts of active entities, preloaded so most primary-contact lookups need no query per
    ''' line.
    ''' </summary>
    Private _Contacts As New ContactList

    ''' <summary>
    ''' ResidentIDString of each resident seen in the file. CloseInactiveInmates treats any loaded
    ''' resident missing from it as gone.
    ''' </summary>
    Private _FoundResidents As New ArrayList
    ''' <summary>
    ''' Counts of residents updated and closed during one import, reported in the AfterImport log
    ''' entry.
    ''' </summary>
    Private _UpdatedResidents As Integer = 0
    Private _ClosedResidents As Integer = 0

    Private _Line As ImportLine
    ''' <summary>
    ''' Set to True when any line creates a new resident; nothing here resets it.
    ''' </summary>
    Private _ImportedNewResident As Boolean = False

    ''' <summary>
    ''' Handles one file line; a line without a comma is skipped. Otherwise the resident is matched
    ''' by jacket number in memory, then by jacket number in the database, then by booking number,
    ''' and is created when all three miss.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim TmpFin As FinancialEntity
        Dim TmpContact As Contact
        Dim TmpContacts As New ContactList
        Dim TmpResidents As New FinancialEntityList
        Dim TmpErrorInfo As String
        Dim SplitArr() As String
        Dim TmpLine As ImportLine


        TmpErrorInfo = ""
        If Line.Split(",").Length > 1 Then
            TmpLine = ParseCyrelorResidentLine(Line, LineNumber)

            'See if we find the resident. If not, try to search for them in a broader sense by jacket number and booking number.
            TmpFin = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, TmpLine.JacketNumber.Trim)
            If TmpFin Is Nothing Then
                ' After the in-memory miss, this queries by jacket number and repeats the list
                ' search. The next query uses the booking number, and its search matches on
                ' booking number instead of resident ID.
                _Residents.DBFind(False, FinancialEntityList.DBFindEnum.ResidentIDString, TmpLine.JacketNumber.Trim)
                TmpFin = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, TmpLine.JacketNumber.Trim)

                If TmpFin Is Nothing Then
                    _Residents.DBFind(False, FinancialEntityList.DBFindEnum.BookingID, TmpLine.BookingNumber.Trim)
                    TmpFin = _Residents.Find(FinancialEntityList.FindEnum.ByBookingNumber, TmpLine.BookingNumber.Trim)

                    If TmpFin Is Nothing Then
                        ' No match at all, so the resident is created in memory with Resident
                        ' privilege. It is written to the database only through OpenEntity below.
                        _ImportedNewResident = True
                        TmpFin = _Residents.NewEntity
                        TmpFin.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Resident
                    End If
                End If
            End If

            'Avoid unnecessary updating. We only want to update if we have some differences
            If TmpFin IsNot Nothing Then
                _FoundResidents.Add(TmpFin.ResidentIDString)
            End If
            ' CompareInformationFields returning True means the line differs from the stored
            ' resident, so unchanged rows cause no writes. The privilege passed in is computed
            ' from HeldForAgency as stored before this line. The 1900-01-01 date is the value the
            ' parser gives an unreadable birth date.
            If TmpFin.CompareInformationFields(TmpLine.JacketNumber, TmpLine.BookingNumber, TmpLine.FirstName, TmpLine.MiddleName, TmpLine.LastName, Nothing, TmpLine.EthnicGroup, TmpLine.DOB, New Date(1900, 1, 1), TmpLine.Facility, TmpLine.Pod, TmpLine.Cell, TmpLine.Bed, True, TmpLine.SSN, Nothing, TmpLine.InmateType, Nothing, Nothing, TmpLine.Gender, CheckInmatePrivilege(TmpFin)) = True Then
                Dim ActivateResident As Boolean = False

                ' The jacket number becomes ResidentIDString, which is the key for the in-memory
                ' search and for CloseInactiveInmates. The booking number fills both BookingID and
                ' PhoneOrderID.
                TmpFin.ResidentIDString = TmpLine.JacketNumber.Trim
                TmpFin.BookingID = TmpLine.BookingNumber.Trim()
                TmpFin.PhoneOrderID = TmpLine.BookingNumber.Trim
                TmpFin.LastName = TmpLine.LastName.Trim
                TmpFin.FirstName = TmpLine.FirstName.Trim
                TmpFin.MiddleName = TmpLine.MiddleName.Trim()
                TmpFin.Gender = TmpLine.Gender.Trim
                ' Dashes are removed, so "123-45-6789" is stored as "123456789".
                TmpFin.SocialSecurityID = TmpLine.SSN.Replace("-", "").Trim()
                TmpFin.Location1 = TmpLine.Facility.Trim
                TmpFin.Location2 = TmpLine.Pod.Trim
                TmpFin.Location3 = TmpLine.Cell.Trim()
                TmpFin.Location4 = TmpLine.Bed.Trim
                TmpFin.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                ' CInt throws when the ethnic group field is empty or not numeric.
                TmpFin.EthnicCode = CInt(TmpLine.EthnicGroup)
                TmpFin.HeldForAgency = TmpLine.InmateType
                ' Only a parsed date replaces the stored birthday. The 1900-01-01 value left by a
                ' failed parse keeps the old one.
                If TmpLine.DOB <> New Date(1900, 1, 1) Then TmpFin.Birthday = TmpLine.DOB

                ' A new resident is opened as an import transaction with the configured admit kit
                ' settings, and counts as activated for intake billing.
                If TmpFin.IsNew = True Then
                    TmpFin.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                    ActivateResident = True
                Else
                    ' A closed resident is reopened only when it was closed more than ten minutes
                    ' ago. For a resident closed at 9:00, a line read at 9:05 only updates the
                    ' record, while one read at 9:11 reopens it.
                    If TmpFin.IsActive = False And (Date.Now > TmpFin.DateClosed AndAlso TmpFin.DateClosed.AddMinutes(10) < Date.Now) Then
                        TmpFin.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Resident
                        TmpFin.ReopenEntity()
                        ActivateResident = True
                    Else
                        TmpFin.DBUpdate()
                    End If
                End If
                ' Privilege is recomputed now that HeldForAgency holds the line's inmate type.
                ' This replaces the Resident level set for a reopen.
                TmpFin.PrivilegeLevel = CheckInmatePrivilege(TmpFin)
                TmpFin.DBUpdate()

                'Bill intake charges if the resident is activated.
                If ActivateResident = True AndAlso (TmpFin.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Sentenced OrElse TmpFin.PrivilegeLevel = FinancialEntity.PrivilegeLevels.OtherCounty) Then
                    Dim TmpUrinalysisFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.NewWorldMSDUrinalysisFundID(""))
                    Dim TmpIDFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.NewWorldMSDIDCardFeeFundID(""))

                    If TmpUrinalysisFund IsNot Nothing Then
                        TmpFin.BillInternal(Nothing, TmpUrinalysisFund, GlobalSettings.UserOptions.NewWorldMSDUrinalysisFeeAmount(""), "Automatic Urinalysis Charge", Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, False, True, Nothing, 0)
                    End If
                    If TmpIDFund IsNot Nothing Then
                        TmpFin.BillInternal(Nothing, TmpIDFund, GlobalSettings.UserOptions.NewWorldMSDIDCardFeeAmount(""), "Automatic ID Card Charge", Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, False, True, Nothing, 0)
                    End If
                End If

                ' Counts lines whose fields differed, whether the resident was created, reopened
                ' or updated.
                _UpdatedResidents += 1
            End If
            ' Recorded even when nothing changed, so unchanged residents are not closed after the
            ' import.
            _FoundResidents.Add(TmpFin.ResidentIDString)

            'Update Contact Information
            TmpContact = _Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, TmpFin.EntityID)
            ' When the contact is not in the preloaded list, this resident's primary contacts are
            ' queried into a local list. The first one is taken, or a new contact is made when
            ' none exist.
            If TmpContact Is Nothing Then
                TmpContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, TmpFin.EntityID, Contact.ContactType.Primary)
                If TmpContacts.Count < 1 Then
                    TmpContact = TmpContacts.NewContact
                Else
                    TmpContact = TmpContacts(0)
                End If
            End If

            'Compare information fields and make any necessary updates here.
            If TmpContact.CompareInformationFields(TmpLine.Address, TmpLine.City, TmpLine.State, TmpLine.ZIP, TmpLine.Phone, TmpFin.FirstName, TmpFin.MiddleName, TmpFin.LastName, TmpFin.SurName) = True Then
                TmpContact.HomeStreet = TmpLine.Address.Trim
                TmpContact.HomeCity = TmpLine.City.Trim
                TmpContact.HomeState = TmpLine.State.Trim
                TmpContact.HomeZIP = TmpLine.ZIP.Trim
                TmpContact.FirstName = TmpFin.FirstName.Trim
                TmpContact.MiddleName = TmpFin.MiddleName.Trim()
                TmpContact.LastName = TmpFin.LastName.Trim
                TmpContact.SurName = TmpFin.SurName.Trim
                TmpContact.EntityID = TmpFin.EntityID
                TmpContact.HomePhone = TmpLine.Phone.Trim
                TmpContact.Type = Contact.ContactType.Primary
                ' A new contact is inserted; an existing one is updated.
                If TmpContact.IsNew = True Then
                    TmpContact.DBNew()
                Else
                    TmpContact.DBUpdate()
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Both lists must be filled before any line is processed, because ProcessImportLine searches
    ''' them first.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        _Contacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0)
    End Function

    Protected Overrides Function AfterImport() As String
        ' Reloaded so the close pass sees residents active after this import, including ones
        ' opened or reopened by it.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        If GlobalSettings.UserOptions.NewWorldMSDAutomaticClosesEnabled("") Then
            CloseInactiveInmates()
        End If

        ' Both counters cover this instance's whole import run.
        modMisc.EventLogEntry(Me.GetType, "New World MSD: Updated " & _UpdatedResidents.ToString & " residents and closed " & _ClosedResidents.ToString & " residents.", EventLogType.Information)

        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()
    ''' <summary>
    ''' Splits on commas and strips surrounding double quotes and NUL characters from each field. A
    ''' line with fewer than 22 fields throws IndexOutOfRangeException.
    ''' </summary>
    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim SplitArr() As String
        Dim ReturnLine As New ImportLine

        SplitArr = Line.Split(",")

        ReturnLine.BookingNumber = SplitArr(CyrelorResidentFormat.BookingNumber).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.LastName = SplitArr(CyrelorResidentFormat.LastName).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.FirstName = SplitArr(CyrelorResidentFormat.FirstName).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.MiddleName = SplitArr(CyrelorResidentFormat.MiddleName).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.Facility = SplitArr(CyrelorResidentFormat.Facility).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.Pod = SplitArr(CyrelorResidentFormat.Pod).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.Cell = SplitArr(CyrelorResidentFormat.Cell).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.Bed = SplitArr(CyrelorResidentFormat.Bed).Trim(""""c).Replace(Chr(0), "")

        Dim TmpDOB As String = SplitArr(CyrelorResidentFormat.DOB).Trim("""").Replace(Chr(0), "")
        ' Expects YYYYMMDD: "19850314" gives Year "1985", Month "03" and Day "14", and CDate
        ' parses "03/14/1985" under the current culture. Any other length leaves DOB at the
        ' default Date value.
        If TmpDOB.Length = 8 Then
            Dim Year As String = TmpDOB.Substring(0, 4)
            Dim Month As String = TmpDOB.Substring(4, 2)
            Dim Day As String = TmpDOB.Substring(6, 2)
            Try
                ReturnLine.DOB = CDate(Month & "/" & Day & "/" & Year)
            Catch ex As Exception
                ' 1900-01-01 is the value ProcessImportLine treats as "no usable date".
                ReturnLine.DOB = New Date(1900, 1, 1)
            End Try
        End If

        ReturnLine.Gender = SplitArr(CyrelorResidentFormat.Gender).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.EthnicGroup = SplitArr(CyrelorResidentFormat.EthnicGroup).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.EyeColor = SplitArr(CyrelorResidentFormat.EyeColor).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.HairColor = SplitArr(CyrelorResidentFormat.HairColor).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.InmateNumber = SplitArr(CyrelorResidentFormat.InmateNumber).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.SSN = SplitArr(CyrelorResidentFormat.SSN).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.Address = SplitArr(CyrelorResidentFormat.Address).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.City = SplitArr(CyrelorResidentFormat.City).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.State = SplitArr(CyrelorResidentFormat.State).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.ZIP = SplitArr(CyrelorResidentFormat.ZIP).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.Phone = SplitArr(CyrelorResidentFormat.Phone).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.JacketNumber = SplitArr(CyrelorResidentFormat.JacketNumber).Trim(""""c).Replace(Chr(0), "")
        ReturnLine.InmateType = SplitArr(CyrelorResidentFormat.InmateType).Trim(""""c).Replace(Chr(0), "")

        Return ReturnLine
    End Function

    'Master function for translating the inmate type into something LockDown can handle. Defaults to resident status
    Public Function CheckInmatePrivilege(ByVal Resident As FinancialEntity) As Integer
        Dim PrivLevel As Integer = FinancialEntity.PrivilegeLevels.Resident

        If Resident IsNot Nothing Then
            Select Case Resident.HeldForAgency.ToUpper
                Case "CTY-SENT/R&B"
                    PrivLevel = FinancialEntity.PrivilegeLevels.ContractSent
                Case "CTY - SENT/WR"
                    PrivLevel = FinancialEntity.PrivilegeLevels.Sentenced
                Case "OTHER COUNTY-SENT/WR"
                    PrivLevel = FinancialEntity.PrivilegeLevels.OtherCounty
                Case "AWOL"
                    PrivLevel = FinancialEntity.PrivilegeLevels.AWOL
                Case "CONTRACT-SENT/UNSENT"
                    PrivLevel = FinancialEntity.PrivilegeLevels.ContractUnsent
                Case "COUNTY-UNSENTENCED"
                    PrivLevel = FinancialEntity.PrivilegeLevels.Unsent
                Case "CTY-SENT-FEES WAIVED"
                    PrivLevel = FinancialEntity.PrivilegeLevels.SentencedFeeWaived
                Case "CTY-SENT/REST & FINES"
                    PrivLevel = FinancialEntity.PrivilegeLevels.SentencedRNF
                Case "DETOX"
                    PrivLevel = FinancialEntity.PrivilegeLevels.Detox
                Case "DOC"
                    PrivLevel = FinancialEntity.PrivilegeLevels.DOC
                Case "DOC-CTP"
                    PrivLevel = FinancialEntity.PrivilegeLevels.DOC_CTP
                Case "DOC-SENT"
                    PrivLevel = FinancialEntity.PrivilegeLevels.DOC_SENT
                Case "DOC-TRUSTEE"
                    PrivLevel = FinancialEntity.PrivilegeLevels.Trustee
                Case "FEDERAL"
                    PrivLevel = FinancialEntity.PrivilegeLevels.Federal
                Case "FEDERAL-SENT"
                    PrivLevel = FinancialEntity.PrivilegeLevels.FederalSentenced
                Case "FURLOUGH"
                    PrivLevel = FinancialEntity.PrivilegeLevels.Furlough
                Case "OTHER CTY-UNSENT"
                    PrivLevel = FinancialEntity.PrivilegeLevels.OtherCountyUnsent
                Case "STATE PAROLE"
                    PrivLevel = FinancialEntity.PrivilegeLevels.StateParole
                Case "U.S. PROB HOLD"
                    PrivLevel = FinancialEntity.PrivilegeLevels.USProbHold
                Case "ELECTRONIC MONITORING"
                    PrivLevel = FinancialEntity.PrivilegeLevels.ElectronicMonitoring
                Case "SOBERING CENTER"
                    PrivLevel = FinancialEntity.PrivilegeLevels.SoberingCenter
                Case Else
                    PrivLevel = FinancialEntity.PrivilegeLevels.Resident
            End Select
        End If

        Return PrivLevel
    End Function

    ''' <summary>
    ''' Closes every loaded resident whose ResidentIDString the import did not record. For each one
    ''' it clears the location, cancels active bonds, and releases the resident only if no active
    ''' property remains in the smart-card property group.
    ''' </summary>
    Private Sub CloseInactiveInmates()
        Dim TmpResident As FinancialEntity

        For Each TmpResident In _Residents
            If _FoundResidents.Contains(TmpResident.ResidentIDString) = False Then
                'Clear their location if they have one.
                If String.Concat(TmpResident.Location1, TmpResident.Location2, TmpResident.Location3, TmpResident.Location4).Length > 0 Then
                    TmpResident.Location1 = ""
                    TmpResident.Location2 = ""
                    TmpResident.Location3 = ""
                    TmpResident.Location4 = ""
                    TmpResident.DBUpdate()
                End If

                'Then, close them.
                Try
                    Dim TmpBonds As New TransactionList
                    Dim TmpResidentProperty As New ResidentPropertyList

                    'First, cancel all bonds. This seems weird, and we might need to change this.
                    TmpBonds.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, TmpResident.EntityID)
                    ' Details are loaded because CancelBond takes each bond's detail record.
                    TmpBonds.LoadDetailList()
                    For Each Bond In TmpBonds
                        Transaction.CancelBond(Bond, Bond.Detail, TransactionDetail.BondStatuses.Cancelled, DateNow, DateNow, "")
                    Next

                    'Second step, check to make sure they don't have any property.
                    TmpResidentProperty.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDActive, TmpResident.EntityID, 0, 0)
                    ' Narrows active property to the configured smart-card group, so property in
                    ' other groups does not block the release.
                    TmpResidentProperty.ActivateFilter("PropertyGroupID = " & GlobalSettings.UserOptions.SmartCardPropertyGroupID(""), "", DataViewRowState.CurrentRows)

                    If TmpResidentProperty.Count = 0 Then
                        Dim TmpError As String = ""
                        ' The release uses the DOC type and the auto-payment refund option.
                        ' Privilege is then reset to Resident, and only released residents count
                        ' as closed.
                        TmpResident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.DOC, "", "", 0, 0, False, 0, 0, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", TmpError, GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""), False, False)
                        TmpResident.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Resident
                        TmpResident.DBUpdate()
                        _ClosedResidents += 1
                    End If
                Catch ex As Exception

                End Try
            End If
        Next
    End Sub
End Class
