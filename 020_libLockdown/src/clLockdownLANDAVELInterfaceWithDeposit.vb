''' <summary>
''' Imports semicolon-delimited resident records into financial entities, one line at a time.
''' ParseSmartResidentLine splits each line into an ImportLine. ProcessImportLine then rejects
''' deposit or billing IDs that were already recorded and matches the line to a resident by inmate
''' ID, then by booking ID, or else to a new entity. It overwrites that resident's name, privilege,
''' location, booking and PIN fields, opens, reopens or closes the account from the release date and
''' balance, keeps an inmate-worker restriction assignment in step with the line's dates, and posts
''' the bill, deposit and hygiene-kit charges, storing the bill and deposit IDs so that a repeat is
''' rejected later. A bill-code to privilege-level table built in BeforeImport can override the
''' privilege level, and the second class bills positive cent amounts between a DebtFund that must
''' be set first and the resident named on each line.
''' </summary>
Public Class clLockdownLANDAVELInterfaceWithDeposit
    Inherits TFFileFromString

    ''' <summary>
    ''' Maps a bill code to a privilege level, both held as the strings read from
    ''' XJailBillingCodePrivilegeList; it is filled by BuildBillCodeHash and read only when
    ''' EnableXJailBillingCodeRestriction is on.
    ''' </summary>
    Private _BillCodeHash As New Hashtable

    ''' <summary>
    ''' Lookup list reused for every line; each line runs a fresh DBFind before reading Item(0), and
    ''' new residents are created through it.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine

    ''' <summary>
    ''' Order matters here: both duplicate checks run before anything is written, and the resident
    ''' is saved or opened before the restriction and transaction steps use its EntityID. A throw in
    ''' a later step leaves the earlier writes in place.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim TransNumber As String = ""
        Dim BalancePenny As Integer = 0

        ' Serves both duplicate checks and later creates the InterfaceTransactionDetail rows for
        ' the bill and the deposit.
        Dim DupeList As New InterfaceTransactionDetailList
        Dim NewLine As ImportLine = ParseSmartResidentLine(Line, LineNumber)
        If NewLine.DepositTransID.Length > 0 Then
            DupeList.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, NewLine.DepositTransID)
            ' Narrows the found rows to InterfaceCode 3, so the same transaction ID stored with
            ' another code doesn't count as a duplicate.
            DupeList.ActivateFilter("InterfaceCode = " & 3, "", DataViewRowState.CurrentRows)

            If DupeList.Count > 0 Then
                Throw New Exception("The Lockdown interface has encountered a duplicate deposit transaction.")
            End If
        End If

        ' Both IDs are checked before either is posted, so a line that repeats either one posts
        ' neither.
        If NewLine.BillingTransID IsNot Nothing AndAlso NewLine.BillingTransID.Length > 0 Then
            DupeList.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, NewLine.BillingTransID)
            DupeList.ActivateFilter("InterfaceCode = " & 3, "", DataViewRowState.CurrentRows)

            If DupeList.Count > 0 Then
                Throw New Exception("The Lockdown interface has encountered a duplicate billing transaction.")
            End If
        End If


        Dim Resident As FinancialEntity
        ' Matches first on the trimmed inmate ID, then on the internal booking ID; only when both
        ' miss is a new entity made, and it stays IsNew until OpenEntity below.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, NewLine.InmateID.Trim)
        If _Residents.Count < 1 Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, NewLine.InternalBookingID.Trim)
            If _Residents.Count < 1 Then
                Resident = _Residents.NewEntity
            Else
                Resident = _Residents.Item(0)
            End If
        Else
            Resident = _Residents.Item(0)
        End If

        ' The fields below take the file's values even when these are blank: an empty middle name
        ' in the file stores an empty string.
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.FirstName = NewLine.FirstName.Trim
        Resident.LastName = NewLine.LastName.Trim
        Resident.MiddleName = NewLine.MiddleName.Trim
        Resident.SurName = NewLine.Suffix.Trim

        ' The comparison ignores case, and any value other than F, blank included, stores M.
        If String.Compare(NewLine.Sex.Trim, "F", True) = 0 Then
            Resident.Gender = "F"
        Else
            Resident.Gender = "M"
        End If

        ' CInt converts the raw field and throws on non-numeric text, which fails the line; a
        ' blank field maps to Unspecified.
        If NewLine.Race.Trim.Length > 0 Then
            Resident.EthnicCode = CInt(NewLine.Race)
        Else
            Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If

        ' When either code list is set, the line's privilege level is kept only if the membership
        ' found in each list equals that list's configured InList flag; otherwise the level is
        ' forced to 9. An unset list leaves its flag False, so its InList option must then be
        ' False for the level to be kept.
        If GlobalSettings.UserOptions.XJailAgencyCodeList.Trim.Length > 0 OrElse GlobalSettings.UserOptions.XJailConfineCodeList.Trim.Length > 0 Then
            Dim InAgencyList As Boolean = False
            Dim InConfineList As Boolean = False
            If GlobalSettings.UserOptions.XJailAgencyCodeList.Trim.Length > 0 Then
                ' Entries are compared exactly as split, without trimming, so the list "A, B"
                ' holds " B", which doesn't equal the trimmed agency code "B".
                Dim AgencyList() As String = GlobalSettings.UserOptions.XJailAgencyCodeList.Split(","c)
                For Each agency As String In AgencyList
                    If NewLine.XJailAgencyCode = agency Then
                        InAgencyList = True
                        Exit For
                    End If
                Next

            End If
            If GlobalSettings.UserOptions.XJailConfineCodeList.Trim.Length > 0 Then
                Dim ConfineList() As String = GlobalSettings.UserOptions.XJailConfineCodeList.Split(","c)
                For Each confine As String In ConfineList
                    If NewLine.XJailConfineReason = confine Then
                        InConfineList = True
                        Exit For
                    End If
                Next
            End If
            ' Example: agency list "A,B", confine list empty, XJailAgencyCodeInList True and
            ' XJailConfineCodeInList False. Agency B gives True/False, both flags match, and the
            ' file's level is kept; agency C gives False and the resident gets 9.
            If InAgencyList = GlobalSettings.UserOptions.XJailAgencyCodeInList AndAlso InConfineList = GlobalSettings.UserOptions.XJailConfineCodeInList Then
                Resident.PrivilegeLevel = NewLine.PrivilegeLevel
            Else
                Resident.PrivilegeLevel = 9
            End If
        Else
            Resident.PrivilegeLevel = NewLine.PrivilegeLevel
        End If

        ' This runs after the agency/confine rule, so a bill code found in _BillCodeHash overrides
        ' the level chosen there. An unknown code is still stored but leaves the level as it is.
        ' BillCode is Nothing when the line has fewer than 29 fields.
        If GlobalSettings.UserOptions.EnableXJailBillingCodeRestriction AndAlso NewLine.BillCode IsNot Nothing AndAlso NewLine.BillCode.Length > 0 Then
            Resident.BillingCode = NewLine.BillCode
            If _BillCodeHash.ContainsKey(NewLine.BillCode) Then
                ' The table holds the option's text and it is converted on assignment: the option
                ' "A,3|B,5" with bill code "B" gives level 5.
                Resident.PrivilegeLevel = _BillCodeHash(NewLine.BillCode)
            End If
        End If
        Resident.Location1 = NewLine.Location1.Trim
        Resident.Location2 = NewLine.Location2.Trim
        Resident.Location3 = NewLine.Location3.Trim
        Resident.Location4 = NewLine.Location4.Trim
        ' The inmate ID is rewritten on every line, so a resident matched by booking ID takes the
        ' file's inmate ID.
        Resident.ResidentIDString = NewLine.InmateID.Trim
        ' Without an internal booking ID, the inmate ID doubles as the booking ID and PhoneOrderID
        ' is left untouched.
        If NewLine.InternalBookingID.Length = 0 Then
            Resident.BookingID = NewLine.InmateID.Trim
        Else
            Resident.BookingID = NewLine.InternalBookingID.Trim
            ' A PIN with XJailImportPIN on becomes the phone order ID, and also the phone password
            ' when that option is set; otherwise the booking ID is used as the phone order ID.
            If NewLine.XJailPIN.Trim.Length > 0 AndAlso GlobalSettings.UserOptions.XJailImportPIN Then
                Resident.PhoneOrderID = NewLine.XJailPIN.Trim
                If GlobalSettings.UserOptions.XJailUsePhonePasswordField Then
                    Resident.PhonePassword = NewLine.XJailPIN.Trim
                End If
            Else
                Resident.PhoneOrderID = NewLine.InternalBookingID.Trim
            End If
        End If
        ' The parser fills these text fields only with valid dates, so a bad or blank date keeps
        ' the stored value.
        If IsDate(NewLine.BookinDate) Then Resident.BookInDate = NewLine.BookinDate
        If IsDate(NewLine.DateofBirth) Then Resident.Birthday = NewLine.DateofBirth


        ' A blank release field arrives as the 1/1/1900 placeholder, which the status checks below
        ' treat as having no release date.
        If IsDate(NewLine.ReleaseDate) Then
            Resident.ScheduledReleaseDate = NewLine.ReleaseDate
        End If
        ' Existing residents are saved here, before any status change; new ones go through
        ' OpenEntity instead.
        If Not Resident.IsNew Then
            Resident.DBUpdate(Nothing)
        End If

        If Resident.IsNew Then
            ' BalancePenny is still 0, so the account opens empty, and any deposit on the line is
            ' posted separately below.
            Resident.OpenEntity(GlobalSettings.Database, BalancePenny, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
        Else
            If Not Resident.IsActive Then
                ' With XJailDelayedReopen on, a closed resident is reopened only once DateClosed
                ' is more than two hours old, and in every case only when the release date is
                ' after today or is the placeholder.
                If Not GlobalSettings.UserOptions.XJailDelayedReopen OrElse Resident.DateClosed < Date.Now.AddHours(-2) Then
                    If Resident.ScheduledReleaseDate > Date.Today OrElse Resident.ScheduledReleaseDate = #1/1/1900# Then
                        Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
                    End If
                End If
            Else
                ' Comparing short date strings tests the calendar day only. An active resident
                ' released today or earlier, placeholder excepted, is closed only when the primary
                ' balance is exactly 0.
                If Resident.ScheduledReleaseDate.ToShortDateString = Date.Today.ToShortDateString OrElse (Resident.ScheduledReleaseDate < Date.Today AndAlso Resident.ScheduledReleaseDate <> #1/1/1900#) Then

                    If Resident.GetPrimaryAccountBalance = 0 Then
                        Resident.CloseEntity(Nothing)
                    End If
                End If
            End If
        End If
        ' Needs a configured restriction and a real worker start date. A line with fewer than 26
        ' fields leaves the start at the Date default, which passes neither this test nor the
        ' 1/1/1900 test below, so no assignment changes.
        If GlobalSettings.UserOptions.XJailInmateWorkerRestriction > 0 AndAlso NewLine.InmateWorkerStatusStart > #1/1/1900# Then

            Dim myRestrictionList As New RestrictionList
            myRestrictionList.dbfind(True, RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.XJailInmateWorkerRestriction)


            Dim myRestrictionAssignmentList As New RestrictionAssignmentList

            ' Only assignments carrying the interface's comment are changed. When the resident
            ' already has any assignment, this branch adjusts the marked ones and adds none.
            myRestrictionAssignmentList.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, Resident.EntityID)
            If myRestrictionAssignmentList.Count > 0 Then
                For Each assign As RestrictionAssignment In myRestrictionAssignmentList
                    If assign.Comment = "AUTO ASSIGNED BY XJAIL INTERFACE" Then
                        Dim UpdateAssignment As Boolean
                        ' An assignment that isn't auto-remove is updated whenever the line has an
                        ' end date, and so is one whose removal date differs from the line's end
                        ' date. When the dates agree, or the line has no end, it is updated only
                        ' if the stored removal date is past and on a different day than
                        ' DateAssigned.
                        If assign.IsAutoRemove OrElse NewLine.InmateWorkerStatusEnd <= #1/1/1900# Then
                            If assign.DateRemove = NewLine.InmateWorkerStatusEnd OrElse NewLine.InmateWorkerStatusEnd <= #1/1/1900# Then
                                If assign.DateRemove < DateTime.Now AndAlso assign.DateRemove > #1/1/1900# Then
                                    UpdateAssignment = assign.DateRemove.Date <> assign.DateAssigned.Date
                                Else
                                    UpdateAssignment = False
                                End If
                            Else
                                UpdateAssignment = True
                            End If
                        Else
                            UpdateAssignment = True
                        End If
                        If UpdateAssignment Then
                            ' An end date already past, the 1/1/1900 placeholder included, removes
                            ' the assignment now. A future end, such as next Friday, makes it
                            ' auto-remove with DateRemove next Friday.
                            If NewLine.InmateWorkerStatusEnd < DateTime.Now Then
                                assign.RemoveAssignment()
                            Else
                                assign.IsAutoRemove = True
                                assign.DateRemove = NewLine.InmateWorkerStatusEnd
                            End If
                            assign.DBUpdate(Nothing)
                        End If
                    End If
                Next
            Else
                ' Creates an assignment unless the end date is set and already past; an end equal
                ' to the start still creates one, so start and end both yesterday give an
                ' assignment removed as of yesterday.
                If Not (NewLine.InmateWorkerStatusEnd <= DateTime.Now AndAlso NewLine.InmateWorkerStatusEnd <> #1/1/1900#) OrElse NewLine.InmateWorkerStatusEnd = NewLine.InmateWorkerStatusStart Then
                    Dim Assignment As RestrictionAssignment = myRestrictionAssignmentList.NewRestrictionAssignment
                    Assignment.EntityID = Resident.EntityID
                    Assignment.DateAssigned = Date.Now
                    Assignment.Comment = "AUTO ASSIGNED BY XJAIL INTERFACE"
                    ' Only a real end date makes the assignment auto-remove; with a blank end it
                    ' stays open-ended.
                    If NewLine.InmateWorkerStatusEnd > #1/1/1900# Then
                        Assignment.DateRemove = NewLine.InmateWorkerStatusEnd
                        Assignment.IsAutoRemove = True
                    End If
                    Assignment.RestrictionID = myRestrictionList.Item(0).RestrictionID
                    Assignment.UserID = GlobalSettings.CurrentUser.UserID
                    Assignment.DBNew(Nothing)
                End If
            End If
        Else
            ' Fires only when both worker columns are present and blank, since each then parses to
            ' 1/1/1900; lines without those columns skip it.
            If GlobalSettings.UserOptions.XJailInmateWorkerRestriction > 0 AndAlso NewLine.InmateWorkerStatusStart = #1/1/1900# AndAlso NewLine.InmateWorkerStatusEnd = #1/1/1900# Then
                'remove all pending and active assignments
                Dim myRestrictionList As New RestrictionList
                myRestrictionList.dbfind(True, RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.XJailInmateWorkerRestriction)
                Dim myRestrictionAssignmentList As New RestrictionAssignmentList
                myRestrictionAssignmentList.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, Resident.EntityID)
                If myRestrictionAssignmentList.Count > 0 Then
                    For Each assign As RestrictionAssignment In myRestrictionAssignmentList
                        If assign.Comment = "AUTO ASSIGNED BY XJAIL INTERFACE" Then
                            assign.RemoveAssignment()
                            assign.DBUpdate(Nothing)
                        End If
                    Next
                End If
            End If
        End If
        ' The Nothing check before AndAlso guards Length. Amounts are turned into cents by
        ' multiplying by 100, so 12.5 becomes 1250.
        If NewLine.BillingTransID IsNot Nothing AndAlso NewLine.BillingTransID.Length > 0 And NewLine.BillAmount > 0 Then
            Dim NewTrans As InterfaceTransactionDetail
            ' If the fee fund isn't among the site funds, the throw comes after the resident and
            ' restriction writes above, and the deposit below isn't posted.
            Dim XJailFeeFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.XJailFeeFundID)
            If Not XJailFeeFund Is Nothing Then
                NewTrans = DupeList.NewInterfaceTransactionDetail
                ' The returned transaction ID is stored with the file's billing ID and this
                ' interface's code, which is what the duplicate check finds on a later import.
                NewTrans.TransactionID = Resident.BillInternal(Nothing, XJailFeeFund, CLng(NewLine.BillAmount * 100), "Billing ID#" & NewLine.BillingTransID, Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, True, 0, False, True, Nothing, 0)
                NewTrans.InterfaceTransactionID = NewLine.BillingTransID
                NewTrans.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.LockdownLANDAVELWithDeposit
                NewTrans.DBNew(Nothing)
            Else
                Throw New Exception("Attempted to post a transaction to Fee Fund and Fee Fund is not set")
            End If
        End If
        ' Posted after any bill, as a cash receipt in cents (25 becomes 2500), and recorded
        ' against the deposit ID in the same way.
        If NewLine.DepositTransID.Length > 0 And NewLine.DepositAmount > 0 Then
            Dim NewTrans As InterfaceTransactionDetail
            NewTrans = DupeList.NewInterfaceTransactionDetail
            NewTrans.TransactionID = Resident.CashReceipt(GlobalSettings.Database, Nothing, CLng(NewLine.DepositAmount * 100), "Imported Balance, Deposit ID#" & NewLine.DepositTransID, Transaction.AddTypeEnum.Import, Date.Now, Date.Now, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
            NewTrans.InterfaceTransactionID = NewLine.DepositTransID
            NewTrans.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.LockdownLANDAVELWithDeposit
            NewTrans.DBNew(Nothing)

        End If

        ' Accepts TRUE or Y in any case, or 1. XJailHygieneKitAmount is passed unscaled, and no
        ' interface ID is stored, so this charge is outside the duplicate checks.
        If (NewLine.HygieneKit.ToUpper = "TRUE" OrElse NewLine.HygieneKit = "1" OrElse NewLine.HygieneKit.ToUpper = "Y") AndAlso GlobalSettings.UserOptions.XJailHygieneKitFund > 0 Then
            Dim HygieneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.XJailHygieneKitFund)
            If Not HygieneFund Is Nothing Then
                Resident.BillInternal(Nothing, HygieneFund, GlobalSettings.UserOptions.XJailHygieneKitAmount, "Automatic Hygiene Kit Charge", Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, True, 0, False, True, Nothing, 0)
            Else
                Throw New Exception("Attempted to post a transaction to Hygiene Fund and Hygiene Fund is not set")
            End If

        End If

    End Function
    ''' <summary>
    ''' Builds the table under the same option that ProcessImportLine checks before reading it.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        If GlobalSettings.UserOptions.EnableXJailBillingCodeRestriction Then
            BuildBillCodeHash()
        End If
    End Function
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function
    Public Event ImportComplete()

    ''' <summary>
    ''' One parsed line. Birth and book-in dates stay as text, Nothing unless valid. Worker and
    ''' release dates hold 1/1/1900 for a blank field and the Date default when the column is
    ''' absent.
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
        Dim DepositTransID As String
        Dim DepositDate As Date
        Dim DepositAmount As Double
        Dim BillingTransID As String
        Dim BillDate As Date
        Dim BillAmount As Double
        Dim XJailPIN As String
        Dim XJailAgencyCode As String
        Dim XJailConfineReason As String
        Dim HygieneKit As String
        Dim InmateWorkerStatusStart As Date
        Dim InmateWorkerStatusEnd As Date
        Dim ReleaseDate As Date
        Dim BillCode As String

    End Structure
    ''' <summary>
    ''' Zero-based column positions in the semicolon-split line; columns 0 to 14 are read without a
    ''' length check, and later ones may be left off the end.
    ''' </summary>
    Public Enum LockdownGenericFormat
        InternalBookingID = 0
        InmateID = 1
        FirstName = 2
        MiddleName = 3
        LastName = 4
        Suffix = 5
        Race = 6
        Sex = 7
        DateofBirth = 8
        BookinDate = 9
        Location1 = 10
        Location2 = 11
        Location3 = 12
        Location4 = 13
        PrivilegeLevel = 14
        DepositTransID = 15
        DepositDate = 16
        DepositAmount = 17
        BillingTransID = 18
        BillDate = 19
        BillAmount = 20
        PIN = 21
        XJailAgencyCode = 22
        XJailConfineReason = 23
        XJailHygieneKit = 24
        InmateWorkerStart = 25
        InmateWorkerEnd = 26
        ReleaseDate = 27
        BillCode = 28

    End Enum

    ''' <summary>
    ''' Splits on every semicolon with no quoting, so a semicolon inside a name shifts all later
    ''' columns.
    ''' </summary>
    Private Function ParseSmartResidentLine(Line As String, LineNumber As Integer) As ImportLine
        Dim lineArray() As String = Line.Split(";"c)
        Dim NewLine As ImportLine
        ' Dashes are removed from both IDs, and the inmate ID also loses its leading zeros unless
        ' XJailLeaveZeroPadding is on: "00-0123" becomes "123", or "000123".
        NewLine.InternalBookingID = lineArray(LockdownGenericFormat.InternalBookingID).Replace("-", "")
        If GlobalSettings.UserOptions.XJailLeaveZeroPadding Then
            NewLine.InmateID = lineArray(LockdownGenericFormat.InmateID).Replace("-", "")
        Else
            NewLine.InmateID = lineArray(LockdownGenericFormat.InmateID).Replace("-", "").TrimStart("0"c)
        End If


        NewLine.LastName = lineArray(LockdownGenericFormat.LastName)
        NewLine.FirstName = lineArray(LockdownGenericFormat.FirstName)
        NewLine.MiddleName = lineArray(LockdownGenericFormat.MiddleName)
        NewLine.Suffix = lineArray(LockdownGenericFormat.Suffix)
        NewLine.Race = lineArray(LockdownGenericFormat.Race)
        NewLine.Sex = lineArray(LockdownGenericFormat.Sex)
        If IsDate(lineArray(LockdownGenericFormat.DateofBirth)) Then NewLine.DateofBirth = lineArray(LockdownGenericFormat.DateofBirth)
        If IsDate(lineArray(LockdownGenericFormat.BookinDate)) Then NewLine.BookinDate = lineArray(LockdownGenericFormat.BookinDate)
        NewLine.Location1 = lineArray(LockdownGenericFormat.Location1)
        NewLine.Location2 = lineArray(LockdownGenericFormat.Location2)
        NewLine.Location3 = lineArray(LockdownGenericFormat.Location3)
        NewLine.Location4 = lineArray(LockdownGenericFormat.Location4)
        ' A blank level takes DefaultPrivilegeLevel, and non-numeric text throws and fails the
        ' line.
        If lineArray(LockdownGenericFormat.PrivilegeLevel).Length = 0 Then
            NewLine.PrivilegeLevel = GlobalSettings.UserOptions.DefaultPrivilegeLevel
        ElseIf IsNumeric(lineArray(LockdownGenericFormat.PrivilegeLevel)) Then
            NewLine.PrivilegeLevel = CInt(lineArray(LockdownGenericFormat.PrivilegeLevel))
        Else
            Throw New Exception("Privilege Level must be numeric")
        End If
        ' From here on, a column is read only if the line reaches it. A missing ID becomes "" and
        ' a missing amount 0, and either one turns off that posting.
        If lineArray.Length > LockdownGenericFormat.DepositTransID Then
            NewLine.DepositTransID = lineArray(LockdownGenericFormat.DepositTransID)
        Else
            NewLine.DepositTransID = ""
        End If
        ' Non-date text falls back to 1/1/1900 rather than throwing.
        If lineArray.Length > LockdownGenericFormat.DepositDate AndAlso IsDate(lineArray(LockdownGenericFormat.DepositDate)) Then
            NewLine.DepositDate = CDate(lineArray(LockdownGenericFormat.DepositDate))
        Else
            NewLine.DepositDate = #1/1/1900#
        End If
        ' A non-numeric amount becomes 0 instead of failing, so the deposit is skipped.
        If lineArray.Length > LockdownGenericFormat.DepositAmount AndAlso IsNumeric(lineArray(LockdownGenericFormat.DepositAmount)) Then
            NewLine.DepositAmount = CDbl(lineArray(LockdownGenericFormat.DepositAmount))
        Else
            NewLine.DepositAmount = 0
        End If

        If lineArray.Length > LockdownGenericFormat.BillingTransID Then
            NewLine.BillingTransID = lineArray(LockdownGenericFormat.BillingTransID)
        Else
            NewLine.BillingTransID = ""
        End If
        If lineArray.Length > LockdownGenericFormat.BillDate AndAlso IsDate(lineArray(LockdownGenericFormat.BillDate)) Then
            NewLine.BillDate = CDate(lineArray(LockdownGenericFormat.BillDate))
        Else
            NewLine.BillDate = #1/1/1900#
        End If
        If lineArray.Length > LockdownGenericFormat.BillAmount AndAlso IsNumeric(lineArray(LockdownGenericFormat.BillAmount)) Then
            NewLine.BillAmount = CDbl(lineArray(LockdownGenericFormat.BillAmount))
        Else
            NewLine.BillAmount = 0
        End If
        ' The PIN, agency code, confine reason and hygiene flag are trimmed here, which the exact
        ' comparisons in ProcessImportLine rely on.
        If lineArray.Length > LockdownGenericFormat.PIN Then
            NewLine.XJailPIN = lineArray(LockdownGenericFormat.PIN).Trim
        Else
            NewLine.XJailPIN = ""
        End If


        If lineArray.Length > LockdownGenericFormat.XJailAgencyCode Then
            NewLine.XJailAgencyCode = lineArray(LockdownGenericFormat.XJailAgencyCode).Trim
        Else
            NewLine.XJailAgencyCode = ""
        End If
        If lineArray.Length > LockdownGenericFormat.XJailConfineReason Then
            NewLine.XJailConfineReason = lineArray(LockdownGenericFormat.XJailConfineReason).Trim
        Else
            NewLine.XJailConfineReason = ""
        End If
        If lineArray.Length > LockdownGenericFormat.XJailHygieneKit Then
            NewLine.HygieneKit = lineArray(LockdownGenericFormat.XJailHygieneKit).Trim
        Else
            NewLine.HygieneKit = ""
        End If
        ' Unlike the deposit date, a non-blank worker date goes straight through CDate, so
        ' unparseable text throws and fails the line.
        If lineArray.Length > LockdownGenericFormat.InmateWorkerStart Then
            If lineArray(LockdownGenericFormat.InmateWorkerStart).Trim.Length > 0 Then
                NewLine.InmateWorkerStatusStart = CDate(lineArray(LockdownGenericFormat.InmateWorkerStart).Trim)
            Else
                NewLine.InmateWorkerStatusStart = #1/1/1900#
            End If
        End If

        If lineArray.Length > LockdownGenericFormat.InmateWorkerEnd Then
            If lineArray(LockdownGenericFormat.InmateWorkerEnd).Trim.Length > 0 Then
                NewLine.InmateWorkerStatusEnd = CDate(lineArray(LockdownGenericFormat.InmateWorkerEnd))
            Else
                NewLine.InmateWorkerStatusEnd = #1/1/1900#
            End If
        End If

        If lineArray.Length > LockdownGenericFormat.ReleaseDate Then
            If lineArray(LockdownGenericFormat.ReleaseDate).Trim.Length > 0 Then
                NewLine.ReleaseDate = CDate(lineArray(LockdownGenericFormat.ReleaseDate))
            Else
                NewLine.ReleaseDate = #1/1/1900#
            End If
        End If

        ' A bill code of only spaces becomes "", and any other is kept untrimmed, so surrounding
        ' spaces must match the option's codes too.
        If lineArray.Length > LockdownGenericFormat.BillCode Then
            If lineArray(LockdownGenericFormat.BillCode).Trim.Length > 0 Then
                NewLine.BillCode = lineArray(LockdownGenericFormat.BillCode)
            Else
                NewLine.BillCode = ""
            End If
        End If
        Return NewLine
    End Function

    ''' <summary>
    ''' Reads "code,level|code,level" pairs in order. An entry without a comma, or a repeated code,
    ''' throws; the exception is caught, so the table keeps the earlier entries and the import goes
    ''' on.
    ''' </summary>
    Private Sub BuildBillCodeHash()
        Try
            Dim BillCodeArray() As String = Split(GlobalSettings.UserOptions.XJailBillingCodePrivilegeList, "|")
            Dim BillCodeIndex As Integer = 0
            Dim PrivilegeIndex As Integer = 1
            For Each BillCodeString As String In BillCodeArray
                Dim BillCodeValue() As String = Split(BillCodeString, ",")
                _BillCodeHash.Add(BillCodeValue(BillCodeIndex), BillCodeValue(PrivilegeIndex))
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub AssignBillCode(BillCode As String)

    End Sub
End Class

''' <summary>
''' Lines numbered below 2 and empty lines are skipped. Every other line gives a resident ID and an
''' amount, and each positive amount is billed between DebtFund and that resident.
''' </summary>
Public Class clMassFundCreditImport
    Inherits TFFileFromString

    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Must be set through DebtFund before the import; BeforeImport throws while it is Nothing.
    ''' </summary>
    Private _DebtFund As FinancialEntity
    Private _Line As ImportLine

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim SearchName As String = ""
        If LineNumber < 2 Or Line.Length = 0 Then
            Exit Function
        End If

        Dim Resident As FinancialEntity
        Dim newline As ImportLine = ParseAlriVoTransLine(Line, LineNumber)

        ' A line with fewer than two fields comes back from the parser with no amount, so it fails
        ' here with the non-numeric message.
        If Not IsNumeric(newline.PurchaseAmount) Then
            Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric purchase amount.")
        End If
        ' The parser has already scaled the amount to cents, so a file value of 12.50 arrives as
        ' "1250" and CLng posts 1250.
        If CDbl(newline.PurchaseAmount) > 0 Then 'only do positive values
            ' Looked up by the trimmed ID exactly as given, with no dash or zero stripping; a
            ' missing resident throws at that line.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, newline.InmateID)
            If _Residents.Count < 1 Then
                Throw New Exception("Line " & LineNumber.ToString & " missing resident.")
            End If
            Resident = _Residents.Item(0)
            ' Here the debt fund is the caller and the resident the counterpart, the reverse of
            ' the fee billing in the Lockdown import.
            _DebtFund.BillInternal(Nothing, Resident, CLng(newline.PurchaseAmount), "IMPORTED CREDIT", Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)

        End If
    End Function
    Protected Overrides Function BeforeImport() As String
        If _DebtFund Is Nothing Then
            Throw New Exception("Missing Debt Fund!")

        End If
    End Function
    Public Property DebtFund As FinancialEntity
        Get
            Return _DebtFund
        End Get
        Set(value As FinancialEntity)
            _DebtFund = value
        End Set
    End Property
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function
    Public Event ImportComplete()

    Private Structure ImportLine
        Dim InmateID As String
        Dim PurchaseAmount As String

    End Structure
    Public Enum TFAlriVoTransFormat
        InmateID = 0
        PurchaseAmount = 1
    End Enum
    Private Function ParseAlriVoTransLine(Line As String, LineNumber As Integer) As ImportLine

        ' With too few fields, Exit Function returns an ImportLine whose fields are both Nothing.
        ' A non-numeric amount makes CDbl throw below, before the caller's IsNumeric check.
        Dim lineArray() As String = Line.Split(";"c)
        If lineArray.GetUpperBound(0) < 1 Then
            Exit Function
        End If
        Dim newline As ImportLine
        newline.InmateID = lineArray(TFAlriVoTransFormat.InmateID).Trim
        ' Converts the amount to cents as text: "12.50" gives "1250".
        newline.PurchaseAmount = CStr(CDbl(lineArray(TFAlriVoTransFormat.PurchaseAmount)) * 100)
        Return newline
    End Function
End Class
