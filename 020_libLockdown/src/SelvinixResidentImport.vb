''' <summary>
''' Copies resident bookings from a Selvinix holding table, reached over ODBC, into the local
''' resident records and then deletes the holding rows it copied. The constructor prepares a
''' diagnostic log, whose failure is tolerated, and a suffix list, and Import then does all the work
''' in one pass. Each holding row is matched to an existing resident by ID string, then by booking
''' ID, or becomes a new resident. Once the resident is saved, its restrictions, privilege level,
''' release state and primary contact are brought in line with the row. INMX_ID values of saved rows
''' are collected and deleted only after the reader loop ends, over the same connection, and every
''' column position comes from the SelvinixFormat enum, which also builds the SELECT list.
''' </summary>
Public Class SelvinixResidentImport
    ''' <summary>
    ''' Written once per holding row with that row's raw values; stays Nothing when its construction
    ''' fails in New, in which case each write attempt in Import throws and is caught and logged
    ''' there.
    ''' </summary>
    Private DBLog As DiagnosticLog
    ''' <summary>
    ''' Rebuilt for every holding row in Import and holds that row's values joined by semicolons,
    ''' such as "17;P100;B55;...;", before they go to DBLog.
    ''' </summary>
    Private SBLog As Text.StringBuilder

    Public Sub New()
        Try
            ' A failure here leaves DBLog as Nothing; Import copes because its only use of DBLog
            ' sits inside its own Try.
            DBLog = New DiagnosticLog(DiagnosticLog.Source.LockdownService)
        Catch ex As Exception
            'if the DBLog fails - let it slide. We only use it for diagnostic purposes
        End Try

        'Initialize suffixes
        _Suffixes.Add("JR")
        _Suffixes.Add("SR")
        _Suffixes.Add("II")
        _Suffixes.Add("III")
        _Suffixes.Add("IV")
        _Suffixes.Add("V")
        _Suffixes.Add("VI")
    End Sub

    ''' <summary>
    ''' Reads all holding rows, upserts each resident, then deletes the saved rows. Any exception
    ''' that escapes the per-row handling ends the read loop, skips the deletes entirely and reaches
    ''' the caller after the reader and connection are closed, so all rows, including ones already
    ''' saved, stay in the holding table.
    ''' </summary>
    Public Sub Import()

        Dim OdbcConn As Odbc.OdbcConnection = New Odbc.OdbcConnection
        ' Server, user and password come from the user options and are placed directly into a
        ' Microsoft ODBC for Oracle connection string.
        OdbcConn.ConnectionString = "Driver={Microsoft ODBC for Oracle};Server=" & GlobalSettings.UserOptions.SelvinixInterfaceServer & _
                    ";Uid=" & GlobalSettings.UserOptions.SelvinixInterfaceUser & _
                    ";Pwd=" & GlobalSettings.UserOptions.SelvinixInterfacePassword & ";"

        Dim OdbcCmd As Odbc.OdbcCommand = New Odbc.OdbcCommand

        Dim TableName As String = GlobalSettings.UserOptions.SelvinixInterfaceTableName
        Dim sb As New Text.StringBuilder
        sb.Append("SELECT ")

        ' The column list is built from the SelvinixFormat names in declaration order, so the
        ' ordinals read below depend on that enum. "SELECT " is 7 characters long, so the length
        ' test skips the comma only before the first column.
        For Each fld As String In [Enum].GetNames(GetType(SelvinixFormat))
            If sb.Length <> 7 Then sb.Append(", ")
            sb.Append(fld)
        Next
        ' Rows are processed in ascending INMX_ID order, so when several rows match the same
        ' resident, the last one read wins for every field that is overwritten.
        sb.Append(" FROM " & TableName & " ORDER BY INMX_ID")
        OdbcCmd.CommandText = sb.ToString
        OdbcCmd.CommandType = CommandType.Text
        OdbcCmd.Connection = OdbcConn

        Dim ResList As New FinancialEntityList
        Dim Entity As FinancialEntity = Nothing

        Dim SuccessfulRecords As New ArrayList

        Dim NoCommissaryRestriction As Restriction = Nothing
        Dim LossOfPhonePrivilegeRestriction As Restriction = Nothing
        Dim NoVisitationRestriction As Restriction = Nothing
        Dim NoPhoneRestriction As Restriction = Nothing

        Dim RestList As New RestrictionList
        ' Each restriction definition is loaded once by its configured ID before the loop; if none
        ' is found the variable stays Nothing and that restriction is skipped for every row.
        RestList.DBFind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.SelvinixNoCommissaryRestrictionID)
        If RestList.Count > 0 Then NoCommissaryRestriction = RestList(0)

        Dim LPPR As New RestrictionList
        LPPR.DBFind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.LossOfPhonePrivilegeRestrictionID)
        If LPPR.Count > 0 Then LossOfPhonePrivilegeRestriction = LPPR(0)

        Dim NVR As New RestrictionList
        NVR.DBFind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.SelvinixNoVisitationRestrictionID)
        If NVR.Count > 0 Then NoVisitationRestriction = NVR(0)

        Dim NPR As New RestrictionList
        NPR.DBFind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.SelvinixNoPhoneRestrictionID)
        If NPR.Count > 0 Then NoPhoneRestriction = NPR(0)

        Try

            OdbcConn.Open()
            LogToLog4Net("DB Connection opened", EventLogType.Debug, New LogWrapper(Me.GetType))
            Dim OdbcReader As Odbc.OdbcDataReader = OdbcCmd.ExecuteReader
            LogToLog4Net("Executing reader", EventLogType.Debug, New LogWrapper(Me.GetType))
            Try
                Do While OdbcReader.Read
                    ' A fresh builder per row keeps one row's raw values from running into the
                    ' next log entry.
                    SBLog = New Text.StringBuilder
                    Try
                        ' Walks the enum values in declaration order, so every selected column,
                        ' ordinals 0 to 32, is logged by position.
                        For Each Format As SelvinixFormat In [Enum].GetValues(GetType(SelvinixFormat))
                            SBLog.Append(OdbcReader(Format))
                            SBLog.Append(";")
                        Next
                        ' If DBLog is Nothing this throws and the catch only writes an event log
                        ' entry, so a broken diagnostic log never stops the import.
                        DBLog.WriteEntry(SBLog.ToString)
                    Catch ex As Exception
                        EventLogEntry(Me.GetType, "Failed to write to DBLog", EventLogType.Error)
                    End Try


                    ' Ordinal 1 is PERSON and 2 is BOOKING; both are trimmed so padded values
                    ' still match on lookup.
                    Dim IDN As String = DBToString(OdbcReader(1)).Trim
                    Dim BookingID As String = DBToString(OdbcReader(2)).Trim

                    ' Match by resident ID first and fall back to booking ID; only when neither
                    ' finds a record is a new entity created, so a resident whose ID string
                    ' changed keeps their record through the booking ID and gets the new ID
                    ' written below.
                    ResList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, IDN)
                    If ResList.Count = 0 Then
                        ResList.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, BookingID)
                        If ResList.Count = 0 Then
                            Entity = ResList.NewEntity
                        Else
                            Entity = ResList(0)
                        End If
                    Else
                        Entity = ResList(0)
                    End If

                    Entity.ResidentIDString = IDN
                    Entity.BookingID = DBToString(OdbcReader(2))

                    Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

                    ' Ordinals 17 to 19 are FIRST_NAME, MIDDLE_NAME and LAST_NAME; NAME at ordinal
                    ' 3 is selected but not read here.
                    Entity.FirstName = DBToString(OdbcReader(17))
                    Entity.MiddleName = DBToString(OdbcReader(18))
                    Entity.LastName = DBToString(OdbcReader(19))

                    '--------------------

                    Try
                        ' Ordinal 28 is DOB; a bad value is logged and the resident is saved with
                        ' whatever birthday the entity already held.
                        Entity.Birthday = DBToDate(OdbcReader(28))
                    Catch ex As Exception
                        'At least we got an exception write to the log - can't intercept a specific exception because of the use of "ConvertToDBVal"
                        EventLogEntry(Me.GetType, "Selvinix Resident Import: Failed to parse birthday for resident " & Entity.ResidentIDString & ". Continuing to process resident without birthday: " & ex.Message, EventLogType.Error)
                    End Try
                    ' Gender comes from SEX (4), the three locations from BUILDING, POD and CELL
                    ' (20 to 22), and the photo from PHOTO (6).
                    Entity.Gender = DBToString(OdbcReader(4))
                    Entity.Location1 = DBToString(OdbcReader(20))
                    Entity.Location2 = DBToString(OdbcReader(21))
                    Entity.Location3 = DBToString(OdbcReader(22))
                    Entity.PhotoFile = DBToString(OdbcReader(6))
                    ' BOOKINGDATETIME (12) is converted outside any per-row Try, so if this
                    ' conversion throws it ends the read loop and the import skips all deletes.
                    Entity.BookInDate = DBToDate(OdbcReader(12))
                    Entity.SocialSecurityID = DBToString(OdbcReader(27))


                    ' LOAD_NOTES (15) comes first and LOAD_DESCRIPTION (14) second, joined by a
                    ' line break; for a new entity this text is also passed to OpenEntity.
                    Entity.Comment = DBToString(OdbcReader(15)) & vbNewLine & DBToString(OdbcReader(14))  'Load Description




                    ' Stays False unless the save below completes; every later step, including
                    ' queuing the row for deletion, depends on it, so a row that fails to save is
                    ' left in the holding table.
                    Dim SuccessfulEntityWrite As Boolean = False
                    Try

                        ' New entities are opened as an import transaction; existing ones are only
                        ' updated, except that an inactive resident is reopened when the row's
                        ' release date is zeroed or still in the future.
                        If Entity.IsNew Then
                            Entity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, Entity.Comment)
                        Else
                            If Not Entity.IsActive Then

                                ' RELEASEDATETIME (13). Example: a release date tomorrow reopens
                                ' the inactive resident; a release date last week leaves them
                                ' inactive and only updates the record.
                                Dim ReleaseDate As Date = DBToDate(OdbcReader(13))
                                If ReleaseDate = #1/1/1900# OrElse ReleaseDate > Date.Now Then

                                    'resident has been generally released but administratively re-admitted
                                    Entity.ReopenEntity(False)

                                Else

                                    Entity.DBUpdate()

                                End If

                            Else

                                Entity.DBUpdate()

                            End If

                        End If

                        SuccessfulEntityWrite = True
                    Catch ex As Exception
                        SuccessfulEntityWrite = False
                        ' The failure is logged and processing moves on to the next row.
                        EventLogEntry(Me.GetType, "Failed to save record with IDN " & Entity.ResidentIDString & ": " & ex.Message, EventLogType.Error)
                    End Try


                    '---------------------------------------------------------
                    '-  We must add the record to the list of processed residents
                    '-  All SECURE ID numbers must be passed back to Selvinix so it can be deleted from the holding table in their DB
                    '---------------------------------------------------------

                    If SuccessfulEntityWrite Then

                        '*****************************************************************
                        '* Handle Selvinix restrictions
                        '*****************************************************************
                        Dim ResidentRestrictionList As New RestrictionAssignmentList
                        ' This variable doubles as the For Each variable below; after Exit For it
                        ' holds the match, but after a loop with no match it holds the last
                        ' element, which is why each search sets a found flag.
                        Dim _ResidentRestrictionAssignment As New RestrictionAssignment
                        ' Only the resident's active assignments are loaded, and every restriction
                        ' step below searches this one list by restriction ID.
                        ResidentRestrictionList.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, Entity.EntityID)

                        '******* NO-COMMISSARY RESTRICTION
                        '--------------------------------------------------------------------------------


                        Dim NoCommissaryRestrictionStartDate, NoCommissaryRestrictionEndDate As Date
                        ' REVOKE_FROM (7) and REVOKE_TO (8) drive both the no-commissary and the
                        ' loss-of-phone-privilege restrictions.
                        NoCommissaryRestrictionStartDate = DBToDate(OdbcReader(7))
                        NoCommissaryRestrictionEndDate = DBToDate(OdbcReader(8))

                        ' Nothing is added or changed unless a start date is present and the end
                        ' date is after today; an end date of today or earlier leaves existing
                        ' assignments untouched.
                        If NoCommissaryRestrictionStartDate <> #1/1/1900# AndAlso NoCommissaryRestrictionEndDate > Date.Today Then

                            Dim RestFound As Boolean = False

                            If NoCommissaryRestriction IsNot Nothing Then

                                ' The loss-of-phone-privilege assignment is only handled when both
                                ' restriction definitions were found, and it takes its dates from
                                ' the commissary revoke columns.
                                If LossOfPhonePrivilegeRestriction IsNot Nothing Then

                                    ' Add or update Loss of Phone Privileges restriction
                                    For Each _ResidentRestrictionAssignment In ResidentRestrictionList
                                        If _ResidentRestrictionAssignment.RestrictionID = LossOfPhonePrivilegeRestriction.RestrictionID Then
                                            RestFound = True
                                            Exit For
                                        End If

                                    Next

                                    ' A new phone-privilege assignment starts on the commissary
                                    ' start date and removes itself on the commissary end date.
                                    If Not RestFound Then
                                        _ResidentRestrictionAssignment = New RestrictionAssignment
                                        _ResidentRestrictionAssignment.RestrictionID = LossOfPhonePrivilegeRestriction.RestrictionID
                                        _ResidentRestrictionAssignment.EntityID = Entity.EntityID
                                        _ResidentRestrictionAssignment.DateAssigned = NoCommissaryRestrictionStartDate

                                        If NoCommissaryRestrictionEndDate.Date <> #1/1/1900# Then

                                            _ResidentRestrictionAssignment.IsAutoRemove = True
                                            _ResidentRestrictionAssignment.DateRemove = NoCommissaryRestrictionEndDate

                                        Else    'No end date

                                            _ResidentRestrictionAssignment.DateRemove = #1/1/2200#

                                        End If

                                        _ResidentRestrictionAssignment.DBNew()

                                    End If

                                    'The restriction was loaded, lets see if we need to update the dates
                                    If RestFound AndAlso _ResidentRestrictionAssignment.DateAssigned.Date > NoCommissaryRestrictionStartDate.Date AndAlso _ResidentRestrictionAssignment.IsAutoRemove Then


                                        If NoCommissaryRestrictionEndDate.Date <> #1/1/1900# AndAlso _ResidentRestrictionAssignment.DateRemove < NoCommissaryRestrictionEndDate Then

                                            ' don't update the start date and see what that does... If we get the restriction on a different day then we won't add two entries - can assess that if Selvinix asks.
                                            If NoCommissaryRestrictionEndDate.Date <> #1/1/1900# Then

                                                _ResidentRestrictionAssignment.IsAutoRemove = True
                                                _ResidentRestrictionAssignment.DateRemove = NoCommissaryRestrictionEndDate

                                            Else    'No end date

                                                _ResidentRestrictionAssignment.DateRemove = #1/1/2200#


                                            End If

                                            _ResidentRestrictionAssignment.DBUpdate()
                                        End If


                                    End If

                                    'If need be, update the loss of phone dates
                                    If RestFound AndAlso _ResidentRestrictionAssignment.IsAutoRemove AndAlso NoCommissaryRestrictionEndDate.Date <> #1/1/1900# AndAlso _ResidentRestrictionAssignment.DateRemove < NoCommissaryRestrictionEndDate Then
                                        _ResidentRestrictionAssignment.DateRemove = NoCommissaryRestrictionEndDate
                                        _ResidentRestrictionAssignment.DBUpdate()
                                    End If

                                    _ResidentRestrictionAssignment = Nothing

                                End If
                                If NoCommissaryRestrictionStartDate.Date <> #1/1/1900# Then

                                    ' Add or update No-Commissary restriction'
                                    Dim NoCommissaryRestFound As Boolean = False

                                    For Each _ResidentRestrictionAssignment In ResidentRestrictionList

                                        ' Unlike the phone-privilege step, a found no-commissary
                                        ' assignment is overwritten with the row's start and end
                                        ' dates, so it can move earlier or later or be shortened.
                                        If _ResidentRestrictionAssignment.RestrictionID = NoCommissaryRestriction.RestrictionID Then
                                            NoCommissaryRestFound = True
                                            Exit For
                                        End If

                                    Next

                                    If Not NoCommissaryRestFound Then
                                        _ResidentRestrictionAssignment = New RestrictionAssignment
                                    End If

                                    _ResidentRestrictionAssignment.RestrictionID = NoCommissaryRestriction.RestrictionID
                                    _ResidentRestrictionAssignment.EntityID = Entity.EntityID
                                    _ResidentRestrictionAssignment.DateAssigned = NoCommissaryRestrictionStartDate


                                    If NoCommissaryRestrictionEndDate.Date <> #1/1/1900# Then

                                        _ResidentRestrictionAssignment.IsAutoRemove = True
                                        _ResidentRestrictionAssignment.DateRemove = NoCommissaryRestrictionEndDate

                                    Else    'No end date

                                        _ResidentRestrictionAssignment.DateRemove = #1/1/2200#

                                    End If

                                    ' Existing assignments are updated in place; new ones are
                                    ' inserted.
                                    If NoCommissaryRestFound Then
                                        _ResidentRestrictionAssignment.DBUpdate()
                                    Else
                                        _ResidentRestrictionAssignment.DBNew()
                                    End If

                                Else
                                    If NoCommissaryRestrictionEndDate.Date <= Date.Today Then
                                        For Each _ResidentRestrictionAssignment In ResidentRestrictionList
                                            If _ResidentRestrictionAssignment.RestrictionID = NoCommissaryRestriction.RestrictionID Then
                                                _ResidentRestrictionAssignment.IsAutoRemove = True
                                                _ResidentRestrictionAssignment.DateRemove = NoCommissaryRestrictionEndDate
                                            End If
                                        Next

                                    End If
                                End If

                            End If      'If NoCommissaryRestriction IsNot Nothing Then

                        End If      'If NoCommissaryRestrictionStartDate <> #1/1/1900# AndAlso NoCommissaryRestrictionEndDate > Date.Today Then
                        '-----------------------------------------------------------------------------------------------------------------


                        '******* NO-VISITATION RESTRICTION
                        '--------------------------------------------------------------------------------

                        AssignRestriction(NoVisitationRestriction, DBToDate(OdbcReader(29)), DBToDate(OdbcReader(30)), ResidentRestrictionList, Entity.EntityID)

                        '-----------------------------------------------------------------------------------------------------------------


                        '******* NO-PHONING RESTRICTION
                        '--------------------------------------------------------------------------------

                        AssignRestriction(NoPhoneRestriction, DBToDate(OdbcReader(31)), DBToDate(OdbcReader(32)), ResidentRestrictionList, Entity.EntityID)

                        '-----------------------------------------------------------------------------------------------------------------

                        '******* PRIVILEGE LEVEL
                        '--------------------------------------------------------------------------------


                        Dim DiabeticStartDate As Date = DBToDate(OdbcReader(9))
                        Dim DiabeticEndDate As Date = DBToDate(OdbcReader(10))

                        ' DIABETIC_FROM (9) and DIABETIC_TO (10). The second test runs after this
                        ' one and wins: start 1 June, end 10 June, now 15 June gives Diabetic then
                        ' Standard; a future start with a zeroed end leaves the level unchanged.
                        If DiabeticStartDate <= Date.Now And DiabeticStartDate <> #1/1/1900# Then

                            Entity.PrivilegeLevel = libLockdown.FinancialEntity.PrivilegeLevels.Diabetic

                        End If

                        ' A zeroed start date always means Standard, whatever the end date holds.
                        If (DiabeticEndDate <= Date.Now And DiabeticEndDate <> #1/1/1900#) OrElse DiabeticStartDate = #1/1/1900# Then

                            Entity.PrivilegeLevel = libLockdown.FinancialEntity.PrivilegeLevels.Standard

                        End If

                        ' A second save is needed because the privilege level is set after the
                        ' resident was written above.
                        Entity.DBUpdate()

                        '-----------------------------------------------------------------------------------------------------------------

                        '******* RELEASE
                        '--------------------------------------------------------------------------------


                        Dim ReleaseDateTime As Date = DBToDate(OdbcReader(13))
                        ' Releases an active resident when the release date is set and falls no
                        ' later than one day from now. Example: at 10:00 Monday a release at 09:00
                        ' Tuesday is processed now, while one at 11:00 Tuesday is not processed
                        ' for this row.
                        If ReleaseDateTime <> #1/1/1900# AndAlso ReleaseDateTime <= Date.Now.AddDays(1) Then

                            If Entity.IsActive Then
                                Entity.ReleaseResidentOrig(3, String.Empty, String.Empty, Nothing, False)
                            End If

                        End If

                        '-----------------------------------------------------------------------------------------------------------------

                        SuccessfulRecords.Add(DBToString(OdbcReader(0)))  'Selvinix 'INMX_ID' for deleting from foreign database


                        '-- Write address info to contacts
                        Dim ContactList As New ContactList
                        Dim CL As Contact
                        ' The primary contact is reused when one exists, otherwise created, and
                        ' its name and home address are overwritten from the row every time.
                        ContactList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Entity.EntityID, Contact.ContactType.Primary)

                        If ContactList.Count > 0 Then
                            CL = ContactList(0)
                        Else
                            CL = ContactList.NewContact()
                        End If

                        CL.FirstName = Entity.FirstName
                        CL.MiddleName = Entity.MiddleName
                        CL.LastName = Entity.LastName
                        CL.EntityID = Entity.EntityID
                        ' STREET, CITY, STATE and ZIP are ordinals 23 to 26; ADDRESS at ordinal 11
                        ' is selected but not read.
                        CL.HomeStreet = DBToString(OdbcReader(23))
                        CL.HomeCity = DBToString(OdbcReader(24))
                        CL.HomeState = DBToString(OdbcReader(25))
                        CL.HomeZIP = DBToString(OdbcReader(26))

                        CL.Type = Contact.ContactType.Primary
                        ContactList.DBUpdate()

                        '------------------------------------------------------------------------
                    End If
                Loop
            Finally
                ' Closed here, whether the loop finished or threw, before the delete commands
                ' reuse the same connection.
                If OdbcReader IsNot Nothing AndAlso Not OdbcReader.IsClosed Then OdbcReader.Close()
            End Try


            '*** Delete records from foreign database
            LogToLog4Net("Import Complete.  Deleting records", EventLogType.Debug, New LogWrapper(Me.GetType))
            For Each selvinixRecordID As String In SuccessfulRecords
                Try
                    OdbcCmd = New Odbc.OdbcCommand
                    ' ODBC binds the value by its position at the question mark, so the "@INMX_ID"
                    ' name only labels it; one command is issued per queued ID.
                    OdbcCmd.CommandText = "DELETE FROM " & TableName & " WHERE INMX_ID = ?"
                    OdbcCmd.Parameters.AddWithValue("@INMX_ID", selvinixRecordID)
                    OdbcCmd.CommandType = CommandType.Text
                    OdbcCmd.Connection = OdbcConn
                    OdbcCmd.ExecuteScalar()
                Catch ex As Exception
                    EventLogEntry(Me.GetType, "Error Deleting records from foreign database: " & ex.ToString, EventLogType.Error)
                    ' Rethrowing stops the remaining deletes, so later queued rows stay in the
                    ' holding table and are read again by a later Import call.
                    Throw
                End Try

            Next

        Finally
            ' Runs in Finally, so this message is logged even when the import or a delete failed.
            LogToLog4Net("Records Deleted", EventLogType.Debug, New LogWrapper(Me.GetType))
            If OdbcConn IsNot Nothing AndAlso OdbcConn.State <> ConnectionState.Closed Then OdbcConn.Close()
            LogToLog4Net("Connection Closed", EventLogType.Debug, New LogWrapper(Me.GetType))
        End Try

    End Sub

    Private Sub AssignRestriction(Restriction As Restriction, DateFrom As Date, DateTo As Date, AllResidentRestrictions As RestrictionAssignmentList, ResidentEntityID As Integer)
        ' Skipped when the restriction definition was not found, the start date is the zeroed
        ' 1/1/1900 value, or the end date is not after DateToday.
        If Restriction Is Nothing Then Return
        If DateFrom = #1/1/1900# Then Return
        If DateTo <= DateToday Then Return

        Dim UpdateRestrictionAssignment As Boolean = False

        ' ra is reused as the loop variable; after a loop with no match it holds the last list
        ' entry, so it is replaced with a new object below. Example: start 1 May, end 31 May and
        ' no match insert an assignment from 1 May removed on 31 May.
        Dim ra As New RestrictionAssignment
        For Each ra In AllResidentRestrictions
            If ra.RestrictionID = Restriction.RestrictionID Then
                UpdateRestrictionAssignment = True
                Exit For
            End If
        Next

        If Not UpdateRestrictionAssignment Then
            ra = New RestrictionAssignment
        End If

        ra.RestrictionID = Restriction.RestrictionID
        ra.EntityID = ResidentEntityID
        ra.DateAssigned = DateFrom
        ' Every assignment made here removes itself on DateTo, and a matched one has its start
        ' date overwritten too.
        ra.IsAutoRemove = True
        ra.DateRemove = DateTo

        If UpdateRestrictionAssignment Then
            ra.DBUpdate()
        Else
            ra.DBNew()
        End If


    End Sub



    'Diabetic Flag: "Any date other than a zeroed date [01/01/1900] means diabetic, zeroed date is non-diabetic."
    'Release Date: If there is any release date entry, then we consider it fully released.  Selvinix says, "Any date other than a zeroed date [01/01/1900] means a live date"

    Public Structure Name
        Dim First As String
        Dim Middle As String
        Dim Last As String
        Dim Suffix As String
    End Structure

    'This is the only place that the suffixes are managed -- if it were factored out to an external XML file then 
    'they could be easily changed.
    Private _Suffixes As New ArrayList

    Private Structure RestrictionParams
        Dim ResidentID As String
        Dim StartDate As Date
        Dim EndDate As Date
    End Structure


    Public Structure Location
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String
        Dim Location4 As String
    End Structure

    ''' <summary>
    ''' Member order is the SELECT column order and the reader ordinal used throughout Import, from
    ''' INMX_ID at 0 to PHONE_REVOKED_TO at 32; each name must be a column in the configured table,
    ''' and inserting a member shifts every hard-coded index after it.
    ''' </summary>
    Private Enum SelvinixFormat
        INMX_ID
        PERSON
        BOOKING
        NAME
        SEX
        HOUSING
        PHOTO
        REVOKE_FROM
        REVOKE_TO
        DIABETIC_FROM
        DIABETIC_TO
        ADDRESS

        'Added for Selvinix
        BOOKINGDATETIME
        RELEASEDATETIME
        LOAD_DESCRIPTION
        LOAD_NOTES
        ENTRYDATE
        FIRST_NAME
        MIDDLE_NAME
        LAST_NAME
        BUILDING
        POD
        CELL
        STREET
        CITY
        STATE
        ZIP
        SSN
        DOB

        ''' <summary>
        ''' Ordinals 29 to 32 feed the visitation and phone restrictions through AssignRestriction.
        ''' </summary>
        VISITATION_REVOKED_FROM
        VISITATION_REVOKED_TO
        PHONE_REVOKED_FROM
        PHONE_REVOKED_TO

    End Enum

End Class
