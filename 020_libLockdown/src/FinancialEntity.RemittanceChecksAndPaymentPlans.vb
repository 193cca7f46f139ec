' Writes remittance checks from a site-fund entity and links the covered transaction details to
' each check, with all writes done in one database transaction that is rolled back on any failure.
' It also finds and deactivates payment plans, and compares incoming resident data against the
' stored record field by field. Further members bill residents through auto-billing restrictions,
' end restriction assignments, log resident events, and drop preorders once a resident no longer
' meets the primary restriction they matched earlier. The two last members report whether a
' release is open and whether any upload-relevant field was modified.
Imports libLockdown.Data
Imports libLockdown.Modules
Imports libLockdown.LogWriter
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

#Region "Fields"

    ''' <summary>
    ''' Runs in one of two modes. By default it writes one check per tag, for that tag's amount in
    ''' Balances. When IsSingleCheck is set it writes one check for SingleRemittanceAmount that
    ''' covers every tag. Each check ID written is appended to ChecksPrinted, and each matching
    ''' transaction detail is stamped with its check ID. Returns the next check number to use, or
    ''' the incoming CheckNumber if no check was written.
    ''' </summary>
    Public Function WriteRemittanceCheck(ByVal Tags As ArrayList, ByVal Transactions As TransactionList, ByVal TransDetails As TransactionDetailList, ByRef ChecksPrinted As ArrayList, ByVal CheckNumber As Integer, ByVal Balances As Hashtable, ByVal Comment As String, ByVal CashDrawer As CashDrawer, ByVal IsSingleCheck As Boolean, ByVal SingleRemittanceAmount As Integer, ByVal SingleRemittancePayTo As String, ByVal RemittanceDate As DateTime, ByVal UnitTest As Boolean) As Integer
        ' Stays 0 whenever no check is written, and that 0 is still stamped onto the tag's
        ' transaction details.
        Dim CheckID As Integer
        Dim FundsEnt As New FinancialEntityList
        'try the check-writing for the tag.
        'Throws an NSF exception if not enough money in that tag to write the check and if not overridden.
        Dim thetag As Tag
        ' Only site-fund entities may remit, and this guard throws before the database transaction
        ' is joined, so there is nothing to roll back.
        If EntityGroup <> EntityGroupEnum.SiteFund Then
            Throw New Exception("Unsupported Entity Type")
        End If
        Dim checkmemo As String
        ' Both catch blocks roll back before rethrowing, so a failure on a later tag also undoes
        ' the checks and detail updates already written for earlier tags in the same call.
        Try
            'Enclose the disbursements in a transaction so that regardless of what happens, the CheckID
            'assigned to all updates will be used properly (so we don't create any more gaps in check numbers)
            Globals.GlobalSettings.Database.JoinTransaction()

            ' Per-tag mode: the payee comes from the tag, and the memo is the tag's memo with the
            ' caller's Comment on the next line.
            If IsSingleCheck = False Then
                'not using a single remittance check for multiple tags
                For Each thetag In Tags
                    ' Reset for each tag, so a tag skipped for a zero balance does not inherit the
                    ' previous tag's check ID when its details are stamped.
                    CheckID = 0
                    checkmemo = thetag.CheckMemo & vbCrLf & Comment
                    'must use the paid to from the tag in the multiple check process
                    If UnitTest = True Then
                        ' The unit-test path skips the positive-balance test, so a check is
                        ' written even for a zero or negative balance, and it passes CheckNumber
                        ' where the normal path passes an empty string.
                        CheckID = CheckDisbursement(Globals.GlobalSettings.Database, Nothing, thetag.CheckPaidTo, CheckNumber, Balances(CLng(thetag.TagID)), checkmemo, True, True, modMisc.DateNow(), modMisc.DateNow(), CheckNumber, 0, 0, CashDrawer.BankAccountID, False, Transaction.CheckTypes.RemittanceCheck)
                    Else
                        ' Balances is a Hashtable looked up with a Long key, so callers must store
                        ' their keys as Long; a boxed Integer key with the same value is not equal
                        ' and would not be found. Example: a balance of 0 writes no check and
                        ' consumes no check number.
                        If Balances(CLng(thetag.TagID)) > 0 Then
                            CheckID = CheckDisbursement(Globals.GlobalSettings.Database, Nothing, thetag.CheckPaidTo, CheckNumber, Balances(CLng(thetag.TagID)), checkmemo, True, True, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, CashDrawer.BankAccountID, False, Transaction.CheckTypes.RemittanceCheck)
                        End If
                    End If

                    ' With remit credits enabled, the filter also takes transactions where this
                    ' entity is the primary party, not only those where it is the secondary party.
                    If Globals.GlobalSettings.UserOptions.EnableRemitCredits = True Then
                        Transactions.ActivateFilter("Tag = " & thetag.TagID & " AND (PrimaryEntityID = " & Me.EntityID & " OR SecEntityID = " & Me.EntityID & ")")
                    Else
                        Transactions.ActivateFilter("Tag = " & thetag.TagID & " AND SecEntityID = " & Me.EntityID)
                    End If

                    ' Every filtered transaction must have a detail in TransDetails. If Find
                    ' returns Nothing, the property assignment throws, which reaches the generic
                    ' catch and rolls back the whole call.
                    For Each theTx As Transaction In Transactions
                        Dim theTxDtl As TransactionDetail
                        theTxDtl = TransDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, theTx.TransactionID)
                        theTxDtl.RemittanceTransID = CheckID
                        theTxDtl.DBUpdate()
                    Next
                    ' The next number is re-read as the stored last check number for the drawer's
                    ' bank account plus one, rather than incremented locally. For example, a
                    ' stored last number of 1041 gives 1042.
                    If CheckID > 0 Then
                        ChecksPrinted.Add(CheckID)
                        CheckNumber = Globals.GlobalSettings.UserOptions.CheckNumberLast(CashDrawer.BankAccountID) + 1
                    End If
                Next
            Else
                'single remittance check for multiple tags
                If SingleRemittanceAmount > 0 Then
                    ' Single-check mode uses the caller's payee and Comment alone as the memo; tag
                    ' memos and per-tag balances play no part.
                    If UnitTest = True Then
                        CheckID = CheckDisbursement(Globals.GlobalSettings.Database, Nothing, SingleRemittancePayTo, CheckNumber, SingleRemittanceAmount, Comment, True, True, modMisc.DateNow(), modMisc.DateNow(), CheckNumber, 0, 0, CashDrawer.BankAccountID, False, Transaction.CheckTypes.RemittanceCheck)
                    Else
                        CheckID = CheckDisbursement(Globals.GlobalSettings.Database, Nothing, SingleRemittancePayTo, CheckNumber, SingleRemittanceAmount, Comment, True, True, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, CashDrawer.BankAccountID, False, Transaction.CheckTypes.RemittanceCheck)
                    End If
                    ' All tags' transaction details receive the same CheckID, so the one check
                    ' covers them all.
                    For Each thetag In Tags
                        If Globals.GlobalSettings.UserOptions.EnableRemitCredits() = True Then
                            Transactions.ActivateFilter("Tag = " & thetag.TagID & " AND (PrimaryEntityID = " & Me.EntityID & " OR SecEntityID = " & Me.EntityID & ")")
                        Else
                            Transactions.ActivateFilter("Tag = " & thetag.TagID & " AND SecEntityID = " & Me.EntityID)
                        End If

                        For Each theTx As Transaction In Transactions
                            Dim theTxDtl As TransactionDetail
                            theTxDtl = TransDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, theTx.TransactionID)
                            theTxDtl.RemittanceTransID = CheckID
                            theTxDtl.DBUpdate()
                        Next
                    Next
                    ' In this mode at most one ID is added to ChecksPrinted.
                    If CheckID > 0 Then
                        ChecksPrinted.Add(CheckID)
                        CheckNumber = Globals.GlobalSettings.UserOptions.CheckNumberLast(CashDrawer.BankAccountID) + 1
                    End If
                Else
                    ' Thrown inside the Try, so it is rolled back and wrapped. No tag has been
                    ' assigned yet, so the message reads "The disbursement failed for the
                    ' remittance" and then adds this text.
                    Throw New Exception("Your remittance amount must be greater than zero.")
                End If
            End If

            ' Recorded only after every check and detail update has succeeded, and it keeps just
            ' the date part of RemittanceDate.
            Globals.GlobalSettings.UserOptions.LastTagRemittance = RemittanceDate.Date
            Globals.GlobalSettings.UserOptions.LastTagRemittanceUserID = Globals.GlobalSettings.CurrentUser.UserID


            Globals.GlobalSettings.Database.CommitTransaction()
        Catch nsfex As NSFException
            ' The replacement NSFException carries none of the original exception's message.
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw New NSFException
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            ' thetag holds the tag of the iteration that failed, or the last tag if the failure
            ' came after the loop; the inner message is appended on a new line.
            Throw New Exception("The disbursement failed for " & If(thetag IsNot Nothing, thetag.Name, "the remittance") & ". Try again after the sweep is complete." & Environment.NewLine & ex.Message)
        End Try

        Return CheckNumber
    End Function

#End Region

#Region "Payment Plans"

    Private Sub DeactivatePlansOnReopen()
        'When reopening a resident deactivate all active plans.
        Dim thePlans As New PaymentPlanList
        ' Covers every active plan for this entity, and each one is deactivated with the same
        ' fixed reason text.
        thePlans.DBFind(True, PaymentPlanList.DBFindEnum.AllActiveByEntityID, Me.EntityID)
        For Each thePlan As PaymentPlan In thePlans
            thePlan.DeactivatePlan("Deactivating plan on inmate reopen.")
        Next
    End Sub


    ''' <summary>
    ''' Returns the first active plan in list order, or Nothing when the entity has none; any
    ''' further active plans are ignored.
    ''' </summary>
    Public Function GetActivePaymentPlan() As PaymentPlan
        Dim thePlans As New PaymentPlanList
        Dim thePlan As PaymentPlan

        thePlans.DBFind(True, PaymentPlanList.DBFindEnum.AllActiveByEntityID, Me.EntityID)
        If thePlans.Count > 0 Then thePlan = thePlans.Item(0)

        Return thePlan
    End Function

#End Region

#Region "Methods"
    ''' <summary>
    ''' The shortest overload passes Nothing for street, city, state, zip and document number, so
    ''' the address and document checks are skipped.
    ''' </summary>
    Public Function CompareInformationFields(ByVal ResidentID As String, Optional ByVal BookingNumber As String = Nothing, Optional ByVal FirstName As String = Nothing, Optional ByVal MiddleName As String = Nothing, Optional ByVal LastName As String = Nothing, _
                                         Optional ByVal Suffix As String = Nothing, Optional ByVal EthnicGroup As String = Nothing, Optional ByVal Birthdate As DateTime = Nothing, Optional ByVal BookinDateValue As DateTime = Nothing, Optional ByVal Location1 As String = Nothing, Optional ByVal Location2 As String = Nothing, _
                                         Optional ByVal Location3 As String = Nothing, Optional ByVal Location4 As String = Nothing, Optional ByVal IsActive As Boolean = True, Optional ByVal SSN As String = Nothing, Optional ByVal DriversLicense As String = Nothing, _
                                         Optional ByVal HeldFor As String = Nothing, Optional ByVal PhoneOrderID As String = Nothing, Optional ByVal PIN As String = Nothing, Optional ByVal Gender As String = Nothing, Optional ByVal PrivilegeLevel As Integer = 0) As Boolean
        Return CompareInformationFields(ResidentID, BookingNumber, FirstName, MiddleName, LastName, _
                                         Suffix, EthnicGroup, Birthdate, BookinDateValue, Location1, Location2, _
                                         Location3, Location4, IsActive, SSN, DriversLicense, _
                                         HeldFor, PhoneOrderID, PIN, Gender, PrivilegeLevel, Nothing, Nothing, Nothing, Nothing)

    End Function
    ''' <summary>
    ''' Passes Nothing for the document number only, so the address can still be compared.
    ''' </summary>
    Public Function CompareInformationFields(ByVal ResidentID As String, ByVal BookingNumber As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, _
                                        ByVal Suffix As String, ByVal EthnicGroup As String, ByVal Birthdate As DateTime, ByVal BookinDateValue As DateTime, ByVal Location1 As String, ByVal Location2 As String, _
                                        ByVal Location3 As String, ByVal Location4 As String, ByVal IsActive As Boolean, ByVal SSN As String, ByVal DriversLicense As String, _
                                        ByVal HeldFor As String, ByVal PhoneOrderID As String, ByVal PIN As String, ByVal Gender As String, ByVal PrivilegeLevel As Integer, ByVal Street As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String) As Boolean

        Return CompareInformationFields(ResidentID, BookingNumber, FirstName, MiddleName, LastName, _
                                        Suffix, EthnicGroup, Birthdate, BookinDateValue, Location1, Location2, _
                                        Location3, Location4, IsActive, SSN, DriversLicense, _
                                        HeldFor, PhoneOrderID, PIN, Gender, PrivilegeLevel, Street, City, State, ZipCode, Nothing)
    End Function
    ''' <summary>
    ''' Returns True when any supplied value differs from this record. A Nothing string, a date not
    ''' after 1/1/1900, or a PrivilegeLevel of 0 or less skips that field. IsActive is always
    ''' compared. Each difference is written to the debug output, and all checks run even after the
    ''' first difference is found.
    ''' </summary>
    Public Function CompareInformationFields(ByVal ResidentID As String, ByVal BookingNumber As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, _
                                         ByVal Suffix As String, ByVal EthnicGroup As String, ByVal Birthdate As DateTime, ByVal BookinDateValue As DateTime, ByVal Location1 As String, ByVal Location2 As String, _
                                         ByVal Location3 As String, ByVal Location4 As String, ByVal IsActive As Boolean, ByVal SSN As String, ByVal DriversLicense As String, _
                                         ByVal HeldFor As String, ByVal PhoneOrderID As String, ByVal PIN As String, ByVal Gender As String, ByVal PrivilegeLevel As Integer, ByVal Street As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal DocNumberValue As String) As Boolean
        Dim ReturnValue As Boolean = False
        Dim IsDifferent As Boolean = False

        Try
            If Me IsNot Nothing Then
                If Not ResidentID Is Nothing Then
                    ' String fields are compared after trimming both sides, so "  ABC " equals
                    ' "ABC".
                    If ResidentIDString.Trim <> ResidentID.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'ResidentID' field:  " & ResidentID.Trim & " is not equal to " & ResidentIDString.Trim & ".")
                    End If
                End If
                If Not BookingNumber Is Nothing Then
                    ' The caller's BookingNumber is compared against this record's BookingID.
                    If BookingNumber.Trim <> BookingID.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'BookingNumber' field:  " & BookingNumber.Trim & " is not equal to " & BookingID.Trim & ".")
                    End If
                End If
                If Not FirstName Is Nothing Then
                    If FirstName.Trim <> Me.FirstName.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'FirstName' field:  " & FirstName.Trim & " is not equal to " & Me.FirstName.Trim & ".")
                    End If
                End If
                If Not MiddleName Is Nothing Then
                    If MiddleName.Trim <> Me.MiddleName.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'MiddleName' field:  " & MiddleName.Trim & " is not equal to " & Me.MiddleName.Trim & ".")
                    End If
                End If
                If Not LastName Is Nothing Then
                    If LastName.Trim <> Me.LastName.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'LastName' field:  " & LastName.Trim & " is not equal to " & Me.LastName.Trim & ".")
                    End If
                End If
                If Not Suffix Is Nothing Then
                    ' The caller's Suffix is compared against this record's SurName.
                    If Suffix.Trim <> Me.SurName.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'Suffix' field:  " & Suffix.Trim & " is not equal to " & Me.SurName.Trim & ".")
                    End If
                End If
                If Not EthnicGroup Is Nothing Then
                    ' CDbl on a non-numeric ethnic group string throws, which the catch turns into
                    ' a result of True.
                    If Not CDbl(EthnicGroup) = EthnicCode Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'EthnicCode' field:  " & EthnicGroup & " is not equal to " & EthnicCode & ".")
                    End If
                End If
                ' An omitted Date parameter defaults to 1/1/0001 and is skipped here. Supplied
                ' dates must match exactly, time of day included.
                If IsDate(Birthdate) = True AndAlso Birthdate > #1/1/1900# Then
                    If Birthdate <> Me.Birthday Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'Birthdate' field:  " & Birthdate.ToShortDateString & " is not equal to " & Me.Birthday.ToShortDateString & ".")
                    End If
                End If
                If IsDate(BookinDateValue) = True AndAlso BookinDateValue > #1/1/1900# Then
                    If BookinDateValue <> Me.BookInDate Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'Bookin Date' field:  " & BookinDateValue.ToShortDateString & " is not equal to " & Me.BookInDate.ToShortDateString & ".")
                    End If
                End If
                If Not Location1 Is Nothing Then
                    If Location1.Trim <> Me.Location1.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'Location1' field:  " & Location1.Trim & " is not equal to " & Me.Location1.Trim & ".")
                    End If
                End If
                If Not Location2 Is Nothing Then
                    If Location2.Trim <> Me.Location2.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'Location2' field:  " & Location2.Trim & " is not equal to " & Me.Location2.Trim & ".")
                    End If
                End If
                If Not Location3 Is Nothing Then
                    If Location3.Trim <> Me.Location3.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'Location3' field:  " & Location3.Trim & " is not equal to " & Me.Location3.Trim & ".")
                    End If
                End If
                If Not Location4 Is Nothing Then
                    If Location4.Trim <> Me.Location4.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'Location4' field:  " & Location4.Trim & " is not equal to " & Me.Location4.Trim & ".")
                    End If
                End If
                ' Compared unconditionally, so with the first overload's default of True, an
                ' inactive record always counts as different.
                If IsActive <> Me.IsActive Then
                    IsDifferent = True
                    Debug.WriteLine("Resident was not equivalent due to the 'IsActive' field:  " & IsActive.ToString & " is not equal to " & Me.IsActive.ToString & ".")
                End If
                If Not SSN Is Nothing Then
                    ' Dashes are removed on both sides before comparing, so "12-3" equals "123".
                    If SSN.Replace("-", "").Trim <> SocialSecurityID.Replace("-", "").Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'SSN' field:  " & SSN.Replace("-", "").Trim & " is not equal to " & SocialSecurityID.Replace("-", "").Trim & ".")
                    End If
                End If
                If Not DriversLicense Is Nothing Then
                    If DriversLicense.Trim <> Me.DriversLicense.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'DLN' field:  " & DriversLicense.Trim & " is not equal to " & Me.DriversLicense.Trim & ".")
                    End If
                End If
                If Not HeldFor Is Nothing Then
                    If HeldFor.Trim <> HeldForAgency.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'HeldFor' field:  " & HeldFor.Trim & " is not equal to " & HeldForAgency.Trim & ".")
                    End If
                End If
                If Not PhoneOrderID Is Nothing Then
                    If PhoneOrderID.Trim <> Me.PhoneOrderID.Trim Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'PhoneOrderID' field:  " & PhoneOrderID.Trim & " is not equal to " & Me.PhoneOrderID.Trim & ".")
                    End If
                End If
                If Not PIN Is Nothing Then
                    ' A non-numeric PIN is skipped; a numeric one is compared as an Integer, so
                    ' "0042" equals 42. The PIN value is not written to the debug output.
                    If IsNumeric(PIN) Then
                        If CInt(PIN) <> PhonePassword Then
                            IsDifferent = True
                            Debug.WriteLine("Resident was not equivalent due to the 'PIN' field.")
                        End If
                    End If
                End If
                If Not Gender Is Nothing Then
                    ' Only M or F (either case) is compared; any other value is ignored, and the
                    ' comparison itself uses the raw, unconverted value.
                    If Gender.ToUpper = "M" OrElse Gender.ToUpper = "F" Then
                        If Gender <> Me.Gender Then
                            IsDifferent = True
                            Debug.WriteLine("Resident was not equivalent due to the 'Gender' field:  " & Gender & " is not equal to " & Me.Gender & ".")
                        End If
                    End If
                End If
                If PrivilegeLevel > 0 Then
                    If Me.PrivilegeLevel <> PrivilegeLevel Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'PrivilegeLevel' field:  " & PrivilegeLevel.ToString & " is not equal to " & Me.PrivilegeLevel.ToString & ".")
                    End If
                End If

                If Not DocNumberValue Is Nothing Then
                    ' Unlike the other string fields, the document number is compared without
                    ' trimming.
                    If DOCNumber <> DocNumberValue Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to the 'DocNumber' field:  " & DocNumberValue & " is not equal to " & DOCNumber & ".")
                    End If
                End If

                ' The address is compared only for an already-saved entity, and only when all four
                ' parts are supplied. The primary contact is found first; if there is none, a new
                ' unsaved contact stands in, and its IsNew flag forces a difference.
                If Me.IsNew = False AndAlso Street IsNot Nothing AndAlso City IsNot Nothing AndAlso State IsNot Nothing AndAlso ZipCode IsNot Nothing Then
                    Dim ExistingContact As Contact
                    Dim theConts As New ContactList
                    theConts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Me.EntityID, libLockdown.Contact.ContactType.Primary)
                    If theConts.Count > 0 Then
                        ExistingContact = theConts.Item(0)
                    Else
                        ExistingContact = theConts.NewContact()
                    End If

                    If ExistingContact.IsNew = True OrElse (ExistingContact.HomeStreet <> Street OrElse ExistingContact.HomeCity <> City OrElse ExistingContact.HomeState <> State) OrElse ExistingContact.HomeZIP <> ZipCode Then
                        IsDifferent = True
                        Debug.WriteLine("Resident was not equivalent due to not having a matching primary contact.")
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any error counts as a difference, so the caller goes on to update the resident.
            IsDifferent = True
            Debug.WriteLine("Resident comparison failed due to error: " & ex.Message & vbCrLf & vbCrLf & "Setting flag to update resident.")
        End Try

        ReturnValue = IsDifferent

        Return ReturnValue
    End Function

    Private Sub TakeInterfaceSpecificActions()

    End Sub

    ''' <summary>
    ''' Bills the auto-billing amount of each qualifying restriction tied to this entity's active
    ''' auto transactions, but only when the NewWorldMSD interface option is on.
    ''' </summary>
    Private Sub PerformNewWorldMSDBilling()
        Dim theATs As New AutoTransactionList
        theATs.DBFind(AutoTransactionList.DBFindEnum.ByEntityID, Me.EntityID)

        'If a assignment transaction >= the privilege level is found, bill the account.
        If GlobalSettings.UserOptions.NewWorldMSDInterfaceEnabled = True Then
            Dim PrivilegeMatched As Boolean = False

            'Only process when the book in time of day is not later than the current time of day.
            If Me.BookInDate.Hour < Date.Now.Hour OrElse (Me.BookInDate.Hour = Date.Now.Hour AndAlso Me.BookInDate.Minute < Date.Now.Minute) OrElse (Me.BookInDate.Hour = Date.Now.Hour AndAlso Me.BookInDate.Minute = Date.Now.Minute AndAlso Me.BookInDate.Second <= Date.Now.Second) Then
                For Each at As AutoTransaction In theATs
                    If at.IsActive = True Then
                        Dim theResticionList As New RestrictionList

                        If at.RestrictionID > 0 Then
                            ' Reset for each auto transaction, so one transaction's rule match
                            ' does not carry over to the next.
                            PrivilegeMatched = False
                            theResticionList.dbfind(RestrictionList.DBFindEnum.ByID, at.RestrictionID)
                            Dim theRestriction As Restriction

                            Dim RestrictionRules As New RestrictionRuleList
                            RestrictionRules.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, at.RestrictionID)
                            Dim theRestrictionRule As RestrictionRule

                            For Each theRestrictionRule In RestrictionRules
                                ' A rule qualifies when neither bound is "*" and its range lies
                                ' inside 7 to 9. For example, min 7 and max 8 match, while min 6
                                ' and max 9 do not. A non-numeric bound other than "*" makes CInt
                                ' throw.
                                If theRestrictionRule.PrivilegeLevelMin <> "*" AndAlso theRestrictionRule.PrivilegeLevelMax <> "*" Then
                                    If CInt(theRestrictionRule.PrivilegeLevelMin) >= 7 AndAlso CInt(theRestrictionRule.PrivilegeLevelMax) <= 9 Then
                                        PrivilegeMatched = True
                                    End If
                                End If
                            Next
                            If PrivilegeMatched = True Then
                                For Each theRestriction In theResticionList
                                    'Look for an active and spendable restriction with auto billing set up.
                                    If theRestriction.IsAutoAssign = True AndAlso theRestriction.AutoBillingFundAmount > 0 AndAlso theRestriction.AutoBillingFundID > 0 AndAlso theRestriction.IsActive = True AndAlso theRestriction.IsDeleted = False Then
                                        Dim theFundEntities As New FinancialEntityList
                                        theFundEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, theRestriction.AutoBillingFundID)
                                        ' The fund entity is taken as the first result of the
                                        ' lookup by AutoBillingFundID, so that fund must exist.
                                        BillInternal(Nothing, theFundEntities.Item(0), theRestriction.AutoBillingFundAmount, theRestriction.AutoBillingFundComment, Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, True, 0, False, False, Nothing, 0)
                                    End If
                                Next
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends every active temporary restriction assignment (one set to remove itself on its date) of this entity.
    ''' </summary>
    Public Sub DeleteAllTempRestrictions()
        ' An unsaved entity (ID 0 or less) has no stored assignments, so no lookup is made.
        If Me.EntityID <= 0 Then Exit Sub
        Dim theRestrictAssignList As New RestrictionAssignmentList
        theRestrictAssignList.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, Me.EntityID)
        For Each theRestrictAssign As RestrictionAssignment In theRestrictAssignList
            ' Only auto-remove assignments are ended, and DBUpdate is needed to persist each
            ' removal.
            If theRestrictAssign.IsAutoRemove Then
                theRestrictAssign.RemoveAssignment()
                theRestrictAssign.DBUpdate()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Ends each active assignment of this entity whose restriction is flagged RemoveOnRelease.
    ''' </summary>
    Public Sub RemoveRestrictionsOnRelease()
        'loop through all restrictions and make an instance and then look for a matching active restriction assignment
        'remove the restriction
        Dim theRestrictAssignList As New RestrictionAssignmentList
        Dim theRestrictAssign As RestrictionAssignment
        Dim RestrictionListAll As New RestrictionList

        ' The full restriction list is loaded once so that each assignment is resolved in memory;
        ' every assigned RestrictionID must be present in it, or Find's result cannot be read.
        RestrictionListAll.dbfind(RestrictionList.DBFindEnum.All, 0)
        theRestrictAssignList.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, Me.EntityID)
        If Me.EntityID > 0 Then
            If theRestrictAssignList IsNot Nothing AndAlso theRestrictAssignList.Count > 0 Then
                For Each theRestrictAssign In theRestrictAssignList
                    If RestrictionListAll.Find(theRestrictAssign.RestrictionID).RemoveOnRelease = True Then
                        theRestrictAssign.RemoveAssignment()
                        theRestrictAssign.DBUpdate()
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one resident event for the given action with a fixed description, linked to the first
    ''' payment plan of this entity if there is one.
    ''' </summary>
    Public Sub CreateResidentEvent(ByVal EventAction As ResidentEvent.Actions, ByVal GUIDRef As Guid, ByVal PaymentPlans As PaymentPlanList)
        Dim theResidentEvent As ResidentEvent
        Dim theResidentEvents As New ResidentEventList
        Dim ActionDescriptor As String
        Select Case EventAction
            Case ResidentEvent.Actions.PlanExported
                ActionDescriptor = "Exporting plan to collection agency"
            Case ResidentEvent.Actions.SecondLetterSent
                ActionDescriptor = "Second debt letter created"
            Case ResidentEvent.Actions.ThirdLetterSent
                ActionDescriptor = "Third debt letter created"
            Case ResidentEvent.Actions.MissedPaymentLetterSent
                ActionDescriptor = "Missing payment letter created"
            Case ResidentEvent.Actions.DebtAdded
                ActionDescriptor = "New Debt added to the payment plan"
            Case ResidentEvent.Actions.FirstLetterSent
                ActionDescriptor = "First debt letter created"
            Case Else
                ' Any action not listed throws before the plan list is filtered or anything is
                ' saved.
                Throw New Exception("Invalid EventAction")
        End Select
        ' The filter stays active on the caller's list after this returns.
        PaymentPlans.ActivateFilter("EntityID = " & Me.EntityID)

        theResidentEvent = New ResidentEvent()
        theResidentEvent.EntityID = Me.EntityID
        theResidentEvent.Action = EventAction
        theResidentEvent.GUIDRef = GUIDRef
        theResidentEvent.Comment = ActionDescriptor
        theResidentEvent.DatePosted = modMisc.DateNow
        theResidentEvent.UserID = GlobalSettings.CurrentUser.UserID
        ' With no plan for this entity, PaymentPlanID is left unset on the event.
        If PaymentPlans.Count > 0 Then
            theResidentEvent.PaymentPlanID = PaymentPlans.Item(0).PaymentPlanID
        End If
        ' The event is inserted as a new row; each call adds another event and never updates an
        ' existing one.
        theResidentEvent.DBNew()
    End Sub

    Private Sub CleanUpPreorders()
        ' Runs only when the entity has preorders and the _TempEntity snapshot exists.
        If Me.GetPreorders(0).Count > 0 AndAlso _TempEntity IsNot Nothing Then
            'Use temp entity and check for needed changes on the preorder (if an active restriction has been
            'removed from the resident then delete the preorder.  This assumes that only active restrictions
            'will result in a preorder (and possibly an unsellable tag).  
            'Steps:
            'Get the primary restriction
            'Do a restriction match with original data
            'Do a restriction match with modified data
            'Compare the results and if earlier the restriction existing to the current or a new restriction, 
            'but now no matches than initiate a delete of the preorder.

            'Get the current primary restriction
            'This may not be efficent, but the intent is to make sure if the restriction that can make them unsellable
            'is changed then we will remove the preorder.
            Dim ResData As Restriction = Nothing
            Dim ResCheckData As RestrictionCheck
            ' Takes the first primary restriction in GlobalSettings.PrimaryResidentRestrictions
            ' that the earlier data matched, so the order of that list decides which restriction
            ' is re-checked.
            For Each theRes As Restriction In GlobalSettings.PrimaryResidentRestrictions
                ResCheckData = New RestrictionCheck(theRes.RestrictionID)
                If ResCheckData.RestrictionMatches(_TempEntity, False).Count > 0 Then
                    ResData = theRes
                    Exit For
                End If
            Next

            'Found a primary restriction, now check to see if the resident no longer has a match for that restriction.
            'This indicates that they no longer meet the conditions of the restriction that indicates that the Tags will be unsellable.
            If ResData IsNot Nothing Then
                ResCheckData = New RestrictionCheck(ResData.RestrictionID)
                ' Only that one restriction is re-checked against the current data. For example,
                ' if the earlier data matched restriction A and the current data matches nothing
                ' under A, all preorders are deleted; if the earlier data matched nothing, nothing
                ' is deleted.
                If ResCheckData.RestrictionMatches(Me, False).Count < 1 Then
                    'Loop through and delete all items in the preorders list
                    For Each thePreo As Preorder In _Preorders
                        ' Delete marks the preorder, and DBUpdate persists the deletion.
                        thePreo.Delete()
                        thePreo.DBUpdate()
                    Next
                End If
            End If
        End If
    End Sub

    Public Function HasPendingRelease() As Boolean
        Dim PenRelList As New EntityReleaseList

        ' True when at least one open release is recorded for this entity.
        PenRelList.DBFind(True, EntityReleaseList.DBFindEnum.OpenByEntityID, Me.EntityID)

        Return (PenRelList.Count > 0)
    End Function

    Public Function NeedsServiceUpload() As Boolean
        ' The names passed must match the field keys exactly as IsFieldModified tracks them, e.g.
        ' "BookinDate". Both "SSNString" and "SSN" are tested, and a change to any one listed
        ' field is enough.
        Return (IsFieldModified("IsActive") OrElse IsFieldModified("Location1") OrElse IsFieldModified("Location2") OrElse IsFieldModified("Location3") OrElse IsFieldModified("Location4") OrElse IsFieldModified("BookinDate") OrElse IsFieldModified("ScheduledReleaseDate") OrElse IsFieldModified("SSNString") OrElse IsFieldModified("LastName") OrElse IsFieldModified("FirstName") OrElse IsFieldModified("MiddleName") OrElse IsFieldModified("SurName") OrElse IsFieldModified("Birthday") OrElse IsFieldModified("SoundexLastName") OrElse IsFieldModified("SSN")) OrElse IsFieldModified("GUIDRef")
    End Function

#End Region


End Class
