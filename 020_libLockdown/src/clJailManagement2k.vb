' Imports currently held inmates from an Access jail database over ODBC into the program's
' resident (FinancialEntity) and Contact records. Import loads the active residents and their
' contacts into memory. It then queries bookings that have no release date and turns each row into
' a ReaderLine through ReadDBLine. ResidentsAreEqual checks that line against the stored records,
' and ImportResident runs only when something differs. Both paths add the resident's stored ID
' string to _FoundResidentArray, and InmatesReleased then releases every loaded resident whose ID
' was not collected.
Imports log4net
Imports clDatabase
Imports libLockdown.clDatabase
Public Class clJailManagement2k
    ''' <summary>
    ''' Holds one query row after ReadDBLine has cleaned it; every field is a string except DOB.
    ''' </summary>
    Private Structure ReaderLine
        Public InternalID As String
        Public PermID As String
        Public FirstName As String
        Public MiddleInitial As String
        Public LastName As String
        Public Race As String
        Public Sex As String
        Public DOB As Date
        Public Address As String
        Public City As String
        Public State As String
        Public SSN As String
        Public DriversLicense As String
        Public LocationCode As String
        Public SID As String
    End Structure
    ''' <summary>
    ''' Ordinals follow the column order of the SELECT list in Import, so changing that list without
    ''' changing this enum makes ReadDBLine read the wrong columns; for example, SID = 14 is the
    ''' fifteenth column, [SID#].
    ''' </summary>
    Private Enum DSIFormat
        InternalID = 0
        PermID = 1
        FirstName = 2
        MiddleInitial = 3
        LastName = 4
        Race = 5
        Sex = 6
        DOB = 7
        Address = 8
        City = 9
        State = 10
        SSN = 11
        DriversLicense = 12
        LocationCode = 13
        SID = 14
    End Enum
    ''' <summary>
    ''' Snapshots filled by LoadLockdownResidents at the start of Import; they are searched for
    ''' matches and walked by InmatesReleased.
    ''' </summary>
    Private _LockdownResidents As FinancialEntityList
    Private _LockdownContacts As ContactList
    ''' <summary>
    ''' Scratch lists that ImportResident reuses for database lookups; each DBFind call on them
    ''' replaces the previous search.
    ''' </summary>
    Private _tmpResidents As FinancialEntityList = New FinancialEntityList()
    Private _tmpContacts As ContactList = New ContactList()
    ''' <summary>
    ''' Stored resident ID strings seen during a run. Neither this list nor _RecordsUpdated is ever
    ''' cleared, so a second Import on the same instance adds to the first run's values.
    ''' </summary>
    Private _FoundResidentArray As ArrayList = New ArrayList()
    Private _RecordsUpdated As Integer
    Private _ImportBalances As Boolean = False
    Private _ImportClosed As Boolean = False
    Public Property ImportBalances As Boolean
        Get
            Return Me._ImportBalances
        End Get
        Set(value As Boolean)
            Me._ImportBalances = value
        End Set
    End Property
    Public Property ImportClosed As Boolean
        Get
            Return Me._ImportClosed
        End Get
        Set(value As Boolean)
            Me._ImportClosed = value
        End Set
    End Property
    ''' <summary>
    ''' Runs the whole sync: load the snapshots, compare and import each open booking, report the
    ''' count, then release residents who were not seen.
    ''' </summary>
    Public Sub [Import]()
        Dim sqlConnection1 As New Odbc.OdbcConnection
        Dim cmd As New Odbc.OdbcCommand
        Dim reader As Odbc.OdbcDataReader

        ' The folder setting is joined directly to the file name, so it must already end with a
        ' path separator.
        sqlConnection1.ConnectionString = "Driver={Microsoft Access Driver (*.mdb, *.accdb)};" & "DBQ=" & GlobalSettings.UserOptions.ImportFolder & "JailData.mdb"

        ' With a facility setting, its text is placed as-is inside IN (...), so it must already be
        ' a valid SQL value list. Without one, every booking whose ReleaseDate is null is read,
        ' joined to personal data on MPPermID.
        cmd.CommandText = If(GlobalSettings.UserOptions.JailManagement2kFacilityID.Trim.Length > 0, "SELECT TBBookingInfo.PresentBkingNbr, TBPersonal_Info.MPPermID, TBPersonal_Info.FName, MidInit, TBPersonal_Info.LName, Race, Sex, DOB, Address, City, State, [SS#], [DL#], [TBBookingInfo].LocationCode, [TBPersonal_Info].[SID#] FROM [TBBookingInfo], [TBPersonal_Info] WHERE TBBookingInfo.MPPermID=TBPersonal_Info.MPPermID And IsNull(ReleaseDate) and [TBBookingInfo].LocationCode IN (" & GlobalSettings.UserOptions.JailManagement2kFacilityID & ")", "SELECT TBBookingInfo.PresentBkingNbr, TBPersonal_Info.MPPermID, TBPersonal_Info.FName, MidInit, TBPersonal_Info.LName, Race, Sex, DOB, Address, City, State, [SS#], [DL#], [TBBookingInfo].LocationCode, [TBPersonal_Info].[SID#] FROM [TBBookingInfo], [TBPersonal_Info] WHERE TBBookingInfo.MPPermID=TBPersonal_Info.MPPermID And IsNull(ReleaseDate)")

        cmd.CommandType = CommandType.Text
        cmd.Connection = sqlConnection1
        Try
            ' Must run before any row is processed, because both the comparison and the import
            ' search these lists; it also runs before the connection opens, so a load failure
            ' skips the query.
            LoadLockdownResidents()
            sqlConnection1.Open()  'Open database connection
            ' Start processing the query results.
            reader = cmd.ExecuteReader
            If reader Is Nothing Then
                EventLogEntry(Me.GetType, "Can't open data reader to database.", EventLogType.Error)
            Else
                While reader.Read
                    Dim importLine As New ReaderLine

                    importLine = Me.ReadDBLine(reader)
                    ' Unchanged rows are recorded as found inside ResidentsAreEqual, so only
                    ' changed or unknown inmates are written.
                    If Me.ResidentsAreEqual(importLine) = False Then
                        Me.ImportResident(importLine)
                        LogToLog4Net("Importing DSI Resident:" & importLine.PermID & " : " & importLine.LastName & ", " & importLine.FirstName, EventLogType.Debug, New LogWrapper(Me.GetType))
                    End If
                End While
            End If
            If _RecordsUpdated Then
                EventLogEntry(Me.GetType, "JailManagement 2k Interface updated " & _RecordsUpdated & " records.", EventLogType.Information)
            End If
        Finally
            ' Closes the reader and connection even when a row throws; that exception still leaves
            ' Import.
            If Not reader Is Nothing AndAlso Not reader.IsClosed Then
                reader.Close()
            End If
            sqlConnection1.Close()
        End Try
        ' Outside the Try, so an exception part-way through the rows never reaches the release
        ' pass, which would otherwise release every resident not yet seen.
        InmatesReleased()
    End Sub
    Private Sub LoadLockdownResidents()
        Me._LockdownResidents = New FinancialEntityList
        Me._LockdownResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Me._LockdownContacts = New ContactList
        Me._LockdownContacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0)
    End Sub
    ''' <summary>
    ''' Returns True only when a stored resident matches the line, all compared fields agree, and a
    ''' primary contact with matching address and names exists. On True, the stored ID is recorded
    ''' as found.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ReaderLine) As Boolean
        Dim _FEntity As FinancialEntity
        Dim residentContact As Contact
        Dim isEqual As Boolean = True

        ' Looks up the SID against stored resident ID strings first, then falls back to the PermID
        ' against booking numbers.
        _FEntity = Me._LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.SID)
        If _FEntity Is Nothing Then
            _FEntity = Me._LockdownResidents.Find(FinancialEntityList.FindEnum.ByBookingNumber, LineData.PermID)
            If _FEntity Is Nothing Then
                isEqual = False
            End If
        End If
        If Not _FEntity Is Nothing Then
            'This clause ignores this inmate if only the PermID is changed, because they moved.
            If Not (String.Compare(_FEntity.BookingID, LineData.PermID, True) = 0 AndAlso LineData.SID.Trim().Length <> 9 AndAlso String.Compare(_FEntity.ResidentIDString, LineData.SID, True) = 0 AndAlso String.Compare(_FEntity.FirstName, LineData.FirstName, True) = 0 AndAlso String.Compare(_FEntity.LastName, LineData.LastName, True) = 0 AndAlso String.Compare(_FEntity.MiddleName, LineData.MiddleInitial, True) = 0 AndAlso _FEntity.Birthday = LineData.DOB AndAlso String.Compare(_FEntity.Gender, LineData.Sex, True) = 0 AndAlso _FEntity.SocialSecurityID = LineData.SSN) OrElse _FEntity.Location1 <> LineData.LocationCode.Trim Then
                If LineData.SID.Trim().Length <> 9 Then
                    isEqual = False 'They changed bookingnumber with no sid.
                ElseIf LineData.SID = _FEntity.ResidentIDString Then
                    isEqual = False
                End If

            End If

            ' A missing contact, or a first match that is not Primary, counts as a change, so
            ' ImportResident will write a primary contact.
            If isEqual Then
                'Find contact information for this Resident
                residentContact = Me._LockdownContacts.Find(ContactList.FindEnum.ByEntityID, _FEntity.EntityID)
                If residentContact Is Nothing Then
                    isEqual = False
                Else
                    If Not (String.Compare(residentContact.HomeStreet, LineData.Address, True) = 0 AndAlso
                        String.Compare(residentContact.HomeCity, LineData.City, True) = 0 AndAlso
                        String.Compare(residentContact.HomeState, LineData.State, True) = 0 AndAlso
                        String.Compare(residentContact.FirstName, _FEntity.FirstName.Trim(), True) = 0 AndAlso
                        String.Compare(residentContact.MiddleName, _FEntity.MiddleName.Trim(), True) = 0 AndAlso
                        String.Compare(residentContact.LastName, _FEntity.LastName.Trim(), True) = 0 AndAlso
                        String.Compare(residentContact.SurName, _FEntity.SurName.Trim(), True) = 0 AndAlso
                        residentContact.EntityID = _FEntity.EntityID) OrElse residentContact.Type <> Contact.ContactType.Primary Then
                        isEqual = False
                    End If
                End If
            End If
        End If
        If isEqual Then
            ' Records the stored ID rather than the line's SID, since InmatesReleased matches on
            ' the stored value.
            Me._FoundResidentArray.Add(_FEntity.ResidentIDString)
        End If

        Return isEqual

    End Function
    ''' <summary>
    ''' Finds or creates the resident, copies the line into it, saves it, then does the same for its
    ''' primary contact. Any failure is rethrown with context, which ends Import.
    ''' </summary>
    Private Sub ImportResident(ByVal LineData As ReaderLine)
        Dim _FEntity As FinancialEntity
        Dim residentContact As Contact
        Dim newOne As Boolean = False
        Try


            ' Searches the in-memory snapshot first. It then searches the database by trimmed SID,
            ' sorted so the lowest EntityID is taken, and last by trimmed booking number.
            _FEntity = Me._LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.SID.Trim())
            If _FEntity Is Nothing Then
                Me._tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.SID.Trim())
                Me._tmpResidents.ActivateFilter("", "EntityID ASC", DataViewRowState.CurrentRows)
                If Me._tmpResidents.Count > 0 Then
                    _FEntity = _tmpResidents.Item(0)
                Else
                    Me._tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.PermID.Trim())
                    If Me._tmpResidents.Count Then _FEntity = _tmpResidents.Item(0)
                End If
            End If
            If _FEntity Is Nothing Then
                LogToLog4Net("Can't find resident:" & LineData.PermID.Trim(), EventLogType.Debug, New LogWrapper(Me.GetType))
                _FEntity = Me._LockdownResidents.NewEntity()
            Else
                LogToLog4Net("Updating Resident:" & LineData.PermID.Trim() & ":ResidentIDString" & _FEntity.ResidentIDString & ":EntityID:" & _FEntity.EntityID, EventLogType.Debug, New LogWrapper(Me.GetType))
            End If

            _FEntity.BookingID = LineData.PermID
            ' For a nine-character SID, a resident with a blank ID, or one whose ID equals the
            ' SID, gets a fresh random seven-digit ID from 1000000 to 9999998; otherwise the
            ' existing ID stays. Any other SID length is stored as-is.
            If LineData.SID.Trim().Length = 9 Then
                If _FEntity.ResidentIDString.Trim().Length = 0 OrElse LineData.SID = _FEntity.ResidentIDString Then
                    Dim found = 0
                    Dim FEntityList As FinancialEntityList = New FinancialEntityList
                    ' Draws again until the database search finds no resident already holding that
                    ' number.
                    Do
                        Dim r As New Random
                        found = r.Next(1000000, 9999999)
                        FEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, found)
                    Loop While FEntityList.Count > 0
                    _FEntity.ResidentIDString = found
                Else
                    _FEntity.ResidentIDString = _FEntity.ResidentIDString

                End If
            Else
                _FEntity.ResidentIDString = LineData.SID
            End If
            _FEntity.FirstName = LineData.FirstName
            _FEntity.MiddleName = LineData.MiddleInitial
            _FEntity.LastName = LineData.LastName
            _FEntity.Location1 = LineData.LocationCode
            _FEntity.Birthday = LineData.DOB
            _FEntity.Gender = LineData.Sex
            _FEntity.SocialSecurityID = LineData.SSN
            _FEntity.DriversLicense = LineData.DriversLicense
            _FEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

            ' New residents are opened through OpenEntity as an import. Existing ones are updated,
            ' and reopened if inactive.
            If _FEntity.IsNew Then
                LogToLog4Net("Before OpenEntity:" & LineData.PermID.Trim() & ":ResidentIDString" & _FEntity.ResidentIDString & ":EntityID:" & _FEntity.EntityID, EventLogType.Debug, New LogWrapper(Me.GetType))
                _FEntity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", False, Now, Now, "", 0, 0, False)
                newOne = True
            Else
                LogToLog4Net("Before DBUpdate Resident:" & LineData.PermID.Trim() & ":ResidentIDString" & _FEntity.ResidentIDString & ":EntityID:" & _FEntity.EntityID, EventLogType.Debug, New LogWrapper(Me.GetType))
                _FEntity.DBUpdate(Nothing)
                If _FEntity.IsActive = False Then
                    _FEntity.ReopenEntity(False, False)
                End If
                LogToLog4Net("After DBUpdate Resident:" & LineData.PermID.Trim() & ":ResidentIDString" & _FEntity.ResidentIDString & ":EntityID:" & _FEntity.EntityID, EventLogType.Debug, New LogWrapper(Me.GetType))
            End If
            LogToLog4Net("Before Updating Contact Resident:" & LineData.PermID.Trim() & ":ResidentIDString" & _FEntity.ResidentIDString & ":EntityID:" & _FEntity.EntityID, EventLogType.Debug, New LogWrapper(Me.GetType))
            ' Starts from the snapshot contact. For an existing resident, a primary contact loaded
            ' from the database replaces it when one exists.
            residentContact = Me._LockdownContacts.Find(ContactList.FindEnum.ByEntityID, _FEntity.EntityID)
            If Not newOne Then

                Me._tmpContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, _FEntity.EntityID, Contact.ContactType.Primary)
                If Me._tmpContacts.Count > 0 Then
                    residentContact = Me._tmpContacts.Item(0)
                End If
            End If

            If residentContact Is Nothing Then
                residentContact = Me._LockdownContacts.NewContact
            End If
            residentContact.HomeStreet = LineData.Address
            residentContact.HomeCity = LineData.City
            residentContact.HomeState = LineData.State
            residentContact.FirstName = _FEntity.FirstName.Trim()
            residentContact.MiddleName = _FEntity.MiddleName.Trim()
            residentContact.LastName = _FEntity.LastName.Trim()
            residentContact.SurName = _FEntity.SurName.Trim()
            residentContact.EntityID = _FEntity.EntityID
            residentContact.Type = Contact.ContactType.Primary


            If residentContact.IsNew Then
                residentContact.DBNew(Nothing)
            Else
                residentContact.DBUpdate(Nothing)
            End If

            ' Counts the row and records the resident's stored ID, which may be the newly
            ' generated one, so the release pass skips it.
            _RecordsUpdated += 1
            Me._FoundResidentArray.Add(_FEntity.ResidentIDString)
        Catch ex As Exception
            ' The message carries the SID if no resident was found yet; otherwise it carries the
            ' stored ID and whether the resident was new.
            If _FEntity Is Nothing Then Throw New Exception("Error on: " & LineData.SID & " before resident lookup", ex)
            Throw New Exception("Error on: " & _FEntity.ResidentIDString & " is a new inmate?" & _FEntity.IsNew.ToString(), ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads columns by DSIFormat ordinal. It strips dashes from the ID columns and SSN, and
    ''' asterisks from the middle initial. Every text field is trimmed.
    ''' </summary>
    Private Function ReadDBLine(ByVal Reader As Odbc.OdbcDataReader) As ReaderLine

        Dim item As New ReaderLine
        item.PermID = DBToString(Reader.Item(DSIFormat.PermID)).Replace("-", "").Trim
        item.InternalID = DBToString(Reader.Item(DSIFormat.InternalID)).Replace("-", "").Trim
        item.SID = DBToString(Reader.Item(DSIFormat.SID)).Replace("-", "").Trim
        item.FirstName = DBToString(Reader.Item(DSIFormat.FirstName)).Trim
        item.MiddleInitial = DBToString(Reader.Item(DSIFormat.MiddleInitial)).Replace("*", "").Trim
        item.LastName = DBToString(Reader.Item(DSIFormat.LastName)).Trim
        item.DOB = DBToDate(Reader.Item(DSIFormat.DOB))
        item.Sex = DBToString(Reader.Item(DSIFormat.Sex)).Trim
        item.SSN = DBToString(Reader.Item(DSIFormat.SSN)).Replace("-", "").Trim
        item.DriversLicense = DBToString(Reader.Item(DSIFormat.DriversLicense)).Trim
        item.Address = DBToString(Reader.Item(DSIFormat.Address)).Trim
        item.City = DBToString(Reader.Item(DSIFormat.City)).Trim
        item.State = DBToString(Reader.Item(DSIFormat.State)).Trim
        item.LocationCode = DBToString(Reader.Item(DSIFormat.LocationCode)).Trim
        ' Builds a SID when none is given: the birthday as MMddyy plus the last two SSN
        ' characters. For example, 1985-03-07 with SSN 123456789 gives 03078589. At eight
        ' characters, such a value is never nine, so ImportResident stores it unchanged.
        If item.SID.Trim().Length = 0 Then
            If item.SSN.Length > 1 Then
                item.SID = item.DOB.ToString("MMddyy") & item.SSN.Substring(item.SSN.Trim.Length - 2, 2)
            Else
                item.SID = item.DOB.ToString("MMddyy")
            End If
        End If
        ' Maps three full facility names to short codes so stored locations compare equal on later
        ' runs; other names pass through unchanged.
        If item.LocationCode = "Syrevia Parish Detention Center" Then
            item.LocationCode = "MPDC"
        ElseIf item.LocationCode = "Syrevia Parish Jail" Then
            item.LocationCode = "MPJ"
        ElseIf item.LocationCode = "Syrevia Parish Jail-Annex" Then
            item.LocationCode = "MPJA"
        End If

        Return item
    End Function
    ''' <summary>
    ''' For each resident in the snapshot whose stored ID was not found this run, blanks all four
    ''' locations and saves. It then releases the resident, passing the auto refund setting, only if
    ''' the locations are still blank after saving.
    ''' </summary>
    Public Sub InmatesReleased()
        For Each _FEntity As FinancialEntity In Me._LockdownResidents
            If Not _FoundResidentArray.Contains(_FEntity.ResidentIDString) Then
                _FEntity.Location1 = ""
                _FEntity.Location2 = ""
                _FEntity.Location3 = ""
                _FEntity.Location4 = ""
                _FEntity.DBUpdate(Nothing)
                If (_FEntity.Location1.Trim() & _FEntity.Location2.Trim() & _FEntity.Location3.Trim() & _FEntity.Location4.Trim()).Length = 0 Then
                    _FEntity.ReleaseResidentOrig(3, "", "", 0, 0, False, 0, 0, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", GlobalSettings.UserOptions.AutoPaymentRefundEnabled, False, False)
                End If
            End If
        Next
    End Sub

End Class
