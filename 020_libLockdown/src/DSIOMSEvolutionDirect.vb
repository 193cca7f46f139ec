' Synchronises resident records with an external booking database read over ODBC. Import loads the
' active residents and their contacts into caches, then builds a query from user options and reads
' every unreleased booking row into a ReaderLine. It keeps one row per resident key and, for each
' kept row, compares it with the stored resident, saves the resident when it differs, and
' refreshes its primary contact. Every key seen or attempted is recorded in _FoundResidentArray.
' InmatesReleased then clears locations on, and closes, cached residents whose key was never
' recorded, so it relies on Import having filled both the cache and that list first.
Imports System.Data.Odbc

Public Class DSIOMSEvolutionDirect
    Private _LockdownResidents As FinancialEntityList

    ''' <summary>
    ''' Member values are the zero-based column positions in Import's SELECT list: ID is 0 (PCP),
    ''' BookingID is 7 (PIN), ExcludeExternal is 12 and History_Enter_Date is 21. ReadDBLine reads
    ''' columns by these ordinals, so the SELECT and this enum must be reordered together.
    ''' </summary>
    Private Enum DSIFormat
        ID
        FirstName
        MiddleName
        LastName
        Suffix
        Birthdate
        Gender
        BookingID
        Location1
        Location2
        Location3
        Location4
        ExcludeExternal
        SSNum
        Addr1
        Addr2
        City
        State
        Zip
        Phone
        Addr_ID
        History_Enter_Date
    End Enum

    ''' <summary>
    ''' One parsed query row. JCA is the resident key, taken from either the ID or the booking
    ''' column depending on DSIEvolutionUseBookingIDPrimary, and BookingID holds the other column.
    ''' </summary>
    Private Structure ReaderLine
        Public JCA As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public Birthdate As Date
        Public Gender As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public BookingID As String
        Public ExcludeExternal As String
        Public Privilege As Integer
        Public SSN As String
        Public Address1 As String
        Public Address2 As String
        Public City As String
        Public State As String
        Public Zip As String
        Public Phone As String
        Public Addr_ID As Long
        Public History_Enter_Date As Date
    End Structure

    ''' <summary>
    ''' Scratch list reused by the database fallback lookups in UpdateContacts and ImportResident.
    ''' Only its first item is read after each DBFind.
    ''' </summary>
    Private _tmpResidents As New FinancialEntityList
    Private _tmpContacts As New ContactList
    ''' <summary>
    ''' Resident keys handled in this run, whether unchanged, saved or failed. InmatesReleased
    ''' treats any cached resident whose key is absent as released.
    ''' </summary>
    Private _FoundResidentArray As New ArrayList
    Private _Contacts As New ContactList
    ''' <summary>
    ''' Maps each JCA to the single row chosen for it while reading, so each resident is processed
    ''' once even when the address join returns several rows.
    ''' </summary>
    Private _ResidentHash As New Hashtable
    Private _RecordsUpdated As Integer
    Private Errors As String

    Sub New()
        MyBase.New()
        Me.Errors = ""
    End Sub

    ''' <summary>
    ''' Fills the two caches that Import consults before it goes to the database: the active
    ''' resident group, and all contacts of active entities.
    ''' </summary>
    Private Sub LoadLockdownResidents()
        _LockdownResidents = New FinancialEntityList
        _LockdownResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        _Contacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0)
    End Sub

    Public Sub Import()
        Dim Conn As New OdbcConnection
        ' Dbq is added only when a database name is configured. Otherwise the DSN alone decides
        ' which database is used.
        If GlobalSettings.UserOptions.DSIEvolutionInterfaceDatabase.Trim.Length > 0 Then
            Conn.ConnectionString = "DSN=" & GlobalSettings.UserOptions.DSIEvolutionInterfaceServer & ";Dbq=" & GlobalSettings.UserOptions.DSIEvolutionInterfaceDatabase & ";Uid=" _
                & GlobalSettings.UserOptions.DSIEvolutionInterfaceUser & ";Pwd=" & GlobalSettings.UserOptions.DSIEvolutionInterfacePassword & ";"
        Else
            Conn.ConnectionString = "DSN=" & GlobalSettings.UserOptions.DSIEvolutionInterfaceServer & ";Uid=" & GlobalSettings.UserOptions.DSIEvolutionInterfaceUser & ";Pwd=" & GlobalSettings.UserOptions.DSIEvolutionInterfacePassword & ";"
        End If


        Dim Command As New OdbcCommand
        Dim CommandText As String = String.Empty
        Dim ExcludeField As String = String.Empty
        Dim ExcludeJoinPart As String = String.Empty
        Dim ReleaseField As String = String.Empty
        Dim UserSpace As String = String.Empty
        Dim Order As String = " ORDER BY S.history_enter_date DESC, S.addr_id DESC"

        If GlobalSettings.UserOptions.DSIOMSPrependUserSpace Then
            UserSpace = GlobalSettings.UserOptions.DSIOMSUserSpace & "."
        End If

        ' When the option is off, a literal NULL takes the Exclude_External slot so that column 12
        ' still lines up with DSIFormat.ExcludeExternal. Acct_PBF is joined only when its column
        ' is really read.
        If GlobalSettings.UserOptions.DSIOMSUseRBExcludeField Then
            ExcludeField = "Exclude_External"
            ExcludeJoinPart = "JOIN " & UserSpace & "Acct_PBF A ON B.sysID = A.sysid"
        Else
            ExcludeField = "NULL"
        End If

        ' Either way the query returns only rows without a release date. The option also lets rows
        ' through whose RELSTDT is set.
        If GlobalSettings.UserOptions.DSIOMSIgnoreTempReleases Then
            ReleaseField = "(RELDATE is NULL OR RELSTDT IS NOT NULL)"
        Else
            ReleaseField = "RELDATE is NULL"
        End If

        ' The address table is LEFT JOINed, so a booking with several address rows yields several
        ' rows for one resident. A booking with none still yields one row with empty address
        ' columns.
        CommandText = "SELECT PCP, FirstNam, Middle, LastName, Affix, Birth, Sex, PIN, Section, Block, Cell, Bed, " & ExcludeField & ", SSNUM, " & _
                      "Addr1, Addr2, City, State, Zip, Phone, Addr_ID, History_Enter_Date FROM " & UserSpace & "Booking B JOIN " & UserSpace & "HA H ON B.sysID = H.sysid " & _
                       ExcludeJoinPart & " LEFT JOIN " & UserSpace & "SOC_INMATE_ADDR S ON B.sysID = S.sysID WHERE " & ReleaseField & Order
        Command.CommandText = CommandText
        Command.CommandType = CommandType.Text
        Command.Connection = Conn
        Dim Reader As OdbcDataReader = Nothing
        Dim TestLine As ReaderLine
        Try
            ' Everything from loading the caches to the per-row work is inside this Try, which has
            ' no Catch. If opening the connection or the query fails, the exception leaves Import
            ' after cleanup, and InmatesReleased below is never reached.
            LoadLockdownResidents()
            Conn.Open()
            Reader = Command.ExecuteReader()
            If Reader Is Nothing Then
                EventLogEntry(Me.GetType(), "Can't open data reader to database.", EventLogType.Error)
            Else
                While Reader.Read()
                    TestLine = ReadDBLine(Reader)
                    ' Rows arrive newest history first, then by highest addr_id. A later row
                    ' replaces the stored one only if it has an address and is at least as new, or
                    ' if the stored row has no address. Example: the first row is day 10 with an
                    ' empty address and the next is day 8 with "1 Main". The outer test passes
                    ' because the stored address is empty, the inner date test fails, and the
                    ' empty-address branch swaps in the day 8 row.
                    If Not _ResidentHash.Contains(TestLine.JCA) Then
                        _ResidentHash.Add(TestLine.JCA, TestLine)
                    Else
                        Dim CurrentLine As ReaderLine = CType(_ResidentHash.Item(TestLine.JCA), ReaderLine)
                        Dim CurrentLineAddress As String = CurrentLine.Address1 & CurrentLine.Address2 & CurrentLine.City & CurrentLine.State & CurrentLine.Zip & CurrentLine.Phone
                        Dim TestLineAddress As String = TestLine.Address1 & TestLine.Address2 & TestLine.City & TestLine.State & TestLine.Zip & TestLine.Phone
                        If (TestLine.History_Enter_Date >= CType(_ResidentHash.Item(TestLine.JCA), ReaderLine).History_Enter_Date AndAlso TestLineAddress <> String.Empty) OrElse CurrentLineAddress = String.Empty Then
                            If TestLine.History_Enter_Date > CType(_ResidentHash.Item(TestLine.JCA), ReaderLine).History_Enter_Date Then
                                _ResidentHash.Item(TestLine.JCA) = TestLine
                            ElseIf TestLine.Addr_ID > CType(_ResidentHash.Item(TestLine.JCA), ReaderLine).Addr_ID OrElse CurrentLineAddress = String.Empty Then
                                _ResidentHash.Item(TestLine.JCA) = TestLine
                            End If
                        End If
                    End If
                End While
                Dim TmpResident As FinancialEntity
                ' Each resident is processed in its own Try. A failure is recorded in Errors and
                ' does not stop the remaining residents.
                For Each Resident As ReaderLine In _ResidentHash.Values
                    Try
                        Dim UpdatedResident As Boolean = False
                        ' ResidentsAreEqual sets TmpResident to the cached resident (or Nothing)
                        ' by reference. ImportResident then finds or creates the resident and
                        ' hands it back, so UpdateContacts works on the same object.
                        If Not ResidentsAreEqual(Resident, TmpResident) Then
                            ImportResident(Resident, TmpResident)
                            UpdatedResident = True
                        End If
                        ' Passing UpdatedResident stops a row that changed both the resident and
                        ' its contact from being counted twice in _RecordsUpdated.
                        UpdateContacts(Resident, TmpResident, UpdatedResident)
                        TmpResident = Nothing
                        UpdatedResident = False

                    Catch ex As Exception
                        Errors &= ex.Message & vbNewLine
                        ' A resident whose save failed is still marked as found, so
                        ' InmatesReleased will not clear or close it just because this run could
                        ' not update it.
                        If Not _FoundResidentArray.Contains(Resident.JCA) Then _FoundResidentArray.Add(Resident.JCA)
                    End Try
                Next
            End If
            If _RecordsUpdated <> 0 Then EventLogEntry(Me.GetType, "DSI OMS Evolution Interface updated " & _RecordsUpdated & " records.", EventLogType.Information)
            If Me.Errors.Trim.Length > 0 Then EventLogEntry(Me.GetType, "DSI OMS Evolution Interface encountered these errors: " & Errors, EventLogType.Error)
        Finally
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then
                Reader.Close()
            End If
            Conn.Close()
            Conn.Dispose()
        End Try
        InmatesReleased()
    End Sub

    ''' <summary>
    ''' Writes address and phone to the resident's primary contact. Nothing is written when all six
    ''' address and phone fields are empty. The contact comes from the contact cache, then from the
    ''' database, and is created new when neither has it. It is saved only when
    ''' CompareInformationFields returns True.
    ''' </summary>
    Private Function UpdateContacts(ByVal LineData As ReaderLine, ByVal Resident As FinancialEntity, ByVal UpdatedResident As Boolean) As Boolean
        Dim ReturnVal As Boolean
        Dim tmpContact As Contact
        Dim tmpContactList As New ContactList
        ' Falls back to a database lookup, first by resident ID and then by booking ID. If both
        ' find nothing, the contact step is skipped.
        If Resident Is Nothing Then
            _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.JCA.Trim)
            If _tmpResidents.Count > 0 Then
                Resident = _tmpResidents.Item(0)
            Else
                _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.BookingID.Trim)
                If _tmpResidents.Count > 0 Then
                    Resident = _tmpResidents.Item(0)
                End If
            End If
        End If
        If Resident IsNot Nothing Then
            If LineData.Address1 <> String.Empty OrElse LineData.Address2 <> String.Empty OrElse LineData.City <> String.Empty OrElse LineData.State <> String.Empty OrElse LineData.Zip <> String.Empty OrElse LineData.Phone <> String.Empty Then
                tmpContact = _Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, Resident.EntityID)
                If tmpContact Is Nothing Then
                    tmpContactList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
                    If tmpContactList.Count < 1 Then
                        tmpContact = tmpContactList.NewContact
                    Else
                        tmpContact = tmpContactList.Item(0)
                    End If
                End If
                If tmpContact.CompareInformationFields(LineData.Address1 & " " & LineData.Address2, LineData.City, LineData.State, LineData.Zip, LineData.Phone, Resident.FirstName, Resident.MiddleName, Resident.LastName, Resident.SurName) = True Then
                    ' The street is Address1, a space and Address2. For example, "12 Oak" with an
                    ' empty Address2 gives "12 Oak " with a trailing space, and the same joined
                    ' value is what is passed to CompareInformationFields.
                    tmpContact.HomeStreet = LineData.Address1 & " " & LineData.Address2
                    tmpContact.HomeCity = LineData.City
                    tmpContact.HomeState = LineData.State
                    tmpContact.HomeZIP = LineData.Zip
                    tmpContact.FirstName = Resident.FirstName.Trim()
                    tmpContact.MiddleName = Resident.MiddleName.Trim()
                    tmpContact.LastName = Resident.LastName.Trim()
                    tmpContact.SurName = Resident.SurName.Trim()
                    tmpContact.EntityID = Resident.EntityID
                    tmpContact.Type = Contact.ContactType.Primary
                    tmpContact.HomePhone = LineData.Phone
                    If tmpContact.IsNew Then
                        tmpContact.DBNew()
                    Else
                        tmpContact.DBUpdate()
                    End If
                    If Not UpdatedResident Then _RecordsUpdated += 1
                End If
            End If
        End If
        Return ReturnVal
    End Function

    ''' <summary>
    ''' Returns True only when a cached resident exists and every compared field matches, ignoring
    ''' case for strings. The found resident, or Nothing, is returned through Resident. Only a match
    ''' adds the key to _FoundResidentArray; otherwise ImportResident adds it after a successful
    ''' save.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ReaderLine, ByRef Resident As FinancialEntity) As Boolean
        Dim ReturnVal As Boolean = True
        Resident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.JCA)

        ' AndAlso binds tighter than OrElse, so a privilege difference counts only when
        ' DSIOMSUseRBExcludeField is on. With it off, levels 9 and 5 compare as equal here.
        If Resident Is Nothing OrElse _
        String.Compare(Resident.ResidentIDString, LineData.JCA, True) <> 0 OrElse _
        String.Compare(Resident.FirstName, LineData.FirstName, True) <> 0 OrElse _
        String.Compare(Resident.LastName, LineData.LastName, True) <> 0 OrElse _
        String.Compare(Resident.SurName, LineData.Suffix, True) <> 0 OrElse _
        String.Compare(Resident.Gender, LineData.Gender, True) <> 0 OrElse _
        LineData.Birthdate <> Resident.Birthday OrElse _
        String.Compare(Resident.MiddleName, LineData.MiddleName, True) <> 0 OrElse _
        String.Compare(Resident.Location1, LineData.Location1, True) <> 0 OrElse _
        String.Compare(Resident.Location2, LineData.Location2, True) <> 0 OrElse _
        String.Compare(Resident.Location3, LineData.Location3, True) <> 0 OrElse _
        String.Compare(Resident.Location4, LineData.Location4, True) <> 0 OrElse _
        String.Compare(Resident.BookingID, LineData.BookingID, True) <> 0 OrElse _
        Resident.PrivilegeLevel <> LineData.Privilege AndAlso GlobalSettings.UserOptions.DSIOMSUseRBExcludeField OrElse _
        String.Compare(Resident.SocialSecurityID, LineData.SSN, True) <> 0 Then
            ' Differences are logged only for existing residents, with each side's fields run
            ' together in one line. A resident missing from the cache is imported without this log
            ' entry.
            If Not Resident Is Nothing Then
                EventLogEntry(Me.GetType, "DSI Direct Update:" & vbNewLine & "Resident: " & Resident.ResidentIDString & Resident.FirstName & Resident.LastName & Resident.SurName & Resident.Gender & Resident.Birthday & Resident.MiddleName & Resident.Location1 & Resident.Location2 & Resident.Location3 & Resident.Location4 & Resident.BookingID & Resident.PrivilegeLevel & _
                    vbNewLine & "LineDate: " & LineData.JCA & LineData.FirstName & LineData.LastName & LineData.Suffix & LineData.Gender & LineData.Birthdate & LineData.MiddleName & LineData.Location1 & LineData.Location2 & LineData.Location3 & LineData.Location4 & LineData.BookingID & LineData.Privilege, EventLogType.Information)
            End If
            ReturnVal = False
        End If
        If ReturnVal Then
            _FoundResidentArray.Add(LineData.JCA)
        End If
        Return ReturnVal
    End Function

    ''' <summary>
    ''' Looks for the resident in the active cache, then in the database by resident ID, then by
    ''' booking ID, and creates a new entity only when all three fail. A resident found only by
    ''' booking ID has its ResidentIDString overwritten with the new key.
    ''' </summary>
    Private Sub ImportResident(ByVal LineData As ReaderLine, ByRef Resident As FinancialEntity)
        Dim Active As Boolean = False
        Resident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.JCA.Trim)
        If Resident Is Nothing Then
            _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.JCA.Trim)
            If _tmpResidents.Count > 0 Then
                Resident = _tmpResidents.Item(0)
            Else
                _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.BookingID.Trim)
                If _tmpResidents.Count > 0 Then
                    Resident = _tmpResidents.Item(0)
                End If
            End If
        End If
        If Resident Is Nothing Then Resident = _LockdownResidents.NewEntity
        Resident.ResidentIDString = LineData.JCA
        Resident.BookingID = LineData.BookingID
        Resident.FirstName = LineData.FirstName
        Resident.MiddleName = LineData.MiddleName
        Resident.LastName = LineData.LastName
        Resident.SurName = LineData.Suffix
        If IsDate(LineData.Birthdate) Then
            Resident.Birthday = LineData.Birthdate
        End If
        Resident.Location1 = LineData.Location1
        Resident.Location2 = LineData.Location2
        Resident.Location3 = LineData.Location3
        Resident.Location4 = LineData.Location4
        Resident.Gender = LineData.Gender
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        ' With the exclude option on, the row's 9 or 5 always applies. With it off, only new or
        ' inactive residents are reset to 5, and an active resident keeps its current level.
        If GlobalSettings.UserOptions.DSIOMSUseRBExcludeField Then
            Resident.PrivilegeLevel = LineData.Privilege
        ElseIf Resident.IsNew OrElse Not Resident.IsActive Then
            Resident.PrivilegeLevel = 5
        End If
        Resident.SocialSecurityID = LineData.SSN
        ' New residents are opened as imports with the admit-kit options and the current time.
        ' Inactive ones are reopened, and active ones are simply updated.
        If Resident.IsNew Then
            Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Active = True
        Else
            If Not Resident.IsActive Then
                Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Else
                Resident.DBUpdate()
            End If
        End If
        ' The resident is added to the found list here only after saving succeeds. If saving
        ' throws, Import records the resident in its error handler instead.
        _RecordsUpdated += 1
        _FoundResidentArray.Add(LineData.JCA)
    End Sub

    ''' <summary>
    ''' Builds a ReaderLine from the current row by DSIFormat ordinal. The key column has hyphens
    ''' removed and, unless non-numeric IDs are allowed, leading zeros stripped. For example,
    ''' "00-123" becomes "00123" and then "123", and "000" becomes an empty key.
    ''' </summary>
    Private Function ReadDBLine(ByVal Reader As OdbcDataReader) As ReaderLine
        Dim ReturnVal As New ReaderLine
        If GlobalSettings.UserOptions.DSIEvolutionUseBookingIDPrimary Then
            ReturnVal.JCA = DBToString(Reader(DSIFormat.BookingID)).Trim.Replace("-", "")
            If Not GlobalSettings.UserOptions.ResidentIDAllowNonnumeric Then
                ReturnVal.JCA = ReturnVal.JCA.TrimStart("0"c)
            End If
            ReturnVal.BookingID = DBToString(Reader(DSIFormat.ID)).Trim.Replace("-", "")
        Else
            ReturnVal.JCA = DBToString(Reader(DSIFormat.ID)).Trim.Replace("-", "")
            If Not GlobalSettings.UserOptions.ResidentIDAllowNonnumeric Then
                ReturnVal.JCA = ReturnVal.JCA.TrimStart("0"c)
            End If
            ReturnVal.BookingID = DBToString(Reader(DSIFormat.BookingID)).Trim.Replace("-", "")
        End If
        ReturnVal.FirstName = DBToString(Reader(DSIFormat.FirstName)).Trim
        ReturnVal.MiddleName = DBToString(Reader(DSIFormat.MiddleName)).Trim
        ReturnVal.LastName = DBToString(Reader(DSIFormat.LastName)).Trim
        ReturnVal.Birthdate = DBToDate(Reader(DSIFormat.Birthdate))
        ReturnVal.Gender = DBToString(Reader(DSIFormat.Gender)).Trim
        ReturnVal.Suffix = DBToString(Reader(DSIFormat.Suffix)).Trim
        ReturnVal.Location1 = DBToString(Reader(DSIFormat.Location1)).Trim
        ReturnVal.Location2 = DBToString(Reader(DSIFormat.Location2)).Trim
        ReturnVal.Location3 = DBToString(Reader(DSIFormat.Location3)).Trim
        ReturnVal.Location4 = DBToString(Reader(DSIFormat.Location4)).Trim
        ' An Exclude_External value of "Y" or "y" maps to privilege 9, and any other value,
        ' including empty, maps to 5. With the option off, the column is the literal NULL and is
        ' not read.
        If GlobalSettings.UserOptions.DSIOMSUseRBExcludeField Then
            ReturnVal.ExcludeExternal = DBToString(Reader(DSIFormat.ExcludeExternal)).Trim
            If ReturnVal.ExcludeExternal.ToUpper = "Y" Then
                ReturnVal.Privilege = 9
            Else
                ReturnVal.Privilege = 5
            End If
        Else
            ReturnVal.Privilege = 5
        End If
        ReturnVal.SSN = DBToString(Reader(DSIFormat.SSNum)).Trim
        ReturnVal.Address1 = DBToString(Reader(DSIFormat.Addr1)).Trim
        ReturnVal.Address2 = DBToString(Reader(DSIFormat.Addr2)).Trim
        ReturnVal.City = DBToString(Reader(DSIFormat.City)).Trim
        ReturnVal.State = DBToString(Reader(DSIFormat.State)).Trim
        ReturnVal.Zip = DBToString(Reader(DSIFormat.Zip)).Trim
        ReturnVal.Phone = DBToString(Reader(DSIFormat.Phone)).Trim
        ReturnVal.Addr_ID = DBToLong(Reader(DSIFormat.Addr_ID))
        ReturnVal.History_Enter_Date = DBToDate(Reader(DSIFormat.History_Enter_Date))
        Return ReturnVal
    End Function

    ''' <summary>
    ''' Handles every cached active resident whose key was not recorded in this run. Any non-blank
    ''' location fields are cleared and saved, and the resident is closed only when its primary
    ''' account balance is zero. A resident with a balance stays open but loses its location.
    ''' </summary>
    Public Sub InmatesReleased()
        Dim Resident As FinancialEntity
        Dim Closed As Integer = 0
        For Each Resident In _LockdownResidents
            If Not _FoundResidentArray.Contains(Resident.ResidentIDString) Then
                ' The locations are joined and checked as one value, so the save happens only when
                ' at least one location holds non-blank text.
                If (Resident.Location1.Trim & Resident.Location2.Trim & Resident.Location3.Trim & Resident.Location4.Trim).Trim.Length > 0 Then
                    Resident.Location1 = ""
                    Resident.Location2 = ""
                    Resident.Location3 = ""
                    Resident.Location4 = ""
                    Resident.DBUpdate()
                End If
                If Resident.GetPrimaryAccountBalance = 0 Then
                    Resident.CloseEntity()
                    Closed += 1
                End If
            End If
        Next
        If Closed > 0 Then EventLogEntry(Me.GetType, "DSI OMS Evolution Interface closed " & Closed & " records.", EventLogType.Information)
    End Sub
End Class
