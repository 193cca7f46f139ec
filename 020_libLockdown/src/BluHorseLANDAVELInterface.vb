''' <summary>
''' Imports a semicolon-delimited resident feed one line at a time, creating or updating a resident
''' financial entity per line and keeping its status, restrictions, primary contact and fees in step
''' with the feed. ProcessImportLine overrides the base class's per-line step: it hands the raw text
''' to ParseSmartResidentLine, which returns an ImportLine value, then matches an existing entity by
''' resident ID, then by booking ID, and otherwise starts a new one. Feed status closes, reopens or
''' simply saves the entity, the housing code decides which of the daily-billing and weekender
''' restrictions stays assigned, and the diabetic and contract flags add or remove their own
''' restrictions. Restriction IDs, the fee fund and the fee amount come from global user options; an
''' option value of zero or less turns off diabetic, contract and fee handling. AfterImport raises
''' ImportComplete for listeners.
''' </summary>
Public Class BluHorseLANDAVELInterface
    Inherits TFFileFromString

    ''' <summary>
    ''' Reused for every line's resident lookup; after each DBFind only Item(0) is taken, so when
    ''' several entities share an ID the first one returned is updated.
    ''' </summary>
    Private _Residents As New FinancialEntityList

    ''' <summary>
    ''' Holds one parsed feed line; ParseSmartResidentLine fills in defaults for optional fields the
    ''' feed left out, and birth and book-in dates stay as text so ProcessImportLine can test them
    ''' with IsDate before converting.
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
        Dim IsActive As String
        Dim HousingCode As String
        Dim ContractBit As Boolean
        Dim Address As String
        Dim City As String
        Dim State As String
        Dim Zip As String
        Dim DiabeticBit As Boolean
        Dim PhotoFile As String
        Dim ExpectedReleaseDate As Date
        Dim FarmOutLocation As String
        Dim SSN As String
    End Structure
    Private _Line As ImportLine

    ''' <summary>
    ''' Members take the values 0 to 26 in declaration order, the same positions
    ''' ParseSmartResidentLine reads from the split line.
    ''' </summary>
    Enum LockdownGenericFormat
        InternalBookingID
        InmateID
        FirstName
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
        HousingCode
        ContractBit
        Address
        City
        State
        Zip
        DiabeticBit
        PhotoFile
        AnticipatedReleaseDate
        FarmOut
        SSN
    End Enum

    ''' <summary>
    ''' Per line, the steps run in this order: parse, find or create the entity, clear billing
    ''' restrictions on a returning inactive resident, copy fields, open, close, reopen or save,
    ''' then sync restrictions and the primary contact. Parse errors such as a non-numeric privilege
    ''' level or too few fields are not caught here, so they leave the method before anything is
    ''' written.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Account As String = ""
        Dim BookinID As Integer = 0
        Dim Address As InterfaceTransactionDetailList = New InterfaceTransactionDetailList
        Dim ImportRealLine As ImportLine = ParseSmartResidentLine(Line, LineNumber)
        ' Resident ID is tried before booking ID, so a line whose resident ID matches nothing but
        ' whose booking ID matches still updates the existing record; only a line matching neither
        ' creates a new entity.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportRealLine.InmateID.Trim)
        Dim RezEntity As FinancialEntity = Nothing
        If _Residents.Count < 1 Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ImportRealLine.InternalBookingID.Trim)
            If _Residents.Count < 1 Then
                RezEntity = _Residents.NewEntity
            Else
                RezEntity = _Residents.Item(0)
            End If
        Else
            RezEntity = _Residents.Item(0)
        End If
        Try
            ' Only an existing entity that is currently inactive gets here: its weekender and
            ' daily-billing assignments are both cleared, so the housing-code step below starts
            ' from none. Any exception in this block is caught and discarded, so the rest of the
            ' line still imports.
            If RezEntity.IsNew = False Then
                If RezEntity.IsActive = False Then
                    Dim Restrictions As RestrictionList = New RestrictionList
                    Dim RestrictAssign As RestrictionAssignmentList = New RestrictionAssignmentList
                    Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.BluHorseWeekenderRestrictionID(""))
                    Dim WeekendRestrict As Restriction = Restrictions.Item(0)
                    RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, WeekendRestrict.RestrictionID, RezEntity.EntityID)
                    If RestrictAssign.Count > 0 Then
                        For Each Assign As RestrictionAssignment In RestrictAssign
                            Assign.RemoveAssignment()
                            Assign.DBUpdate()
                        Next
                    End If
                    Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.BluHorseDailyBillingRestrictionID(""))
                    Dim DailyBillingRestrict As Restriction = Restrictions.Item(0)
                    RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, DailyBillingRestrict.RestrictionID, RezEntity.EntityID)
                    If RestrictAssign.Count > 0 Then
                        For Each Assign As RestrictionAssignment In RestrictAssign
                            Assign.RemoveAssignment()
                            Assign.DBUpdate()
                        Next
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
        ' Names are trimmed before storing; the feed's suffix goes into SurName.
        RezEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        RezEntity.FirstName = ImportRealLine.FirstName.Trim
        RezEntity.LastName = ImportRealLine.LastName.Trim
        RezEntity.MiddleName = ImportRealLine.MiddleName.Trim
        RezEntity.SurName = ImportRealLine.Suffix.Trim

        ' Only F, in any case, gives female; blank or any other value becomes M.
        If String.Compare(ImportRealLine.Sex.Trim, "F", True) = 0 Then
            RezEntity.Gender = "F"
        Else
            RezEntity.Gender = "M"
        End If
        ' Race must be a numeric code cast straight to EthnicGroupEnum, so "3" becomes the member
        ' with value 3; a non-numeric value throws out of the method, and blank maps to
        ' Unspecified.
        If ImportRealLine.Race.Trim.Length > 0 Then
            RezEntity.EthnicCode = CType(CInt(ImportRealLine.Race), FinancialEntity.EthnicGroupEnum)
        Else
            RezEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If

        RezEntity.PrivilegeLevel = ImportRealLine.PrivilegeLevel
        RezEntity.Location1 = ImportRealLine.Location1.Trim
        RezEntity.Location2 = ImportRealLine.Location2.Trim
        RezEntity.Location3 = ImportRealLine.Location3.Trim
        RezEntity.Location4 = ImportRealLine.Location4.Trim
        RezEntity.ResidentIDString = ImportRealLine.InmateID.Trim
        ' With no internal booking ID the inmate ID doubles as the booking ID and PhoneOrderID is
        ' left as it was; otherwise the internal booking ID fills both.
        If ImportRealLine.InternalBookingID.Length = 0 Then
            RezEntity.BookingID = ImportRealLine.InmateID.Trim
        Else
            RezEntity.BookingID = ImportRealLine.InternalBookingID.Trim
            RezEntity.PhoneOrderID = ImportRealLine.InternalBookingID.Trim
        End If
        ' A missing or invalid date leaves the entity's stored book-in date or birthday unchanged.
        If IsDate(ImportRealLine.BookinDate) = True Then
            RezEntity.BookInDate = CDate(ImportRealLine.BookinDate)
        End If
        If IsDate(ImportRealLine.DateofBirth) = True Then
            RezEntity.Birthday = CDate(ImportRealLine.DateofBirth)
        End If
        RezEntity.HeldForAgency = ImportRealLine.HousingCode
        RezEntity.PhotoFile = ImportRealLine.PhotoFile
        If ImportRealLine.SSN.Trim.Length > 0 Then
            RezEntity.SocialSecurityID = ImportRealLine.SSN.Trim
        End If
        ' The parser leaves 1 Jan 1800 when field 24 is absent and the default Date (year 1) when
        ' it is present but not a date; both fall at or before 1 Jan 1900, so the stored scheduled
        ' release date is kept.
        If IsDate(ImportRealLine.ExpectedReleaseDate) = True Then
            If ImportRealLine.ExpectedReleaseDate > New Date(1900, 1, 1) Then
                RezEntity.ScheduledReleaseDate = ImportRealLine.ExpectedReleaseDate
            End If
        End If
        ' New entities are opened as imported admissions, using the admit kit options and the
        ' current time for both dates. With housing code 043 the processing fee is also billed,
        ' but only when the fee fund ID and the fee amount options are both above zero.
        If RezEntity.IsNew = True Then
            RezEntity.OpenEntity(Globals.GlobalSettings.Database, BookinID,
                                 Transaction.AddTypeEnum.Import,
                                 "IMPORTED",
                                 Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Now, Now, "", 0, 0,
                                 Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
            If RezEntity.HeldForAgency = "043" Then
                If Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeFundID("") > 0 AndAlso Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeAmount("") > 0 Then
                    Dim feeFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeFundID(""))
                    RezEntity.BillInternal(Nothing, feeFund, Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeAmount(""), "Automatic Processing Fee Charge", Transaction.BillTypeEnum.SalesFees,
                                           0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, True, 0, False, True, Nothing, 0)
                End If
            End If
        End If

        ' Feed status is compared as exact text: "False" or "0" closes an active resident, "True"
        ' or "1" reopens an inactive one, and any other value, or a status that already matches,
        ' falls through to the plain save.
        If RezEntity.IsActive = True AndAlso (ImportRealLine.IsActive = "False" OrElse ImportRealLine.IsActive = "0") Then
            ' Every active bond for the entity is cancelled before release; any failure while
            ' loading or cancelling is caught and ignored, so the release below still runs.
            Try
                Dim CashOutList As New TransactionList
                CashOutList.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, RezEntity.EntityID)
                CashOutList.LoadDetailList()
                For Each tb As Transaction In CashOutList
                    Transaction.CancelBond(tb, tb.Detail, TransactionDetail.BondStatuses.Cancelled, modMisc.DateNow(), modMisc.DateNow(), "")
                Next
            Catch ex As Exception

            End Try
            RezEntity.ReleaseResidentOrig(3, "", "Closed By Interface", 0, False, 0, False, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, Nothing, Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))
        ElseIf RezEntity.IsActive = False AndAlso (ImportRealLine.IsActive = "True" OrElse ImportRealLine.IsActive = "1") Then
            RezEntity.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
            If RezEntity.HeldForAgency = "043" Then
                If Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeFundID("") > 0 AndAlso Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeAmount("") > 0 Then
                    Dim feeFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeFundID(""))
                    RezEntity.BillInternal(Nothing, feeFund, Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeAmount(""), "Automatic Processing Fee Charge", Transaction.BillTypeEnum.SalesFees,
                                           0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, True, 0, False, True, Nothing, 0)
                End If
            End If
        Else
            ' Field changes on an entity whose feed status caused no close or reopen are saved
            ' here.
            RezEntity.DBUpdate(Nothing)
        End If
        Try
            Dim Restrictions As RestrictionList = New RestrictionList
            Dim RestrictAssign As RestrictionAssignmentList = New RestrictionAssignmentList
            ' Housing code 043 keeps only the daily-billing restriction, 043W keeps only the
            ' weekender one, and any other code removes both. An assignment is added only when
            ' none is active, so importing the same line again does not duplicate it. Any
            ' exception in this block is caught and ignored.
            If RezEntity.HeldForAgency = "043" Then
                Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.BluHorseDailyBillingRestrictionID(""))
                Dim Restrict As Restriction = Restrictions.Item(0)
                RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Restrict.RestrictionID, RezEntity.EntityID)
                If RestrictAssign.Count = 0 Then
                    Dim Assign As RestrictionAssignment = RestrictAssign.NewRestrictionAssignment
                    Assign.RestrictionID = Restrict.RestrictionID
                    Assign.EntityID = CInt(RezEntity.EntityID)
                    Assign.IsAutoRemove = False
                    Assign.DBNew()
                End If
                Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.BluHorseWeekenderRestrictionID(""))
                Restrict = Restrictions.Item(0)
                RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Restrict.RestrictionID, RezEntity.EntityID)
                If RestrictAssign.Count > 0 Then
                    For Each Assign As RestrictionAssignment In RestrictAssign
                        Assign.RemoveAssignment()
                        Assign.DBUpdate()
                    Next
                End If
            ElseIf RezEntity.HeldForAgency = "043W" Then
                Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.BluHorseWeekenderRestrictionID(""))
                Dim Restrict As Restriction = Restrictions.Item(0)
                RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Restrict.RestrictionID, RezEntity.EntityID)
                If RestrictAssign.Count = 0 Then
                    Dim Assign As RestrictionAssignment = RestrictAssign.NewRestrictionAssignment
                    Assign.RestrictionID = Restrict.RestrictionID
                    Assign.EntityID = CInt(RezEntity.EntityID)
                    Assign.IsAutoRemove = False
                    Assign.DBNew()
                End If
                Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.BluHorseDailyBillingRestrictionID(""))
                Restrict = Restrictions.Item(0)
                RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Restrict.RestrictionID, RezEntity.EntityID)
                If RestrictAssign.Count > 0 Then
                    For Each Assign As RestrictionAssignment In RestrictAssign
                        Assign.RemoveAssignment()
                        Assign.DBUpdate()
                    Next
                End If
            Else
                Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.BluHorseWeekenderRestrictionID(""))
                Dim Restrict As Restriction = Restrictions.Item(0)
                RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Restrict.RestrictionID, RezEntity.EntityID)
                If RestrictAssign.Count > 0 Then
                    For Each Assign As RestrictionAssignment In RestrictAssign
                        Assign.RemoveAssignment()
                        Assign.DBUpdate()
                    Next
                End If
                Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.BluHorseDailyBillingRestrictionID(""))
                Restrict = Restrictions.Item(0)
                RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Restrict.RestrictionID, RezEntity.EntityID)
                If RestrictAssign.Count > 0 Then
                    For Each Assign As RestrictionAssignment In RestrictAssign
                        Assign.RemoveAssignment()
                        Assign.DBUpdate()
                    Next
                End If
            End If
        Catch ex As Exception

        End Try

        ' Each line rewrites the primary contact's home address from the feed, even with the
        ' blanks the parser sets when fields 18 to 21 are absent; when the entity has no primary
        ' contact one is created.
        Dim RezContactList As New ContactList
        RezContactList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, RezEntity.EntityID, Contact.ContactType.Primary)
        Dim RezPrimaryContact As Contact
        If RezContactList.Count > 0 Then
            RezPrimaryContact = RezContactList.Item(0)
        Else
            RezPrimaryContact = RezContactList.NewContact
        End If
        RezPrimaryContact.EntityID = RezEntity.EntityID
        RezPrimaryContact.Type = Contact.ContactType.Primary
        RezPrimaryContact.HomeStreet = ImportRealLine.Address
        RezPrimaryContact.HomeCity = ImportRealLine.City
        RezPrimaryContact.HomeState = ImportRealLine.State
        RezPrimaryContact.HomeZIP = ImportRealLine.Zip
        RezPrimaryContact.Type = Contact.ContactType.Primary
        RezPrimaryContact.IsActive = True
        If RezPrimaryContact.IsNew = True Then
            RezPrimaryContact.DBNew()
        Else
            RezPrimaryContact.DBUpdate()
        End If

        ' Diabetic and contract restrictions are synced only when the entity's IsActive is True at
        ' this point; otherwise its assignments are left as they were. Each sync is skipped when
        ' its option ID is zero or less; a true flag adds an assignment if none is active, and a
        ' false flag removes every active one.
        If RezEntity.IsActive = True Then
            If Globals.GlobalSettings.UserOptions.BluHorseDiabeticRestrictionID("") > 0 Then
                Dim Restrictions As RestrictionList = New RestrictionList
                Dim RestrictAssign As RestrictionAssignmentList = New RestrictionAssignmentList
                Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.BluHorseDiabeticRestrictionID(""))
                Dim Restrict As Restriction = Restrictions.Item(0)
                If ImportRealLine.DiabeticBit = False Then
                    RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Restrict.RestrictionID, RezEntity.EntityID)
                    If RestrictAssign.Count > 0 Then
                        For Each Assign As RestrictionAssignment In RestrictAssign
                            Assign.RemoveAssignment()
                            Assign.DBUpdate()
                        Next
                    End If
                Else
                    RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Restrict.RestrictionID, RezEntity.EntityID)
                    If RestrictAssign.Count = 0 Then
                        Dim Assign As RestrictionAssignment = RestrictAssign.NewRestrictionAssignment
                        Assign.RestrictionID = Restrict.RestrictionID
                        Assign.EntityID = CInt(RezEntity.EntityID)
                        Assign.IsAutoRemove = False
                        Assign.DBNew()
                    End If
                End If

            End If
            If Globals.GlobalSettings.UserOptions.BluHorseContractRestrictionID("") > 0 Then
                Dim Restrictions As RestrictionList = New RestrictionList
                Dim RestrictAssign As RestrictionAssignmentList = New RestrictionAssignmentList
                Restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.BluHorseContractRestrictionID(""))
                Dim Restrict As Restriction = Restrictions.Item(0)
                If ImportRealLine.ContractBit = False Then
                    RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Restrict.RestrictionID, RezEntity.EntityID)
                    If RestrictAssign.Count > 0 Then
                        For Each Assign As RestrictionAssignment In RestrictAssign
                            Assign.RemoveAssignment()
                            Assign.DBUpdate()
                        Next
                    End If
                Else
                    RestrictAssign.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Restrict.RestrictionID, RezEntity.EntityID)
                    If RestrictAssign.Count = 0 Then
                        Dim Assign As RestrictionAssignment = RestrictAssign.NewRestrictionAssignment
                        Assign.RestrictionID = Restrict.RestrictionID
                        Assign.EntityID = CInt(RezEntity.EntityID)
                        Assign.IsAutoRemove = False
                        Assign.DBNew()
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Raised from AfterImport.
    ''' </summary>
    Public Event ImportComplete()

    ''' <summary>
    ''' Splits one line on semicolons into an ImportLine. Fields 0 to 15 are required, and a shorter
    ''' line throws an index error; later fields are optional and get defaults when absent.
    ''' </summary>
    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim RetVal As ImportLine
        Dim Fields As String() = Line.Split(";"c)
        'Fields(0) = ID
        'Fields(1) = Pin
        'Fields(2) = First Name
        'Fields(3) = Middle Name
        'Fields(4) = Last Name
        'Fields(5) = Suffix
        'Fields(6) = Race Q
        'Fields(7) = Sex M/F
        'Fields(8) = DOB
        'Fields(9)= Book In Date
        'Fields(10) = Location 1
        'Fields(11) = Location 2
        'Fields(12) = Location 3
        'Fields(13) = Location 4
        'Fields(14) = Privilege Level
        'Fields(15) = IsActive (bil=true,un=0)
        'Fields(16) = HousingCode (043 = daily billing, 043W = weekender)
        'Fields(17) = Contract Bit (bit 0=false 1=true)
        'Field(18) = Address
        'Field(19) = City
        'Field(20) = State
        'Field(21) = Zip
        'Field(22) = Diabetic Status (0=false 1=true)
        'Field(23) = Photo file name
        'Field(24) = Expected Release Date
        Globals.GlobalSettings.UserOptions.BluHorseSwitchIDs("") = True
        ' When the switch option is False, field 0 is the internal booking ID and field 1 the
        ' inmate ID; otherwise the two swap. In either branch only field 1 loses its leading
        ' zeros, so "00123" becomes "123".
        If Globals.GlobalSettings.UserOptions.BluHorseSwitchIDs("") = False Then
            RetVal.InternalBookingID = Fields(0)
            RetVal.InmateID = Fields(1).TrimStart("0"c)
        Else
            RetVal.InmateID = Fields(0)
            RetVal.InternalBookingID = Fields(1).TrimStart("0"c)
        End If
        RetVal.LastName = Fields(4)
        RetVal.FirstName = Fields(2)
        RetVal.MiddleName = Fields(3)
        RetVal.Suffix = Fields(5)
        RetVal.Race = Fields(6)
        RetVal.Sex = Fields(7)
        If IsDate(Fields(8)) = True Then
            RetVal.DateofBirth = Fields(8)
        End If
        If IsDate(Fields(9)) = True Then
            RetVal.BookinDate = Fields(9)
        End If

        RetVal.Location1 = Fields(10)
        RetVal.Location2 = Fields(11)
        RetVal.Location3 = Fields(12)
        RetVal.Location4 = Fields(13)
        ' A blank privilege level defaults to 5; any other non-numeric value throws, aborting the
        ' line.
        If Fields(14).Length = 0 Then
            RetVal.PrivilegeLevel = 5
        Else
            If IsNumeric(Fields(14)) = True Then
                RetVal.PrivilegeLevel = CInt(Fields(14))
            Else
                Throw New Exception("Privilege Level must be numeric")
            End If
        End If
        ' IsActive stays raw text; ProcessImportLine matches it against "True", "False", "1" and
        ' "0".
        RetVal.IsActive = Fields(15)
        If Fields.Length > 16 Then
            RetVal.HousingCode = Fields(16).Trim
        Else
            RetVal.HousingCode = ""
        End If
        ' CBool accepts True/False text or numbers, so "1" gives True and "0" False; other text
        ' throws.
        If Fields.Length > 17 Then
            RetVal.ContractBit = CBool(Fields(17))
        Else
            RetVal.ContractBit = False
        End If
        ' Address, city, state and zip are read as a group, so once field 18 exists fields 19 to
        ' 21 must exist too.
        If Fields.Length > 18 Then
            RetVal.Address = Fields(18).Trim
            RetVal.City = Fields(19).Trim
            RetVal.State = Fields(20).Trim
            RetVal.Zip = Fields(21).Trim
        Else
            RetVal.Address = ""
            RetVal.City = ""
            RetVal.State = ""
            RetVal.Zip = ""
        End If
        If Fields.Length > 22 Then
            RetVal.DiabeticBit = CBool(Fields(22))
        Else
            RetVal.DiabeticBit = False
        End If
        If Fields.Length > 23 Then
            RetVal.PhotoFile = Fields(23).Trim
        Else
            RetVal.PhotoFile = ""
        End If
        If Fields.Length > 24 Then
            If IsDate(Fields(24).Trim) = True Then
                RetVal.ExpectedReleaseDate = CDate(Fields(24))
            End If
        Else
            RetVal.ExpectedReleaseDate = New Date(1800, 1, 1)
        End If
        ' Field 25 replaces the locations only when Location1 is blank and field 25 is not: blank
        ' locations with "FARM" in field 25 give Location1 "FARM" and clear the other three.
        If Fields.Length > 25 Then
            If RetVal.Location1.Trim = "" Then
                If Fields(25).Trim.Length > 0 Then
                    RetVal.Location1 = Fields(25)
                    RetVal.Location2 = ""
                    RetVal.Location3 = ""
                    RetVal.Location4 = ""
                End If
            End If
        End If
        ' An empty SSN makes ProcessImportLine keep the stored social security ID.
        If Fields.Length > 26 Then
            RetVal.SSN = Fields(26)
        Else
            RetVal.SSN = ""
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' No setup runs before the first line; the function returns Nothing.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        'nothing to do
    End Function

    ''' <summary>
    ''' Notifies listeners through ImportComplete and, like BeforeImport, returns Nothing.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

End Class
