''' <summary>
''' Imports a semicolon-delimited resident roster, one line at a time, and keeps resident accounts
''' in step with it. BeforeImport preloads the active residents, their booking-fee transactions and
''' restriction assignments, and fills the fee-description table. Then ProcessImportLine runs once
''' per line: it parses the line, skips saving when nothing changed, and updates each account's
''' details, agency, privilege level and open or closed state. It may also charge a booking fee and
''' adds or removes the medical-fund restriction. Every resident ID seen is recorded in a shared
''' list, and AfterImport closes active residents missing from that list before raising
''' ImportComplete.
''' </summary>
Public Class GardeNixGenericLANDAVEL
    Inherits TFFileFromString

    ''' <summary>
    ''' Captured when the instance is built, so the elapsed seconds logged in AfterImport cover the
    ''' whole lifetime of the import object.
    ''' </summary>
    Private StartTime As DateTime = Date.Now
    ''' <summary>
    ''' Active residents loaded in BeforeImport and reloaded in CloseInactive; per-line lookups and
    ''' ResidentsAreEqual search it by resident ID string.
    ''' </summary>
    Private _ActiveInmates As New FinancialEntityList
    ''' <summary>
    ''' Booking-fee transactions preloaded for all active residents; ProcessImportLine filters it
    ''' per resident to find the latest charge.
    ''' </summary>
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' Active restriction assignments preloaded for all active residents, filtered per resident
    ''' when reconciling the medical-fund restriction.
    ''' </summary>
    Private _AssignList As New RestrictionAssignmentList
    ''' <summary>
    ''' Resident ID strings seen in the file; CloseInactive treats any active resident absent from
    ''' it as released.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    ''' <summary>
    ''' Maps the upper-cased fee description from the file to a short agency code stored as
    ''' HeldForAgency; a description not in the table yields Nothing.
    ''' </summary>
    Private FeeCodeHash As New Hashtable
    ''' <summary>
    ''' Fallback lookup used when a line's resident is not among the preloaded active residents.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _FoundResidentArray As New ArrayList

    ''' <summary>
    ''' Column positions after splitting on semicolons; only the first three are explicit, so
    ''' MiddleName is 3 and so on through ReBookDate at 18.
    ''' </summary>
    Public Enum LockdownGenericFormat
        InternalBookingID = 1
        InmateID = 0
        FirstName = 2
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
        IsActive
        FeeCode
        PhotoFile
        ReBookDate 'New InmateID was Assigned to the current record, and should be ignored Beside the 1 character conversion
    End Enum

    Enum GardeNixFeePrivs
        PerDiem = 1
        WorkRelease
        FederalInmate
    End Enum

    ''' <summary>
    ''' Raw text of one parsed line; date fields stay empty unless the text passed IsDate.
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
        Public IsActive As String
        Public FeeCode As String
        Public PhotoFile As String
        Public ReBookDate As String
    End Structure
    Private _Line As ImportLine
    ''' <summary>
    ''' Applies one roster line to its resident account; each stage has its own Try, so a failure is
    ''' logged with a numbered message and the later stages still run.
    ''' </summary>
    Protected Overloads Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String


        Dim Result As String
        Dim EntityID As Integer = 0
        Dim BoilerPlate As New InterfaceTransactionDetailList
        Dim Trans As Transaction
        Dim IsNewFunds As Boolean = False
        Dim IsNewPrivs As Boolean = False
        Dim ShouldBill As Boolean = False
        Dim AssignedMedFund As Boolean = False
        Dim IsMedFund As Boolean = False
        Dim SiteFunds As New FinancialEntity

        Dim FeeCodeString As String
        Dim _RestrictionList As New RestrictionList
        Dim RestrictionToAssign As Restriction
        Dim _RestrictionAssign As RestrictionAssignment

        ' Parsing is outside any Try, so a non-numeric privilege level or a line with too few
        ' columns raises out of this method.
        _Line = ParseSmartResidentLine(Line, LineNumber)
        Dim ResidentsEqual As Boolean = ResidentsAreEqual(_Line) 'True if the lines are identical.

        Dim _Entity As FinancialEntity
        Try
            ' Lines that miss the preloaded active list are looked up in the database and, failing
            ' that, get a new entity; IsNewFunds marks that the preloaded lists hold nothing for
            ' this resident.
            _Entity = _ActiveInmates.Find(FinancialEntityList.FindEnum.ByResidentIDString, _Line.InmateID.Trim)
            If _Entity Is Nothing Then 'Special case where the subresident does not show up in the _ActiveInmates list)
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _Line.InmateID.Trim)
                If _Residents.Count < 1 Then

                    _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _Line.InmateID.Trim)
                    If _Residents.Count < 1 Then
                        _Entity = _Residents.NewEntity
                    Else
                        _Entity = _Residents(0)
                    End If
                Else
                    _Entity = _Residents(0)
                End If
                IsNewFunds = True
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "GardeNix LANDAVEL import error 1: " & vbCrLf & ex.Message, EventLogType.Error)
        End Try

        Try
            ' Fields are copied even when ResidentsEqual is true, but they are only saved further
            ' down when the line differs.
            _Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            _Entity.FirstName = _Line.FirstName.Trim
            _Entity.LastName = _Line.LastName.Trim
            _Entity.MiddleName = _Line.MiddleName.Trim
            _Entity.SurName = _Line.Suffix.Trim
            ' Any sex value other than F, in any case, is stored as M.
            If String.Compare(_Line.Sex.Trim, "F", True) = 0 Then
                _Entity.Gender = "F"
            Else
                _Entity.Gender = "M"
            End If
            ' Race must be an integer code; other text throws in CInt, and the remaining
            ' assignments in this block are skipped and logged as error 2.
            If _Line.Race.Trim.Length > 0 Then
                _Entity.EthnicCode = CType(CInt(_Line.Race), FinancialEntity.EthnicGroupEnum)
            Else
                _Entity.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If
            _Entity.PrivilegeLevel = _Line.PrivilegeLevel
            _Entity.Location1 = _Line.Location1.Trim
            _Entity.Location2 = _Line.Location2.Trim
            _Entity.Location3 = _Line.Location3.Trim
            _Entity.Location4 = _Line.Location4.Trim
            _Entity.ResidentIDString = _Line.InmateID.Trim
            ' With no internal booking ID the inmate ID doubles as the booking ID.
            If _Line.InternalBookingID.Length = 0 Then
                _Entity.BookingID = _Line.InmateID.Trim
            Else
                _Entity.BookingID = _Line.InternalBookingID.Trim
            End If
            If IsDate(_Line.BookinDate) Then _Entity.BookInDate = CType(_Line.BookinDate, Date)
            If IsDate(_Line.DateofBirth) Then _Entity.Birthday = CType(_Line.DateofBirth, Date)

            ' Only active accounts without a phone password get one, built as MMDD of the
            ' birthday: a birthday on the 7th of March gives "0307", stored as 307.
            If _Entity.PhonePassword = 0 And _Entity.IsActive Then
                If IsDate(_Line.DateofBirth) Then _Entity.PhonePassword = CInt(String.Concat(_Entity.Birthday.Month.ToString.PadLeft(2, "0"c), _Entity.Birthday.Day.ToString.PadLeft(2, "0"c)).ToString)
            End If
            _Entity.PhotoFile = _Line.PhotoFile


        Catch ex As Exception
            EventLogEntry(Me.GetType, "GardeNix LANDAVEL import error 2: " & vbCrLf & ex.Message, EventLogType.Error)
        End Try

        Try

            FeeCodeString = _Line.FeeCode.Trim

            ' The trimmed, upper-cased fee description picks the agency code, and the agency code
            ' sets billing, medical-fund use and privilege level, replacing the privilege level
            ' read from the file.
            _Entity.HeldForAgency = CType(FeeCodeHash.Item(FeeCodeString.ToUpper.Trim), String)
            Select Case _Entity.HeldForAgency
                Case "OC", "ADD", "CP", "OTH", "MDC", "PAR", "PRO"
                    IsMedFund = False
                    ShouldBill = True
                    _Entity.PrivilegeLevel = 5
                Case "XXX"
                    IsMedFund = False
                    ShouldBill = False
                    _Entity.PrivilegeLevel = 5
                Case "CWR"
                    IsMedFund = False
                    ShouldBill = True
                    _Entity.PrivilegeLevel = 2
                Case "COM", "WC"
                    IsMedFund = False
                    ShouldBill = True
                    _Entity.PrivilegeLevel = 1
                Case "FED", "FCO"
                    'Inactive Resident, assign medical fund. but don't allow deposit
                    IsMedFund = True
                    ShouldBill = False
                    ' The medical-fund restriction is read by the ID from user options;
                    ' RestrictionToAssign stays Nothing for every other agency code, which blocks
                    ' the assignment stage.
                    _RestrictionList.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.GardeNixMedicalFundRestrictionID(""))
                    RestrictionToAssign = _RestrictionList(0)
                    _Entity.PrivilegeLevel = 3
                Case "WRT" 'This one occurs once in a while
                    IsMedFund = False
                    ShouldBill = False
                    _Entity.PrivilegeLevel = 3
                Case Else
                    EventLogEntry(Me.GetType, "GardeNix LANDAVEL import error: " & _Entity.ResidentIDString & " has an invalid FeeCode.", EventLogType.Error)
            End Select
        Catch ex As Exception
            EventLogEntry(Me.GetType, "GardeNix LANDAVEL import error 3: " & vbCrLf & ex.Message, EventLogType.Error)
        End Try

        Try
            ' A booking fee is skipped when the resident's latest booking-fee transaction was
            ' posted less than one day ago, e.g. six hours earlier gives 0.25 days and no new
            ' charge.
            If ShouldBill = True Then
                If IsNewFunds Then
                    'Look to see if he's already billed this funds
                    SiteFunds = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.GardeNixBookingFeeFundID(""))
                    ' Residents outside the preload have their transactions fetched now, then
                    ' filtered to the booking-fee fund by SecEntityID.
                    _Transactions.DBFind(False, TransactionList.DBFindEnum.ByEntityID_Primary, _Entity.EntityID)
                    _Transactions.ActivateFilter("SecEntityID = " & SiteFunds.EntityID & " AND PrimaryEntityID = " & _Entity.EntityID, "DatePosted DESC", DataViewRowState.CurrentRows)
                Else
                    ' The preloaded list was already fetched against the booking-fee fund, so
                    ' filtering by resident alone is enough here.
                    _Transactions.ActivateFilter("PrimaryEntityID = " & _Entity.EntityID, "DatePosted DESC", DataViewRowState.CurrentRows)
                End If
                If _Transactions IsNot Nothing Then
                    If _Transactions.Count > 0 Then
                        If Date.Now.Subtract(_Transactions(0).DatePosted).TotalDays < 1 Then
                            ShouldBill = False
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "GardeNix LANDAVEL import error 4: " & vbCrLf & ex.Message, EventLogType.Error)
        End Try

        Try
            ' Unchanged lines skip all saving, opening, closing and billing.
            If Not ResidentsEqual Then 'The lines were not the same
                ' A new entity is opened with import defaults and billed at once when ShouldBill
                ' survived the one-day check.
                If _Entity.IsNew Then
                    _Entity.OpenEntity(GlobalSettings.Database, EntityID, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
                    If ShouldBill = True Then
                        _Entity.BillInternal(Nothing, SiteFunds, GlobalSettings.UserOptions.GardeNixBookingFeeAmount(""), "Booking Fee", Transaction.BillTypeEnum.SalesFees, _Entity.PrimaryBankAccountID, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, True, False, Nothing, 0)
                    End If
                End If
                ' The IsActive column accepts "0"/"FALSE" to close and "1"/"TRUE" to reopen,
                ' case-insensitively; closing also needs the closing option, and a reopened
                ' account may be billed again.
                If _Entity.IsActive AndAlso (_Line.IsActive = "0" OrElse _Line.IsActive.ToUpper = "FALSE") Then
                    'Entity is active but needs to be closed
                    If GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts("") Then
                        _Entity.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Unspecified, "", "Closed By Interface", 0, False, 0, False, DateNow, DateNow, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))
                    End If
                ElseIf Not _Entity.IsActive AndAlso (_Line.IsActive = "1" OrElse _Line.IsActive.ToUpper = "TRUE") Then
                    'Entity is inactive and sholud be reactivated
                    _Entity.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
                    If ShouldBill = True Then
                        _Entity.BillInternal(Nothing, SiteFunds, GlobalSettings.UserOptions.GardeNixBookingFeeAmount(""), "Booking Fee", Transaction.BillTypeEnum.SalesFees, _Entity.PrimaryBankAccountID, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, True, False, Nothing, 0)
                    End If
                Else
                    ' When the active state already matches, the changed details are simply saved.
                    _Entity.DBUpdate(Nothing)
                End If
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "GardeNix LANDAVEL import error 5: " & vbCrLf & ex.Message, EventLogType.Error)
        End Try


        Try
            'Moved down so that restrictions can be removed or added after the resident is first opened and placed into the "active" state
            If IsNewFunds Then
                ' Restrictions are fetched here for residents outside the preload so the filter
                ' below has rows to show.
                _AssignList.DBFind(False, RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, _Entity.EntityID, Nothing)
                _AssignList.ActivateFilter("EntityID = " & _Entity.EntityID, "", DataViewRowState.CurrentRows)
            Else
                _AssignList.ActivateFilter("EntityID = " & _Entity.EntityID, "", DataViewRowState.CurrentRows)
            End If

            ' Walks this resident's assignments: the first medical-fund one is kept when the
            ' agency needs it, later duplicates are deleted, and all are deleted when it is not
            ' needed.
            If _AssignList.Count > 0 Then
                'Resident is in the LANDAVEL report, Make sure that all assigned restrictions are supposed to be assigned
                'On a med restriction, make sure there is only one.

                For Each _RestrictionAssign In _AssignList
                    If (_RestrictionAssign.RestrictionID = GlobalSettings.UserOptions.GardeNixMedicalFundRestrictionID("") And AssignedMedFund) Then
                        'Accidently assigned one already
                        _RestrictionAssign.Delete()
                        _RestrictionAssign.DBUpdate(Nothing)
                    ElseIf (_RestrictionAssign.RestrictionID = GlobalSettings.UserOptions.GardeNixMedicalFundRestrictionID("") And IsMedFund) Then 'This one is correct, keep it
                        AssignedMedFund = True
                    ElseIf (_RestrictionAssign.RestrictionID = GlobalSettings.UserOptions.GardeNixMedicalFundRestrictionID("") And Not IsMedFund) Then 'Remove it, He's paid! (Probably)
                        _RestrictionAssign.Delete()
                        _RestrictionAssign.DBUpdate(Nothing)
                    End If

                Next
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "GardeNix LANDAVEL import error 6: " & vbCrLf & ex.Message, EventLogType.Error)
        End Try

        Try
            ' Runs only for active entities with a medical-fund agency and when the loop above
            ' found no existing assignment, so each resident ends with at most one from this
            ' import.
            If IsMedFund = True AndAlso RestrictionToAssign IsNot Nothing AndAlso _Entity.IsActive Then
                If Not AssignedMedFund Then
                    'Only assign the dispensed medications fund if he is not alredy assigned it
                    _RestrictionAssign = _AssignList.NewRestrictionAssignment
                    _RestrictionAssign.RestrictionID = RestrictionToAssign.RestrictionID
                    _RestrictionAssign.EntityID = CInt(_Entity.EntityID)
                    _RestrictionAssign.IsAutoRemove = False
                    _RestrictionAssign.DBNew(Nothing)

                End If
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "GardeNix LANDAVEL import error 7: " & vbCrLf & ex.Message, EventLogType.Error)
        End Try

        ' The entity's stored resident ID is recorded, so CloseInactive will not close this
        ' resident.
        _FoundInmates.Add(_Entity.ResidentIDString)
        Return Result

    End Function

    ''' <summary>
    ''' Loads the starting data and fee table before any line is processed; ProcessImportLine relies
    ''' on all of it.
    ''' </summary>
    Protected Overloads Overrides Function BeforeImport() As String
        Dim Result As String

        _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        'Get the inital Transaction list
        Dim InitialFilter As String = _ActiveInmates.BuildEntityIDListString
        ' Transactions are restricted to the booking-fee fund from user options, which is what the
        ' per-line one-day check inspects.
        _Transactions.DBFind(True, TransactionList.DBFindEnum.PrimaryInListAndSecEntityID, InitialFilter, GlobalSettings.UserOptions.GardeNixBookingFeeFundID(""), Nothing)
        _AssignList.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDInListActive, InitialFilter)
        ' Keys are upper-case fee descriptions as they appear in the file; several descriptions
        ' share one agency code, e.g. many police holds map to ADD.
        FeeCodeHash.Add("COUNTY PRISONER (CP)", "CP")
        FeeCodeHash.Add("U. S. MARSHAL COMMITMENT", "FCO")
        FeeCodeHash.Add("U.S. MARSHAL", "FED")
        FeeCodeHash.Add("PAROLE VIOLATION", "PAR")
        FeeCodeHash.Add("PROBATION VIOLATION", "PRO")
        FeeCodeHash.Add("UNKNOWN", "XXX")
        FeeCodeHash.Add("COUNTY COMMITMENT", "COM")
        FeeCodeHash.Add("DRUG COURT COMM", "OTH")
        FeeCodeHash.Add("WRIT FROM OTHER DEPT", "WRT")
        FeeCodeHash.Add("OFALLON PD HOLD", "ADD")
        FeeCodeHash.Add("ST PETERS PD", "ADD")
        FeeCodeHash.Add("SCPD", "CP")
        FeeCodeHash.Add("WENTZVILLE PD", "ADD")
        FeeCodeHash.Add("FORISTELL PD", "ADD")
        FeeCodeHash.Add("LAKE STL PD", "ADD")
        FeeCodeHash.Add("COTTLEVILLE PD", "ADD")
        FeeCodeHash.Add("WELDON SPRING PD", "ADD")
        FeeCodeHash.Add("NEW MELLE PD", "ADD")
        FeeCodeHash.Add("DARDENNE", "ADD")
        FeeCodeHash.Add("FUG INSTATE", "ADD")
        FeeCodeHash.Add("FUG OUT OF STATE", "ADD")

        FeeCodeHash.Add("SENTENCED TO MO. DEPT. OF CORR.", "MDC")

        FeeCodeHash.Add("WORK RELEASE", "CWR")
        Return Result
    End Function

    ''' <summary>
    ''' Runs after the last line; CloseInactive needs the full _FoundInmates list, so it must come
    ''' after every ProcessImportLine call.
    ''' </summary>
    Protected Overloads Overrides Function AfterImport() As String
        Dim Result As String
        ' Errors from CloseInactive are logged, and completion is still logged and
        ' ImportComplete still raised.
        Try
            CloseInactive()

        Catch ex As Exception
            EventLogEntry(Me.GetType, "GardeNix LANDAVEL close inactive error: " & vbCrLf & ex.Message, EventLogType.Error)
        End Try
        ' Elapsed time is measured from StartTime, set when the instance was created.
        EventLogEntry(Me.GetType, "Resident Import Completed in " & Date.Now.Subtract(StartTime).TotalSeconds, EventLogType.Information)
        RaiseEvent ImportComplete()
        Return Result
    End Function
    Public Event ImportComplete()

    ''' <summary>
    ''' Splits a line on semicolons and maps columns by LockdownGenericFormat; columns up to FeeCode
    ''' (index 16) must exist, while PhotoFile and ReBookDate may be missing.
    ''' </summary>
    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Result As New ImportLine
        Dim SplitArray() As String = Line.Split(";"c)
        Result.InternalBookingID = SplitArray(LockdownGenericFormat.InternalBookingID)
        ' Leading zeros are stripped so "000123" matches a stored ID of "123".
        Result.InmateID = SplitArray(LockdownGenericFormat.InmateID).TrimStart("0"c)
        Result.LastName = SplitArray(LockdownGenericFormat.LastName)
        Result.FirstName = SplitArray(LockdownGenericFormat.FirstName)
        Result.MiddleName = SplitArray(LockdownGenericFormat.MiddleName)
        Result.Suffix = SplitArray(LockdownGenericFormat.Suffix)
        Result.Race = SplitArray(LockdownGenericFormat.Race)
        Result.Sex = SplitArray(LockdownGenericFormat.Sex)
        ' Unparseable dates leave the field Nothing rather than storing bad text.
        If IsDate(SplitArray(LockdownGenericFormat.DateofBirth)) Then Result.DateofBirth = SplitArray(LockdownGenericFormat.DateofBirth)
        If IsDate(SplitArray(LockdownGenericFormat.BookinDate)) Then Result.BookinDate = SplitArray(LockdownGenericFormat.BookinDate)
        Result.Location1 = SplitArray(LockdownGenericFormat.Location1)
        Result.Location2 = SplitArray(LockdownGenericFormat.Location2)
        Result.Location3 = SplitArray(LockdownGenericFormat.Location3)
        Result.Location4 = SplitArray(LockdownGenericFormat.Location4)
        ' An empty privilege column defaults to 5; non-numeric text aborts the whole line.
        If SplitArray(LockdownGenericFormat.PrivilegeLevel).Length = 0 Then
            Result.PrivilegeLevel = 5
        ElseIf IsNumeric(SplitArray(LockdownGenericFormat.PrivilegeLevel)) Then
            Result.PrivilegeLevel = CInt(SplitArray(LockdownGenericFormat.PrivilegeLevel))
        Else

            Throw New Exception("Privilege Level must be numeric")
        End If
        Result.IsActive = SplitArray(LockdownGenericFormat.IsActive)
        Result.FeeCode = SplitArray(LockdownGenericFormat.FeeCode)

        Try


            ' A missing photo column lands in the Catch and gives an empty photo path.
            Dim sNewPhotoFile As String = SplitArray(LockdownGenericFormat.PhotoFile)

            'Check if the photo file starts with a backslash
            If sNewPhotoFile.StartsWith("\") Then
                'Get only the substring minus the first character
                sNewPhotoFile = sNewPhotoFile.Substring(1, sNewPhotoFile.Length - 1)
            End If

            'Set the new photo file
            Result.PhotoFile = sNewPhotoFile
        Catch ex As Exception
            Result.PhotoFile = String.Empty
        End Try


        Try
            ' A missing rebook column lands in the Catch and leaves ReBookDate Nothing, which
            ' fails IsDate below.
            Dim dtmReBookDate As String = SplitArray(LockdownGenericFormat.ReBookDate)
            Result.ReBookDate = dtmReBookDate
        Catch ex As Exception
            Result.ReBookDate = Nothing
        End Try


        ' When both dates parse and the rebook date is later, it replaces the booking date, so the
        ' account carries the most recent booking.
        If IsDate(Result.BookinDate) AndAlso IsDate(Result.ReBookDate) Then

            Dim dtmInitalBookDate As Date
            Dim dtmRebookDate As Date

            Try

                ' Both values already passed IsDate; the fixed fallback dates only guard
                ' Date.Parse disagreeing with IsDate.
                dtmInitalBookDate = Date.Parse(Result.BookinDate)

            Catch ex As Exception
                dtmInitalBookDate = #1/1/1900#
            End Try

            Try

                dtmRebookDate = Date.Parse(Result.ReBookDate)

            Catch ex As Exception
                dtmRebookDate = #1/1/1900#
            End Try


            If dtmInitalBookDate < dtmRebookDate Then
                Result.BookinDate = Result.ReBookDate
            End If

        End If


        Return Result
    End Function

    ''' <summary>
    ''' Releases active residents the file did not list, or marks them as released when they still
    ''' hold funds.
    ''' </summary>
    Private Sub CloseInactive()
        ' A file that yielded two or fewer resident IDs closes nobody, and the closing option must
        ' be on.
        If _FoundInmates.Count > 2 Then
            If GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts("") Then
                'Close all the inactive inmates
                _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                ' The list is reloaded so accounts opened or reopened during the import are
                ' included.
                For Each ae As FinancialEntity In _ActiveInmates
                    If Not _FoundInmates.Contains(ae.ResidentIDString) Then
                        ' A zero primary balance, or the option allowing closure with funds,
                        ' permits release; with that option, temporary restrictions are removed
                        ' first.
                        If ae.GetPrimaryAccountBalance = 0 OrElse GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds("") Then
                            'Close the entity
                            If GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds("") Then
                                ae.DeleteAllTempRestrictions()
                            End If

                            ae.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Unspecified, "", "Closed By Interface", 0, False, 0, False, DateNow, DateNow, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))
                        Else

                            'Try setting this resident for removal, but do nothing
                            If ae.Location1 <> "RELEASED" Then
                                'at closing, this will keep it from doing anything
                                ae.Location1 = "RELEASED"
                                ae.Location2 = ""
                                ae.Location3 = ""
                                ae.Location4 = ""
                                ae.DBUpdate(Nothing)
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports whether a line matches the stored active resident, so ProcessImportLine can skip
    ''' saving; residents outside the active list always count as changed.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ImportLine) As Boolean
        Dim Result As Boolean
        Dim Entity As FinancialEntity
        Dim Contact1 As Contact
        Entity = _ActiveInmates.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateID)
        If Entity Is Nothing Then
            Result = False
        Else
            ' Text fields compare case-insensitively; both dates must parse and match, the fee
            ' description must map to the stored agency code, and IsActive is converted to
            ' Boolean. A differing photo path alone also makes the result False.
            If Not (String.Compare(Entity.BookingID, LineData.InternalBookingID, True) = 0 AndAlso _
               String.Compare(Entity.ResidentIDString, LineData.InmateID, True) = 0 AndAlso _
               String.Compare(Entity.FirstName, LineData.FirstName, True) = 0 AndAlso _
               String.Compare(Entity.LastName, LineData.LastName, True) = 0 AndAlso _
               String.Compare(Entity.MiddleName, LineData.MiddleName, True) = 0 AndAlso _
               String.Compare(Entity.Location1, LineData.Location1, True) = 0 AndAlso _
               String.Compare(Entity.Location2, LineData.Location2, True) = 0 AndAlso _
               String.Compare(Entity.Location3, LineData.Location3, True) = 0 AndAlso _
               String.Compare(Entity.Location4, LineData.Location4, True) = 0 AndAlso _
               IsDate(LineData.BookinDate) AndAlso _
               Date.Compare(Entity.BookInDate, CType(LineData.BookinDate, Date)) = 0 AndAlso _
               IsDate(LineData.DateofBirth) AndAlso _
               Date.Compare(Entity.Birthday, CType(LineData.DateofBirth, Date)) = 0 AndAlso _
               String.Compare(Entity.Gender, LineData.Sex, True) = 0 AndAlso _
               Entity.HeldForAgency = CType(FeeCodeHash.Item(LineData.FeeCode.Trim.ToUpper), String) AndAlso _
               Entity.IsActive = CType(LineData.IsActive, Boolean)) OrElse _
               Entity.PhotoFile <> LineData.PhotoFile Then
                Result = False
            Else
                'They're equal
                Result = True
            End If
        End If
        ' Matching residents are recorded here as well, using the untrimmed inmate ID from the
        ' line.
        If Result = True Then
            _FoundInmates.Add(LineData.InmateID)
        End If
        Return Result
    End Function
End Class
