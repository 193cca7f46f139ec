' Pulls resident rows from an external inmate database over ODBC and syncs them into the local
' resident accounts and their primary contacts. Import loads the active residents and their
' contacts, then reads each row into a ReaderLine through ReadDBLine. ResidentsAreEqual decides
' whether the row differs from the local data, and ImportResident writes the changes. Every
' PermNum handled is recorded in a shared list. After the read loop, InmatesReleased uses that
' list to clear housing for residents missing from the feed and, when configured, to release them.
' The ImportBalances and ImportClosed flags must be set before Import is called.
Imports System.Data.Odbc
Public Class DSIResidentImport

    ''' <summary>
    ''' Each member's ordinal is the column index read from the data reader, so the order must match
    ''' the SELECT column list exactly. RBExclude is last (index 24) because that column is only
    ''' selected when the RB exclude option is on.
    ''' </summary>
    Private Enum DSIFormat
        InternalID
        PermNum
        BookNum
        BookingDate
        LastName
        FirstName
        Middle
        Suffix
        StateID
        CountyID
        Race
        Sex
        Birthday
        SSN
        CurrentBalance
        Section
        Block
        Cell
        Bed
        Address1
        Address2
        City
        State
        ZIP
        RBExclude
    End Enum ' The format of the select string.

    ''' <summary>
    ''' Holds one source row after trimming and conversion. CurrentBalance is in whole cents, and
    ''' RBExclude holds a privilege level rather than the raw column text.
    ''' </summary>
    Private Structure ReaderLine
        Dim InternalID As Long
        Dim PermNum As String
        Dim BookingNum As String
        Dim BookingDate As DateTime
        Dim LastName As String
        Dim MiddleName As String
        Dim FirstName As String
        Dim Suffix As String
        Dim SID As String
        Dim CID As String
        Dim Race As FinancialEntity.EthnicGroupEnum
        Dim Gender As String
        Dim Birthday As DateTime
        Dim SocialSecurityID As String
        Dim CurrentBalance As Integer
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String
        Dim Location4 As String
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim State As String
        Dim ZIP As String
        Dim RBExclude As Integer
    End Structure

    ''' <summary>
    ''' Snapshot of the active residents, loaded at the start of Import. It is used both for
    ''' matching rows and for the release pass in InmatesReleased.
    ''' </summary>
    Private _LockdownResidents As FinancialEntityList
    ''' <summary>
    ''' Contacts for all active entities, loaded together with _LockdownResidents and searched by
    ''' entity ID.
    ''' </summary>
    Private _LockdownContacts As ContactList
    ''' <summary>
    ''' Scratch lists reused on every row for database lookups that fall outside the loaded
    ''' snapshots.
    ''' </summary>
    Private _tmpResidents As New FinancialEntityList
    Private _tmpContacts As New ContactList
    ''' <summary>
    ''' PermNums seen in this run, from either a matching row or an imported one. Residents whose ID
    ''' is not in this list are treated as released. The list is never cleared, so repeated Import
    ''' calls on one instance keep adding to it.
    ''' </summary>
    Private _FoundResidentArray As New ArrayList
    ''' <summary>
    ''' Count of rows written by ImportResident. It also keeps growing across repeated calls on one
    ''' instance.
    ''' </summary>
    Private _RecordsUpdated As Integer
    Private _ImportBalances As Boolean = False
    Private _ImportClosed As Boolean = False

    ''' <summary>
    ''' When True, the source balance is compared and pushed into the primary account. When False,
    ''' balances are ignored and new accounts open at zero.
    ''' </summary>
    Public Property ImportBalances() As Boolean
        Get
            Return _ImportBalances
        End Get
        Set(ByVal value As Boolean)
            _ImportBalances = value
        End Set
    End Property

    ''' <summary>
    ''' When True, rows are read from the _ALL table instead of the plain one.
    ''' </summary>
    Public Property ImportClosed() As Boolean
        Get
            Return _ImportClosed
        End Get
        Set(ByVal value As Boolean)
            _ImportClosed = value
        End Set
    End Property

    ''' <summary>
    ''' Runs the whole sync. The read loop and the connection are cleaned up in Finally.
    ''' InmatesReleased sits after the Try block, so it only runs if the loop finished without an
    ''' exception; otherwise the exception propagates and no release pass happens.
    ''' </summary>
    Public Sub Import()
        Dim MyConnection As New OdbcConnection
        Dim MyCommand As New OdbcCommand
        Dim MyReader As OdbcDataReader

        ' Server, user and password all come from user options, and the driver is fixed by the
        ' string.
        MyConnection.ConnectionString = "Driver={Microsoft ODBC for Oracle};Server=" & GlobalSettings.UserOptions.DSIServerName & _
        ";Uid=" & GlobalSettings.UserOptions.DSIUserName & _
        ";Pwd=" & GlobalSettings.UserOptions.DSIPassword

        Dim strSQLstatement As String

        ' The RBEXCLUDE column is appended last so that DSIFormat.RBExclude lines up with its
        ' position. ReadDBLine only reads that index under the same option.
        If GlobalSettings.UserOptions.DSIUseRBExcludeField Then

            strSQLstatement = "SELECT INTERNALID, PERMNUM, BOOKNUM, BOOKINGDATE, LASTNAME, FIRSTNAM, " & _
                              "MIDDLE, SUFFIX, SID, CID, RACE, SEX, BIRTH, SSNUM, CURRBAL, SECTION, " & _
                              "BLOCK, CELL, BED, LADDR1, LADDR2, LCITY, LSTATE, LZIP, RBEXCLUDE"

        Else

            strSQLstatement = "SELECT INTERNALID, PERMNUM, BOOKNUM, BOOKINGDATE, LASTNAME, FIRSTNAM, " & _
                              "MIDDLE, SUFFIX, SID, CID, RACE, SEX, BIRTH, SSNUM, CURRBAL, SECTION, " & _
                              "BLOCK, CELL, BED, LADDR1, LADDR2, LCITY, LSTATE, LZIP"

        End If

        If _ImportClosed Then

            MyCommand.CommandText = strSQLstatement & " FROM LANLALIN_INMATES_ALL"

        Else

            MyCommand.CommandText = strSQLstatement & " FROM LANLALIN_INMATES"

        End If

        MyCommand.CommandType = CommandType.Text
        MyCommand.Connection = MyConnection

        Try
            ' The local snapshot must be loaded before any row is compared, because
            ' ResidentsAreEqual and ImportResident search _LockdownResidents and
            ' _LockdownContacts.
            LoadLockdownResidents()
            MyConnection.Open()

            MyReader = MyCommand.ExecuteReader

            If MyReader Is Nothing Then
                EventLogEntry(Me.GetType(), "Can't open data reader to database.", EventLogType.Error)
            Else

                Dim rndata As ReaderLine

                While MyReader.Read

                    rndata = ReadDBLine(MyReader)

                    ' ResidentsAreEqual returns True when the row needs no write. Only rows that
                    ' differ are imported.
                    If Not ResidentsAreEqual(rndata) Then
                        ImportResident(rndata)
                        LogToLog4Net("Importing DSI Resident:" & rndata.PermNum & _
                                     " : " & rndata.LastName & _
                                     ", " & rndata.FirstName, _
                                     EventLogType.Debug, _
                                     New LogWrapper(Me.GetType))
                    End If

                End While

            End If

            ' The integer converts to Boolean, so the entry is written only when at least one
            ' record changed.
            If _RecordsUpdated Then EventLogEntry(Me.GetType(), "DSI Interface updated " & _RecordsUpdated & " records.", EventLogType.Information)

        Finally
            ' MyReader is still Nothing if opening the connection or executing the command failed,
            ' so it is checked before closing.
            If MyReader IsNot Nothing Then
                If Not MyReader.IsClosed Then
                    MyReader.Close()
                End If
            End If
            MyConnection.Close()
        End Try
        InmatesReleased()
    End Sub

    ''' <summary>
    ''' Replaces both snapshots with fresh lists on every call, so each Import starts from the
    ''' current database state.
    ''' </summary>
    Private Sub LoadLockdownResidents()
        _LockdownResidents = New FinancialEntityList
        _LockdownResidents.DBFind(True, _
                                  FinancialEntityList.DBFindEnum.ActiveGroup, _
                                  FinancialEntity.EntityGroupEnum.Resident)

        _LockdownContacts = New ContactList
        _LockdownContacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0)
    End Sub

    ''' <summary>
    ''' Returns True when the row can be skipped, and records its PermNum as found in that case. The
    ''' resident fields and then the primary contact fields must all match; any difference or a
    ''' missing contact returns False so the row is written.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ReaderLine) As Boolean

        Dim rtn As Boolean = False

        Dim entTmp As FinancialEntity = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, _
                                                                LineData.PermNum)
        ' No active resident carries this PermNum.
        If entTmp Is Nothing Then

            ' A row with no housing at all, with release-on-no-housing turned on, is skipped
            ' instead of creating an account. For example, all four locations empty gives a
            ' concatenated length of 0. The PermNum still counts as found.
            If String.Concat(LineData.Location1.Trim, _
                             LineData.Location2.Trim, _
                             LineData.Location3.Trim, _
                             LineData.Location4.Trim).Length = 0 AndAlso _
               GlobalSettings.UserOptions.DSIReleaseOnNoHousing Then

                rtn = True ' If we tried to import this person, it means that we need to close the account.

            Else

                rtn = False ' We still need to import this person.  New entity.

            End If

        Else

            ' Strings are compared ignoring case, while the SSN must match exactly. The balance
            ' only matters when ImportBalances is on. The trailing clause forces an update
            ' whenever the RB option is on and the stored privilege level differs from the mapped
            ' RBExclude level, even if every other field matches.
            If Not ( _
                   String.Compare(entTmp.BookingID, LineData.BookingNum, True) = 0 AndAlso _
                   String.Compare(entTmp.ResidentIDString, LineData.PermNum, True) = 0 AndAlso _
                   String.Compare(entTmp.FirstName, LineData.FirstName, True) = 0 AndAlso _
                   String.Compare(entTmp.LastName, LineData.LastName, True) = 0 AndAlso _
                   String.Compare(entTmp.MiddleName, LineData.MiddleName, True) = 0 AndAlso _
                   String.Compare(entTmp.Location1, LineData.Location1, True) = 0 AndAlso _
                   String.Compare(entTmp.Location2, LineData.Location2, True) = 0 AndAlso _
                   String.Compare(entTmp.Location3, LineData.Location3, True) = 0 AndAlso _
                   String.Compare(entTmp.Location4, LineData.Location4, True) = 0 AndAlso _
                   DateTime.Compare(entTmp.BookInDate, LineData.BookingDate) = 0 AndAlso _
                   DateTime.Compare(entTmp.Birthday, LineData.Birthday) = 0 AndAlso _
                   String.Compare(entTmp.Gender, LineData.Gender, True) = 0 AndAlso _
                   entTmp.SocialSecurityID = LineData.SocialSecurityID AndAlso _
                   (Not _ImportBalances OrElse entTmp.GetPrimaryAccountBalance() = LineData.CurrentBalance)) OrElse _
                    (GlobalSettings.UserOptions.DSIUseRBExcludeField And Not entTmp.PrivilegeLevel = LineData.RBExclude) Then

                rtn = False

            Else

                ' Only the contact already loaded for active entities is checked here; a resident
                ' without one is always re-imported.
                Dim cntTmp As Contact = _LockdownContacts.Find(ContactList.FindEnum.ByEntityID, _
                                                          entTmp.EntityID)

                If cntTmp Is Nothing Then

                    rtn = False

                Else

                    ' Address2 is not compared, so a change only in that line does not trigger an
                    ' update. The contact names are compared against the entity's trimmed names
                    ' rather than the row's.
                    If Not (
                        String.Compare(cntTmp.HomeStreet, LineData.Address1, True) = 0 AndAlso _
                        String.Compare(cntTmp.HomeCity, LineData.City, True) = 0 AndAlso _
                        String.Compare(cntTmp.HomeState, LineData.State, True) = 0 AndAlso _
                        String.Compare(cntTmp.HomeZIP, LineData.ZIP, True) = 0 AndAlso _
                        String.Compare(cntTmp.FirstName, entTmp.FirstName.Trim, True) = 0 AndAlso _
                        String.Compare(cntTmp.MiddleName, entTmp.MiddleName.Trim, True) = 0 AndAlso _
                        String.Compare(cntTmp.LastName, entTmp.LastName.Trim, True) = 0 AndAlso _
                        String.Compare(cntTmp.SurName, entTmp.SurName.Trim, True) = 0 AndAlso _
                        cntTmp.EntityID = entTmp.EntityID _
                    ) OrElse _
                    Not cntTmp.Type = Contact.ContactType.Primary Then

                        rtn = False

                    Else

                        rtn = True

                    End If
                End If
            End If
        End If
        ' Skipped rows must be recorded here, or InmatesReleased would treat those residents as
        ' released.
        If rtn Then _FoundResidentArray.Add(LineData.PermNum)
        Return rtn

    End Function

    ''' <summary>
    ''' Finds or creates the resident, copies the row onto it, and then opens, closes, releases or
    ''' reopens the account based on the incoming housing. After that it writes the primary contact
    ''' and counts the row.
    ''' </summary>
    Private Sub ImportResident(ByVal LineData As ReaderLine)
        Dim entTmp As FinancialEntity
        Dim intBalance As Integer
        Dim bleNew As Boolean = False

        ' PermNum is trimmed for lookups, although ReadDBLine already trims it.
        entTmp = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, _
                                                                LineData.PermNum.Trim)

        If entTmp Is Nothing Then

            ' Fallback to a database search by resident ID, for residents outside the active
            ' snapshot (for example, an inactive one coming back). The first match is used.
            _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _
                        LineData.PermNum.Trim)

            If _tmpResidents.Count > 0 Then entTmp = _tmpResidents.Item(0)

        End If

        If entTmp Is Nothing Then

            LogToLog4Net("Can't find resident:" & LineData.PermNum.Trim, _
                                EventLogType.Debug, _
                                New LogWrapper(Me.GetType))

            ' A new entity is taken from the snapshot list. IsNew later selects OpenEntity instead
            ' of DBUpdate.
            entTmp = _LockdownResidents.NewEntity

        Else

            LogToLog4Net("Updating Resident:" & LineData.PermNum.Trim & _
                         ":ResidentIDString" & entTmp.ResidentIDString & _
                         ":EntityID:" & CStr(entTmp.EntityID), _
                         EventLogType.Debug, _
                         New LogWrapper(Me.GetType))

        End If

        ' The row's values are copied before the status checks below, so the housing tests that
        ' follow see the incoming locations, not the stored ones.
        entTmp.BookingID = LineData.BookingNum
        entTmp.ResidentIDString = LineData.PermNum
        entTmp.FirstName = LineData.FirstName
        entTmp.MiddleName = LineData.MiddleName
        entTmp.LastName = LineData.LastName
        entTmp.Location1 = LineData.Location1
        entTmp.Location2 = LineData.Location2
        entTmp.Location3 = LineData.Location3
        entTmp.Location4 = LineData.Location4
        entTmp.BookInDate = LineData.BookingDate
        entTmp.Birthday = LineData.Birthday
        entTmp.Gender = LineData.Gender
        entTmp.SocialSecurityID = LineData.SocialSecurityID
        ' DOCNumber is filled from the booking number as well.
        entTmp.DOCNumber = LineData.BookingNum
        entTmp.EntityGroup = FinancialEntity.EntityGroupEnum.Resident ' KLUDGE for kiosk import
        If GlobalSettings.UserOptions.DSIUseRBExcludeField Then entTmp.PrivilegeLevel = LineData.RBExclude

        If _ImportBalances Then

            intBalance = LineData.CurrentBalance

            ' A new account opens with the source balance already in cents, with a comment stamped
            ' with the current time.
            If entTmp.IsNew() Then

                entTmp.OpenEntity(GlobalSettings.Database, intBalance, Transaction.AddTypeEnum.Import, "IMPORTED " & DateTime.Now, False, DateTime.Now, DateTime.Now, "", 0, 0, False)
                bleNew = True

            Else

                If entTmp.IsActive Then

                    ' An active account with no incoming housing is closed only once more than a
                    ' day has passed since book-in (a strict less-than). For example, a booking at
                    ' 10:00 yesterday gives a limit of 10:00 today, so at 11:00 the account is
                    ' closed.
                    If String.Concat(entTmp.Location1.Trim, _
                                     entTmp.Location2.Trim, _
                                     entTmp.Location3.Trim, _
                                     entTmp.Location4.Trim).Length = 0 AndAlso _
                       GlobalSettings.UserOptions.DSIReleaseOnNoHousing Then
                        If DateTime.Compare(entTmp.BookInDate.AddDays(1), DateTime.Now) < 0 Then
                            entTmp.CloseEntity(Nothing)
                        End If
                    End If
                ElseIf Not entTmp.IsActive And String.Concat(entTmp.Location1.Trim, _
                                                             entTmp.Location2.Trim, _
                                                             entTmp.Location3.Trim, _
                                                             entTmp.Location4.Trim).Length > 0 Then

                    entTmp.ReopenEntity(False, False)

                End If

                ' The update is saved before the balance adjustment is posted.
                entTmp.DBUpdate(Nothing)

                Dim intBalanceNow As Long
                ' The gap between the source balance and the local primary balance is posted as an
                ' import receipt. For example, a source of 5000 cents against a local balance of
                ' 3500 gives a receipt of 1500. A source of 2000 gives -1500, and equal balances
                ' post nothing.
                intBalanceNow = intBalance - entTmp.GetPrimaryAccountBalance

                If intBalanceNow <> 0 Then _
                    entTmp.CashReceipt(GlobalSettings.Database, _
                                       Nothing, _
                                       intBalanceNow, _
                                       entTmp.Comment, _
                                       Transaction.AddTypeEnum.Import, _
                                       DateNow(), _
                                       DateNow(), _
                                       "", 0, 0, False, Nothing, "", 0, Nothing, 0)

            End If

        Else

            If entTmp.IsNew Then
                LogToLog4Net("Before OpenEntity:" & LineData.PermNum.Trim & _
                             ":ResidentIDString" & entTmp.ResidentIDString & _
                             ":EntityID:" & CStr(entTmp.EntityID), _
                             EventLogType.Debug, _
                             New LogWrapper(Me.GetType))
                ' Without balance import, new accounts open at zero.
                entTmp.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", False, DateTime.Now, DateTime.Now, "", 0, 0, False)
                bleNew = True
            Else
                LogToLog4Net("Before DBUpdate Resident:" & LineData.PermNum.Trim & _
                             ":ResidentIDString" & entTmp.ResidentIDString & _
                             ":EntityID:" & CStr(entTmp.EntityID), _
                             EventLogType.Debug, _
                             New LogWrapper(Me.GetType))
                If entTmp.IsActive Then
                    If String.Concat(entTmp.Location1.Trim, _
                                 entTmp.Location2.Trim, _
                                 entTmp.Location3.Trim, _
                                 entTmp.Location4.Trim).Length = 0 AndAlso _
                                 GlobalSettings.UserOptions.DSIReleaseOnNoHousing Then
                        ' This path releases through ReleaseResidentOrig and allows exactly one
                        ' day (<=), unlike the balance path, which calls CloseEntity.
                        If DateTime.Compare(entTmp.BookInDate.AddDays(1), DateTime.Now) <= 0 Then

                            entTmp.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.DoNotChange, "", "", 0, 0, False, 0, 0, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", GlobalSettings.UserOptions.AutoPaymentRefundEnabled, False, False)

                        End If
                    End If
                ElseIf Not entTmp.IsActive And String.Concat(entTmp.Location1.Trim, _
                                                             entTmp.Location2.Trim, _
                                                             entTmp.Location3.Trim, _
                                                             entTmp.Location4.Trim).Length > 0 Then

                    entTmp.ReopenEntity(False, False)

                End If

                entTmp.DBUpdate(Nothing)
                LogToLog4Net("After DBUpdate Resident:" & LineData.PermNum.Trim & _
                             ":ResidentIDString" & entTmp.ResidentIDString & _
                             ":EntityID:" & CStr(entTmp.EntityID), _
                             EventLogType.Debug, _
                             New LogWrapper(Me.GetType))
            End If
        End If
        LogToLog4Net("Before Updating Contact Resident:" & LineData.PermNum.Trim & _
             ":ResidentIDString" & entTmp.ResidentIDString & _
             ":EntityID:" & CStr(entTmp.EntityID), _
             EventLogType.Debug, _
             New LogWrapper(Me.GetType))
        ' The contact defaults to the one in the snapshot. For an existing resident, a database
        ' lookup for its Primary contact replaces it when one is found.
        Dim cntTmp As Contact = _LockdownContacts.Find(ContactList.FindEnum.ByEntityID, entTmp.EntityID)
        If Not bleNew Then
            _tmpContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, entTmp.EntityID, Contact.ContactType.Primary)
            If _tmpContacts.Count > 0 Then cntTmp = _tmpContacts.Item(0)

        End If
        ' No contact found means a new one is created, which DBNew then inserts.
        If cntTmp Is Nothing Then cntTmp = _LockdownContacts.NewContact
        ' Address2 from the row is not copied to the contact.
        cntTmp.HomeStreet = LineData.Address1
        cntTmp.HomeCity = LineData.City
        cntTmp.HomeState = LineData.State
        cntTmp.HomeZIP = LineData.ZIP
        cntTmp.FirstName = entTmp.FirstName.Trim
        cntTmp.MiddleName = entTmp.MiddleName.Trim
        cntTmp.LastName = entTmp.LastName.Trim
        cntTmp.SurName = entTmp.SurName.Trim
        cntTmp.EntityID = entTmp.EntityID
        ' Type is always set to Primary, which matches the Primary check in ResidentsAreEqual on
        ' the next run.
        cntTmp.Type = Contact.ContactType.Primary ' DSI Only support one contact type


        If cntTmp.IsNew Then
            cntTmp.DBNew(Nothing)
        Else
            cntTmp.DBUpdate(Nothing)
        End If

        _RecordsUpdated += 1
        ' Recording the PermNum keeps this resident out of the release pass.
        _FoundResidentArray.Add(LineData.PermNum)

    End Sub

    ''' <summary>
    ''' Maps one reader row to a ReaderLine by the DSIFormat ordinals. Text columns are trimmed, so
    ''' the later comparisons see trimmed values.
    ''' </summary>
    Private Function ReadDBLine(ByVal Reader As OdbcDataReader) As ReaderLine

        ReadDBLine = New ReaderLine

        With ReadDBLine

            .PermNum = DBToString(Reader(DSIFormat.PermNum)).Trim

            If GlobalSettings.UserOptions.DSIRemoveDashes Then
                ' With dash removal on, "12-345" becomes "12345". Every lookup and the found list
                ' use this form.
                .PermNum = .PermNum.Replace("-", "")
            End If

            .InternalID = DBToLong(Reader(DSIFormat.InternalID))

            .CID = DBToString(Reader(DSIFormat.CountyID)).Trim
            .SID = DBToString(Reader(DSIFormat.StateID)).Trim
            .BookingNum = DBToString(Reader(DSIFormat.BookNum)).Trim
            .FirstName = DBToString(Reader(DSIFormat.FirstName)).Trim
            .MiddleName = DBToString(Reader(DSIFormat.Middle)).Trim
            .LastName = DBToString(Reader(DSIFormat.LastName)).Trim
            .Location1 = DBToString(Reader(DSIFormat.Section)).Trim
            .Location2 = DBToString(Reader(DSIFormat.Block)).Trim
            .Location3 = DBToString(Reader(DSIFormat.Cell)).Trim
            .Location4 = DBToString(Reader(DSIFormat.Bed)).Trim
            .BookingDate = DBToDate(Reader(DSIFormat.BookingDate))
            .Birthday = DBToDate(Reader(DSIFormat.Birthday))
            ' Converts the source amount to cents. For example, 12.34 * 100 is 1233.9999…, and
            ' CInt rounds it to 1234.
            .CurrentBalance = CInt(DBToDouble(Reader(DSIFormat.CurrentBalance)) * 100)
            .Gender = DBToString(Reader(DSIFormat.Sex)).Trim
            .SocialSecurityID = DBToString(Reader(DSIFormat.SSN)).Trim
            .Address1 = DBToString(Reader(DSIFormat.Address1)).Trim
            .Address2 = DBToString(Reader(DSIFormat.Address2)).Trim
            .City = DBToString(Reader(DSIFormat.City)).Trim
            .State = DBToString(Reader(DSIFormat.State)).Trim
            .ZIP = DBToString(Reader(DSIFormat.ZIP)).Trim

            ' When the option is off, the column is not selected and RBExclude stays 0.
            If GlobalSettings.UserOptions.DSIUseRBExcludeField Then
                Dim str As String = DBToString(Reader(DSIFormat.RBExclude))
                ' Only an exact "Y" (case-sensitive and untrimmed) maps to the exclude level. Any
                ' other value, including empty, gets the default privilege level.
                If str = "Y" Then
                    .RBExclude = GlobalSettings.UserOptions.DSIRBExcludeLevel
                Else
                    .RBExclude = GlobalSettings.UserOptions.DefaultPrivilegeLevel
                End If
            End If
        End With
    End Function

    ''' <summary>
    ''' Handles active residents absent from this run's rows. It depends on _LockdownResidents and
    ''' _FoundResidentArray being filled by Import; before any Import the snapshot is Nothing.
    ''' </summary>
    Public Sub InmatesReleased()
        For Each ent As FinancialEntity In _LockdownResidents

            If Not _FoundResidentArray.Contains(ent.ResidentIDString) Then

                ' Housing is cleared and saved for every missing resident, whether or not release
                ' is configured.
                ent.Location1 = ""
                ent.Location2 = ""
                ent.Location3 = ""
                ent.Location4 = ""
                ent.DBUpdate(Nothing)

                ' The locations were just blanked, so release here depends only on the option and
                ' on at least one day having passed since book-in.
                If String.Concat(ent.Location1.Trim, _
                                 ent.Location2.Trim, _
                                 ent.Location3.Trim, _
                                 ent.Location4.Trim).Length = 0 AndAlso _
                   GlobalSettings.UserOptions.DSIReleaseOnNoHousing Then
                    If DateTime.Compare(ent.BookInDate.AddDays(1), DateTime.Now) <= 0 Then

                        ent.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.DoNotChange, "", "", 0, 0, False, 0, 0, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", GlobalSettings.UserOptions.AutoPaymentRefundEnabled, False, False)

                    End If
                End If
            End If

        Next
    End Sub
End Class
