' Keeps resident accounts in step with a comma-separated roster feed. BeforeImport loads the
' active residents plus the configured housing restriction's active assignments and rules;
' ProcessImportLine then parses each line. Lines at a matching location create, update or reopen a
' resident, refresh the primary contact, apply the housing restriction and record the resident as
' found. Lines with a blank location move a known resident to a temporary-release location.
' AfterImport calls CloseInactive, which releases, or marks as released, every active resident
' missing from the found list, then logs the opened, updated and closed counts kept across all
' lines.
Imports System.Text
Imports System.Text.RegularExpressions

Public Class JailTrackerImportV2
    Inherits TFFileFromString

#Region "Enums"
    ''' <summary>
    ''' Zero-based columns after the quote-aware split; OffenderID through Location must be present
    ''' on every line, while Suffix onward are optional and default to empty when the line is
    ''' shorter.
    ''' </summary>
    Public Enum JailTrackerFormat
        OffenderID
        SSN
        LastName
        FirstName
        Middlename
        Birthday
        Race
        Gender
        Address
        City
        State
        ZIP
        Location
        Suffix
        BillingGroup
        FacilityCode
        FacilityLocation
        BookingID
        DOCNumber
    End Enum
#End Region

#Region "Structures"
    ''' <summary>
    ''' One parsed roster line; Birthday is 1 January 1900 when the column failed to parse, Race is
    ''' already mapped to the enum and Gender is a single letter.
    ''' </summary>
    Private Structure ImportLine
        Public OffenderID As String
        Public SSN As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public Birthday As Date
        Public Race As FinancialEntity.EthnicGroupEnum
        Public Gender As String
        Public Address As String
        Public City As String
        Public State As String
        Public ZIP As String
        Public Location As String
        Public Suffix As String
        Public BillingGroup As String
        Public FacilityCode As String
        Public FacilityLocation As String
        Public BookingID As String
        Public DOCNumber As String
    End Structure

#End Region


    ''' <summary>
    ''' Reused for each database lookup by offender ID when the resident is not in the active list.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Contacts As New ContactList
    ''' <summary>
    ''' Loaded once in BeforeImport; lines are matched against it first, and CloseInactive walks it
    ''' at the end to find residents missing from the feed.
    ''' </summary>
    Private _ActiveInmates As New FinancialEntityList
    ''' <summary>
    ''' Resident ID strings seen in this run; CloseInactive closes only active residents absent from
    ''' it, so every line that should keep a resident open must add the ID here.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    ''' <summary>
    ''' These three counters are summed over the whole import and reported by AfterImport.
    ''' </summary>
    Private _UpdatedInmates As Integer = 0
    Private _OpenedInmates As Integer = 0
    Private _ClosedInmates As Integer = 0

    ''' <summary>
    ''' Active assignments of the configured housing restriction, loaded once; StartAutoTransactions
    ''' filters this list per resident instead of querying each time.
    ''' </summary>
    Private _HousingRestrictionAssignments As New RestrictionAssignmentList
    ''' <summary>
    ''' Rules of the housing restriction; a resident matching any one of them should hold the
    ''' assignment.
    ''' </summary>
    Private _HousingRestrictionRules As New RestrictionRuleList

    ''' <summary>
    ''' Both restriction lists are loaded even when the housing restriction ID is not set;
    ''' StartAutoTransactions is only called when it is greater than zero.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String

        _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        _HousingRestrictionAssignments.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, GlobalSettings.UserOptions.JailTrackerV2HousingRestrictionID)
        _HousingRestrictionRules.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, GlobalSettings.UserOptions.JailTrackerV2HousingRestrictionID)

    End Function

    ''' <summary>
    ''' Closing runs before the log entry so the closed count is included; nothing is logged when
    ''' all three counters are zero.
    ''' </summary>
    Protected Overrides Function AfterImport() As String

        CloseInactive()

        If (Me._OpenedInmates > 0 OrElse Me._UpdatedInmates > 0 OrElse Me._ClosedInmates > 0) Then
            modMisc.EventLogEntry(Me.GetType(), "JailTrackerV2 interface opened " & Me._OpenedInmates.ToString & " accounts, updated " & Me._UpdatedInmates.ToString & " accounts, and closed " & Me._ClosedInmates.ToString & " accounts.", EventLogType.Information)
        End If

    End Function

    ''' <summary>
    ''' Only two kinds of line are acted on: location matching the configured code, or blank
    ''' location; a line with any other location is ignored and its resident is not marked found, so
    ''' CloseInactive will treat that resident as gone.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim FinancialEntity As FinancialEntity
        Dim Contact As Contact
        Dim Parts As String()
        Dim ErrorString As String = ""
        Dim ImportLine As ImportLine
        Dim TransactionID As Integer = 0

        ImportLine = ParseImportLine(Line)

        ' An empty configured code accepts every line; otherwise the location must start with the
        ' code, case-insensitively: code "MAIN" accepts "main 2B" but not "ANNEX".
        If GlobalSettings.UserOptions.JailTrackerV2LocationCode.Trim.Length = 0 OrElse ImportLine.Location.ToUpper.StartsWith(GlobalSettings.UserOptions.JailTrackerV2LocationCode.ToUpper) Then

            ' Lookup order is the active list, then the database (which can return a closed
            ' resident), then a new entity, so this branch always ends with a resident.
            FinancialEntity = Me._ActiveInmates.Find(FinancialEntityList.FindEnum.ByResidentIDString, ImportLine.OffenderID.Trim)

            If (FinancialEntity Is Nothing) Then
                Me._Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportLine.OffenderID.Trim)

                If (Me._Residents.Count < 1) Then
                    FinancialEntity = Me._Residents.NewEntity
                Else
                    FinancialEntity = Me._Residents.Item(0)
                End If
            End If

            ' Check for Financial Entity changes.
            If (FinancialEntity.CompareInformationFields(Nothing, Nothing, ImportLine.FirstName, ImportLine.MiddleName, ImportLine.LastName, ImportLine.Suffix, ImportLine.Race, ImportLine.Birthday, Nothing, ImportLine.Location, ImportLine.BillingGroup, ImportLine.FacilityCode, ImportLine.FacilityLocation, True, ImportLine.SSN, Nothing, Nothing, Nothing, Nothing, ImportLine.Gender, Nothing, ImportLine.Address, ImportLine.City, ImportLine.State, ImportLine.ZIP, ImportLine.DOCNumber)) Then

                FinancialEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                FinancialEntity.FirstName = ImportLine.FirstName.Trim
                FinancialEntity.LastName = ImportLine.LastName.Trim
                FinancialEntity.MiddleName = ImportLine.MiddleName.Trim
                FinancialEntity.SurName = ImportLine.Suffix.Trim

                ' Any gender other than "F", including an unexpected letter, is stored as "M".
                If (ImportLine.Gender.Trim = "F") Then
                    FinancialEntity.Gender = "F"
                Else
                    FinancialEntity.Gender = "M"
                End If

                FinancialEntity.EthnicCode = ImportLine.Race

                ' Privilege level is reset only for a new or closed resident so a reopened account
                ' starts at the default while active ones keep theirs.
                If (FinancialEntity.IsNew OrElse Not FinancialEntity.IsActive) Then
                    FinancialEntity.PrivilegeLevel = GlobalSettings.UserOptions.DefaultPrivilegeLevel
                End If

                ' The four roster location columns map in order to Location1 through Location4;
                ' the blank-location branch and CloseInactive rely on Location1 holding the
                ' housing location.
                FinancialEntity.Location1 = ImportLine.Location.Trim
                FinancialEntity.Location2 = ImportLine.BillingGroup.Trim
                FinancialEntity.Location3 = ImportLine.FacilityCode.Trim
                FinancialEntity.Location4 = ImportLine.FacilityLocation.Trim
                FinancialEntity.ResidentIDString = ImportLine.OffenderID.Trim
                FinancialEntity.SocialSecurityID = ImportLine.SSN.Trim
                FinancialEntity.BookingID = ImportLine.BookingID.Trim

                ' With this option set, the booking ID also serves as the phone order ID.
                If GlobalSettings.UserOptions.JailTrackerV2UsePhoneOrderID() Then
                    FinancialEntity.PhoneOrderID = ImportLine.BookingID.Trim
                End If

                ' A birthday that failed to parse is 1 January 1900 and leaves the stored one as is.
                If ImportLine.Birthday <> #01/01/1900# Then
                    FinancialEntity.Birthday = ImportLine.Birthday
                End If
                FinancialEntity.DOCNumber = ImportLine.DOCNumber

                If GlobalSettings.UserOptions.JailTrackerV2AutogeneratePINs() Then
                    ' A PIN is generated only when none is set, using the birthday assigned above:
                    ' 7 March gives "0307". No PIN is generated when the birthday failed to parse.
                    If FinancialEntity.PhonePassword = 0 Then
                        If ImportLine.Birthday <> #01/01/1900# Then
                            FinancialEntity.PhonePassword = String.Concat(New String() {FinancialEntity.Birthday.Month.ToString.PadLeft(2, CChar("0")), FinancialEntity.Birthday.Day.ToString.PadLeft(2, CChar("0"))}).ToString()
                        End If
                    End If
                End If

                TransactionID = 0

                ' New residents are opened with the "IMPORTED" comment and the admit kit options,
                ' then the booking fee is checked; they count as opened.
                If (FinancialEntity.IsNew) Then
                    FinancialEntity.OpenEntity(GlobalSettings.Database,
                                               TransactionID,
                                               Transaction.AddTypeEnum.Import,
                                               "IMPORTED",
                                               GlobalSettings.UserOptions.AdmitKitEnabled,
                                               DateTime.Now,
                                               DateTime.Now, "", 0, 0,
                                               GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                    Me.BookingFeeBill(FinancialEntity)

                    Me._OpenedInmates += 1
                Else
                    Me._UpdatedInmates += 1

                    ' Existing residents are saved first and count as updated even when they are
                    ' then reopened.
                    FinancialEntity.DBUpdate(Nothing)

                    ' Look to see if the resident is in-active; that means they
                    ' were closed in-error or they were released and re-admitted
                    ' in-error

                    If (Not FinancialEntity.IsActive) Then
                        ' Reopening a closed resident also runs the booking fee check, as for a
                        ' new resident.
                        FinancialEntity.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled, True)
                        Me.BookingFeeBill(FinancialEntity)
                    End If
                End If

                If (FinancialEntity IsNot Nothing) Then
                    ' The resident's primary contact is reused when one exists; otherwise a new
                    ' one is prepared.
                    Me._Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, FinancialEntity.EntityID, Contact.ContactType.Primary)

                    If (Me._Contacts.Count > 0) Then
                        Contact = Me._Contacts.Item(0)
                    Else
                        Contact = Me._Contacts.NewContact
                    End If

                End If

                ' ParseImportLine always sets Address to a string, so the contact is written for
                ' every changed resident, even with an empty address.
                If (ImportLine.Address IsNot Nothing) Then
                    Contact.EntityID = FinancialEntity.EntityID
                    Contact.Type = Contact.ContactType.Primary
                    Contact.HomeStreet = ImportLine.Address
                    Contact.HomeCity = ImportLine.City
                    Contact.HomeState = ImportLine.State
                    Contact.HomeZIP = ImportLine.ZIP

                    Contact.Type = Contact.ContactType.Primary

                    If (Contact.IsNew) Then
                        Contact.DBNew(Nothing)
                    Else
                        Contact.DBUpdate(Nothing)
                    End If
                End If
            End If

            ' The housing check runs for every matching line, changed or not, so assignments
            ' follow rule changes without a field change.
            If GlobalSettings.UserOptions.JailTrackerV2HousingRestrictionID > 0 Then
                ' Use the resident import to start auto transactions
                Call Me.StartAutoTransactions(FinancialEntity)
            End If

            ' Recorded after any save, so a new resident is found by the ID string just assigned.
            Me._FoundInmates.Add(FinancialEntity.ResidentIDString)

        ElseIf ImportLine.Location.Trim = "" Then
            'this person is at [Location == ""] needs to be closed out

            ' Look to see if the resident already exists
            FinancialEntity = Me._ActiveInmates.Find(FinancialEntityList.FindEnum.ByResidentIDString, ImportLine.OffenderID.Trim)

            ' No resident is created for a blank-location line; an existing one is used only when
            ' the database returns exactly one match.
            If (FinancialEntity Is Nothing) Then
                Me._Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportLine.OffenderID.Trim)

                If (Me._Residents.Count = 1) Then
                    FinancialEntity = Me._Residents.Item(0)
                End If
            End If

            If (FinancialEntity IsNot Nothing) Then
                ' Marking the resident found keeps CloseInactive from releasing them; they are
                ' moved to the temporary-release location instead.
                Me._FoundInmates.Add(FinancialEntity.ResidentIDString)

                'If we are going to move this person to a different location in Jtrack - then there is no need to delete it, the user 
                'should delete it out of JTrack and we will import it and update it's location. UNLESS we set up a Temp Release group
                'and we would send them to this TEMP RELEASE group.  By Clearing Slot 3 it will eventually be taken out of the temp release
                'group (if it needs to be)

                If FinancialEntity.Location1.Trim.Length > 0 Then
                    ' The resident is rewritten only when any of the four target values differs,
                    ' so a repeated feed neither saves again nor counts again; residents with an
                    ' empty Location1 are left untouched.
                    If FinancialEntity.Location1.Trim <> "TEMP RELEASE" Or FinancialEntity.Location2.Trim <> ImportLine.BillingGroup.Trim _
                         Or FinancialEntity.Location3.Trim <> "" Or FinancialEntity.Location4.Trim <> "" Then

                        FinancialEntity.Location1 = "TEMP RELEASE"
                        FinancialEntity.Location2 = ImportLine.BillingGroup.Trim
                        FinancialEntity.Location3 = ""
                        FinancialEntity.Location4 = ""
                        FinancialEntity.DBUpdate(Nothing)

                        Me._UpdatedInmates += 1
                    End If
                End If
            End If
        End If
    End Function

    Private Function ParseImportLine(Line As String) As ImportLine
        Dim Parts As String()
        ' Splits on commas followed by an even number of double quotes, i.e. commas outside quoted
        ' text: 1,"Smith, Jr",X gives 1, "Smith, Jr" and X, and each part then has its outer
        ' quotes trimmed.
        Dim ParseExpression As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim MyRegex As New System.Text.RegularExpressions.Regex(ParseExpression)
        Dim ImportLine As ImportLine
        ' 1 January 1900 stays as the birthday when parsing fails; ProcessImportLine treats that
        ' value as "no birthday".
        Dim tempDate As Date = #01/01/1900#

        Parts = MyRegex.Split(Line)

        ImportLine.OffenderID = Parts(JailTrackerFormat.OffenderID).Trim(""""c)
        ImportLine.SSN = Parts(JailTrackerFormat.SSN).Replace("-", "").Trim(""""c)
        ImportLine.LastName = Parts(JailTrackerFormat.LastName).Trim(""""c)
        ImportLine.FirstName = Parts(JailTrackerFormat.FirstName).Trim(""""c)
        ImportLine.MiddleName = Parts(JailTrackerFormat.Middlename).Trim(""""c)

        Try
            ' Only the exact form yyyy-MM-dd HH:mm:ss parses, e.g. "1985-03-07 00:00:00"; any
            ' other text, including a date without the time part, is swallowed and leaves the 1900
            ' value.
            tempDate = Date.ParseExact(Parts(JailTrackerFormat.Birthday).Trim(""""c), "yyyy-MM-dd HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        Catch ex As Exception
        End Try

        ImportLine.Birthday = tempDate

        ' Only the uppercase codes W, B, H and A are mapped; any other value, including lowercase
        ' letters or an empty column, becomes Unspecified.
        Select Case Parts(JailTrackerFormat.Race).Trim(""""c)
            Case "W"
                ImportLine.Race = FinancialEntity.EthnicGroupEnum.White
            Case "B"
                ImportLine.Race = FinancialEntity.EthnicGroupEnum.Black
            Case "H"
                ImportLine.Race = FinancialEntity.EthnicGroupEnum.Hispanic
            Case "A"
                ImportLine.Race = FinancialEntity.EthnicGroupEnum.Oriental
            Case Else
                ImportLine.Race = FinancialEntity.EthnicGroupEnum.Unspecified
        End Select

        ImportLine.Gender = Parts(JailTrackerFormat.Gender).Trim(""""c)
        ' Only the first character is kept ("Female" gives "F"); an empty column defaults to "M".
        If (ImportLine.Gender.Length > 0) Then
            ImportLine.Gender = ImportLine.Gender.Substring(0, 1)
        Else
            ImportLine.Gender = "M"
        End If
        ImportLine.Address = Parts(JailTrackerFormat.Address).Trim(""""c)
        ImportLine.City = Parts(JailTrackerFormat.City).Trim(""""c)
        ImportLine.State = Parts(JailTrackerFormat.State).Trim(""""c)
        ImportLine.ZIP = Parts(JailTrackerFormat.ZIP).Trim(""""c)
        ImportLine.Location = Parts(JailTrackerFormat.Location).Trim(""""c)

        ' Compares the part count with the column index: Suffix is index 13, so the line needs at
        ' least 14 parts, otherwise the field is empty.
        If (Parts.Length > JailTrackerFormat.Suffix) Then
            ImportLine.Suffix = Parts(JailTrackerFormat.Suffix).Trim(""""c)
        Else
            ImportLine.Suffix = ""
        End If

        If (Parts.Length > JailTrackerFormat.BillingGroup) Then
            ImportLine.BillingGroup = Parts(JailTrackerFormat.BillingGroup).Trim(""""c)
        Else
            ImportLine.BillingGroup = ""
        End If

        If (Parts.Length > JailTrackerFormat.FacilityCode) Then
            ImportLine.FacilityCode = Parts(JailTrackerFormat.FacilityCode).Trim(""""c)
        Else
            ImportLine.FacilityCode = ""
        End If

        If (Parts.Length > JailTrackerFormat.FacilityLocation) Then
            ImportLine.FacilityLocation = Parts(JailTrackerFormat.FacilityLocation).Trim(""""c)
        Else
            ImportLine.FacilityLocation = ""
        End If

        If (Parts.Length > JailTrackerFormat.BookingID) Then
            ImportLine.BookingID = Parts(JailTrackerFormat.BookingID).Trim(""""c)
        Else
            ImportLine.BookingID = String.Empty
        End If

        If (Parts.Length > JailTrackerFormat.DOCNumber) Then
            ImportLine.DOCNumber = Parts(JailTrackerFormat.DOCNumber).Trim(""""c)
        Else
            ImportLine.DOCNumber = String.Empty
        End If

        Return ImportLine

    End Function

    ''' <summary>
    ''' This functions checks for autotransactions applicable to the newly imported or 
    ''' existing resident. These transactions will be applied based on the resident's
    ''' house staying code
    ''' </summary>
    Private Sub StartAutoTransactions(Resident As FinancialEntity)
        ' The resident should hold the housing restriction when any rule matches; a match without
        ' an existing active assignment creates one, no match removes any assignment, and a match
        ' with an existing assignment changes nothing.
        Dim RestrictionAssignment As RestrictionAssignment
        Dim RestrictionAlreadyAssigned As Boolean
        Dim housingRestriction As Restriction
        Dim housingRestrictionList As RestrictionList
        Dim hasHousingRestrictionAlready As Boolean

        ' Check to see if the HousingRestrictionID was set

        If (GlobalSettings.UserOptions.JailTrackerV2HousingRestrictionID > 0) Then

            ' Assume that the restriction has not been assigned

            RestrictionAlreadyAssigned = False

            housingRestrictionList = New RestrictionList

            ' Assume the resident is not already assigned a house restriction
            hasHousingRestrictionAlready = False

            ' The previous filter is cleared first so Count reflects only this resident's active
            ' assignments from the list loaded in BeforeImport.
            Me._HousingRestrictionAssignments.DeactivateFilter()
            Me._HousingRestrictionAssignments.ActivateFilter("EntityID = " & Resident.EntityID, "", DataViewRowState.CurrentRows)

            ' Is there an active restriction already assigned to this resident?

            hasHousingRestrictionAlready = (Me._HousingRestrictionAssignments.Count > 0)

            ' Get the housing restriction from the database - this is the same as above
            ' and should be cached in the future

            housingRestrictionList.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.JailTrackerV2HousingRestrictionID)

            ' If we can't find the restriction, then throw an error

            If (housingRestrictionList.Count = 0) Then
                Throw New Exception("JailTrackerV2 Resident Import Error: Housing restriction set but the restriction no longer exists")
            End If

            ' Pick the first restriction

            housingRestriction = housingRestrictionList.Item(0)

            ' Check if the resident qualifies for the restriction rule. 
            ' If the restriction rule matches the resident and is not already assigned, assign the restriction. 
            ' If the restriction rule does not but the resident with the restriction assigned, remove the assignment.

            For Each RestrictionRule As RestrictionRule In Me._HousingRestrictionRules
                ' A single matching rule is enough; the loop keeps going but can only set the flag
                ' to True.
                If (RestrictionRule.IsMatch(Resident)) Then
                    RestrictionAlreadyAssigned = True
                End If
            Next

            ' If the restriction is not already assigned, assign the restriction to the resident
            ' Otherwise, remove the restriction from the resident

            If (RestrictionAlreadyAssigned AndAlso Not hasHousingRestrictionAlready) Then
                ' Assign the restriction

                RestrictionAssignment = Me._HousingRestrictionAssignments.NewRestrictionAssignment
                RestrictionAssignment.RestrictionID = housingRestriction.RestrictionID
                RestrictionAssignment.EntityID = Resident.EntityID
                RestrictionAssignment.DBNew(Nothing)
            ElseIf Not RestrictionAlreadyAssigned Then
                ' Removal queries the database for the assignment rather than using the filtered
                ' list.
                RemoveRestriction(Resident)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Bills the resident the booking fee.
    ''' </summary>
    ''' <param name="Resident">The resident to bill the fee to.</param>
    Private Sub BookingFeeBill(ByVal Resident As FinancialEntity)
        'Code to give a newly imported resident their Booking Fee

        If GlobalSettings.UserOptions.JailTrackerV2BookingRestrictionID > 0 Then

            ' Load the booking restriction
            Dim BookingRestrictions As New RestrictionList()
            ' The booking fee is only considered when the booking restriction is active, its fund
            ' exists and any of its rules matches the resident.
            Dim BookingRestriction As Restriction
            BookingRestrictions.dbfind(RestrictionList.DBFindEnum.ByID,
                                       GlobalSettings.UserOptions.JailTrackerV2BookingRestrictionID)

            ' If we can't find the restriction, then throw an error

            If (BookingRestrictions.Count = 0) Then
                Throw New Exception("JailTrackerV2 Resident Import Error: Booking restriction set but the restriction no longer exists")
            End If

            BookingRestriction = BookingRestrictions.Item(0)

            If BookingRestriction.IsActive Then

                Dim depositEntityList As FinancialEntityList = New FinancialEntityList()
                ' The billing fund is looked up by the restriction's AutoBillingFundID; a missing
                ' fund stops the line with an exception.
                depositEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, BookingRestriction.AutoBillingFundID)

                If depositEntityList.Count = 0 Then
                    Throw New Exception("JailTrackerV2 Resident Import Error: Booking restriction set but no billing fund specified")
                End If

                Dim DepositFund As FinancialEntity = depositEntityList.Item(0)

                Dim IsBookingRestricted As Boolean = False

                Dim BookingRestrictionRules As New RestrictionRuleList
                BookingRestrictionRules.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID,
                                             GlobalSettings.UserOptions.JailTrackerV2BookingRestrictionID)

                For Each RestrictionRule As RestrictionRule In BookingRestrictionRules
                    If RestrictionRule.IsMatch(Resident) Then
                        IsBookingRestricted = True
                    End If
                Next

                If (IsBookingRestricted = True) Then

                    ' Guards against double billing on the same day: active bills between the
                    ' resident and the fund from today up to tomorrow are loaded and filtered to
                    ' the fee amount, so a resident reopened hours after being billed a fee of
                    ' 1500 is not billed 1500 again.
                    Dim transactionList As TransactionList = New TransactionList()
                    transactionList.DBFind(True,
                                           TransactionList.DBFindEnum.ActiveBillsByPrimaryAndSecEntities,
                                           Resident.EntityID,
                                           DepositFund.EntityID,
                                           Nothing,
                                           modMisc.DateToday(),
                                           Date.Now.AddDays(1))

                    transactionList.ActivateFilter("WriteAmount=" & BookingRestriction.AutoBillingFundAmount.ToString, "", DataViewRowState.CurrentRows)

                    If transactionList.Count = 0 Then
                        ' The bill is raised on the resident against the fund for the
                        ' restriction's fee amount and comment, as a sales fee.
                        Resident.BillInternal(Nothing,
                                              DepositFund,
                                              BookingRestriction.AutoBillingFundAmount,
                                              BookingRestriction.AutoBillingFundComment,
                                              Transaction.BillTypeEnum.SalesFees,
                                              0,
                                              0,
                                              modMisc.DateNow,
                                              modMisc.DateNow,
                                              "",
                                              0,
                                              0,
                                              0,
                                              True,
                                              0,
                                              False,
                                              True,
                                              Nothing,
                                              0)
                    End If

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Active residents that were not found in the import have their pending bonds
    ''' cancelled and are then released, or moved to the released location if they
    ''' still hold funds
    ''' </summary>
    Private Sub CloseInactive()

        ' Closing only runs when enabled and more than two residents were found: a feed with zero
        ' to two matching lines, such as an empty or cut-off file, closes nobody.
        If (GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts AndAlso Me._FoundInmates.Count > 2) Then
            For Each FinancialEntity As FinancialEntity In Me._ActiveInmates
                ' Matching is by exact resident ID string against the IDs collected during the
                ' import.
                If (Not Me._FoundInmates.Contains(FinancialEntity.ResidentIDString)) Then

                    ' Failures while removing the housing restriction or cancelling bonds are
                    ' swallowed so the release below still runs.
                    Try
                        ' Before closing the account, cancel any outstanding bonds
                        Dim transactionList As TransactionList = New TransactionList
                        transactionList.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, FinancialEntity.EntityID)
                        transactionList.LoadDetailList()

                        Call Me.RemoveRestriction(FinancialEntity)

                        ' Cancel any pending bonds
                        For Each tempTransaction As Transaction In transactionList
                            Transaction.CancelBond(tempTransaction, tempTransaction.Detail, TransactionDetail.BondStatuses.Cancelled, modMisc.DateNow, modMisc.DateNow, "")
                        Next
                    Catch ex As Exception

                    End Try


                    ' A zero balance, or the option that allows closing with funds, releases the
                    ' resident and counts as closed; otherwise the resident stays open but is
                    ' moved to "RELEASED" once, counting as updated only on the first move.
                    If ((FinancialEntity.GetPrimaryAccountBalance() = 0) OrElse (GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds)) Then
                        FinancialEntity.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Backend, "", "", 0, False, 0, False, DateTime.Now, DateTime.Now, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                        Me._ClosedInmates += 1
                    Else
                        If (FinancialEntity.Location1 <> "RELEASED") Then
                            FinancialEntity.Location1 = "RELEASED"
                            FinancialEntity.Location2 = ""
                            FinancialEntity.Location3 = ""
                            FinancialEntity.Location4 = ""
                            FinancialEntity.DBUpdate(Nothing)
                            Me._UpdatedInmates += 1
                        End If
                    End If

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Remove the house restriction if applied to the resident
    ''' </summary>
    Private Sub RemoveRestriction(Resident As FinancialEntity)

        Dim RestrictionAssignmentList As RestrictionAssignmentList
        Dim RestrictionAssignment As RestrictionAssignment

        ' Get the restriction for the resident

        RestrictionAssignmentList = New RestrictionAssignmentList
        ' Looks up active assignments of the configured housing restriction for this resident;
        ' only the first one found is removed and saved, and none found means nothing changes.
        RestrictionAssignmentList.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, GlobalSettings.UserOptions.JailTrackerV2HousingRestrictionID, Resident.EntityID)

        If RestrictionAssignmentList.Count > 0 Then
            RestrictionAssignment = RestrictionAssignmentList.Item(0)

            If RestrictionAssignment IsNot Nothing Then
                RestrictionAssignment.RemoveAssignment()
                RestrictionAssignment.DBUpdate(Nothing)
            End If
        End If
    End Sub

End Class
