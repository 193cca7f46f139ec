' Synchronises resident records with a semicolon-delimited feed, then marks as released any
' preloaded active resident the feed did not mention. BeforeImport loads the active residents and
' their contacts, and the per-line lookups read those lists, so it must run before any line is
' processed. Each line is parsed into a ReaderLine and compared with the stored resident and
' primary contact. Only lines that differ are written, by finding, updating or opening the
' resident and then saving its primary contact. Every ID that is handled, whether matched, written
' or failed, goes into _FoundResidentArray, and AfterImport's release pass treats residents not in
' that list as gone.
Imports System.Data.SqlClient
Imports libLockdown.clTasks
Imports libLockdown.Globals
Imports clDatabase
Imports clDatabase.SiteConnection
Imports libLockdown.libLockdownEnums


Public Class BratevioDirectResidentImport

    Inherits TFFileFromString

    ''' <summary>
    ''' Column positions in a split line, numbered upward from 0, so BookinDate is index 12 and
    ''' AdmitFee is index 13. ParseImportLine reads indices 0 through 11 unconditionally, while the
    ''' last two columns are optional.
    ''' </summary>
    Private Enum BratevioFormat
        PermNum = 0
        BookingID
        FirstName
        MiddleName
        LastName
        Suffix
        Gender
        Birthday
        Location1
        Location2
        Location3
        Location4
        BookinDate
        AdmitFee
    End Enum

    ''' <summary>
    ''' Snapshot taken in BeforeImport. Lookups use it, and the release pass walks it, so residents
    ''' opened during the run are not part of it.
    ''' </summary>
    Private _LockdownResidents As FinancialEntityList
    Private _LockdownContacts As ContactList
    Private _tmpResidents As New FinancialEntityList
    Private _tmpContacts As New ContactList
    ''' <summary>
    ''' PermNum strings of every line handled this run. An ID can appear more than once. Contains
    ''' matches exact, case-sensitive strings.
    ''' </summary>
    Private _FoundResidentArray As New ArrayList

    ''' <summary>
    ''' Counters reported by AfterImport. The release pass also adds to _RecordsUpdated.
    ''' </summary>
    Private _RecordsUpdated As Integer
    Private _RecordsOpened As Integer
    Private _RecordsClosed As Integer
    ''' <summary>
    ''' Dates left unset hold Nothing, which is DateTime.MinValue, and later code reads that as "no
    ''' date supplied".
    ''' </summary>
    Private Structure ReaderLine
        Public PermNum As String
        Public BookingID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public Gender As String
        Public Birthday As DateTime
        Public Location As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public BookinDate As Date

        Public AdmitFee As Boolean
    End Structure

    Private Sub LoadLockdownResidents()
        _LockdownResidents = New FinancialEntityList
        _LockdownResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        _LockdownContacts = New ContactList
        _LockdownContacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0)
    End Sub

    ''' <summary>
    ''' Returns True only when the resident is in the preloaded list, every feed field matches
    ''' ignoring case, and its preloaded contact is a matching primary contact. In that case the ID
    ''' is recorded and no write occurs. String.Compare treats Nothing as lower than an empty
    ''' string, so a stored Nothing against a blank feed field counts as a difference.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ReaderLine) As Boolean

        Dim LockdownResident As FinancialEntity

        ResidentsAreEqual = False
        LockdownResident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.PermNum)

        'Is the resident in lockdown?
        If LockdownResident Is Nothing Then
            Return False
        End If

        'Does the resident information match?
        If String.Compare(LockdownResident.ResidentIDString, LineData.PermNum, True) <> 0 OrElse
                            String.Compare(LockdownResident.BookingID, LineData.BookingID, True) <> 0 OrElse
                                String.Compare(LockdownResident.LastName, LineData.LastName, True) <> 0 OrElse
                                    String.Compare(LockdownResident.SurName, LineData.Suffix, True) <> 0 OrElse
                                        String.Compare(LockdownResident.FirstName, LineData.FirstName, True) <> 0 OrElse
                                            String.Compare(LockdownResident.MiddleName, LineData.MiddleName, True) <> 0 OrElse
                                                String.Compare(LockdownResident.Gender, LineData.Gender, True) <> 0 OrElse
                                                    String.Compare(LockdownResident.Location1, LineData.Location1, True) <> 0 OrElse
                                                        String.Compare(LockdownResident.Location2, LineData.Location2, True) <> 0 OrElse
                                                            String.Compare(LockdownResident.Location3, LineData.Location3, True) <> 0 OrElse
                                                                String.Compare(LockdownResident.Location4, LineData.Location4, True) <> 0 OrElse
                                                                    LockdownResident.Birthday <> LineData.Birthday Then
            Return False
        End If

        ' A blank or unparseable book-in date is not a difference, consistent with ImportResident
        ' keeping the stored date in that case.
        If LockdownResident.BookInDate <> LineData.BookinDate AndAlso LineData.BookinDate <> Nothing Then
            Return False
        End If

        'Does the contact information match?
        Dim LockdownContact As Contact
        LockdownContact = _LockdownContacts.Find(ContactList.FindEnum.ByEntityID, LockdownResident.EntityID)
        ' With no preloaded contact for the entity, the line is imported so ImportResident can
        ' create one.
        If LockdownContact Is Nothing Then Return False

        ' The contact is compared with the resident's trimmed names because ImportResident copies
        ' trimmed names into the contact. A non-primary contact found here forces an import, which
        ' then loads the primary contact from the database.
        If String.Compare(LockdownContact.FirstName, LockdownResident.FirstName.Trim, True) <> 0 OrElse
                            String.Compare(LockdownContact.MiddleName, LockdownResident.MiddleName.Trim, True) <> 0 OrElse
                                String.Compare(LockdownContact.LastName, LockdownResident.LastName.Trim, True) <> 0 OrElse
                                    String.Compare(LockdownContact.SurName, LockdownResident.SurName.Trim, True) <> 0 OrElse
                                    LockdownContact.EntityID <> LockdownResident.EntityID OrElse
                                        LockdownContact.Type <> Contact.ContactType.Primary Then
            Return False
        End If

        _FoundResidentArray.Add(LineData.PermNum)
        Return True

    End Function

    ''' <summary>
    ''' Finds the resident by trying the preloaded list, then a database search by ID, then one by
    ''' booking ID. If all fail, it creates a new entity. It then writes the feed values and saves
    ''' the primary contact. Every path through it records the ID, including failures.
    ''' </summary>
    Private Sub ImportResident(ByVal LineData As ReaderLine)
        Try


            Dim tmpRes As FinancialEntity
            Dim IsNew As Boolean = False

            ' A blank ID is rejected here. The outer handler logs the error and still records the
            ' blank ID.
            If LineData.PermNum.Trim.Length < 1 Then Throw New Exception("ID must be specified.")

            tmpRes = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.PermNum.Trim)

            If tmpRes Is Nothing Then
                ' The database search can return residents outside the preloaded active list.
                ' Inactive ones are reopened further down.
                _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.PermNum.Trim)
                If _tmpResidents.Count > 0 Then
                    tmpRes = _tmpResidents.Item(0)
                Else
                    If LineData.BookingID.Trim.Length > 0 Then
                        _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.BookingID.Trim)
                        If _tmpResidents.Count > 0 Then tmpRes = _tmpResidents.Item(0)
                    End If
                End If
            End If

            If tmpRes Is Nothing Then
                LogToLog4Net("Can't find resident:" & LineData.PermNum.Trim, EventLogType.Debug, New LogWrapper(Me.GetType))
            Else
                LogToLog4Net("Updating Resident:" & LineData.PermNum.Trim & ":ResidentIDString" & tmpRes.ResidentIDString & ":EntityID:" & tmpRes.EntityID, EventLogType.Debug, New LogWrapper(Me.GetType))
            End If


            If tmpRes Is Nothing Then tmpRes = _LockdownResidents.NewEntity

            tmpRes.ResidentIDString = LineData.PermNum
            tmpRes.BookingID = LineData.BookingID
            tmpRes.FirstName = LineData.FirstName
            tmpRes.MiddleName = LineData.MiddleName
            tmpRes.LastName = LineData.LastName
            tmpRes.SurName = LineData.Suffix
            tmpRes.Birthday = LineData.Birthday
            tmpRes.Location1 = LineData.Location1
            tmpRes.Location2 = LineData.Location2
            tmpRes.Location3 = LineData.Location3
            tmpRes.Location4 = LineData.Location4
            tmpRes.Gender = LineData.Gender

            tmpRes.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

            ' A missing book-in date leaves the stored one untouched instead of overwriting it
            ' with DateTime.MinValue.
            If LineData.BookinDate <> Nothing Then tmpRes.BookInDate = LineData.BookinDate

            If tmpRes.IsNew Then
                LogToLog4Net("Before OpenEntity:" & LineData.PermNum.Trim & ":ResidentIDString" & tmpRes.ResidentIDString & ":EntityID:" & tmpRes.EntityID, EventLogType.Debug, New LogWrapper(Me.GetType))
                ' An admit kit is charged only when both the site setting and the line's AdmitFee
                ' flag are true.
                tmpRes.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled AndAlso LineData.AdmitFee, Now, Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                IsNew = True
                _RecordsOpened += 1

            Else
                ' An update failure is logged and the ID recorded, but execution continues, so the
                ' contact is still saved.
                Try
                    tmpRes.DBUpdate()
                    ' Reopens only if closed more than two hours ago. For example, closed at 09:00
                    ' and imported at 10:30 stays closed, while imported at 11:30 it is reopened.
                    If Not tmpRes.IsActive AndAlso tmpRes.DateClosed < Now.AddHours(-2) Then
                        tmpRes.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled AndAlso LineData.AdmitFee, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                    End If
                    _RecordsUpdated += 1
                Catch ex As Exception
                    EventLogEntry(Me.GetType, "Bratevio Direct Interface encountered a problem. Could not update resident: " & LineData.PermNum & vbNewLine & ex.ToString, EventLogType.Error)
                    _FoundResidentArray.Add(LineData.PermNum)
                End Try

            End If

            Dim tmpContact As Contact
            tmpContact = _LockdownContacts.Find(ContactList.FindEnum.ByEntityID, tmpRes.EntityID)

            ' For existing residents, the primary contact loaded from the database takes
            ' precedence over the preloaded one, which may be of another type.
            If Not IsNew Then
                _tmpContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, tmpRes.EntityID, Contact.ContactType.Primary)
                If _tmpContacts.Count > 0 Then tmpContact = _tmpContacts.Item(0)
            End If

            If tmpContact Is Nothing Then tmpContact = _LockdownContacts.NewContact

            tmpContact.FirstName = tmpRes.FirstName.Trim
            tmpContact.MiddleName = tmpRes.MiddleName.Trim
            tmpContact.LastName = tmpRes.LastName.Trim
            tmpContact.SurName = tmpRes.SurName.Trim
            tmpContact.EntityID = tmpRes.EntityID
            tmpContact.Type = Contact.ContactType.Primary

            If tmpContact.IsNew Then
                tmpContact.DBNew()
            Else
                tmpContact.DBUpdate()
            End If

            ' Recording the ID here keeps the resident out of the release pass. An exception
            ' before this line records the ID in the handler below.
            _FoundResidentArray.Add(LineData.PermNum)
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Bratevio Direct Error: " & ex.ToString, EventLogType.Error)
            _FoundResidentArray.Add(LineData.PermNum)
        End Try

    End Sub

    ''' <summary>
    ''' Splits on every semicolon with no quoting, so a semicolon inside a value shifts all later
    ''' columns. A line with fewer than 12 fields raises an index error that is not caught here.
    ''' </summary>
    Private Function ParseImportLine(ByVal Line As String) As ReaderLine

        Dim tmpLine As New ReaderLine

        Dim Tokens() As String = Line.Split(";"c)
        tmpLine.PermNum = DBToString(Tokens(BratevioFormat.PermNum)).Trim
        tmpLine.BookingID = DBToString(Tokens(BratevioFormat.BookingID)).Trim
        tmpLine.FirstName = DBToString(Tokens(BratevioFormat.FirstName)).Trim
        tmpLine.MiddleName = DBToString(Tokens(BratevioFormat.MiddleName)).Trim
        tmpLine.LastName = DBToString(Tokens(BratevioFormat.LastName)).Trim
        tmpLine.Suffix = DBToString(Tokens(BratevioFormat.Suffix)).Trim
        tmpLine.Location1 = DBToString(Tokens(BratevioFormat.Location1)).Trim
        tmpLine.Location2 = DBToString(Tokens(BratevioFormat.Location2)).Trim
        tmpLine.Location3 = DBToString(Tokens(BratevioFormat.Location3)).Trim
        tmpLine.Location4 = DBToString(Tokens(BratevioFormat.Location4)).Trim
        tmpLine.Gender = DBToString(Tokens(BratevioFormat.Gender)).Trim
        ' IsDate and CDate use the current culture, and an unparseable birthday becomes
        ' DateTime.MinValue.
        If IsDate(Tokens(BratevioFormat.Birthday)) Then
            tmpLine.Birthday = CDate(Tokens(BratevioFormat.Birthday))
        Else
            tmpLine.Birthday = Nothing
        End If

        ' Normalises gender to one uppercase letter, and anything other than F becomes M. For
        ' example, "female" gives "F", while "x" or a blank gives "M".
        If tmpLine.Gender.Length >= 1 Then _
                                    tmpLine.Gender = tmpLine.Gender.Substring(0, 1).ToUpper

        If tmpLine.Gender.Length < 1 OrElse String.Compare(tmpLine.Gender, "F") <> 0 Then tmpLine.Gender = "M"

        ' Index 12 exists only when the line has at least 13 fields.
        If Tokens.Length > BratevioFormat.BookinDate Then
            If IsDate(Tokens(BratevioFormat.BookinDate)) Then
                tmpLine.BookinDate = CDate(Tokens(BratevioFormat.BookinDate))
            Else
                tmpLine.BookinDate = Nothing
            End If
        Else
            tmpLine.BookinDate = Nothing
        End If

        ' CBool accepts "True"/"False" and numeric strings, so "1" gives True and "0" gives False.
        ' Text such as "yes" throws and yields False. A missing column leaves the default of
        ' False.
        If Tokens.Length > BratevioFormat.AdmitFee Then
            Try
                tmpLine.AdmitFee = CBool(DBToString(Tokens(BratevioFormat.AdmitFee)))
            Catch ex As Exception
                tmpLine.AdmitFee = False
            End Try
        End If

        Return tmpLine

    End Function

    ''' <summary>
    ''' Releases preloaded residents whose ID was not recorded during the run. When two or fewer
    ''' entries were recorded, such as for an empty or unreadable feed, nobody is released.
    ''' </summary>
    Public Sub InmatesReleased()
        If _FoundResidentArray.Count <= 2 Then Exit Sub

        For Each Resident As FinancialEntity In _LockdownResidents

            Try
                If Not _FoundResidentArray.Contains(Resident.ResidentIDString) Then

                    ' Residents with a non-zero primary balance are skipped unless both closing
                    ' options are enabled.
                    If Resident.GetPrimaryAccountBalance = 0 OrElse (GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts AndAlso GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds) Then

                        ' Marking, clearing locations and cancelling active bonds happen once. A
                        ' resident already marked RELEASED skips this block but can still be
                        ' closed below.
                        If Resident.Location2.Trim <> "RELEASED" Then
                            Resident.Location2 = "RELEASED"
                            Resident.Location3 = ""
                            Resident.Location4 = ""
                            Resident.DBUpdate()
                            _RecordsUpdated += 1

                            Dim XTransactions As New TransactionList
                            XTransactions.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, Resident.EntityID)
                            XTransactions.LoadDetailList()

                            For Each XTransaction As Transaction In XTransactions
                                Transaction.CancelBond(XTransaction, XTransaction.Detail, TransactionDetail.BondStatuses.Cancelled, DateNow, DateNow)
                            Next

                        End If

                        ' Accounts are closed only when the closing option is on, and each close
                        ' counts toward _RecordsClosed.
                        If GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts Then
                            Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.BratevioDirect, "", "", 0, 0, False, Nothing, Nothing, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", GlobalSettings.UserOptions.AutoPaymentRefundEnabled)

                            _RecordsClosed += 1
                        End If
                    End If
                End If
            Catch ex As Exception
                ' A failure for one resident is logged, and the loop moves on to the next.
                EventLogEntry(Me.GetType, "Bratevio Direct Interface encountered a problem. Could not release resident: " & Resident.ResidentIDString & vbNewLine & ex.ToString, EventLogType.Error)
            End Try

        Next

    End Sub

    ''' <summary>
    ''' A line is written only when ResidentsAreEqual finds a difference. Parse errors propagate to
    ''' the caller.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim FormattedLine As ReaderLine = ParseImportLine(Line)

        If Not ResidentsAreEqual(FormattedLine) Then ImportResident(FormattedLine)

    End Function

    ''' <summary>
    ''' The release pass must follow all lines because it depends on the complete set of recorded
    ''' IDs. The summary is logged only when something changed.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        InmatesReleased()
        If _RecordsUpdated > 0 OrElse _RecordsClosed > 0 OrElse _RecordsOpened > 0 Then EventLogEntry(Me.GetType, "Bratevio Direct Resident Interface updated " & CStr(_RecordsUpdated) & ", Opened " & _RecordsOpened & ", and  Closed " & _RecordsClosed & ".", EventLogType.Information)
    End Function

    Protected Overrides Function BeforeImport() As String
        LoadLockdownResidents()
    End Function

End Class
