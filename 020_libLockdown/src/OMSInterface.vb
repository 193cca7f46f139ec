' Keeps local resident accounts in step with an external OMS booking and accounting service, and
' sends local money movements back to it. SyncAccounts picks a full or partial pass from the
' configured intervals. Both passes run BeforeImport, fetch bookings, and for each one go through
' LoadResidentData, SynchronizeAccount, UpdateResident, UpdateBalances and ImportBalance,
' recording the EntityID in _ImportedResidents. A full pass then closes residents it did not see,
' a partial pass refreshes their balances, and both finish with AfterImport to close the cash
' drawer. On the outbound side, IfEnabled_StoreForProcessing and the refund branch of
' VerifyCommissaryOrders queue FinancialInterface rows, PostTransaction posts one queued entry,
' and the charge branch of VerifyCommissaryOrders bills commissary orders directly.
' _ActiveResidents and _ImportedResidents are shared per instance and reset by BeforeImport, so
' two sync passes must not run at once on the same object.
Imports System.Text
Imports libLockdown.OMSAccountingService
Imports libLockdown.OMSBookingService
Imports libLockdown.ServiceWrappers

Public Class OMSInterface
    ''' <summary>
    ''' Booking-side client; each call to it passes _jailLocation along with the resident
    ''' identifier.
    ''' </summary>
    Private _BookingWS As IOMSBookingService
    Private _AccountingWS As IOMSAccountingService
    ''' <summary>
    ''' Cache of residents, filled by BeforeImport or VerifyCommissaryOrders with the active
    ''' Resident group; LoadResidentData searches it before going to the database.
    ''' </summary>
    Private _ActiveResidents As New FinancialEntityList()
    ''' <summary>
    ''' Location code sent with every booking and accounting call so the service scopes results to
    ''' one facility.
    ''' </summary>
    Private _jailLocation As String

    ''' <summary>
    ''' Builds both service wrappers with their default endpoints and takes the location from the
    ''' saved user options.
    ''' </summary>
    Public Sub New()
        Me._BookingWS = GetOMSBookingWrapper()
        Me._AccountingWS = GetOMSAccountingWrapper()
        Me._jailLocation = GlobalSettings.UserOptions.OMSJailLocation
    End Sub

    ''' <summary>
    ''' Lets a caller supply explicit endpoints and location, for example to reach a service other
    ''' than the one in the user options.
    ''' </summary>
    Public Sub New(BookingEndpoint As String, AccountingEndpoint As String, jailLocation As String)
        Me._BookingWS = GetOMSBookingWrapper(BookingEndpoint)
        Me._AccountingWS = GetOMSAccountingWrapper(AccountingEndpoint)
        Me._jailLocation = jailLocation
    End Sub

    ''' <summary>
    ''' Stored in the user options as the full and partial sync intervals; None matches no branch in
    ''' SyncAccounts, so that kind of sync never fires.
    ''' </summary>
    Public Enum SyncInterval
        None
        Hourly
        Daily
        Weekly
    End Enum

    ''' <summary>
    ''' Must run at the start of every sync pass: it reloads the active-resident snapshot and
    ''' empties the per-pass lists, so residents from an earlier pass cannot suppress or trigger
    ''' closings in this one.
    ''' </summary>
    Protected Sub BeforeImport()
        _ActiveResidents = New FinancialEntityList()
        _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        _ImportedResidents.Clear()
        _AccountsToClose.Clear()
    End Sub

    ''' <summary>
    ''' Runs after the per-resident receipts are posted, so the uncounted import transactions they
    ''' create can be swept into one drawer close.
    ''' </summary>
    Protected Sub AfterImport()
        Dim objTransactions As New TransactionList
        objTransactions.DBFind(True, TransactionList.DBFindEnum.UncountedImportsByDrawer, GlobalSettings.CashDrawer.CashDrawerID)
        ' The close is skipped when no uncounted imports exist, so a pass with no balance changes
        ' does not produce an empty close; the label and all three dates use the current time.
        If objTransactions.Count > 0 Then
            GlobalSettings.CashDrawer.CloseDrawer(objTransactions, objTransactions.TotalCashDrawerAmount, "IMPORT " & DateNow(),
                                                  DateNow(), DateNow(), "")
        End If
    End Sub

    ''' <summary>
    ''' Zeroes and closes one resident; it does nothing for a resident that is already inactive, so
    ''' calling it twice is harmless.
    ''' </summary>
    Private Sub CloseResident(Resident As FinancialEntity)
        If Resident.IsActive Then
            ' Posting the negated balance brings the primary account to zero, e.g. a balance of
            ' 2500 gives a receipt of -2500 and a balance of -300 gives +300; a zero balance posts
            ' nothing.
            Dim nAmount As Long = Resident.GetPrimaryAccountBalance() * -1
            If nAmount <> 0 Then _
                Resident.CashReceipt(GlobalSettings.Database, Nothing, nAmount, "CLOSING ACCOUNT", Transaction.AddTypeEnum.Import,
                                     DateNow(), DateNow())
            EventLogEntry(Me.GetType(), _
                          "Closing Account for Resident: " & Resident.ResidentIDString & " - " & Resident.FirstName & " " & Resident.MiddleName & " " & Resident.LastName, EventLogType.Information)
            Resident.CloseEntity()
            ' The database write happens only when CloseEntity or the receipt actually changed a
            ' field.
            If (Resident.AnyFieldModified) Then
                Resident.DBUpdate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the full sync calls this; an exception stops the walk, leaving the remaining residents
    ''' open, and is logged rather than rethrown so AfterImport still runs.
    ''' </summary>
    Protected Sub CloseAccounts()
        Try
            For Each Resident As FinancialEntity In _ActiveResidents
                ' Any active resident whose EntityID was not recorded during the booking loop is
                ' closed. A booking whose SynchronizeAccount returned False is still recorded, so
                ' its active resident stays open.
                If Not _ImportedResidents.Contains(Resident.EntityID) Then
                    CloseResident(Resident)
                End If
            Next
        Catch ex As Exception
            EventLogEntry(Me.GetType(), ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sends one queued FinancialInterface entry to the accounting service and records the result
    ''' in AttemptDetail, which the caller receives by reference; the return value repeats
    ''' AttemptDetail.Success.
    ''' </summary>
    Public Function PostTransaction(Trans As Transaction, FinancialInterface As FinancialInterface, ByRef AttemptDetail As FinancialInterfaceDetail) As Boolean
        Dim transCode As String = String.Empty

        ' Only these three types map to a transaction code; any other type leaves transCode empty,
        ' and the post is still attempted with that empty code.
        Select Case FinancialInterface.Type
            Case FinancialInterface.FinancialInterfaceTypes.OMSATMDeposit
                transCode = GlobalSettings.UserOptions.OMSATMDepositCode()
            Case FinancialInterface.FinancialInterfaceTypes.OMSCommissaryRefund
                transCode = GlobalSettings.UserOptions.OMSCommissaryCreditCode()
            Case FinancialInterface.FinancialInterfaceTypes.OMSWebDeposit
                transCode = GlobalSettings.UserOptions.OMSWebDepositCode()
        End Select

        Try
            ' The resident may be on either side of the transaction; if the primary entity is not
            ' in the Resident group, the secondary entity is assumed to be the resident.
            Dim ResidentEntity As FinancialEntity = If(Trans.PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident, Trans.PrimaryEntity, Trans.SecondaryEntity)
            Dim response = Me._AccountingWS.postInmateTransactionByPCP(ResidentEntity.ResidentIDString, _jailLocation, Trans.GUIDReference, transCode, MoneyFormatShort(Trans.WriteAmount))
            AttemptDetail.Success = True
            ' Any code other than the string "0" counts as an error unless the description
            ' contains "duplicate" (a case-sensitive match). A repeat post of the same
            ' GUIDReference that the service rejects as a duplicate therefore keeps Success True,
            ' and the entry is treated as already delivered.
            If response.dsi_errorCode <> "0" Then
                If Not response.dsi_errorDesc.Contains("duplicate") Then
                    AttemptDetail.Success = False
                    AttemptDetail.Response = response.dsi_errorDesc
                End If
            End If
        Catch ex As Exception
            AttemptDetail.Success = False
            AttemptDetail.Response = ex.Message
        End Try

        Return AttemptDetail.Success
    End Function

    ''' <summary>
    ''' Meant to be called on a timer; it decides from the saved intervals and last-run times
    ''' whether a full pass, a partial pass or nothing is due, then runs at most one of the two.
    ''' </summary>
    Public Sub SyncAccounts()
        Dim FullSync As Boolean = False, PartialSync As Boolean = False

        Select Case GlobalSettings.UserOptions.OMSFullSyncInterval()
            Case SyncInterval.Hourly
                ' Hourly fires once at least 60 minutes have passed, e.g. a last run at 10:15
                ' becomes due at 11:15.
                FullSync = (DateNow().Subtract(GlobalSettings.UserOptions.OMSLastFullSync()).TotalMinutes >= 60)
            Case SyncInterval.Daily
                ' Daily compares only weekdays, so a last run on Monday 23:50 makes the sync due
                ' on Tuesday 00:00, and a second run on the same weekday is never due.
                FullSync = (DateNow().DayOfWeek <> GlobalSettings.UserOptions.OMSLastFullSync().DayOfWeek)
            Case SyncInterval.Weekly
                ' Weekly needs the same weekday and more than five whole days: with a last run
                ' Monday 09:00, the following Monday 08:00 is 6 days 23 hours (Days = 6) and
                ' fires, while any later time on the same Monday gives Days = 0 and does not.
                FullSync = (DateNow().DayOfWeek = GlobalSettings.UserOptions.OMSLastFullSync().DayOfWeek) AndAlso (DateNow().Subtract(GlobalSettings.UserOptions.OMSLastFullSync()).Days > 5)
        End Select

        Select Case GlobalSettings.UserOptions.OMSPartialSyncInterval()
            Case SyncInterval.Hourly
                PartialSync = (DateNow().Subtract(GlobalSettings.UserOptions.OMSLastPartialSync()).TotalMinutes >= 60)
            Case SyncInterval.Daily
                PartialSync = (DateNow().DayOfWeek <> GlobalSettings.UserOptions.OMSLastPartialSync().DayOfWeek)
            Case SyncInterval.Weekly
                PartialSync = (DateNow().DayOfWeek = GlobalSettings.UserOptions.OMSLastPartialSync().DayOfWeek) AndAlso (DateNow().Subtract(GlobalSettings.UserOptions.OMSLastPartialSync()).Days > 5)
        End Select

        ' A full pass already pulled every active booking, so the partial pass is cancelled and
        ' its timestamp moved to now, meaning the next partial pass only asks for bookings after
        ' this point.
        If FullSync Then
            SychronizeAllAccounts()
            PartialSync = False
            GlobalSettings.UserOptions.OMSLastPartialSync = DateNow()
        End If
        ' The partial pass asks for bookings changed since the last partial run; that method
        ' itself then moves the timestamp forward.
        If PartialSync Then SychronizeAllAccounts(GlobalSettings.UserOptions.OMSLastPartialSync)
    End Sub

    ''' <summary>
    ''' EntityIDs handled in the current pass, filled by both sync loops and checked by
    ''' CloseAccounts and the partial-sync balance loop to tell seen residents from unseen ones.
    ''' </summary>
    Dim _ImportedResidents As New ArrayList

    Dim _AccountsToClose As New ArrayList

    ''' <summary>
    ''' Full pass: every active booking for the location is synchronized, and any locally active
    ''' resident without a booking is then closed. Returns False when any single account failed or
    ''' the pass itself threw, but the loop continues past failed accounts.
    ''' </summary>
    Public Function SychronizeAllAccounts() As Boolean
        SychronizeAllAccounts = True
        Dim BookingResults As getActiveBookingsSimpleResponseReturn
        Dim BookingList As List(Of Booking)
        Try
            BeforeImport()
            GlobalSettings.Log.WriteEntry("OMS Starting Full Sync")
            LogToLog4Net("OMS Starting Full Sync", EventLogType.Debug, New LogWrapper(Me.GetType()))

            BookingResults = _BookingWS.getActiveBookings(_jailLocation)

            ' Any exception here or in the loop skips CloseAccounts and AfterImport, so no
            ' resident is closed on the strength of an incomplete booking list.
            BookingList = BookingResults.BookingResults.ToList.Select(Function(F) F.Booking).ToList
            GlobalSettings.Log.WriteEntry($"OMS Syncing {BookingList.Count} Accounts")
            LogToLog4Net(String.Format("OMS Syncing {0} Accounts", BookingList.Count),
             EventLogType.Debug, New LogWrapper(Me.GetType()))
            Dim Resident As FinancialEntity

            For Each Booking As Booking In BookingList
                ' Resident is passed by reference and always comes back non-null, either found
                ' locally or as a new unsaved entity.
                LoadResidentData(Booking.PCP, Resident)
                If Not SynchronizeAccount(Resident, Booking) Then
                    SychronizeAllAccounts = False
                End If
                ' Recorded even when SynchronizeAccount failed, so CloseAccounts never closes a
                ' resident whose booking the service still reports.
                _ImportedResidents.Add(Resident.EntityID)
            Next


            CloseAccounts()
            AfterImport()

        Catch ex As Exception
            GlobalSettings.Log.WriteEntry("OMS Sync ERROR: " & ex.ToString())
            LogToLog4Net("OMS Sync ERROR: " & ex.ToString(),
                         EventLogType.Debug, New LogWrapper(Me.GetType()))
            EventLogEntry(Me.GetType(), "OMS Sync Error: ", EventLogType.Error, ex)
            SychronizeAllAccounts = False
        End Try
        ' The last-full-sync time is written whether the pass succeeded or not, so a failed pass
        ' waits for the next interval rather than retrying on the next timer tick.
        GlobalSettings.UserOptions.OMSLastFullSync() = DateNow()
    End Function

    ''' <summary>
    ''' Partial pass: only bookings after SinceDate are synchronized, and no resident is closed.
    ''' Residents left out of the response only have their balances refreshed.
    ''' </summary>
    Public Function SychronizeAllAccounts(SinceDate As DateTime) As Boolean
        SychronizeAllAccounts = True
        Dim ResultsList As List(Of BookingResults)
        Dim BookingList As List(Of Booking)
        Dim BookingResults As getBookingsAfterDateResponseReturn
        Try
            BeforeImport()
            GlobalSettings.Log.WriteEntry("OMS Starting Partial Sync")
            LogToLog4Net("OMS Starting Partial Sync",
             EventLogType.Debug, New LogWrapper(Me.GetType()))
            BookingResults = _BookingWS.getBookingsAfterDate(SinceDate, True, _jailLocation)
            Dim Resident As FinancialEntity
            ' When the service returns no results, the whole resident loop is skipped, including
            ' the balance refresh, and only AfterImport runs.
            If (BookingResults.BookingResults IsNot Nothing) AndAlso (BookingResults.BookingResults.Count > 0) Then
                ResultsList = BookingResults.BookingResults.ToList
                BookingList = ResultsList.Select(Function(F) F.Booking).ToList
                For Each Booking As Booking In BookingList
                    LoadResidentData(Booking.PCP, Resident)
                    If Not SynchronizeAccount(Resident, Booking) Then SychronizeAllAccounts = False
                    _ImportedResidents.Add(Resident.EntityID)
                Next

                ' Balances can change without a booking change, so every locally active resident
                ' the response did not cover is still refreshed. Failures here are ignored and do
                ' not affect the return value.
                For Each ActiveResident As FinancialEntity In _ActiveResidents
                    If Not _ImportedResidents.Contains(ActiveResident.EntityID) Then UpdateBalances(ActiveResident)
                Next
            End If
            AfterImport()
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "OMS Partial Syc Errors: ", EventLogType.Error, ex)
            SychronizeAllAccounts = False
        End Try
        ' As with the full pass, the timestamp moves forward even after an error.
        GlobalSettings.UserOptions.OMSLastPartialSync = DateNow()
    End Function

    ''' <summary>
    ''' Brings one resident in line with the service: it copies booking data, opens or reopens the
    ''' entity as needed, saves it, then imports balances. A null Booking triggers a lookup by
    ''' ResidentIDString, and a null Resident returns True without doing anything.
    ''' </summary>
    Public Function SynchronizeAccount(Resident As FinancialEntity, Booking As Booking) As Boolean
        SynchronizeAccount = True

        ' This reads as (Resident Is Nothing) = False, which means the resident is present.
        If Resident Is Nothing = False Then

            Try
                Dim LookupResults As lookUpInmateByPCPResponseReturn
                ' A failed lookup marks the result False but does not stop the method: Booking
                ' stays Nothing, so only the open, save and balance steps run, and the balance
                ' import is skipped because the result is already False.
                If Booking Is Nothing Then
                    Try
                        LookupResults = Me._BookingWS.lookUpInmateByPCP(Resident.ResidentIDString, _jailLocation)
                    Catch ex As Exception
                        EventLogEntry(Me.GetType(), "OMS Error Looking Up Resident", EventLogType.Error, ex)
                        SynchronizeAccount = False
                    End Try

                    If LookupResults IsNot Nothing AndAlso LookupResults.BookingResults IsNot Nothing AndAlso LookupResults.BookingResults.Count > 0 Then
                        If LookupResults.BookingResults.Count > 1 Then
                            ' With several bookings, the one with the latest COMMIT_DATE is
                            ' chosen, but only if every booking has a date. If any date is empty,
                            ' or if one fails to parse as a date, the first booking returned is
                            ' used instead.
                            If Not LookupResults.BookingResults.Any(Function(F) String.IsNullOrEmpty(F.Booking.COMMIT_DATE)) Then
                                Try
                                    Booking = LookupResults.BookingResults.OrderByDescending(Function(F) CDate(F.Booking.COMMIT_DATE)).FirstOrDefault.Booking
                                Catch ex As Exception
                                    Booking = LookupResults.BookingResults(0).Booking
                                End Try
                            Else
                                Booking = LookupResults.BookingResults(0).Booking
                            End If
                        Else
                            Booking = LookupResults.BookingResults(0).Booking
                        End If
                    End If
                End If

                ' When no booking was found, UpdateResident is skipped and the result keeps its
                ' earlier value.
                If Booking Is Nothing = False Then SynchronizeAccount = UpdateResident(Resident, Booking)

                ' A resident that LoadResidentData just created is opened here whether or not a
                ' booking was found.
                If Resident.IsNew Then
                    GlobalSettings.Log.WriteEntry("Opening Resident: " + Resident.DisplayNameID)
                    LogToLog4Net("Opening Resident: " + Resident.DisplayNameID,
                     EventLogType.Debug, New LogWrapper(Me.GetType()))
                    Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, String.Empty, GlobalSettings.UserOptions.AdmitKitEnabled, DateNow(), DateNow(), String.Empty, 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                ElseIf Not Resident.IsActive AndAlso Booking IsNot Nothing Then
                    ' A closed resident is reopened only when the booking has no release date or a
                    ' release date still in the future; an unparsable release date throws and is
                    ' caught below.
                    If String.IsNullOrEmpty(Booking.RELEASE_DATE) OrElse CDate(Booking.RELEASE_DATE) > DateNow() Then
                        GlobalSettings.Log.WriteEntry("ReOpening Resident: " & Resident.DisplayNameID)
                        LogToLog4Net("ReOpening Resident: " & Resident.DisplayNameID,
                         EventLogType.Debug, New LogWrapper(Me.GetType()))
                        Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                    End If
                End If

                ' One save covers both the field copy and any open or reopen, and it is skipped
                ' when nothing changed.
                If (Resident.AnyFieldModified) Then
                    GlobalSettings.Log.WriteEntry("Updating Resident: " & Resident.DisplayNameID)
                    LogToLog4Net("Updating Resident: " & Resident.DisplayNameID,
                         EventLogType.Debug, New LogWrapper(Me.GetType()))
                    Resident.DBUpdate()
                End If
                ' Balances are imported only if every earlier step succeeded, so a failed field
                ' update never leads to a money transaction.
                If SynchronizeAccount Then SynchronizeAccount = UpdateBalances(Resident)
            Catch ex As Exception
                EventLogEntry(Me.GetType(), "OMS Problem Synchronizing Account", EventLogType.Error, ex)
                SynchronizeAccount = False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Replaces the resident's local balance with the one the service reports for its BookingID. A
    ''' thrown call is logged and leaves Results as Nothing, which makes the method return False.
    ''' </summary>
    Public Function UpdateBalances(Resident As FinancialEntity) As Boolean
        Dim Results As getAllAccountBalancesResponseReturn
        Try
            Results = _AccountingWS.getAllAccountBalances(Resident.BookingID)
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "OMS Error Updating balances for Resident", EventLogType.Error, ex)
        End Try
        ' Without this check, a failed call would reach ImportBalance and fail there instead of
        ' returning False.
        If Results Is Nothing Then Return False
        UpdateBalances = ImportBalance(Resident, Results.Balance)
    End Function

    ''' <summary>
    ''' Resolves a booking's identifier to a resident. It searches the cached list first, then runs
    ''' a database query by ResidentIDString and searches again, and finally falls back to a new
    ''' Resident-group entity that SynchronizeAccount will open.
    ''' </summary>
    Private Sub LoadResidentData(IdentityFieldValue As String, ByRef Resident As FinancialEntity)
        Resident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, IdentityFieldValue)
        If Resident Is Nothing Then
            ' This query is not limited to active residents, so a closed resident can be found
            ' here and later reopened by SynchronizeAccount rather than duplicated.
            _ActiveResidents.DBFind(False, FinancialEntityList.DBFindEnum.ResidentIDString, IdentityFieldValue)
            Resident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, IdentityFieldValue)
        End If

        If Resident Is Nothing Then
            Resident = New FinancialEntity
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        End If
    End Sub

    ''' <summary>
    ''' Copies booking fields onto the resident and closes it when the booking shows a past release.
    ''' It returns False only when an error escapes the two inner Try blocks.
    ''' </summary>
    Private Function UpdateResident(ByRef Resident As FinancialEntity, Booking As Booking) As Boolean

        UpdateResident = True
        Try
            Resident.ResidentIDString = Booking.PCP
            Resident.BookingID = Booking.SYSID

            Resident.FirstName = Booking.FIRST_NAME
            Resident.LastName = Booking.LAST_NAME
            ' Housing fields are optional; a null or empty part becomes an empty string, and every
            ' part is trimmed.
            If Booking.HousingAPI IsNot Nothing Then
                Resident.Location1 = If(String.IsNullOrEmpty(Booking.HousingAPI.SECTION), "", Booking.HousingAPI.SECTION).Trim()
                Resident.Location2 = If(String.IsNullOrEmpty(Booking.HousingAPI.BLOCK), "", Booking.HousingAPI.BLOCK).Trim()
                Resident.Location3 = If(String.IsNullOrEmpty(Booking.HousingAPI.CELL), "", Booking.HousingAPI.CELL).Trim()
                Resident.Location4 = If(String.IsNullOrEmpty(Booking.HousingAPI.BED), "", Booking.HousingAPI.BED).Trim()
            End If
            ' Errors in this group of optional fields are swallowed, so one bad value (for example
            ' an unreadable birth date) stops the remaining fields in the group but not the rest
            ' of the update.
            Try
                Resident.MiddleName = If(String.IsNullOrEmpty(Booking.MIDDLE_NAME), "", Booking.MIDDLE_NAME)
                Resident.SurName = If(String.IsNullOrEmpty(Booking.SUFFIX), "", Booking.SUFFIX)
                If String.IsNullOrEmpty(Booking.PIN) = False Then
                    ' Only the part after the last hyphen is used, and only if it is numeric:
                    ' "12-3456" sets 3456, "7890" sets 7890, and "12-AB" leaves the old value.
                    Dim PinParts = Booking.PIN.Split("-"c)
                    Dim FourDig = PinParts(PinParts.Count - 1)
                    If IsNumeric(FourDig) Then Resident.PhonePassword = CInt(FourDig)
                End If
                If (String.IsNullOrEmpty(Booking.BIRTH_DATE) = False) AndAlso (IsDate(Booking.BIRTH_DATE)) Then Resident.Birthday = CDate(Booking.BIRTH_DATE)
            Catch
            End Try
            ' Only the first character is kept, e.g. "Male" becomes "M".
            If String.IsNullOrEmpty(Booking.SEX) = False Then Resident.Gender = Booking.SEX.Substring(0, 1)
            Try
                Dim CommitDate As DateTime = CDate(Booking.COMMIT_DATE)
                ' The release date defaults to tomorrow, so a booking with no usable release date
                ' never triggers the close below.
                Dim ReleaseDate As DateTime = DateTime.Now.AddDays(1)
                If (String.IsNullOrEmpty(Booking.RELEASE_DATE) = False) AndAlso (IsDate(Booking.RELEASE_DATE)) Then ReleaseDate = CDate(Booking.RELEASE_DATE)
                ' A release already in the past that also falls after the commit date closes the
                ' account. For example, a release an hour ago on a booking committed last week
                ' closes it, while a release before the commit date (an earlier stay) does not. An
                ' unparsable COMMIT_DATE throws and is logged without closing.
                If (ReleaseDate < DateTime.Now) AndAlso (ReleaseDate > CommitDate) Then CloseResident(Resident)
            Catch ex As Exception
                GlobalSettings.Log.WriteEntry("OMS Problem Checking if the resident is active")
                LogToLog4Net("OMS Problem Checking if the resident is active",
                             EventLogType.Debug, New LogWrapper(Me.GetType()))
            End Try
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "OMS UpdateResident Error", EventLogType.Error, ex)
            GlobalSettings.Log.WriteEntry("UpdateResident Exception: " & ex.ToString())
            LogToLog4Net("UpdateResident Exception: " & ex.ToString(),
                         EventLogType.Debug, New LogWrapper(Me.GetType()))
            UpdateResident = False
        End Try
    End Function

    ''' <summary>
    ''' Sets the resident's primary account to the service's balance by posting the difference as an
    ''' Import receipt, so repeated imports of an unchanged balance post nothing.
    ''' </summary>
    Private Function ImportBalance(Resident As FinancialEntity, Balances As InmateAccountBalance()) As Boolean
        ImportBalance = True
        Try
            Dim NewBalance As Int64 = 0

            GlobalSettings.Log.WriteEntry("Importing balance for " & Resident.ResidentIDString)
            LogToLog4Net("Importing balance for " & Resident.ResidentIDString,
                         EventLogType.Debug, New LogWrapper(Me.GetType()))

            ' Only entries with AccountID 1001 count, and each is multiplied by 100 before
            ' summing: balances of 12.50 and 3.25 give 1575.
            For Each Balance In Balances.Where(Function(F) F.AccountID = 1001)
                NewBalance = NewBalance + Balance.Balance * 100
            Next
            ' With a local primary balance of 1000 and a service total of 1575, the change is 575;
            ' with a local balance of 2000 it is -425.
            Dim ChangeAmount As Int64 = NewBalance - Resident.GetPrimaryAccountBalance
            GlobalSettings.Log.WriteEntry("Setting Resident - " & Resident.Name & " Balance to " & NewBalance &
                                          " Residents PrimaryAccountBalance is " & Resident.GetPrimaryAccountBalance)
            LogToLog4Net("Setting Resident - " & Resident.Name & " Balance to " & NewBalance & " Residents PrimaryAccountBalance is " & Resident.GetPrimaryAccountBalance(),
                EventLogType.Debug, New LogWrapper(Me.GetType()))
            If (ChangeAmount <> 0) Then _
                Resident.CashReceipt(GlobalSettings.Database, Nothing, ChangeAmount, "Interface Import",
                                     Transaction.AddTypeEnum.Import, DateNow(), DateNow())
        Catch ex As Exception
            GlobalSettings.Log.WriteEntry(ex.ToString())
            LogToLog4Net(ex.ToString(),
             EventLogType.Debug, New LogWrapper(Me.GetType()))
            EventLogEntry(Me.GetType(), _
                             "OMS Import balance Error", EventLogType.Error, ex)
            ImportBalance = False

        End Try
    End Function

    ''' <summary>
    ''' Bills or refunds the residents on a commissary invoice through the accounting service.
    ''' Refund invoices are queued as FinancialInterface entries for later posting; charge invoices
    ''' are posted immediately, and the lines of any resident whose post fails are zeroed out.
    ''' </summary>
    Public Sub VerifyCommissaryOrders(Invoice As Invoice)
        _ActiveResidents = New FinancialEntityList
        _ActiveResidents.DBFind(True, _
                FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        Dim InvoiceOriginTrans As New TransactionList
        InvoiceOriginTrans.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, Invoice.InvoiceID)

        Dim BillTransactions As New TransactionList
        ' The bill transactions hang off the first origin transaction of the invoice, so an
        ' invoice with no origin transaction throws here.
        BillTransactions.DBFind(True, TransactionList.DBFindEnum.BillByParentTransactionID, InvoiceOriginTrans.Item(0).TransactionID)

        Dim CreditTrans As New TransactionList
        CreditTrans.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, BillTransactions.BuildCreditOrigTransIDList)

        Dim objInvoiceDetail As New InvoiceDetailList()
        objInvoiceDetail.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, Invoice.InvoiceID)

        Dim objInvoiceList As New InvoiceList()
        objInvoiceList.DBFind(InvoiceList.DBFindEnum.ByInvoiceIDList,
                               objInvoiceDetail.BuildIDList(InvoiceDetailList.BuildListTypeEnum.CreditInvoiceID))

        ' Refunds are not posted here. Each resident bill becomes an OMSCommissaryRefund entry,
        ' which PostTransaction maps to the commissary credit code.
        If Invoice.IsCredit Then
            For Each ResidentBillTrans As Transaction In BillTransactions
                Dim OrigTrans As New Transaction
                OrigTrans = CreditTrans.Find(ResidentBillTrans.CreditOrigTransID)

                Dim OrigInvoice As New Invoice
                OrigInvoice = objInvoiceList.Find(OrigTrans.InvoiceID)

                Dim FI As New FinancialInterface
                FI.TransactionID = ResidentBillTrans.TransactionID
                FI.Type = FinancialInterface.FinancialInterfaceTypes.OMSCommissaryRefund
                FI.DBNew()
            Next
        Else
            Dim FailureAmount As Integer = 0
            For Each ResidentBillTrans As Transaction In BillTransactions
                Try
                    Dim ResidentEntity = _ActiveResidents.Find(ResidentBillTrans.PrimaryEntityID)
                    ' The bill amount is negated before posting, so a local charge stored as a
                    ' negative amount is sent as a positive charge; ResidentEntity must be among
                    ' the active residents loaded above, or the null reference is handled by the
                    ' Catch below.
                    Dim response = Me._AccountingWS.postInmateTransactionByPCP(ResidentEntity.ResidentIDString, _jailLocation, ResidentBillTrans.GUIDReference, GlobalSettings.UserOptions.OMSCommissaryCode, MoneyFormatShort(ResidentBillTrans.WriteAmount * -1))
                    ' A service error code is treated the same way as an exception: that
                    ' resident's order lines are removed from the invoice.
                    If response.dsi_errorCode <> "0" Then
                        GlobalSettings.Log.WriteEntry("OMS Error Billing Resident " & response.dsi_errorDesc)
                        LogToLog4Net("OMS Error Billing Resident " & response.dsi_errorDesc,
                             EventLogType.Debug, New LogWrapper(Me.GetType()))
                        Dim ObjInventory As New InventoryDetail
                        ' The filter narrows the invoice detail list to this resident's lines.
                        ' Each line's taxes and totals are subtracted from the passed Invoice
                        ' object before the line is zeroed and saved, so the invoice totals stay
                        ' equal to the sum of the remaining lines.
                        objInvoiceDetail.ActivateFilter("OrderEntityID = " & ResidentBillTrans.PrimaryEntityID)
                        For Each oInvoiceDetail As InvoiceDetail In objInvoiceDetail
                            Invoice.TaxAmount -= oInvoiceDetail.TaxAmount
                            Invoice.TaxAmount2 -= oInvoiceDetail.TaxAmount2
                            Invoice.TaxAmount3 -= oInvoiceDetail.TaxAmount3
                            Invoice.TaxAmount4 -= oInvoiceDetail.TaxAmount4
                            Invoice.TotalAmount -= oInvoiceDetail.TotalAmount
                            Invoice.SubTotalAmount -= oInvoiceDetail.SubTotalAmount
                            oInvoiceDetail.ZeroOutDetail()
                            oInvoiceDetail.DBUpdate()
                        Next
                        ' The filter must be cleared before the next resident, otherwise that
                        ' resident's filter would be applied on top of this one.
                        objInvoiceDetail.DeactivateFilter()
                    End If
                Catch ex As Exception
                    EventLogEntry(Me.GetType(), "OMS Error Billing Resident: ", EventLogType.Error, ex)
                    Dim ObjInventory As New InventoryDetail
                    ' Same removal as the error-code branch above, used when the post or the
                    ' resident lookup throws.
                    objInvoiceDetail.ActivateFilter("OrderEntityID = " & ResidentBillTrans.PrimaryEntityID)
                    For Each oInvoiceDetail As InvoiceDetail In objInvoiceDetail
                        Invoice.TaxAmount -= oInvoiceDetail.TaxAmount
                        Invoice.TaxAmount2 -= oInvoiceDetail.TaxAmount2
                        Invoice.TaxAmount3 -= oInvoiceDetail.TaxAmount3
                        Invoice.TaxAmount4 -= oInvoiceDetail.TaxAmount4
                        Invoice.TotalAmount -= oInvoiceDetail.TotalAmount
                        Invoice.SubTotalAmount -= oInvoiceDetail.SubTotalAmount
                        oInvoiceDetail.ZeroOutDetail()
                        oInvoiceDetail.DBUpdate()
                    Next
                    objInvoiceDetail.DeactivateFilter()
                End Try
            Next

        End If

    End Sub

    ''' <summary>
    ''' Builds a JSON string from the OMS for the Pod Kiosk
    ''' </summary>
    Public Function GetKioskTransactions(Resident As FinancialEntity) As String
        Dim Lookup = _BookingWS.lookUpInmateByPCP(Resident.ResidentIDString, _jailLocation)
        Dim Booking = Lookup?.BookingResults?.FirstOrDefault()?.Booking

        Dim Response = _AccountingWS.getAccountHistoryByPCP(Resident.ResidentIDString, _jailLocation)

        Dim Transactions As New List(Of PodKioskTransaction)

        ' The Booking lookup above does not feed the output; only the account history is turned
        ' into entries, and a null InmateTransactionResults throws here.
        Dim List = Response.InmateTransactionResults.ToList.Select(Function(F) F.InmateTransaction).ToList()
        Dim Results As New List(Of PodKioskTransaction)

        Dim JSON As String
        For Each Transaction In List
            ' JSON starts as Nothing, and VB string comparison treats Nothing as equal to
            ' String.Empty, so the first entry opens the array and later entries add a comma.
            If JSON = String.Empty Then
                JSON = "["
            Else
                JSON += ","
            End If

            Dim PodTrans As New PodKioskTransaction()
            PodTrans.TransactionID = Transaction.RNUM
            PodTrans.CommentOrig = Transaction.MEMO
            ' TAMT is scaled by 100 and rounded with CInt, e.g. 12.345 becomes 1234 and 12.355
            ' becomes 1236.
            PodTrans.WriteAmount = CInt(Transaction.TAMT * 100)
            PodTrans.ClrAmount = PodTrans.WriteAmount
            PodTrans.DisplayAmount = MoneyFormat(PodTrans.WriteAmount)
            PodTrans.DatePosted = Transaction.TDATE
            PodTrans.PrimaryEntityName = Resident.DisplayName
            PodTrans.Type = "External Transaction"

            Results.Add(PodTrans)

            JSON += PodTrans.ToJsonString
        Next
        ' With no history entries, the result is "[]".
        If JSON = String.Empty Then JSON = "["
        JSON += "]"
        Return JSON
    End Function

    ''' <summary>
    ''' Flat shape of one history entry for the Pod Kiosk; ToJsonString writes every property in a
    ''' fixed order.
    ''' </summary>
    Public Class PodKioskTransaction
        Public Property TransactionID As String
        Public Property CommentOrig As String
        Public Property WriteAmount As Integer
        Public Property ClrAmount As Integer
        Public Property DisplayAmount As String
        Public Property DatePosted As String
        Public Property PrimaryEntityName As String
        Public Property SecEntityName As String
        Public Property Type As String

        ''' <summary>
        ''' Builds the entry by hand rather than with a serializer. Property names are written
        ''' without quotes, and only CommentOrig is escaped; the other string values are inserted as
        ''' they are.
        ''' </summary>
        Public Function ToJsonString() As String
            Dim jsonBuilder As New StringBuilder()
            jsonBuilder.Append("{")

            jsonBuilder.Append("TransactionID:")
            jsonBuilder.Append("""")
            jsonBuilder.Append(TransactionID)
            jsonBuilder.Append("""")
            jsonBuilder.Append(",")

            jsonBuilder.Append("CommentOrig:")
            jsonBuilder.Append("""")
            ' The backslash is escaped first so the escapes added afterwards are not doubled. CRLF
            ' is replaced before a lone LF, so "a" CRLF "b" becomes a\nb rather than two escapes,
            ' and a lone CR becomes \r.
            jsonBuilder.Append(If(CommentOrig, String.Empty).Replace("\", "\\").Replace(vbCrLf, "\n").Replace(vbLf, "\n").Replace(vbCr, "\r").Replace(vbTab, "\t").Replace("""", "\""").Replace("/", "\/"))
            jsonBuilder.Append("""")
            jsonBuilder.Append(",")
            ' Numeric values are written unquoted.
            jsonBuilder.Append("WriteAmount:")
            jsonBuilder.Append(WriteAmount)
            jsonBuilder.Append(",")

            jsonBuilder.Append("ClrAmount:")
            jsonBuilder.Append(ClrAmount)
            jsonBuilder.Append(",")

            jsonBuilder.Append("DisplayAmount:")
            jsonBuilder.Append("""")
            jsonBuilder.Append(DisplayAmount)
            jsonBuilder.Append("""")
            jsonBuilder.Append(",")

            jsonBuilder.Append("DatePosted:")
            jsonBuilder.Append("""")
            jsonBuilder.Append(DatePosted)
            jsonBuilder.Append("""")
            jsonBuilder.Append(",")

            jsonBuilder.Append("PrimaryEntityName:")
            jsonBuilder.Append("""")
            jsonBuilder.Append(PrimaryEntityName)
            jsonBuilder.Append("""")
            jsonBuilder.Append(",")

            jsonBuilder.Append("SecEntityName:")
            jsonBuilder.Append("""")
            jsonBuilder.Append(SecEntityName)
            jsonBuilder.Append("""")
            jsonBuilder.Append(",")

            jsonBuilder.Append("Type:")
            jsonBuilder.Append("""")
            jsonBuilder.Append(Type)
            jsonBuilder.Append("""")

            jsonBuilder.Append("}")

            Return jsonBuilder.ToString()
        End Function
    End Class

    ''' <summary>
    ''' Outbound posting needs both the interface switch and a non-empty accounting endpoint.
    ''' </summary>
    Private Shared Function ExportEnabled() As Boolean
        ExportEnabled = False
        If GlobalSettings.UserOptions.OMSInterfaceEnabled AndAlso GlobalSettings.UserOptions.OMSAccountingEndpoint <> "" Then ExportEnabled = True
    End Function

    ''' <summary>
    ''' Queues a transaction for later posting to the service, as an incomplete FinancialInterface
    ''' row tied to the resident and the current facility. It does nothing when export is disabled.
    ''' </summary>
    Public Shared Sub IfEnabled_StoreForProcessing(TransactionID As Integer, Resident As FinancialEntity,
                                            type As FinancialInterface.FinancialInterfaceTypes)
        If ExportEnabled() Then
            Dim objTransList As New TransactionList()
            objTransList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
            If objTransList.Count > 0 Then
                Dim objTrans = objTransList.Item(0)
                Dim objFinInt As New FinancialInterface()
                objFinInt.TransactionID = objTrans.TransactionID
                ' Guid.Parse throws a FormatException when GUIDReference is not a valid GUID, so
                ' no row is saved for such a transaction.
                objFinInt.Guid = Guid.Parse(objTrans.GUIDReference)
                objFinInt.Type = type
                objFinInt.DateCreated = DateNow()
                objFinInt.IsComplete = False
                objFinInt.EntityID = Resident.EntityID
                objFinInt.FacilityID = GlobalSettings.CurrentFacility.FacilityID
                objFinInt.DBNew()
            Else
                ' A missing transaction is reported to the caller rather than silently skipped,
                ' but only when export is enabled.
                Throw New Exception(String.Format("Transaction with TransactionID {0} was not found.", TransactionID))
            End If
        End If
    End Sub
End Class
