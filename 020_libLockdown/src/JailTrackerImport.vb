' Imports a comma-separated offender file into resident accounts, one line per call to
' ProcessImportLine, and then closes residents who were active but absent from the file.
' BeforeImport must run first to snapshot active residents into _ActiveInmates. Each processed
' line adds its resident ID to _FoundInmates. AfterImport then compares the snapshot with the
' found IDs, so skipping either side of that order would close the wrong accounts. Each line is
' split into an ImportLine and matched to an existing resident by offender ID, then by SSN, or a
' new one is created. The resident, the primary contact and the fee auto-transaction are written
' only when the stored data differs from the line.
Imports System.Text.RegularExpressions
Imports libLockdown.TFFileFromString
Imports System
Imports System.Globalization

Public Class JailTrackerImport
    Inherits TFFileFromString

#Region " Constructor "

    Public Sub New()

    End Sub

#End Region

#Region " Local Members "

    ''' <summary>
    ''' Scratch list reused by every offender-ID and SSN lookup, so its contents are only valid
    ''' right after the latest DBFind.
    ''' </summary>
    Private _Residents As New FinancialEntityList

    ''' <summary>
    ''' Scratch list reused to load the matched resident's primary contact.
    ''' </summary>
    Private _Contacts As New ContactList

    ''' <summary>
    ''' Residents in the Resident group that were active before the import; CloseInactive walks this
    ''' list.
    ''' </summary>
    Private _ActiveInmates As New FinancialEntityList

    ''' <summary>
    ''' Resident ID strings seen in the file, possibly with duplicates; CloseInactive only tests
    ''' membership.
    ''' </summary>
    Private _FoundInmates As New ArrayList

    ''' <summary>
    ''' Counts both temp-release rewrites and full updates or opens, for the closing event log
    ''' entry.
    ''' </summary>
    Private _UpdatedInmates As Integer = 0

    Private _ClosedInmates As Integer = 0

#End Region

#Region " Enumerations "

    ''' <summary>
    ''' Zero-based field positions in a split import line; fields 13 to 18 may be missing from
    ''' shorter lines.
    ''' </summary>
    Public Enum JailTrackerFormat As Integer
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

#Region " Structures "
    Private Structure ImportLine
        Dim OffenderID As String
        Dim SSN As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Birthday As Date
        Dim Race As FinancialEntity.EthnicGroupEnum
        Dim Gender As String
        Dim Address As String
        Dim City As String
        Dim State As String
        Dim ZIP As String
        Dim Location As String
        Dim Suffix As String
        Dim BillingGroup As String
        Dim FacilityCode As String
        Dim FacilityLocation As String
        Dim BookingID As String
        Dim DOCNumber As String
    End Structure

#End Region

#Region " Functions "

    ''' <summary>
    ''' Loads the pre-import snapshot of active residents that CloseInactive later compares against.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String

        _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

    End Function

    Protected Overrides Function AfterImport() As String

        ' Missing residents are closed only when automatic closes are enabled, but the log below
        ' always reports both counts.
        If Globals.GlobalSettings.UserOptions.JailTrackerAutomaticClosesEnabled() Then

            Me.CloseInactive()

        End If

        EventLogEntry(Me.GetType, "JailTracker interface updated " & _UpdatedInmates.ToString & " accounts and closed " & _ClosedInmates.ToString & " accounts.", EventLogType.Information)

    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        'here's where you parse the line and look for valid actions
        'code copied from JTImport.pl
        Dim InstitutionCode As String = ""
        Dim CloseExempt As Integer = 0

        Dim F As FinancialEntity
        Dim C As Contact
        Dim ImportData As ImportLine = ParseImportLine(Line)

        ' A non-numeric offender ID aborts the line with an exception that names its line number.
        If Not IsNumeric(ImportData.OffenderID) Then

            Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric offender ID")

        End If

        ' Location filter: an empty configured code accepts every line, and a line whose location
        ' starts with the code, compared case-insensitively, is imported in full. For example,
        ' code MAIN accepts location main-b2. A blank location is treated as a temporary release,
        ' and any other location skips the line.
        If Globals.GlobalSettings.UserOptions.JailTrackerLocationCode().Trim.Length = 0 Then

            'update anyway

        ElseIf ImportData.Location.ToUpper.StartsWith(Globals.GlobalSettings.UserOptions.JailTrackerLocationCode.ToUpper) Then

            'continue and update record

        ElseIf ImportData.Location.Trim = "" Then

            ' Temp-release path: look up by offender ID first, and fall back to SSN only when no
            ' ID match exists.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportData.OffenderID.Trim)

            If _Residents.Count < 1 Then

                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportData.SSN.Trim)

                ' An SSN match is used only when it is unique; zero or several matches leave F
                ' unset.
                If _Residents.Count = 1 Then

                    F = _Residents.Item(0)

                End If

            Else

                F = _Residents.Item(0)

            End If

            If Not F Is Nothing Then

                _FoundInmates.Add(F.ResidentIDString)

                ' The resident is rewritten only if it currently has a location and differs from
                ' the temp-release pattern of TEMP RELEASE, the line's billing group and two blank
                ' locations. A resident with a blank Location1 is left untouched.
                If F.Location1.Trim.Length > 0 AndAlso (F.Location1.Trim <> "TEMP RELEASE" Or F.Location2.Trim <> ImportData.BillingGroup.Trim Or F.Location3.Trim <> "" Or F.Location4.Trim <> "") Then

                    F.Location1 = "TEMP RELEASE"
                    F.Location2 = ImportData.BillingGroup.Trim
                    F.Location3 = ""
                    F.Location4 = ""

                    F.DBUpdate()

                    _UpdatedInmates += 1

                End If

            End If

            ' Temp-release lines never reach the full update below, but the resident is still
            ' marked found, so CloseInactive leaves it open.
            Exit Function

        Else

            Exit Function

        End If


        'note: the following tables in IMS should automatically reflect these changes
        'Income, Disc, Inves, Use, and Vend

        'New code to update existing residents

        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportData.OffenderID.Trim)

        ' Same lookup order as the temp-release path, except that an SSN match is taken from the
        ' first row whatever the count, and no match creates a new entity.
        If _Residents.Count < 1 Then

            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportData.SSN.Trim)

            If _Residents.Count < 1 Then

                F = _Residents.NewEntity

            Else

                F = _Residents.Item(0)

            End If

        Else

            F = _Residents.Item(0)

        End If

        If Not F Is Nothing Then

            ' Loads the resident's primary contact, or prepares a new one when none exists, for
            ' both the comparison and the address write.
            _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, F.EntityID, Contact.ContactType.Primary)

            If _Contacts.Count > 0 Then

                C = _Contacts.Item(0)

            Else

                C = _Contacts.NewContact

            End If

        End If

        ' All resident and contact writes happen only when some imported field differs;
        ' ResidentsAreEqual also marks an unchanged resident as found.
        If ResidentsAreEqual(ImportData, F, C) = False Then

            F.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            F.FirstName = ImportData.FirstName.Trim
            F.LastName = ImportData.LastName.Trim
            F.MiddleName = ImportData.MiddleName.Trim
            F.SurName = ImportData.Suffix.Trim

            ' Any gender other than F, including blank, is stored as M.
            If ImportData.Gender.Trim = "F" Then
                F.Gender = "F"

            Else
                F.Gender = "M"

            End If

            F.EthnicCode = ImportData.Race

            'JailTracker record not Found in IMS
            'Want to reopen accts with same name and DOB
            If F.IsNew OrElse F.IsActive = False Then

                ' New residents and reopened inactive ones both get privilege level 5.
                F.PrivilegeLevel = 5

            End If

            F.Location1 = ImportData.Location.Trim
            F.Location2 = ImportData.BillingGroup.Trim
            F.Location3 = ImportData.FacilityCode.Trim
            F.Location4 = ImportData.FacilityLocation.Trim
            F.ResidentIDString = ImportData.OffenderID.Trim
            F.SocialSecurityID = ImportData.SSN.Trim
            F.BookingID = ImportData.BookingID.Trim

            If Globals.GlobalSettings.UserOptions.JailTrackerUsePhoneOrderID Then

                F.PhoneOrderID = ImportData.BookingID.Trim

            End If

            F.Birthday = ImportData.Birthday

            F.DOCNumber = ImportData.DOCNumber

            If Globals.GlobalSettings.UserOptions.JailTrackerAutogeneratePINs Then

                ' A PIN is generated only when none is set, so existing PINs are never overwritten
                ' by the import.
                If F.PhonePassword = 0 Then

                    'generate phone pin
                    If ImportData.Birthday <> New DateTime(1900, 1, 1) Then

                        ' The PIN is the birthday as MMDD, so 7 March gives 0307. A birthday that
                        ' failed to parse is 1 January 1900 and gives no PIN.
                        F.PhonePassword = F.Birthday.Month.ToString.PadLeft(2, "0"c) & F.Birthday.Day.ToString.PadLeft(2, "0"c)

                    End If

                End If

            End If

            'new to fix link to cashless commissary

            Dim SU = 0

            If F.IsNew Then

                ' A new resident is opened as an import with admit-kit options from the settings,
                ' and the fee auto-transaction starts only when a positive fee fund is configured.
                F.OpenEntity(Globals.GlobalSettings.Database, SU, Transaction.AddTypeEnum.Import, "IMPORTED", Globals.GlobalSettings.UserOptions.AdmitKitEnabled, DateTime.Now, DateTime.Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)

                If Not Globals.GlobalSettings.UserOptions.JailTrackerFeeFundID() <= 0 Then

                    StartAutoTransactions(F)

                End If

            Else

                ' Existing residents are saved first, and closed accounts are then reopened and
                ' get the fee auto-transaction again.
                F.DBUpdate()

                If F.IsActive = False Then 'If account was closed... open the account

                    F.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled, True)

                    If Not Globals.GlobalSettings.UserOptions.JailTrackerFeeFundID() <= 0 Then

                        StartAutoTransactions(F)

                    End If

                End If

            End If

            ' Marks the resident as present so CloseInactive skips it.
            _FoundInmates.Add(F.ResidentIDString)

            _UpdatedInmates += 1

            ' The contact is written after the resident is saved or opened, and it takes its
            ' EntityID from F at that point.
            If Not ImportData.Address Is Nothing Then

                'OK... we have a valid address on this guy... let's add it

                C.EntityID = F.EntityID

                C.Type = Contact.ContactType.Primary

                C.HomeStreet = ImportData.Address

                C.HomeCity = ImportData.City

                C.HomeState = ImportData.State

                C.HomeZIP = ImportData.ZIP

                C.Type = Contact.ContactType.Primary

                ' A contact created by NewContact is inserted, and one loaded from the database is
                ' updated.
                If C.IsNew Then

                    C.DBNew()

                Else

                    C.DBUpdate()

                End If

            End If

        End If

    End Function

    Private Function ParseImportLine(ByVal Line As String) As ImportLine

        ' Splits on commas followed by an even number of quote characters, so commas inside quoted
        ' fields are kept. For example, 1,"Smith, Jr",X splits into 1, "Smith, Jr" and X. Quotes
        ' are trimmed from each field afterwards.
        Dim Regex As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"

        Dim R As New Regex(Regex)

        Dim SplitApart() As String

        SplitApart = R.Split(Line)

        Dim MyImport As New ImportLine

        MyImport.OffenderID = SplitApart(JailTrackerFormat.OffenderID).Trim(New Char() {""""c})

        ' Dashes are removed from the SSN so that stored and lookup values use digits only.
        MyImport.SSN = SplitApart(JailTrackerFormat.SSN).Replace("-", "").Trim(New Char() {""""c})

        MyImport.LastName = SplitApart(JailTrackerFormat.LastName).Trim(New Char() {""""c})

        MyImport.FirstName = SplitApart(JailTrackerFormat.FirstName).Trim(New Char() {""""c})

        MyImport.MiddleName = SplitApart(JailTrackerFormat.Middlename).Trim(New Char() {""""c})

        ' A birthday that is missing or not in yyyy-MM-dd HH:mm:ss form, such as 1985-03-07
        ' 00:00:00, stays 1 January 1900.
        Dim Birthday As DateTime = New DateTime(1900, 1, 1)

        Try

            Birthday = DateTime.ParseExact(SplitApart(JailTrackerFormat.Birthday).Trim(New Char() {""""c}), "yyyy-MM-dd HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)

        Catch ex As Exception


        End Try

        MyImport.Birthday = Birthday

        ' Only the codes W, B, H and A map to an ethnic group; any other code becomes Unspecified.
        Select Case SplitApart(JailTrackerFormat.Race).Trim(New Char() {""""c})

            Case "W"

                MyImport.Race = FinancialEntity.EthnicGroupEnum.White

            Case "B"

                MyImport.Race = FinancialEntity.EthnicGroupEnum.Black

            Case "H"

                MyImport.Race = FinancialEntity.EthnicGroupEnum.Hispanic

            Case "A"

                MyImport.Race = FinancialEntity.EthnicGroupEnum.Oriental

            Case Else

                MyImport.Race = FinancialEntity.EthnicGroupEnum.Unspecified

        End Select

        ' Fields 7 to 12 are read by literal index, matching the enum positions Gender to
        ' Location; a line with fewer than 13 fields throws here.
        MyImport.Gender = SplitApart(7).Trim(New Char() {""""c})

        MyImport.Address = SplitApart(8).Trim(New Char() {""""c})

        MyImport.City = SplitApart(9).Trim(New Char() {""""c})

        MyImport.State = SplitApart(10).Trim(New Char() {""""c})

        MyImport.ZIP = SplitApart(11).Trim(New Char() {""""c})

        MyImport.Location = SplitApart(12).Trim(New Char() {""""c})

        ' Fields 13 to 18 default to empty when the line is shorter, so older, shorter layouts
        ' still parse.
        If SplitApart.Length > 13 Then
            MyImport.Suffix = SplitApart(13).Trim(New Char() {""""c})
        Else
            MyImport.Suffix = ""
        End If

        If SplitApart.Length > 14 Then
            MyImport.BillingGroup = SplitApart(14).Trim(New Char() {""""c})
        Else
            MyImport.BillingGroup = ""
        End If

        If SplitApart.Length > 15 Then
            MyImport.FacilityCode = SplitApart(15).Trim(New Char() {""""c})
        Else
            MyImport.FacilityCode = ""
        End If

        If SplitApart.Length > 16 Then
            MyImport.FacilityLocation = SplitApart(16).Trim(New Char() {""""c})
        Else
            MyImport.FacilityLocation = ""
        End If

        If SplitApart.Length > 17 Then
            MyImport.BookingID = SplitApart(17).Trim(New Char() {""""c})
        Else
            MyImport.BookingID = String.Empty
        End If

        If SplitApart.Length > 18 Then
            MyImport.DOCNumber = SplitApart(18).Trim(New Char() {""""c})
        Else
            MyImport.DOCNumber = String.Empty
        End If

        Return MyImport

    End Function

    ''' <summary>
    ''' Returns True only for an active, non-null resident whose every imported field matches, and
    ''' only when a contact exists whose address also matches. Birthdays are compared by short date
    ''' text, so the time of day is ignored. Gender is compared with the raw imported value, not the
    ''' F or M that ProcessImportLine stores.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal Parseline As ImportLine, ByVal Resident As FinancialEntity, ByVal Contact As Contact)

        Dim Result As Boolean = False

        If Resident Is Nothing = False AndAlso Resident.ResidentIDString = Parseline.OffenderID.Trim AndAlso Resident.SocialSecurityID = Parseline.SSN.Trim AndAlso Resident.FirstName = Parseline.FirstName.Trim AndAlso Resident.MiddleName = Parseline.MiddleName.Trim AndAlso Resident.LastName = Parseline.LastName.Trim AndAlso Resident.SurName = Parseline.Suffix.Trim AndAlso Resident.Location1 = Parseline.Location.Trim AndAlso Resident.Location2 = Parseline.BillingGroup.Trim AndAlso Resident.Location3 = Parseline.FacilityCode.Trim AndAlso Resident.Location4 = Parseline.FacilityLocation.Trim AndAlso Resident.Birthday.ToShortDateString = Parseline.Birthday.ToShortDateString AndAlso Resident.EthnicCode = Parseline.Race AndAlso Resident.Gender = Parseline.Gender AndAlso Resident.IsActive = True AndAlso Resident.BookingID = Parseline.BookingID AndAlso Resident.DOCNumber = Parseline.DOCNumber Then

            'don't forget to check the contact info

            If Not Contact Is Nothing Then

                If Contact.HomeStreet = Parseline.Address.Trim AndAlso Contact.HomeCity = Parseline.City.Trim AndAlso Contact.HomeState = Parseline.State.Trim AndAlso Contact.HomeZIP = Parseline.ZIP.Trim Then

                    Result = True

                    ' Records unchanged residents as found, because ProcessImportLine skips its
                    ' own found marking when this returns True.
                    _FoundInmates.Add(Resident.ResidentIDString)

                End If
            End If

        End If

        Return Result

    End Function

    ''' <summary>
    ''' Gives the resident a daily auto-deduction of the configured fee into the configured fee
    ''' fund.
    ''' </summary>
    Private Sub StartAutoTransactions(ByVal Resident As FinancialEntity)

        Dim SetupAutoTrans As Boolean = True


        'Default institution fee make sure it is turned on using this fee fund_ID
        'Turn of if weekender

        If Not Globals.GlobalSettings.UserOptions.JailTrackerFeeFundID > 0 Then Exit Sub


        Dim DestinationList As New FinancialEntityList

        Dim DestinationFund As FinancialEntity

        Dim AutoTransList As New AutoTransactionList

        ' Weekender, temp-release, US Marshall Service and courtesy-hold residents get no fee; the
        ' comparison is case-insensitive.
        If Resident.Location2.ToUpper = "WEEKENDER" OrElse Resident.Location1.ToUpper = "TEMP RELEASE" OrElse Resident.Location4.ToUpper = "US MARSHALL SERVICE" OrElse Resident.Location4.ToUpper = "COURTESY HOLD" Then Exit Sub


        DestinationList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.JailTrackerFeeFundID)

        ' Takes the first fund found for the configured ID, so the fee fund must exist.
        DestinationFund = DestinationList.Item(0)

        'Does resident already have an Inst Fee?
        'If the fee is not active, then see if it was last applied more than a day ago... reactivate instead of remaking auto-trans

        AutoTransList.DBFind(AutoTransactionList.DBFindEnum.ByEntityID, Resident.EntityID)

        ' Narrows the resident's auto-transactions to those paying into the fee fund.
        AutoTransList.ActivateFilter("SecEntityID = " & DestinationFund.EntityID, "", DataViewRowState.CurrentRows)

        For Each AT As AutoTransaction In AutoTransList

            ' An existing fee of the same amount blocks a same-day start when it is active, or
            ' when it is inactive but was applied less than a day ago. For example, a fee that was
            ' last applied six hours ago makes the new one start tomorrow.
            If AT.Amount = Globals.GlobalSettings.UserOptions.JailTrackerFeeAmount AndAlso ((AT.IsActive = False AndAlso DateTime.Now.Subtract(AT.DateLastApplied).TotalDays < 1) OrElse AT.IsActive = True) Then
                SetupAutoTrans = False
            End If

        Next

        ' Either branch creates the fee, running daily for 50 years; the branches differ only in
        ' whether it starts today or tomorrow.
        If SetupAutoTrans = True Then

            Resident.AutoTransaction(DestinationFund, Globals.GlobalSettings.UserOptions.JailTrackerFeeAmount, False, Globals.GlobalSettings.UserOptions.JailTrackerFeeComment, Transaction.TransactionType.AutoDeduction, Date.Now.ToShortDateString, Date.Now.AddYears(50).ToShortDateString, Date.Now.DayOfWeek, AutoTransaction.PeriodTypeEnum.Daily, 0)

        Else

            Resident.AutoTransaction(DestinationFund, Globals.GlobalSettings.UserOptions.JailTrackerFeeAmount, False, Globals.GlobalSettings.UserOptions.JailTrackerFeeComment, Transaction.TransactionType.AutoDeduction, Date.Now.AddDays(1).ToShortDateString, Date.Now.AddYears(50).ToShortDateString, Date.Now.DayOfWeek, AutoTransaction.PeriodTypeEnum.Daily, 0)

        End If

    End Sub

    ''' <summary>
    ''' Releases every pre-import active resident whose ID never appeared in _FoundInmates, so it
    ''' depends on BeforeImport having filled the snapshot.
    ''' </summary>
    Private Sub CloseInactive()

        For Each F As FinancialEntity In Me._ActiveInmates

            If Not _FoundInmates.Contains(F.ResidentIDString) Then

                ' The closed count rises before the release, so it also counts residents whose
                ' bond cancelling failed.
                _ClosedInmates += 1

                ' Bond cancelling errors are swallowed so the release below still runs.
                Try

                    Dim TL As New TransactionList

                    TL.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, F.EntityID)

                    TL.LoadDetailList()

                    For Each T As Transaction In TL

                        Transaction.CancelBond(T, T.Detail, TransactionDetail.BondStatuses.Cancelled, DateNow, DateNow, "")

                    Next


                Catch ex As Exception


                End Try
                F.ReleaseResidentOrig(3, "", "", 0, False, 0, False, DateTime.Now, DateTime.Now, "", 0, 0, Nothing, Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled)

            End If

        Next

    End Sub

#End Region

End Class
