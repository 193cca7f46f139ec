' Imports semicolon-delimited resident lines, creating, updating or reopening a resident account
' and its primary contact for each line, then releasing active residents that the import did not
' list. BeforeImport caches every active resident in _Residents, and ProcessImportLine searches
' that cache before going to the database. Each line is parsed by ParseResidentLine and compared
' by ResidentsAreEqual; unchanged residents are skipped, changed or new ones are written. Every
' matched or written resident's ID goes into _FoundInmates, which AfterImport's call to
' CloseInactive uses to decide who is released. The three counters accumulate across the whole run
' and are logged once at the end.
Option Explicit On

Imports clDatabase
Imports clDatabase.Tables
Imports libLockdown.LegacyLANDAVEL

Public Class LegacyLANDAVEL
    Inherits TFFileFromString

#Region "Interface Format Structures"

    ''' <summary>
    ''' One parsed line. Every field is a trimmed string except PrivilegeLevel. The dates stay as
    ''' strings because ParseResidentLine already replaces unparsable ones, so later CDate calls on
    ''' them succeed.
    ''' </summary>
    Private Structure ImportLine

        Public InternalBookingID As String
        Public InmateID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public Race As String
        Public Sex As String
        Public DateofBirth As String
        Public BookinDate As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public PrivilegeLevel As Integer
        Public SSN As String
        Public Address1 As String
        Public Address2 As String
        Public City As String
        Public State As String
        Public Zip As String

    End Structure

    ''' <summary>
    ''' These are base settings for the Legacy LANDAVEL Interface
    ''' </summary>
    Enum LockdownGenericFormat
        ''' <summary>
        ''' Member order gives each field's position in the split line: InternalBookingID is field 0
        ''' and Zip is field 20. Reordering members changes which column each value is read from.
        ''' </summary>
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
        PrivilegeLevel
        SSN
        Address '16
        Address2
        City
        State
        Zip
    End Enum


