' Imports resident rows from comma-separated text through two TFFileFromString subclasses, each
' overriding BeforeImport, ProcessImportLine and AfterImport. Each line is split on commas that
' fall outside double quotes, and its columns are copied by position into a private ImportLine
' structure. The row is then matched to an existing FinancialEntity or a new one, saved, and given
' a primary Contact. The first importer relies on caches that BeforeImport fills, skips rows whose
' stored data already match, records each inmate ID it sees, and after the file releases active
' residents whose ID never appeared. The second importer searches the database on every line,
' overwrites fields unconditionally, and opens, reopens or releases residents from a per-row flag.
Imports System.Text.RegularExpressions
Imports System.Globalization

''' <summary>
''' Importer that keeps the active resident set in step with the file: rows it does not contain lead
''' to release in CloseInactive.
''' </summary>
Public Class FenbedexGenericResidentImport
    Inherits TFFileFromString

    Private _Line As ImportLine
    ''' <summary>
    ''' Active residents loaded in BeforeImport and searched in memory first. CloseInactive reloads
    ''' this list before releasing anyone.
    ''' </summary>
    Private _ActiveInmates As New FinancialEntityList
    ''' <summary>
    ''' Inmate IDs seen in the file, whether the row was updated or already matched. CloseInactive
    ''' matches ResidentIDString against these with an exact, case-sensitive Contains.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    ''' <summary>
    ''' Counts only rows that were written, not rows that already matched; AfterImport logs it when
    ''' above zero.
    ''' </summary>
    Private _InmatesUpdated As Integer = 0
    ''' <summary>
    ''' Contacts of active entities, preloaded in BeforeImport so that most rows avoid a per-line
    ''' contact query.
    ''' </summary>
    Private _Contacts As New ContactList

    ''' <summary>
    ''' These are column positions in the file, as ParseSmartResidentLine reads them.
    ''' </summary>
    Public Enum LockdownGenericFormat
        InternalBookingID = 0
        ''' <summary>
        ''' Positions are not in enum order: the booking ID's second part is column 1 and the inmate
        ''' ID is column 2.
        ''' </summary>
        InmateID = 2
        BookingIDPart2 = 1
        FirstName = 3
        MiddleName = 4
        LastName = 5
        Suffix = 6
        Race = 7
        Sex = 8
        DateofBirth = 9
        BookinDate = 10
        Unknown2 = 11
        unknown3 = 12
        Location1 = 13
        Location2 = 14
        Location3 = 15
        Location4 = 16
        IsActive = 17
        PrivilegeLevel = 18
        HomeStreet = 19
        HomeAltAddressLine = 20
        HomeCity = 21
        HomeState = 22
        HomeZip = 23
    End Enum
    ''' <summary>
    ''' Matches the row to a resident, writes the resident only when it is new or differs, then
    ''' updates its primary contact. Any exception from parsing or the data layer propagates to the
    ''' caller.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim ErrorString As String
        Dim Resident As FinancialEntity
        Dim ResidentContacts As New ContactList
        Dim Contact As Contact
        Dim ResidentsToMatch As New FinancialEntityList
        Dim XferList() As String
        Dim LineData As ImportLine
        Dim StaffId As String = ""
        Dim TransField As Integer = 0
        Dim AdmitList As New InterfaceTransactionDetailList

        LineData = ParseSmartResidentLine(Line, LineNumber)

        ' Lookup order is the in-memory active list by resident ID, then that list by booking
        ' number, then the database by resident ID, and finally a new entity.
        Resident = _ActiveInmates.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateID.Trim)

        If Resident Is Nothing Then
            ' An empty combined booking ID falls back to the inmate ID, using the same rule as the
            ' assignment to BookingID below and the check in ResidentsAreEqual.
            Resident = _ActiveInmates.Find(FinancialEntityList.FindEnum.ByBookingNumber, If(LineData.InternalBookingID.Length = 0, LineData.InmateID.Trim, LineData.InternalBookingID.Trim))
        End If
        If Resident Is Nothing Then
            ResidentsToMatch.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateID.Trim)
            If ResidentsToMatch.Count > 0 Then
                Resident = ResidentsToMatch(0)
            Else
                ' Nothing is saved at this point; OpenEntity below persists the new entity.
                Resident = _ActiveInmates.NewEntity
            End If
        End If

        ' VB's Or does not short-circuit, so ResidentsAreEqual runs even for a new resident. That
        ' matters because it adds the ID to _FoundInmates when it returns True.
        If Resident.IsNew Or Not ResidentsAreEqual(LineData, Resident) Then

            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Resident.FirstName = LineData.FirstName.Trim
            Resident.LastName = LineData.LastName.Trim
            Resident.MiddleName = LineData.MiddleName.Trim
            Resident.SurName = LineData.Suffix.Trim
            ' Any sex other than F, compared case-insensitively, including blank, is stored as M.
            If String.Compare(LineData.Sex.Trim, "F", True) = 0 Then
                Resident.Gender = "F"
            Else
                Resident.Gender = "M"
            End If
            If LineData.Race.Trim.Length > 0 Then
                ' The race column must be numeric text here; CInt throws on anything else, which
                ' fails the line.
                Resident.EthnicCode = CInt(LineData.Race)
            Else
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If
            Resident.Location1 = LineData.Location1.Trim
            Resident.Location2 = LineData.Location2.Trim
            Resident.Location3 = LineData.Location3.Trim
            Resident.Location4 = LineData.Location4.Trim
            Resident.ResidentIDString = LineData.InmateID.Trim
            ' Without an internal booking ID, the inmate ID doubles as the booking ID, and
            ' PhoneOrderID is left as it was.
            If LineData.InternalBookingID.Length = 0 Then
                Resident.BookingID = LineData.InmateID.Trim
            Else
                Resident.BookingID = LineData.InternalBookingID.Trim
                Resident.PhoneOrderID = LineData.InternalBookingID.Trim
            End If
            If IsDate(LineData.BookinDate) Then Resident.BookInDate = CDate(LineData.BookinDate)
            ' The parser stores its fallback date of 1 January 1900 when a date is unreadable, so
            ' this check keeps a bad birth date from overwriting a stored birthday. BookInDate has
            ' no such check.
            If IsDate(LineData.DateofBirth) AndAlso CDate(LineData.DateofBirth) <> New Date(1900, 1, 1) Then Resident.Birthday = CDate(LineData.DateofBirth)
            ' For example, file level 1 stores 4, while file levels 2, 7 or a blank column (parsed
            ' as the default) all store DefaultPrivilegeLevel.
            If LineData.PrivilegeLevel = 1 Then
                Resident.PrivilegeLevel = 4
            Else
                Resident.PrivilegeLevel = GlobalSettings.UserOptions.DefaultPrivilegeLevel()
            End If

            ' A new resident is opened with both admit kit options. An existing one is saved, and
            ' it is reopened if it had been closed, so a returning inmate becomes active again.
            If Resident.IsNew Then
                Resident.OpenEntity(GlobalSettings.Database, TransField, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled())
            Else
                Resident.DBUpdate()
                If Not Resident.IsActive Then Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(), GlobalSettings.UserOptions.SecondAdmitKitEnabled())
            End If
            ' Recording the ID here, as well as in ResidentsAreEqual, puts every processed row in
            ' the found list, which protects it from CloseInactive.
            _FoundInmates.Add(LineData.InmateID)

            _InmatesUpdated += 1
        End If


        'Update Contact:
        Contact = _Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, Resident.EntityID)

        ' When the cache has no primary contact, the database is queried for this entity's primary
        ' contact, and a new one is created only if none exists.
        If Contact Is Nothing Then
            ResidentContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
            If ResidentContacts.Count < 1 Then
                Contact = ResidentContacts.NewContact
            Else
                Contact = ResidentContacts(0)
            End If
        End If
        ' Contact fields are written only when CompareInformationFields returns True. The street
        ' passed in already has the alternate address line appended by the parser.
        If Contact.CompareInformationFields(LineData.HomeStreet, LineData.HomeCity, LineData.HomeState, LineData.HomeZip, Nothing, Resident.FirstName, Resident.MiddleName, Resident.LastName, Resident.SurName) = True Then
            Contact.HomeStreet = LineData.HomeStreet.Trim
            Contact.HomeCity = LineData.HomeCity.Trim
            Contact.HomeState = LineData.HomeState.Trim
            Contact.HomeZIP = LineData.HomeZip.Trim
            Contact.FirstName = Resident.FirstName.Trim
            Contact.MiddleName = Resident.MiddleName.Trim
            Contact.LastName = Resident.LastName.Trim
            Contact.SurName = Resident.SurName.Trim
            Contact.EntityID = Resident.EntityID
            Contact.Type = libLockdown.Contact.ContactType.Primary
            If Contact.IsNew Then
                Contact.DBNew()
            Else
                Contact.DBUpdate()
            End If
        End If
    End Function

    ''' <summary>
    ''' Fills the two caches that ProcessImportLine searches; lines processed without this call
    ''' would find no cached residents or contacts.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _Contacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities)
        _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    ''' <summary>
    ''' Any exception from CloseInactive is swallowed, so logging and ImportComplete still happen if
    ''' a release fails.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        Try
            CloseInactive()
        Catch ex As Exception
        End Try
        If _InmatesUpdated > 0 Then
            EventLogEntry(Me.GetType, "Fenbedex GA Interface: " & _InmatesUpdated.ToString & " accounts updated.", EventLogType.Information)
        End If
        RaiseEvent ImportComplete()
    End Function

    ''' <summary>
    ''' Releases every active resident whose ID did not appear in the file, with the release reason
    ''' set as an automatic interface release.
    ''' </summary>
    Private Sub CloseInactive()
        ' A file with two or fewer recorded IDs (for example, an empty or truncated file) releases
        ' nobody.
        If _FoundInmates.Count <= 2 Then Exit Sub
        ' The reload picks up residents opened or reopened during this import, and they are kept
        ' because their IDs are in _FoundInmates.
        _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        For Each Resident As FinancialEntity In _ActiveInmates
            ' The parser strips hyphens and leading zeros, so a stored ID such as 001234 will not
            ' match a found 1234, and that resident is released.
            If _FoundInmates.Contains(Resident.ResidentIDString) = False Then
                Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.FromImportFile, "", "Automatic Interface Release", 0, False, 0, False, DateNow(), DateNow(), "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled())
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when the key fields match case-insensitively, both dates match, the
    ''' resident is active and the privilege level matches the mapped file value. On True it also
    ''' records the inmate ID.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ImportLine, ByVal Resident As FinancialEntity) As Boolean
        Dim RetVal As Boolean = False

        'Do quick test of critical fields
        If Resident Is Nothing Then
            RetVal = False
        Else
            ' CDate on the two date strings receives values the parser already formatted from
            ' Date, so an unreadable file date compares as the parser's fallback date. Gender is
            ' compared against the raw sex column, not the F/M value stored by ProcessImportLine.
            If String.Compare(Resident.BookingID, If(LineData.InternalBookingID.Length = 0, LineData.InmateID.Trim, LineData.InternalBookingID), True) = 0 AndAlso String.Compare(Resident.ResidentIDString, LineData.InmateID, True) = 0 AndAlso _
                String.Compare(Resident.FirstName, LineData.FirstName, True) = 0 AndAlso String.Compare(Resident.LastName, LineData.LastName, True) = 0 AndAlso _
                String.Compare(Resident.MiddleName, LineData.MiddleName, True) = 0 AndAlso String.Compare(Resident.Location1, LineData.Location1, True) = 0 AndAlso _
                String.Compare(Resident.Location2, LineData.Location2, True) = 0 AndAlso String.Compare(Resident.Location3, LineData.Location3, True) = 0 AndAlso _
                String.Compare(Resident.Location4, LineData.Location4, True) = 0 AndAlso Date.Compare(Resident.BookInDate, CDate(LineData.BookinDate)) = 0 AndAlso _
                Date.Compare(Resident.Birthday, CDate(LineData.DateofBirth)) = 0 AndAlso String.Compare(Resident.Gender, LineData.Sex, True) = 0 AndAlso _
                String.Compare(Resident.SurName, LineData.Suffix, True) = 0 Then

                ' An inactive resident never counts as equal, which forces ProcessImportLine down
                ' the path that reopens it.
                If Not Resident.IsActive Then
                    RetVal = False
                Else
                    RetVal = True
                End If
            Else
                RetVal = False
            End If

        End If

        ' This mirrors the mapping in ProcessImportLine: file level 1 means 4 and every
        ' other level means the default.
        If LineData.PrivilegeLevel = 1 Then
            If Not Resident.PrivilegeLevel = 4 Then
                RetVal = False
            End If
        Else
            If Not Resident.PrivilegeLevel = GlobalSettings.UserOptions.DefaultPrivilegeLevel() Then
                RetVal = False
            End If
        End If

        If RetVal Then _FoundInmates.Add(LineData.InmateID)

        Return RetVal


    End Function

    Event ImportComplete()

    ''' <summary>
    ''' Parsed form of one line. Dates are held as strings converted from Date, and PrivilegeLevel
    ''' is already numeric.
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
        Dim PrivilegeLevel As Integer
        Dim HomeStreet As String
        Dim HomeAltAddressLine As String
        Dim HomeCity As String
        Dim HomeState As String
        Dim HomeZip As String
    End Structure
    ''' <summary>
    ''' Splits a line and copies columns by LockdownGenericFormat position. The line needs at least
    ''' 24 fields (up to index 23), or the array access throws.
    ''' </summary>
    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim XferList() As String
        Dim LineData As ImportLine
        ' Splits at a comma only when an even number of quotes follows it. For example, 1,"Smith,
        ' Jr",X gives three fields, and the Trim calls below then drop the surrounding quotes.
        Dim SplitExpression As New Regex(",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))")

        XferList = SplitExpression.Split(Line)
        ' Column 0 without hyphens is joined to column 1; for example, 24-001 and A give 24001A.
        ' Both columns empty yields an empty ID, which triggers the inmate ID fallback elsewhere.
        LineData.InternalBookingID = XferList(LockdownGenericFormat.InternalBookingID).Replace("-", "").Trim(""""c) & XferList(LockdownGenericFormat.BookingIDPart2).Trim(""""c)
        ' Leading zeros are removed, so 00-1234 becomes 1234; an ID of all zeros becomes empty.
        LineData.InmateID = XferList(LockdownGenericFormat.InmateID).Replace("-", "").Trim(""""c).TrimStart("0"c)
        LineData.LastName = XferList(LockdownGenericFormat.LastName).Trim(""""c)
        LineData.FirstName = XferList(LockdownGenericFormat.FirstName).Trim(""""c)
        LineData.MiddleName = XferList(LockdownGenericFormat.MiddleName).Trim(""""c)
        LineData.Suffix = XferList(LockdownGenericFormat.Suffix).Trim(""""c)
        LineData.Race = XferList(LockdownGenericFormat.Race).Trim(""""c)
        LineData.Sex = XferList(LockdownGenericFormat.Sex).Trim(""""c)
        Try
            ' Padding to eight characters restores a dropped leading zero in the month, so a
            ' seven-digit value still fits MMddyyyy. Blank or malformed values fall back to 1
            ' January 1900.
            LineData.DateofBirth = DateTime.ParseExact(XferList(LockdownGenericFormat.DateofBirth).Trim(""""c).PadLeft(8, "0"c), "MMddyyyy", CultureInfo.InvariantCulture)
        Catch ex As Exception
            LineData.DateofBirth = New Date(1900, 1, 1)
        End Try
        Try
            LineData.BookinDate = DateTime.ParseExact(XferList(LockdownGenericFormat.BookinDate).Trim(""""c).PadLeft(8, "0"c), "MMddyyyy", CultureInfo.InvariantCulture)
        Catch ex As Exception
            LineData.BookinDate = New Date(1900, 1, 1)
        End Try
        LineData.Location1 = XferList(LockdownGenericFormat.Location1).Trim(""""c)
        LineData.Location2 = XferList(LockdownGenericFormat.Location2).Trim(""""c)
        LineData.Location3 = XferList(LockdownGenericFormat.Location3).Trim(""""c)
        LineData.Location4 = XferList(LockdownGenericFormat.Location4).Trim(""""c)
        ' A blank level becomes the configured default; numeric text is converted implicitly to
        ' Integer; any other text throws and fails the line.
        If XferList(LockdownGenericFormat.PrivilegeLevel).Trim(""""c).Length = 0 Then
            LineData.PrivilegeLevel = GlobalSettings.UserOptions.DefaultPrivilegeLevel()
        ElseIf IsNumeric(XferList(LockdownGenericFormat.PrivilegeLevel).Trim(""""c)) Then
            LineData.PrivilegeLevel = XferList(LockdownGenericFormat.PrivilegeLevel).Trim(""""c)
        Else
            Throw New Exception("Privilege Level must be numeric")
        End If
        ' The alternate address line is appended to the street after a space, and the outer Trim
        ' removes that space when the alternate line is empty.
        LineData.HomeStreet = (XferList(LockdownGenericFormat.HomeStreet).Trim(""""c) & " " & XferList(LockdownGenericFormat.HomeAltAddressLine).Trim(""""c)).Trim
        LineData.HomeAltAddressLine = XferList(LockdownGenericFormat.HomeAltAddressLine).Trim(""""c)
        LineData.HomeCity = XferList(LockdownGenericFormat.HomeCity).Trim(""""c)
        LineData.HomeState = XferList(LockdownGenericFormat.HomeState).Trim(""""c)
        LineData.HomeZip = XferList(LockdownGenericFormat.HomeZip).Trim(""""c)
        Return LineData
    End Function

End Class
''' <summary>
''' Importer that processes each row on its own, with no caches and no release of residents missing
''' from the file; releases come only from the per-row flag.
''' </summary>
Public Class ICONResidentIO
    Inherits TFFileFromString

    ''' <summary>
    ''' Reused on every line as the result holder for DBFind; element 0 is taken as the match.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine
    Public Enum CyrelorResidentFormat
        BookingNumber = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        Facility = 4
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
        Blank = 20
        LocalID = 21
        ReleaseFlag = 22

    End Enum

    ''' <summary>
    ''' Finds or creates the resident, overwrites its fields, and applies the release flag. The
    ''' primary contact is written only for rows not flagged for release.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim ErrorString As String
        Dim Resident As FinancialEntity
        Dim ResidentContacts As New ContactList
        Dim Contact As Contact
        Dim XferList() As String
        Dim LineData As ImportLine
        Dim TransField As String = ""

        LineData = ParseCyrelorResidentLine(Line, LineNumber)

        ' Blank IDs and numeric zeros such as 000 are rejected before any lookup.
        If LineData.InmateNumber.Trim.Length = 0 OrElse (IsNumeric(LineData.InmateNumber) AndAlso CDbl(LineData.InmateNumber) = 0) Then Throw New Exception("Inmate number cannot be zero.")

        ' A numeric number is tried as resident ID and then as booking ID; a non-numeric one is
        ' searched by booking ID, and that search repeats below when the first finds nothing.
        If IsNumeric(LineData.InmateNumber.Trim) Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateNumber.Trim)
        Else
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.InmateNumber.Trim)

        End If
        If _Residents.Count < 1 Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.InmateNumber.Trim)
            If _Residents.Count < 1 Then
                Resident = _Residents.NewEntity()
            Else
                Resident = _Residents(0)
            End If
        Else
            Resident = _Residents(0)
        End If


        Resident.ResidentIDString = LineData.InmateNumber.Trim
        Resident.BookingID = LineData.BookingNumber.Trim

        Resident.LastName = LineData.LastName.Trim
        Resident.FirstName = LineData.FirstName.Trim
        Resident.MiddleName = LineData.MiddleName.Trim

        Resident.Gender = LineData.Gender.Trim
        ' Every row sets privilege level 5, whatever was stored before.
        Resident.PrivilegeLevel = 5
        Resident.Location1 = LineData.Facility.Trim
        Resident.Location2 = LineData.Pod.Trim
        Resident.Location3 = LineData.Cell.Trim
        Resident.Location4 = LineData.Bed.Trim
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.SocialSecurityID = LineData.SSN.Trim.Replace("-", "")

        ' DOB is already a Date from ParseExact, so this check passes for any value that reached
        ' here.
        If IsDate(LineData.DOB) Then Resident.Birthday = LineData.DOB


        ' Only the five listed codes change EthnicCode; any other numeric code or non-numeric text
        ' leaves the stored value as it was.
        If IsNumeric(LineData.EthnicGroup) Then
            Select Case CInt(LineData.EthnicGroup)
                Case libLockdown.FinancialEntity.EthnicGroupEnum.White
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                Case libLockdown.FinancialEntity.EthnicGroupEnum.Black
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                Case libLockdown.FinancialEntity.EthnicGroupEnum.Hispanic
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
                Case libLockdown.FinancialEntity.EthnicGroupEnum.Oriental
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
                Case libLockdown.FinancialEntity.EthnicGroupEnum.Native_American
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
            End Select
        End If

        ' A new resident flagged R is never opened or saved, so a release row for an unknown
        ' inmate creates nothing.
        If Resident.IsNew AndAlso LineData.ReleaseFlag <> "R" Then
            Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", False, Date.Now, Date.Now, "", 0, 0, False)
        ElseIf Not Resident.IsNew Then
            Resident.DBUpdate()
            ' Inactive and not flagged reopens the resident. Active and flagged releases it, but
            ' only when the primary account balance is exactly zero; otherwise it stays active and
            ' is retried on a later import.
            If Not Resident.IsActive AndAlso LineData.ReleaseFlag <> "R" Then
                Resident.ReopenEntity(False, False)
            ElseIf Resident.IsActive AndAlso LineData.ReleaseFlag = "R" Then
                If Resident.GetPrimaryAccountBalance = 0 Then
                    Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.FromImportFile, "", "", 0, False, 0, False, DateNow(), DateNow(), "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled())
                End If
            End If
        End If


        ' The contact is overwritten without comparison on each unflagged row, including the
        ' phone, which the first importer does not carry.
        If LineData.ReleaseFlag <> "R" Then
            'Are we adding or changing the primary contact?
            ResidentContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, libLockdown.Contact.ContactType.Primary)
            If ResidentContacts.Count < 1 Then
                Contact = ResidentContacts.NewContact
            Else
                Contact = ResidentContacts(0)
            End If

            Contact.HomeStreet = LineData.Address.Trim
            Contact.HomeCity = LineData.City.Trim
            Contact.HomeState = LineData.State.Trim
            Contact.HomeZIP = LineData.ZIP.Trim
            Contact.FirstName = Resident.FirstName.Trim
            Contact.MiddleName = Resident.MiddleName.Trim
            Contact.LastName = Resident.LastName.Trim
            Contact.SurName = Resident.SurName.Trim
            Contact.EntityID = Resident.EntityID
            Contact.HomePhone = LineData.Phone.Trim
            Contact.Type = libLockdown.Contact.ContactType.Primary
            If Contact.IsNew Then
                Contact.DBNew()
            Else
                Contact.DBUpdate()
            End If
        End If

    End Function

    ''' <summary>
    ''' Nothing is preloaded, because each line queries the database itself.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    Event ImportComplete()

    ''' <summary>
    ''' Parsed form of one line; InmateNumber and BookingNumber hold whichever columns the ID
    ''' options in ParseCyrelorResidentLine chose.
    ''' </summary>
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
        Dim LocalID As String
        Dim ReleaseFlag As String
    End Structure
    ''' <summary>
    ''' The line needs at least 23 fields (up to index 22). A blank or malformed DOB makes
    ''' ParseExact throw a FormatException, failing the line.
    ''' </summary>
    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim XferList() As String
        Dim LineData As ImportLine
        Dim SplitExpression As New Regex(",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))")

        XferList = SplitExpression.Split(Line)

        'Hack to allow ICON Site with tight logic...handles inmate number.
        If GlobalSettings.UserOptions.ICONUseInmateNumber() Then
            ' With the inmate number option, column 13 is the resident ID and column 0 without
            ' hyphens is the booking ID. The local ID option uses columns 21 and 13. Otherwise
            ' column 0 without hyphens is the ID and column 13 is the booking ID.
            LineData.InmateNumber = XferList(CyrelorResidentFormat.InmateNumber).Trim(""""c)
            LineData.BookingNumber = XferList(CyrelorResidentFormat.BookingNumber).Trim(""""c).Replace("-", "")
        ElseIf GlobalSettings.UserOptions.ICONUseLocalID() Then
            LineData.InmateNumber = XferList(CyrelorResidentFormat.LocalID).Trim(""""c)
            LineData.BookingNumber = XferList(CyrelorResidentFormat.InmateNumber).Trim(""""c)
        Else
            LineData.InmateNumber = XferList(CyrelorResidentFormat.BookingNumber).Trim(""""c).Replace("-", "")
            LineData.BookingNumber = XferList(CyrelorResidentFormat.InmateNumber).Trim(""""c)
        End If

        LineData.LastName = XferList(CyrelorResidentFormat.LastName).Trim(""""c)
        LineData.FirstName = XferList(CyrelorResidentFormat.FirstName).Trim(""""c)
        LineData.MiddleName = XferList(CyrelorResidentFormat.MiddleName).Trim(""""c)

        LineData.Facility = XferList(CyrelorResidentFormat.Facility).Trim(""""c)
        LineData.Pod = XferList(CyrelorResidentFormat.Pod).Trim(""""c)
        LineData.Cell = XferList(CyrelorResidentFormat.Cell).Trim(""""c)
        LineData.Bed = XferList(CyrelorResidentFormat.Bed).Trim(""""c)

        ' The DOB must be exactly eight digits in yyyyMMdd order, with no padding as in the other
        ' parser.
        LineData.DOB = DateTime.ParseExact(XferList(CyrelorResidentFormat.DOB).Trim(""""c), "yyyyMMdd", DateTimeFormatInfo.InvariantInfo)
        LineData.Gender = XferList(CyrelorResidentFormat.Gender).Trim(""""c)
        LineData.EthnicGroup = XferList(CyrelorResidentFormat.EthnicGroup).Trim(""""c)
        LineData.EyeColor = XferList(CyrelorResidentFormat.EyeColor).Trim(""""c)
        LineData.HairColor = XferList(CyrelorResidentFormat.HairColor).Trim(""""c)
        LineData.SSN = XferList(CyrelorResidentFormat.SSN).Trim(""""c)

        LineData.Address = XferList(CyrelorResidentFormat.Address).Trim(""""c)
        LineData.City = XferList(CyrelorResidentFormat.City).Trim(""""c)
        LineData.State = XferList(CyrelorResidentFormat.State).Trim(""""c)
        LineData.ZIP = XferList(CyrelorResidentFormat.ZIP).Trim(""""c)
        LineData.Phone = XferList(CyrelorResidentFormat.Phone).Trim(""""c)

        LineData.LocalID = XferList(CyrelorResidentFormat.LocalID).Trim(""""c)
        ' Upper-casing lets a lowercase r in the file count as the release flag in
        ' ProcessImportLine.
        LineData.ReleaseFlag = XferList(CyrelorResidentFormat.ReleaseFlag).Trim(""""c).ToUpper

        Return LineData

    End Function

End Class