#End Region

    ''' <summary>
    ''' Holds the active residents loaded in BeforeImport and reloaded in CloseInactive. New
    ''' entities are also created through this list.
    ''' </summary>
    Private _Residents As New FinancialEntityList()
    ''' <summary>
    ''' ResidentIDStrings of every resident this run matched or wrote. Any active resident missing
    ''' from it at the end is released by CloseInactive.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    Private _Line As ImportLine
    ''' <summary>
    ''' _UpdatedRecords also counts residents that CloseInactive marks "RELEASED" without closing
    ''' them.
    ''' </summary>
    Private _UpdatedRecords As Integer = 0
    Private _ClosedRecords As Integer = 0
    Private _AddedRecords As Integer = 0

    Public Event ImportComplete()

    Protected Overrides Function ProcessImportLine(ByVal Line As String,
                                                   ByVal LineNumber As Integer) As String

        Dim LineValues() As String
        Dim Resident As FinancialEntity
        Dim LineData As ImportLine
        Dim ContactData As Contact
        Dim Contacts As ContactList
        Dim Param As String = ""

        ' Lookup order: cached actives by resident ID, then by booking number, then the database
        ' by resident ID, then by booking ID, and finally a new entity. A database match that is
        ' inactive is reopened further down.
        LineData = ParseResidentLine(Line, LineNumber)

        '############################# LANDAVEL INTERFACE FORMATTING ##########################################
        Resident = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateID.Trim)

        If Resident Is Nothing Then
            Resident = _Residents.Find(FinancialEntityList.FindEnum.ByBookingNumber, LineData.InternalBookingID.Trim)
            If (Resident Is Nothing) Then
                Dim lTempList As New FinancialEntityList()

                lTempList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateID.Trim)
                If lTempList.Count < 1 Then lTempList.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.InternalBookingID.Trim)

                If lTempList.Count < 1 Then
                    Resident = _Residents.NewEntity
                Else
                    Resident = lTempList(0)
                End If
            End If
        End If

        ' An unchanged active resident gets no database writes. ResidentsAreEqual has already
        ' recorded its ID, so it is not released.
        If Not ResidentsAreEqual(LineData, Resident) Then

            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

            Resident.FirstName = LineData.FirstName
            Resident.LastName = LineData.LastName
            Resident.MiddleName = LineData.MiddleName
            Resident.SurName = LineData.Suffix

            ' Any value other than "F" (compared case-insensitively) becomes "M".
            If String.Compare(LineData.Sex, "F", True) = 0 Then
                Resident.Gender = "F"
            Else
                Resident.Gender = "M"
            End If

            If LineData.Race.Trim.Length > 0 Then
                Resident.EthnicCode = LineData.Race
            Else
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If

            Resident.PrivilegeLevel = LineData.PrivilegeLevel

            Resident.Location1 = LineData.Location1
            Resident.Location2 = LineData.Location2
            Resident.Location3 = LineData.Location3
            Resident.Location4 = LineData.Location4
            Resident.SocialSecurityID = LineData.SSN
            Resident.ResidentIDString = LineData.InmateID

            If LineData.InternalBookingID.Length = 0 Then
                Resident.BookingID = LineData.InmateID
            Else
                Resident.BookingID = LineData.InternalBookingID
            End If

            If IsDate(LineData.BookinDate) Then Resident.BookInDate = CDate(LineData.BookinDate)
            If IsDate(LineData.DateofBirth) Then Resident.Birthday = CDate(LineData.DateofBirth)

            ' New entities are opened with the Import add type. Inactive existing ones are
            ' reopened. Either path counts once.
            If Resident.IsNew = True Then

                Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED",
                                    Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, _
                                    0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)

                _AddedRecords += 1
            Else
                If Resident.IsActive = False Then
                    Resident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
                End If
                _UpdatedRecords += 1
            End If

            ' The resident is saved before the contact is handled because the contact is looked up
            ' and linked through Resident.EntityID.
            Resident.DBUpdate(Nothing)

            ' The existing primary contact is reused when there is one; otherwise a new one is
            ' made. The street joins both address lines with a space, so "12 Main St" and "" give
            ' "12 Main St ". ResidentsAreEqual trims before comparing.
            Contacts = New ContactList()
            Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
            If Contacts.Count > 0 Then
                ContactData = Contacts(0)
            Else
                ContactData = Contacts.NewContact
            End If

            ContactData.FirstName = Resident.FirstName
            ContactData.MiddleName = Resident.MiddleName
            ContactData.LastName = Resident.LastName
            ContactData.EntityID = Resident.EntityID

            ContactData.HomeStreet = LineData.Address1 & " " & LineData.Address2
            ContactData.HomeCity = LineData.City
            ContactData.HomeState = LineData.State
            ContactData.HomeZIP = LineData.Zip
            ContactData.Type = Contact.ContactType.Primary
            ContactData.IsActive = True
            Contacts.DBUpdate()

            _FoundInmates.Add(Resident.ResidentIDString)
        End If

    End Function

    ''' <summary>
    ''' Fills the resident cache with active residents before any line is processed.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String

        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Return Nothing

    End Function

    Protected Overrides Function AfterImport() As String

        ' Release errors are logged and not rethrown so the counts are still logged and
        ' ImportComplete is still raised.
        Try
            Me.CloseInactive()
        Catch ex As Exception
            EventLogEntry(Me.GetType, String.Format("Legacy LANDAVEL Interface stopped releasing inactive accounts after closing {0:N0}: {1}", _ClosedRecords, ex.Message), EventLogType.Error)
        End Try
        ' The summary is logged only when at least one account was added, updated or closed.
        If _UpdatedRecords + _ClosedRecords + _AddedRecords > 0 Then _
        EventLogEntry(Me.GetType, String.Format("Legacy LANDAVEL Interface added {0:N0}, updated {1:N0}, and closed {2:N0} accounts.", _AddedRecords, _UpdatedRecords, _ClosedRecords), EventLogType.Information)
        RaiseEvent ImportComplete()
        Return Nothing

    End Function

    ''' <summary>
    ''' Strips null characters and splits on ";", then reads each field by its enum index. A line
    ''' with fewer than 21 fields throws when the first missing index is read.
    ''' </summary>
    Private Function ParseResidentLine(ByVal Line As String,
                                       ByVal LineNumber As Integer) As ImportLine

        Dim LineValues() As String = Line.Replace(ControlChars.NullChar, String.Empty).Split(";")
        Dim LineData As New ImportLine

        'inmate id
        If Globals.GlobalSettings.UserOptions.LegacyLANDAVELStripLeadingZeroes Then
            ' For example, "00123" becomes "123", and "000" becomes an empty string.
            LineData.InmateID = LineValues(LockdownGenericFormat.InmateID).TrimStart("0").Trim
        Else
            LineData.InmateID = LineValues(LockdownGenericFormat.InmateID).Trim
        End If
        'Internal Booking ID
        LineData.InternalBookingID = LineValues(LockdownGenericFormat.InternalBookingID).Trim
        ' A blank booking ID falls back to the inmate ID, so the booking lookups and comparisons
        ' still have a value.
        If LineData.InternalBookingID = String.Empty Then
            LineData.InternalBookingID = LineData.InmateID
        End If
        'First Name
        LineData.LastName = LineValues(LockdownGenericFormat.LastName).Trim
        LineData.FirstName = LineValues(LockdownGenericFormat.FirstName).Trim
        'Middle Name
        LineData.MiddleName = LineValues(LockdownGenericFormat.MiddleName).Trim

        'Suffix
        LineData.Suffix = LineValues(LockdownGenericFormat.Suffix).Trim

        'Ethnic Code/Race
        LineData.Race = LineValues(LockdownGenericFormat.Race).Trim
        ' A blank race is stored as "0", which is the form ResidentsAreEqual compares against
        ' EthnicCode.ToString("D").
        If LineData.Race = String.Empty Then LineData.Race = 0

        'Gender/Sex
        LineData.Sex = LineValues(LockdownGenericFormat.Sex).Trim
        If LineData.Sex = String.Empty Then LineData.Sex = "M"

        'Date OF Birth
        If IsDate(LineValues(LockdownGenericFormat.DateOfBirth).Trim) Then
            LineData.DateofBirth = LineValues(LockdownGenericFormat.DateOfBirth).Trim
        Else
            ' A blank or unparsable date is replaced with a string form of 1 January 1900, so the
            ' later CDate calls still succeed.
            LineData.DateofBirth = New Date(1900, 1, 1)
        End If
        'Booking Date
        If IsDate(LineValues(LockdownGenericFormat.BookinDate).Trim) Then
            LineData.BookinDate = LineValues(LockdownGenericFormat.BookinDate).Trim
        Else
            LineData.BookinDate = New Date(1900, 1, 1)
        End If

        'Location
        LineData.Location1 = LineValues(LockdownGenericFormat.Location1).Trim
        LineData.Location2 = LineValues(LockdownGenericFormat.Location2).Trim
        LineData.Location3 = LineValues(LockdownGenericFormat.Location3).Trim
        LineData.Location4 = LineValues(LockdownGenericFormat.Location4).Trim

        'privilege level
        If LineValues(LockdownGenericFormat.PrivilegeLevel).Trim = String.Empty Then 'default the privilege level to the lowest
            ' A non-numeric value throws instead of defaulting. A numeric string is converted to
            ' Integer, so "3" gives 3 and "2.5" rounds to 2.
            LineData.PrivilegeLevel = 5
        ElseIf IsNumeric(LineValues(LockdownGenericFormat.PrivilegeLevel).Trim) Then
            LineData.PrivilegeLevel = LineValues(LockdownGenericFormat.PrivilegeLevel).Trim
        Else
            Throw New Exception("Privilege Level must be numeric")
        End If

        'SSN
        LineData.SSN = LineValues(LockdownGenericFormat.SSN).Trim

        'Street Address
        LineData.Address1 = LineValues(LockdownGenericFormat.Address).Trim

        'Street Address line 2
        LineData.Address2 = LineValues(LockdownGenericFormat.Address2).Trim

        'City
        LineData.City = LineValues(LockdownGenericFormat.City).Trim

        'State
        LineData.State = LineValues(LockdownGenericFormat.State).Trim

        'Zip
        LineData.Zip = LineValues(LockdownGenericFormat.Zip).Trim
        ' "123456789" becomes "12345-6789". Any other length over five is cut to five characters,
        ' so "12345-6789" and "1234567" both become "12345". Values of five characters or fewer
        ' are unchanged.
        If LineData.Zip.Length > 5 Then
            If LineData.Zip.Length = 9 Then
                LineData.Zip = String.Concat(LineData.Zip.Substring(0, 5), "-", LineData.Zip.Substring(5, 4))
            Else
                LineData.Zip = LineData.Zip.Substring(0, 5)
            End If
        End If

        Return LineData

    End Function

    ''' <summary>
    ''' For each active resident not seen this run: with a zero total balance the resident is
    ''' released automatically and counted as closed. Otherwise Location1 is set to "RELEASED" and
    ''' the other locations are cleared; this is counted as an update only the first time, because
    ''' residents already marked are skipped.
    ''' </summary>
    Private Sub CloseInactive()

        ' The release pass runs only when more than two residents were found. With two or fewer
        ' found, no one is released.
        If _FoundInmates.Count > 2 Then
            ' Reloading the list brings in residents opened or reopened during this run. Their IDs
            ' are already in _FoundInmates, so they are kept.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each Resident As FinancialEntity In _Residents
                If _FoundInmates.Contains(Resident.ResidentIDString) = False Then
                    If Resident.GetTotalBalance(0) = 0 Then
                        _ClosedRecords += 1
                        Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Automatic, "", "AUTOMATIC RELEASE BY LANDAVEL", 0, False, 0, False, DateNow, DateNow, "", 0, 0, Nothing, Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                    Else
                        If Resident.Location1 <> "RELEASED" Then
                            _UpdatedRecords += 1
                            Resident.Location1 = "RELEASED"
                            Resident.Location2 = ""
                            Resident.Location3 = ""
                            Resident.Location4 = ""
                            Resident.DBUpdate(Nothing)
                        End If
                    End If
                End If
            Next Resident
        End If

    End Sub

    ''' <summary>
    ''' Returns True only for a saved, active resident whose booking ID, resident ID, names,
    ''' locations, race, dates, privilege level, sex and SSN all match, and whose saved primary
    ''' contact matches the address. Text comparisons ignore case, except SSN and the contact
    ''' fields. Suffix is not compared. A True result also records the resident's ID.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ImportLine,
                                       ByVal Resident As FinancialEntity) As Boolean

        Dim Equal As Boolean = False
        Dim ContactData As Contact

        If Resident Is Nothing = False OrElse Resident.IsNew = False Then
            Dim Contacts As New ContactList()
            ' When no primary contact exists, a new unsaved one is used. Its IsNew flag then makes
            ' the address check fail, so the line is written and a contact gets created.
            Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
            If Contacts.Count > 0 Then
                ContactData = Contacts(0)
            Else
                ContactData = Contacts.NewContact
            End If
        End If

        If Resident Is Nothing = False AndAlso Resident.IsNew = False AndAlso Resident.IsActive = True Then

            If String.Compare(Resident.BookingID, LineData.InternalBookingID, True) = 0 AndAlso
               String.Compare(Resident.ResidentIDString, LineData.InmateID, True) = 0 AndAlso
               String.Compare(Resident.FirstName, LineData.FirstName, True) = 0 AndAlso
               String.Compare(Resident.LastName, LineData.LastName, True) = 0 AndAlso
               String.Compare(Resident.MiddleName, LineData.MiddleName, True) = 0 AndAlso
               String.Compare(Resident.Location1, LineData.Location1, True) = 0 AndAlso
               String.Compare(Resident.Location2, LineData.Location2, True) = 0 AndAlso
               String.Compare(Resident.Location3, LineData.Location3, True) = 0 AndAlso
               String.Compare(Resident.Location4, LineData.Location4, True) = 0 AndAlso
               String.Compare(Resident.EthnicCode.ToString("D"), LineData.Race, True) = 0 AndAlso
               Resident.BookInDate = CDate(LineData.BookinDate) AndAlso
               Resident.Birthday = CDate(LineData.DateofBirth) AndAlso
               Resident.PrivilegeLevel = LineData.PrivilegeLevel AndAlso
               String.Compare(Resident.Gender, LineData.Sex, True) = 0 AndAlso
               Resident.SocialSecurityID = LineData.SSN Then

                ' Street, city, state and ZIP are compared trimmed. The street is built the same
                ' way ProcessImportLine stores it.
                If ContactData.IsNew = False AndAlso ContactData.HomeStreet.Trim = String.Concat(LineData.Address1, " ", LineData.Address2).Trim AndAlso
                   ContactData.HomeCity.Trim = LineData.City.Trim AndAlso
                   ContactData.HomeState.Trim = LineData.State.Trim AndAlso
                   ContactData.HomeZIP.Trim = LineData.Zip.Trim Then
                    Equal = True
                End If

            End If

        End If

        ' Recording the ID here is what protects unchanged residents from release, because
        ' ProcessImportLine skips its own Add for them.
        If Equal = True Then
            _FoundInmates.Add(Resident.ResidentIDString)
        Else

        End If

        Return Equal

    End Function

End Class
