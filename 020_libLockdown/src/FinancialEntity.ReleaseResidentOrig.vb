' Closes a financial entity's account on release. It first checks for conditions that block a
' release. Then, inside one database transaction, it records a release transaction, collects or
' writes off debts and pays out each cash drawer's remaining balance in the form the release type
' asks for. It finishes that transaction by writing a closing transaction and deactivating the
' account, its jobs and its auto transactions. Card transfers to outside services, exports and the
' debit card release run only after the commit. BeginRelease and EndRelease bracket the run, and
' the shared Transaction._ReleaseInProgress flag stays raised while it lasts.
Option Strict On

Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports System.Net.Http
Imports libLockdown.CreditCardGateway
Imports Microsoft.VisualBasic.FileIO
Imports libLockdown.EntityRelease
Imports libDebitCards

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

    ''' <summary>
    ''' Returns the release transaction's ID boxed as Object, or Nothing when the method exits early
    ''' on errors or on a service-side interface release. ByRef results are CheckTransactionID,
    ''' SavingsCheckTransactionID, rReleaseAmount and rSavingsReleaseAmount; the last two are set
    ''' only by group release types. CardNumber and Errors are ByRef as well. When Errors arrives as
    ''' Nothing, blocking problems are thrown as exceptions. When the caller passes a string,
    ''' blocking problems are appended to it and the method returns instead.
    ''' </summary>
    Public Function ReleaseResidentOrig(ByVal Type As ResidentReleaseType, ByVal PayTo As String, ByVal Comment As String, ByVal DrawCheckNumber As Long, ByVal SavingsCheckNumber As Long, ByVal PrintCheck As Boolean, ByRef CheckTransactionID As Long, ByRef SavingsCheckTransactionID As Long, ByVal PendingCreditLoan As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, ByVal MergeEntity As FinancialEntity, ByRef rReleaseAmount As Integer, ByRef rSavingsReleaseAmount As Integer, ByVal CollectionFund As FinancialEntity, ByVal ParentTrans As Integer, ByVal SplitCashAmount As Integer, ByVal CashDisburseGUID As String, ByVal CheckDisburseGUID As String, ByVal CreateTransactionDetail As Boolean, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal VendorID As String, ByVal StateID As String, ByVal SocialSecurityNumber As String, ByVal InstitutionName As String, ByVal Address2 As String, ByVal PhoneNumber As String, ByRef CardNumber As String, ByVal RefundAUtoTransactions As Boolean, ByVal CloseOnly As Boolean, ByVal NoDebtCollection As Boolean, ByVal UnitTestTrans As Boolean, ByVal EncryptedTrack1() As Byte, ByVal KSN() As Byte, ByRef Errors As String, ByVal AttemptPhoneTimeRefund As Boolean, ByVal InterfaceRelease As Boolean) As Object
        ' Every DBNew and DBUpdate between JoinTransaction and CommitTransaction below runs on
        ' this shared database object, so a later exception rolls all of them back together.
        Dim moDatabase As clDatabase.Database = GlobalSettings.Database

        Dim oRelTrans As Transaction
        Dim oCloseTrans As Transaction

        ' The next four values are filled by GetPendingCreditTotals only when PendingCreditLoan is
        ' set. Of them, lLoanRepayAmount decides both the loan bill and the later repayment bill.
        Dim lUnclaimedAmount As Long = 0
        Dim lSavingsReleaseAmount As Long = 0
        Dim lUnclaimedAccount As Long = 0
        Dim lLoanRepayAmount As Long = 0

        ' Assigned only on the pending-credit path. It is read again after the disbursement loop
        ' to bill the loan repayment back to the same fund.
        Dim lDebtCollectionFund As FinancialEntity

        Dim oPendingCreditDetails As New InvoiceDetailList

        Dim lTransactionID As Long

        Dim oAutoTrans As AutoTransaction
        Dim oAutoTransList As AutoTransactionList

        ' Reused for each cash drawer as the primary account balance in that drawer's bank
        ' account; the positive balance is what gets disbursed.
        Dim iBalance As Integer
        ' Sums the cash-disbursed balances across drawers for a MergeAccount release. The sum is
        ' then receipted into the merge target account.
        Dim iMergeTransferAmount As Integer = 0

        Dim bErrorFound As Boolean = False
        Dim bAllowErrorLogging As Boolean = False

        Dim lForfeitTransID As Long
        Dim oForfeitFund As FinancialEntity
        Dim oForfeiture As Forfeiture
        Dim oTrans As Transaction
        Dim oList As TransactionList
        Dim oDetail As TransactionDetail

        Dim oSearch As BankAccount

        ' These three hold the debit card release decision taken inside the transaction. The card
        ' is actually loaded only after the commit, and a rollback clears bDebitFound so no card
        ' is loaded.
        Dim bDebitFound As Boolean = False
        Dim bLoadCardPerformed As Boolean = False
        Dim iDebitAmount As Integer = 0

        ' Reused later in the merge step to look up each write-off transaction by ID.
        Dim oExistingTransList As New TransactionList

        Dim eReleaseType As StationTypeEnum = StationTypeEnum.Normal

        ' An interface release is honoured only for the service user. For anyone else the flag is
        ' turned off, and the call runs as a normal station release.
        If InterfaceRelease Then
            If GlobalSettings.CurrentUser.IsServiceUser Then
                eReleaseType = StationTypeEnum.LockdownService
            Else
                InterfaceRelease = False
            End If
        End If

        Try

            ' BeginRelease gates the whole run by release station type. When it refuses, the Else
            ' branch throws, because another process is already releasing this entity.
            If BeginRelease(eReleaseType) Then
                Try
                    ' A caller-supplied Errors buffer switches the method into return-errors mode.
                    ' In that mode failures exit quietly with text in Errors instead of throwing.
                    If Errors Is Nothing Then
                        Errors = String.Empty
                    Else
                        bAllowErrorLogging = True
                    End If

                    'Verify that the resident does not have a Smart Card assigned to their account.  If they do then the release should fail with the reason "The resident has a Smart Card assigned to their account."  Smart cards must be removed from the account prior to release.
                    Dim oSmartCard As ResidentProperty = modSmartCards.GetAssignedSmartCard(Me)
                    ' The validation checks from here to the payroll check each append a message
                    ' and set bErrorFound. None of them stops the others, so the caller sees every
                    ' blocking reason at once.
                    If oSmartCard IsNot Nothing Then
                        Errors &= "The resident has a Smart Card assigned to their account.  This must be removed prior to initiating their release."
                        bErrorFound = True
                    End If
                    LoadAccounts()
                    oExistingTransList.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, EntityID)
                    ' Active bonds block the release only when both options are off. With
                    ' CloseBondsOnRelease on, they are closed inside the transaction further down.
                    If oExistingTransList.Count > 0 AndAlso Not GlobalSettings.UserOptions.ResidentReleaseWithActiveBonds AndAlso Not GlobalSettings.UserOptions.CloseBondsOnRelease Then
                        Errors &= "There are bonds on this account (" & Me.ResidentIDString & ") which must be paid or cancelled before release."
                        bErrorFound = True
                    End If
                    Dim lCollectionList As New TransactionList
                    lCollectionList.DBFind(True, TransactionList.DBFindEnum.BondsByEntityID, EntityID)
                    ' Only cleared bond bills are checked. Any text returned by
                    ' CheckForMissingPayments counts as a blocking error.
                    If lCollectionList.Count > 0 Then
                        Dim lResult As String = String.Empty
                        For Each lBillTransaction As Transaction In lCollectionList
                            If lBillTransaction.IsCleared Then
                                lResult = lBillTransaction.CheckForMissingPayments(Me, Nothing)
                                If lResult <> String.Empty Then
                                    Errors &= lResult
                                    bErrorFound = True
                                End If
                            End If
                        Next
                    End If

                    Dim jailerAccounts As New AccountList
                    jailerAccounts.DBFind(True, AccountList.DBFindEnum.AllByEntity, EntityID)
                    ' The filter keeps only account number 2000 rows with a negative balance. Any
                    ' surviving row means that account is overdrawn, and the release is refused.
                    jailerAccounts.ActivateFilter("AccountNumber = 2000 and Balance < 0", "", DataViewRowState.CurrentRows)

                    If jailerAccounts.Count > 0 Then
                        Errors = Errors & Me.DisplayName & " has a negative account balance.  Please fix the negative balance before proceeding."
                        bErrorFound = True
                    End If

                    If GlobalSettings.UserOptions.RequirePayrollBeforeRelease() Then
                        If HasUnpaidPayroll() Then
                            Errors = Errors & "This resident has unpaid payroll that must be paid before release."
                            bErrorFound = True
                        End If
                    End If
                    ' A clean service-side interface release does no posting here. It only
                    ' advances the release status to the phone refund step, pending or finished
                    ' depending on whether phone time refunds are wanted and allowed, and then
                    ' returns Nothing.
                    If Errors.Length <= 0 AndAlso Not bErrorFound Then
                        If InterfaceRelease AndAlso eReleaseType = StationTypeEnum.LockdownService Then
                            If AttemptPhoneTimeRefund AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds Then
                                UpdateReleaseStatus(ReleaseSteps.PhoneDebitRefundPending)
                            Else
                                UpdateReleaseStatus(ReleaseSteps.PhoneDebitRefundFinished)
                            End If
                            Exit Function
                        End If
                    End If

                    ' Shared flag read elsewhere through Transaction. It is lowered both in the
                    ' inner Finally and just before the return.
                    Transaction._ReleaseInProgress = True

                    ' PhoneTimeRefund's result replaces Errors, not appends to it, and non-empty
                    ' text marks failure. In return-errors mode the failure is logged as a warning
                    ' and the method exits. Otherwise the check below throws it.
                    If Errors.Length <= 0 AndAlso Not bErrorFound AndAlso AttemptPhoneTimeRefund Then
                        Errors = PhoneTimeRefund()
                        bErrorFound = Errors.Length > 0
                        If Errors.Length > 0 And bAllowErrorLogging Then
                            EventLogEntry(Me.GetType, "Release Fauilure: " & Errors, EventLogType.Warning)
                            Exit Function
                        End If
                    End If

                    ' Both conditions must hold: accumulated text and a set error flag. In
                    ' return-errors mode the caller reads Errors; otherwise the whole text becomes
                    ' the exception message.
                    If Errors.Length > 0 And bErrorFound Then
                        If bAllowErrorLogging Then
                            Exit Function
                        End If
                        Throw New Exception(Errors)
                    End If

                    ' When booking IDs are required, a resident's BookingID must be a number of 1
                    ' or more unless it is "NonResident". Empty or non-numeric text is refused too.
                    ' Passing this check forces CreateTransactionDetail on for the check
                    ' disbursement.
                    If GlobalSettings.UserOptions.RequireBookingID AndAlso GlobalSettings.UserOptions.DisplayBookingID Then
                        ' Example: a BookingID of "0" or "abc" throws ZeroBookingIDException,
                        ' while "42" passes. "NonResident" skips the check entirely and leaves
                        ' CreateTransactionDetail as the caller passed it.
                        If Me.EntityGroup = EntityGroupEnum.Resident Then
                            If Me.BookingID <> "NonResident" Then
                                If Not IsNumeric(Me.BookingID) OrElse CDbl(Me.BookingID) < 1 Then
                                    Throw New ZeroBookingIDException(Me.DisplayName)
                                Else
                                    CreateTransactionDetail = True
                                End If
                            End If
                        End If
                    End If

                    Try
                        ' Everything from here to CommitTransaction is one unit. The Catch below
                        ' rolls it all back and rethrows, so no partial release is left posted.
                        moDatabase.JoinTransaction()

                        ' Runs inside the release transaction so it rolls back with the release.
                        CloseActiveBondsIfCloseBondsOnRelease(CInt(EntityID))

                        ' A nonzero PerDiemCustomerID is cleared and saved before the release
                        ' transaction is created.
                        If PerDiemCustomerID <> 0 Then
                            PerDiemCustomerID = 0
                            DBUpdate()
                        End If

                        ' The release transaction is the parent record for the bills,
                        ' disbursements, write-offs and the closing transaction that follow. Its
                        ' comment text depends on the entity group, and other groups keep the
                        ' default comment.
                        oRelTrans = New Transaction
                        oRelTrans.PrimaryEntityID = Me.EntityID
                        oRelTrans.Type = Transaction.TransactionType.ResidentRelease
                        If Me.EntityGroup = EntityGroupEnum.Resident Then
                            oRelTrans.CommentOrig = "RESIDENT RELEASE"
                        ElseIf Me.EntityGroup = EntityGroupEnum.SiteFund Then
                            oRelTrans.CommentOrig = "FUND RELEASE"
                        ElseIf Me.EntityGroup = EntityGroupEnum.Vendor Then
                            oRelTrans.CommentOrig = "VENDOR CLOSE"
                        ElseIf Me.EntityGroup = EntityGroupEnum.CustomerSite Then
                            oRelTrans.CommentOrig = "CUSTOMER SITE CLOSE"
                        End If
                        oRelTrans.ReissueNumber = ReissueNumber
                        oRelTrans.OrigTransactionID = OrigTransactionID
                        oRelTrans.DateWritten = DateWritten
                        oRelTrans.DatePosted = DatePosted
                        ' An empty GUIDReference leaves the new transaction's own GUID reference
                        ' untouched.
                        If GUIDReference.Length > 0 Then
                            oRelTrans.GUIDReference = GUIDReference
                        End If
                        ' Group release types hang each resident's release under the caller's
                        ' ParentTrans so the group can be traced as one batch.
                        If Type = ResidentReleaseType.GroupReleaseCheck Or Type = ResidentReleaseType.GroupReleaseCash Or Type = ResidentReleaseType.GroupReleaseNoDisburse Or Type = ResidentReleaseType.GroupReleaseACH Then
                            oRelTrans.ParentTransactionID = ParentTrans
                        End If
                        oRelTrans.DBNew()

                        TakeInterfaceSpecificActions()

                        oAutoTransList = New AutoTransactionList
                        oAutoTransList.DBFind(AutoTransactionList.DBFindEnum.ByEntityID, EntityID)
                        ' Unused time on auto transactions is refunded only when requested. The
                        ' list is still loaded either way, and it is re-queried for deactivation
                        ' near the end.
                        If RefundAUtoTransactions Then
                            For Each oAutoTrans In oAutoTransList
                                oAutoTrans.RefundUnusedTime(Nothing, "")
                            Next
                        End If

                        ' CloseOnly skips all money movement, including savings transfers, debt
                        ' collection, write-offs and disbursement, and goes straight to closing
                        ' the account.
                        If Not CloseOnly Then

                            ' Runs twice: once with True before debts are collected and once with
                            ' False afterwards. Changing the order would move savings money before
                            ' or after the bill payments.
                            ReleaseSavingsTransfer(moDatabase, oRelTrans, True)

                            SavingsEnabled = GlobalSettings.UserOptions.SavingsEnabledDefault

                            'Collect pending credit loan
                            If PendingCreditLoan Then
                                ' The pending-credit totals split into several amounts; only the
                                ' loan repayment amount is acted on. The over/short fund bills the
                                ' resident a loan now, and the same amount is billed back as a
                                ' repayment after disbursement.
                                oPendingCreditDetails.DBFind(True, InvoiceDetailList.DBFindEnum.OrderEntityPendingCredits, EntityID)
                                If oPendingCreditDetails.Count > 0 Then
                                    oPendingCreditDetails.GetPendingCreditTotals("", 0, lUnclaimedAmount, lSavingsReleaseAmount, lLoanRepayAmount, lUnclaimedAccount, True)
                                    lDebtCollectionFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.OverShortEntityID)
                                    If lLoanRepayAmount <> 0 Then
                                        lDebtCollectionFund.BillInternal(oRelTrans, Me, lLoanRepayAmount, "PENDING CREDIT LOAN", Transaction.BillTypeEnum.Loan, GlobalSettings.CashDrawer.BankAccountID, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, False, False, Nothing, 0, 0)
                                    End If
                                End If
                            End If

                            If Not CloseOnly Then

                                ' Debt collection is skipped when NoDebtCollection is set. It is
                                ' also skipped for group check, ACH and no-disburse releases
                                ' unless this station's drawer is the savings cash drawer. Group
                                ' cash releases still collect.
                                If Not NoDebtCollection AndAlso (GlobalSettings.CashDrawer.CashDrawerID = GlobalSettings.UserOptions.SavingsCashDrawerID Or Not (Type = ResidentReleaseType.GroupReleaseCheck Or Type = ResidentReleaseType.GroupReleaseACH Or Type = ResidentReleaseType.GroupReleaseNoDisburse)) Then
                                    If GlobalSettings.UserOptions.MinReleaseBalance > 0 Then
                                        ' Example: a total balance of 5000 and a MinReleaseBalance
                                        ' of 1000 give a specified payment amount of 4000. The
                                        ' last argument passes the inverse of
                                        ' EnforceMinBalOnRelease.
                                        Dim iNRBal As Integer = 0
                                        iNRBal = GetTotalBalance() - GlobalSettings.UserOptions.MinReleaseBalance
                                        AttemptBillPayments(oRelTrans, BillPaymentTypeEnum.SpecifiedAmount, Nothing, Nothing, Nothing, Nothing, 0, CLng(iNRBal), Not GlobalSettings.UserOptions.EnforceMinBalOnRelease)
                                    Else
                                        AttemptBillPayments(oRelTrans, BillPaymentTypeEnum.MainBalance, 0, False, False, False, 0, 0, Not GlobalSettings.UserOptions.EnforceMinBalOnRelease)
                                    End If
                                End If

                                ReleaseSavingsTransfer(moDatabase, oRelTrans, False)

                            End If


                            'Write off all debts to debt collection
                            Dim loTransactionList As New TransactionList
                            ' Each site fund flagged WriteOffReleaseDebt has its own uncleared
                            ' bills, matched by SecEntityID, written off against the release
                            ' transaction. The list is filtered again for every fund.
                            loTransactionList.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, EntityID)
                            For Each lCollectionFund As FinancialEntity In GlobalSettings.SiteFunds
                                If lCollectionFund.WriteOffReleaseDebt Then
                                    loTransactionList.ActivateFilter("SecEntityID = " & CStr(lCollectionFund.EntityID), "", DataViewRowState.CurrentRows)
                                    For Each oWriteOffTrans As Transaction In loTransactionList
                                        oWriteOffTrans.BillWriteoff(oWriteOffTrans, oRelTrans, "Automatic Debt Writeoff on Release.  ", DateWritten, DatePosted, "")
                                    Next
                                End If
                            Next

                            ' The broader write-off re-queries uncleared bills rather than reusing
                            ' the list above. The tagged-only write-off applies only when the
                            ' broader option is off.
                            If GlobalSettings.UserOptions.AutomaticDebtWriteoffOnRelease Then
                                Dim lHealthCareList As New TransactionList
                                lHealthCareList.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, EntityID)
                                For Each HealthCare As Transaction In lHealthCareList
                                    HealthCare.BillWriteoff(HealthCare, oRelTrans, "Automatic Debt Writeoff on Release.  ", DateWritten, DatePosted, "")
                                Next
                            ElseIf GlobalSettings.UserOptions.WriteOffOwedTagsOnRelease Then
                                Dim oTaggedDebtList As New TransactionList
                                oTaggedDebtList.DBFind(True, TransactionList.DBFindEnum.UnclearedTaggedBillsByEntityID, EntityID)
                                For Each oDebt As Transaction In oTaggedDebtList
                                    oDebt.BillWriteoff(oDebt, oRelTrans, "Automatic Debt Writeoff on Release.  ", DateWritten, DatePosted, "")
                                Next
                            End If

                            'Send all outstanding debt to the designated collection agency
                            If GlobalSettings.UserOptions.PayMyJailerAutoAtRelease Then
                                Dim loDebtList As New TransactionList
                                Dim lsError As String = String.Empty

                                loDebtList.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, EntityID)
                                Dim liCollectionFund = GlobalSettings.UserOptions.PayMyJailerAutoAtReleaseFrom
                                If liCollectionFund > 0 Then
                                    loDebtList.ActivateFilter("SecEntityID = " & CStr(liCollectionFund), "", DataViewRowState.CurrentRows)
                                End If
                                For Each loTransaction As Transaction In loDebtList
                                    lsError = String.Empty
                                    Transaction.SendDebtToCollection(loTransaction.TransactionID, EntityID, lsError)
                                    If lsError.Length > 0 Then
                                        EventLogEntry(Me.GetType, lsError & "for bill TransactionID " & CStr(loTransaction.TransactionID), EventLogType.Error)
                                    End If
                                Next
                            End If
                            'Reload accounts so that they are up to date and contain the proper balances
                            LoadAccounts()

                            'Create checks or cash disbursement as needed for each cash drawer
                            CheckTransactionID = 0
                            Dim lCheckTransID As Long = 0
                            ' The current station drawer always comes first. The savings drawer is
                            ' added only when it is a different drawer, so a shared drawer is
                            ' processed once.
                            Dim oAccountList As New CashDrawerList
                            oAccountList.AddRow(GlobalSettings.CashDrawer.DataRow)
                            If Not GlobalSettings.CashDrawer.CashDrawerID = GlobalSettings.SavingsCashDrawer.CashDrawerID Then
                                oAccountList.AddRow(GlobalSettings.SavingsCashDrawer.DataRow)
                            End If

                            Dim bCommentedSplit As Boolean = False
                            ' The group amounts start at 0, so a drawer with no positive balance
                            ' or a non-group release type reports 0.
                            rReleaseAmount = 0
                            rSavingsReleaseAmount = 0

                            For Each oDrawer As CashDrawer In oAccountList
                                'Get the check transaction ID
                                Dim lCurrentCheckNumber As Long
                                ' The current drawer uses DrawCheckNumber; any other drawer here,
                                ' the savings one, uses SavingsCheckNumber.
                                If oDrawer.CashDrawerID = GlobalSettings.CashDrawer.CashDrawerID Then
                                    lCurrentCheckNumber = DrawCheckNumber
                                Else
                                    lCurrentCheckNumber = SavingsCheckNumber
                                End If
                                'Get the max balance of the entity and determine if check or cash disbursement is appropriate
                                iBalance = GetPrimaryAccountBalance(oDrawer.BankAccountID)
                                If iBalance > 0 Then
                                    ' bPaysMainDebt is True when any one of these options or
                                    ' NoDebtCollection holds. It is passed into every cash and
                                    ' check disbursement below.
                                    Dim bPaysMainDebt As Boolean = GlobalSettings.UserOptions.EnforceMinBalOnRelease Or GlobalSettings.UserOptions.MinReleaseBalance > 0 Or Not GlobalSettings.UserOptions.MandatorySavingsPayDebt Or Not GlobalSettings.UserOptions.VoluntarySavingsPayDebt Or NoDebtCollection
                                    Select Case Type
                                        Case ResidentReleaseType.CashDisburse, ResidentReleaseType.MergeAccount
                                            CashDisbursement(moDatabase, oRelTrans, iBalance, Comment, bPaysMainDebt, DateWritten, DatePosted, CashDisburseGUID, 0, 0, False)
                                            ' A merge release pays the balance out as cash and
                                            ' counts it toward the amount receipted into the
                                            ' target account.
                                            If Type = ResidentReleaseType.MergeAccount Then
                                                iMergeTransferAmount += iBalance
                                            End If
                                        Case ResidentReleaseType.CheckDisburse
                                            lCheckTransID = CheckDisbursement(moDatabase, oRelTrans, PayTo, lCurrentCheckNumber, iBalance, Comment, PrintCheck, bPaysMainDebt, DateWritten, DatePosted, CheckDisburseGUID, 0, 0, oDrawer.BankAccountID, False, CreateTransactionDetail, Address, City, State, ZipCode, VendorID, SocialSecurityNumber, StateID, InstitutionName, False)
                                        ' For group releases the balance is not paid out here. It
                                        ' is moved to CollectionFund as an unclaimed transfer, and
                                        ' its size is returned per drawer through the ByRef
                                        ' amounts.
                                        Case ResidentReleaseType.GroupReleaseCheck, ResidentReleaseType.GroupReleaseCash, ResidentReleaseType.GroupReleaseACH
                                            If oDrawer.CashDrawerID = GlobalSettings.CashDrawer.CashDrawerID Then
                                                rReleaseAmount = iBalance
                                            ElseIf oDrawer.CashDrawerID = GlobalSettings.UserOptions.SavingsCashDrawerID Then
                                                rSavingsReleaseAmount = iBalance
                                            End If
                                            BillInternal(oRelTrans, CollectionFund, iBalance, "TRANSFER FOR GROUP RESIDENT RELEASE", Transaction.BillTypeEnum.UnclaimedXFER, oDrawer.BankAccountID, 0, DateWritten, DatePosted, "", 0, 0, 0, True, 0, True, False, True, Nothing, 0, 0)
                                        Case ResidentReleaseType.SplitDisburse
                                            ' SplitCashAmount is paid in cash first, and any
                                            ' positive remainder is then cut as a check. Example:
                                            ' with 5000 available and a split of 2000, the re-read
                                            ' balance is 3000 and the check is for 3000. The
                                            ' re-read uses the parameterless overload.
                                            CashDisbursement(moDatabase, oRelTrans, SplitCashAmount, Comment, bPaysMainDebt, DateWritten, DatePosted, CashDisburseGUID, 0, 0, False)
                                            iBalance = GetPrimaryAccountBalance()
                                            If iBalance > 0 Then
                                                lCheckTransID = CheckDisbursement(moDatabase, oRelTrans, PayTo, lCurrentCheckNumber, iBalance, Comment, PrintCheck, bPaysMainDebt, DateWritten, DatePosted, CheckDisburseGUID, 0, 0, oDrawer.BankAccountID, False, CreateTransactionDetail, Address, City, State, ZipCode, VendorID, SocialSecurityNumber, StateID, InstitutionName, False)
                                            End If
                                        Case ResidentReleaseType.DonateDisburse
                                            ' A missing forfeiture fund throws inside the
                                            ' transaction, so the whole release rolls back.
                                            oForfeitFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.ForfeitureEntityID)
                                            If oForfeitFund Is Nothing Then Throw New System.Exception("Missing resident forfeiture fund.")

                                            lForfeitTransID = BillInternal(oRelTrans, oForfeitFund, iBalance, Comment, Transaction.BillTypeEnum.SalesFees, oDrawer.BankAccountID, 0, Now, Now, "", 0, 0, 0, True, 0, True, False, True, Nothing, 0, 0)

                                            oForfeiture = New Forfeiture
                                            oForfeiture.ForfeitureDate = Now
                                            oForfeiture.DBNew()

                                            oList = New TransactionList
                                            ' The first child of the forfeiture bill gets a
                                            ' TransactionDetail that carries the new ForfeitureID.
                                            ' An existing detail is updated; otherwise one is
                                            ' created.
                                            oList.DBFind(True, TransactionList.DBFindEnum.TransactionByParentTransactionID, lForfeitTransID)
                                            If oList.Count > 0 Then
                                                oTrans = oList.Item(0)
                                                oDetail = New TransactionDetail
                                                Dim loDetailList As New TransactionDetailList
                                                loDetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, oTrans.TransactionID)
                                                If loDetailList.Count < 1 Then
                                                    oDetail.TransactionID = CInt(oTrans.TransactionID)
                                                    oDetail.ForfeitureID = CInt(oForfeiture.ForfeitureID)
                                                    oDetail.DBNew()
                                                Else
                                                    oDetail = loDetailList.Item(0)
                                                    oDetail.ForfeitureID = CInt(oForfeiture.ForfeitureID)
                                                    oDetail.DBUpdate()
                                                End If
                                            End If
                                        Case ResidentReleaseType.DebitDisburse, ResidentReleaseType.DirectDepositDebitDisburse
                                            ' Only the first drawer with a positive balance and a
                                            ' card number or encrypted track is recorded. Its
                                            ' balance becomes the debit amount loaded after the
                                            ' commit.
                                            If Not bDebitFound AndAlso (CardNumber <> "" OrElse (EncryptedTrack1 IsNot Nothing AndAlso EncryptedTrack1.Length > 0)) Then
                                                bDebitFound = True
                                                iDebitAmount = iBalance
                                            End If
                                    End Select
                                Else
                                    ' A drawer with nothing to pay still zeroes the group amount
                                    ' it owns. For check, cash and split releases, the caller's
                                    ' Comment is appended to the release transaction once, guarded
                                    ' by bCommentedSplit.
                                    If Type = ResidentReleaseType.GroupReleaseCheck Or Type = ResidentReleaseType.GroupReleaseCash Or Type = ResidentReleaseType.GroupReleaseNoDisburse Or Type = ResidentReleaseType.GroupReleaseACH Then
                                        If oDrawer.CashDrawerID = GlobalSettings.CashDrawer.CashDrawerID Then
                                            rReleaseAmount = 0
                                        ElseIf oDrawer.CashDrawerID = GlobalSettings.UserOptions.SavingsCashDrawerID Then
                                            rSavingsReleaseAmount = 0
                                        End If
                                    ElseIf (Type = ResidentReleaseType.CheckDisburse Or Type = ResidentReleaseType.CashDisburse Or Type = ResidentReleaseType.SplitDisburse) Then
                                        If bCommentedSplit = False Then
                                            oRelTrans.CommentOrig &= ControlChars.NewLine & Comment
                                            oRelTrans.DBUpdate()
                                            bCommentedSplit = True
                                        End If
                                    End If
                                End If
                                ' Maps the check created for this drawer to the matching ByRef
                                ' result. lCheckTransID is reset after each drawer, so a drawer
                                ' that wrote no check reports 0.
                                If oDrawer.CashDrawerID = GlobalSettings.CashDrawer.CashDrawerID Then
                                    CheckTransactionID = lCheckTransID
                                End If
                                If oDrawer.CashDrawerID = GlobalSettings.UserOptions.SavingsCashDrawerID Then
                                    If Not GlobalSettings.UserOptions.SavingsCashDrawerID = GlobalSettings.CashDrawer.CashDrawerID Then
                                        SavingsCheckTransactionID = lCheckTransID
                                    End If
                                End If
                                lCheckTransID = 0
                            Next

                            ' Bills the pending credit loan back to the fund that issued it, after
                            ' disbursement. lDebtCollectionFund is assigned only when this amount
                            ' is nonzero.
                            If lLoanRepayAmount <> 0 Then
                                BillInternal(oRelTrans, lDebtCollectionFund, lLoanRepayAmount, "REPAY CREDIT LOAN", Transaction.BillTypeEnum.LoanRepayment, GlobalSettings.CashDrawer.BankAccountID, 0, DateWritten, DatePosted, "", 0, 0, 0, True, 0, False, False, Nothing, 0, 0)
                            End If


                        End If

                        'Write the closing transaction to set the account to inactive
                        oCloseTrans = New Transaction
                        oCloseTrans.PrimaryEntityID = Me.EntityID
                        oCloseTrans.Type = Transaction.TransactionType.CloseEntity
                        oCloseTrans.CommentOrig = "ACCOUNT CLOSED ON RELEASE"
                        oCloseTrans.ParentTransactionID = oRelTrans.TransactionID
                        oCloseTrans.DBNew()

                        DateClosed = oRelTrans.DatePosted
                        IsActive = False

                        ' The phone password is kept when either debit interface option is on and
                        ' cleared otherwise. The phone order ID is always cleared.
                        If Not GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled AndAlso Not GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled Then
                            PhonePassword = 0
                        End If
                        PhoneOrderID = ""
                        DBUpdate()

                        ' This ID is the method's return value on a completed release.
                        lTransactionID = oRelTrans.TransactionID

                        If GlobalSettings.UserOptions.RequireBookingID AndAlso GlobalSettings.UserOptions.DisplayBookingID Then
                            If Me.EntityGroup = EntityGroupEnum.Resident Then
                                If Me.BookingID <> "NonResident" Then
                                    ' The same trimmed BookingID is stamped on detail rows for
                                    ' both the release and the closing transaction, under the same
                                    ' option and group checks as the validation above.
                                    Dim oReleaseDetail As New TransactionDetail
                                    Dim oCloseDetail As New TransactionDetail

                                    oReleaseDetail.TransactionID = CInt(oRelTrans.TransactionID)
                                    oReleaseDetail.BookingID = Me.BookingID.Trim
                                    oReleaseDetail.DBUpdate()

                                    oCloseDetail.TransactionID = CInt(oCloseTrans.TransactionID)
                                    oCloseDetail.BookingID = Me.BookingID.Trim
                                    oCloseDetail.DBUpdate()

                                End If
                            End If
                        End If

                        If Type = FinancialEntity.ResidentReleaseType.MergeAccount Then

                            Dim oEntityList As New FinancialEntityList
                            ' The merge target is reloaded by ID rather than used from the passed
                            ' object. Both accounts must be residents, or the throw below rolls
                            ' the release back.
                            oEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, MergeEntity.EntityID)
                            Dim oDefEntity As FinancialEntity = oEntityList.Item(0)

                            If Me.EntityGroup = EntityGroupEnum.Resident And oDefEntity.EntityGroup = EntityGroupEnum.Resident Then

                                ' The receipt uses the total collected from cash disbursements in
                                ' the loop above, so nothing is receipted when no drawer had a
                                ' positive balance.
                                If iMergeTransferAmount > 0 Then
                                    oDefEntity.CashReceipt(moDatabase, oRelTrans, iMergeTransferAmount, "BALANCE TRANSFER FROM " & Me.DisplayName, Transaction.AddTypeEnum.Cash, DateNow, DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, "", False, 0)
                                End If

                                Dim oMergeTransList As New TransactionList
                                Dim MergeTransaction As Transaction
                                Dim iMergeBalance As Integer
                                Dim oMergeEntity As New FinancialEntityList
                                'Write off debt transfer with balance due
                                oMergeTransList.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, EntityID)

                                For Each MergeTransaction In oMergeTransList
                                    ' Outstanding amount is WriteAmount minus ClrAmount. Example:
                                    ' a 3000 bill with 1000 cleared transfers 2000; fully cleared
                                    ' bills are skipped.
                                    iMergeBalance = CInt(MergeTransaction.WriteAmount - MergeTransaction.ClrAmount)
                                    If iMergeBalance > 0 Then
                                        ' The bill's creditor is found through SecEntityID. A bill
                                        ' whose creditor cannot be loaded is left as it is.
                                        oMergeEntity.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, MergeTransaction.SecEntityID)

                                        If oMergeEntity.Count > 0 Then
                                            Dim oExistingEntity As FinancialEntity
                                            oExistingEntity = oMergeEntity.Item(0)

                                            Dim iMergeBillTransID As Integer
                                            Dim oMergeParent As Transaction

                                            ' The old bill is written off on this account. The
                                            ' write-off transaction then becomes the parent of a
                                            ' new bill on the target account for the same
                                            ' outstanding amount, to the same creditor, with the
                                            ' same bill type and invoice.
                                            iMergeBillTransID = CInt(MergeTransaction.BillWriteoff(MergeTransaction, oRelTrans, "DEBT TRANSFERRED TO " & oDefEntity.DisplayName & " : ", DateNow, DateNow, ""))
                                            oExistingTransList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, iMergeBillTransID)
                                            oMergeParent = oExistingTransList.Item(0)

                                            Dim oBillParams As New BillInternalParameters With {
                                                .PayToEntity = oExistingEntity,
                                                .NonTaxableAmount = iMergeBalance,
                                                .Comment = "DEBT TRANSFER FROM " & DisplayName & Environment.NewLine & MergeTransaction.CommentOrig,
                                                .Type = MergeTransaction.BillType,
                                                .BankAccountID = GlobalSettings.CashDrawer.BankAccountID,
                                                .InvoiceID = CInt(MergeTransaction.InvoiceID),
                                                .DatePosted = DateNow,
                                                .DateWritten = DateNow,
                                                .GUIDReference = "",
                                                .ReissueNumber = 0,
                                                .OrigTransactionID = 0,
                                                .CreditOrigTransID = 0,
                                                .AttemptCollection = True,
                                                .AutoTransactionID = 0,
                                                .FullPayment = False,
                                                .IgnoreNSF = False,
                                                .IgnoreMinCommBal = False,
                                                .IsMergeBill = True
                                            }

                                            Dim iTransactionID As Long = 0
                                            iTransactionID = oDefEntity.BillInternal(oMergeParent, oBillParams)

                                            ' When the debt belongs to the debt collection fund
                                            ' and the option is on, the new bill's detail gets
                                            ' DebtNumber "-1". A detail row is created first if
                                            ' none exists.
                                            If GlobalSettings.UserOptions.TripOrSDCEnabled AndAlso MergeTransaction.SecEntityID = GlobalSettings.UserOptions.DebtCollectionFundID Then
                                                Dim oDetailList As New TransactionDetailList
                                                oDetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, iTransactionID)
                                                Dim oDebtDetail As TransactionDetail
                                                If oDetailList.Count > 0 Then
                                                    oDebtDetail = oDetailList.Item(0)
                                                Else
                                                    oDebtDetail = oDetailList.NewTransactionDetail
                                                    oDebtDetail.TransactionID = CInt(iTransactionID)
                                                    oDebtDetail.DBNew()
                                                End If
                                                oDebtDetail.DebtNumber = "-1"
                                                oDebtDetail.DBUpdate()
                                            End If

                                        End If

                                    End If
                                Next

                            Else
                                Throw New System.Exception("Merge can only be performed for resident accounts.")
                            End If


                        End If

                        ' Test-only failure injection: with UnitTestTrans set and the fixed test
                        ' card number, an exception is raised here to exercise the rollback path.
                        If UnitTestTrans Then
                            If CardNumber = "1234123412341234" Then
                                Throw New System.Exception("Should simulate some kind of failure at this stage in the release.")
                            End If
                        End If

                        'End all active jobs on date of release
                        Dim oJobs As New JobAssignmentsList
                        ' Only active assignments at the current facility whose DateTerminated is
                        ' still the 1/1/1900 placeholder are terminated. The caller's Comment is
                        ' appended to each one's termination note.
                        oJobs.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByEntityID, EntityID, GlobalSettings.CurrentFacility.FacilityID)
                        For Each oAssignment As JobAssignment In oJobs
                            If oAssignment.DateTerminated = #1/1/1900# Then
                                oAssignment.Terminate()
                                oAssignment.Comment = "Terminated upon release." & ControlChars.NewLine & Comment
                                oAssignment.DBUpdate()
                            End If
                        Next

                        'Remove restrictions
                        RemoveRestrictionsOnRelease()

                        'Deactivate all auto transactions
                        oAutoTransList.DBFind(AutoTransactionList.DBFindEnum.ByEntityID, EntityID)
                        For Each TransactionListItem As AutoTransaction In oAutoTransList
                            If TransactionListItem.IsActive = True Then
                                TransactionListItem.IsActive = False
                                TransactionListItem.DBUpdate()
                            End If
                        Next

                        ' For an ACH-only primary bank account, funds left in the station drawer's
                        ' account are moved through an ACH transfer and a virtual card preload.
                        ' This runs only with a debit agency configured, outside a group release,
                        ' and with a nonzero drawer balance.
                        If Type = ResidentReleaseType.DebitDisburse Then
                            oSearch = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, PrimaryBankAccountID)
                            If oSearch.ACHOnly Then
                                If Not oSearch.BankAccountID = GlobalSettings.CashDrawer.BankAccountID AndAlso GlobalSettings.UserOptions.DebitAgencyFundID > 0 AndAlso ParentTrans < 1 AndAlso GetPrimaryAccountBalance(GlobalSettings.CashDrawer.BankAccountID) <> 0 Then
                                    Dim oVirtualLoadList As TransactionList
                                    Dim lVirtualCardLoadID As Integer
                                    Dim sVirtualCardID As String
                                    Dim bVirtualCardValidated As Boolean = False

                                    oVirtualLoadList = New TransactionList
                                    lVirtualCardLoadID = CInt(CreateWRAchFundsTransfer(GlobalSettings.CashDrawer.BankAccountID, GetPrimaryAccountBalance(GlobalSettings.CashDrawer.BankAccountID), DateWritten))

                                    sVirtualCardID = ""

                                    ' In unit-test mode no outside call is made, and the load
                                    ' proceeds with an empty remote ID.
                                    If Not UnitTestTrans Then
                                        sVirtualCardID = LoadVirtualDebitCardless(DebitLibrary.SecureDebit, GlobalSettings.UserOptions.CreditCardSiteCode, GUIDRef.ToString, CStr(GetPrimaryAccountBalance(GlobalSettings.CashDrawer.BankAccountID)), CardStatus.PreLoad, GlobalSettings.UserOptions.TransysaVirtualANI, GlobalSettings.UserOptions.TransysaVirtualAgentNumber, GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.DebitCode, WSTokenManager.GetServiceAnswerComponents(Of SecureDebitCards.AccessTokenAnswerComponents)(GetCreds))
                                        bVirtualCardValidated = True
                                    End If

                                    ' A real load must return a non-empty virtual card ID.
                                    ' Otherwise the throw rolls the release back before the ACH
                                    ' transfer is run.
                                    If Not bVirtualCardValidated OrElse (bVirtualCardValidated And sVirtualCardID <> "") Then
                                        oVirtualLoadList.LoadDetailList()
                                        oVirtualLoadList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, lVirtualCardLoadID)
                                        Dim oVirtualLoad As Transaction
                                        oVirtualLoad = oVirtualLoadList.Item(0)
                                        oVirtualLoad.Detail.RemoteLoadTransID = sVirtualCardID
                                        If BookingID <> "NonResident" Then
                                            oVirtualLoad.Detail.BookingID = Me.BookingID.Trim
                                        End If
                                        oVirtualLoad.Detail.DBUpdate()
                                        oVirtualLoad.RunWRAchFundsTransfer(DatePosted)
                                    Else
                                        Throw New System.Exception("Loading funds from external account failed.")
                                    End If
                                ElseIf oSearch.ACHOnly AndAlso GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DebitAgencyFundID) Is Nothing Then
                                    Throw New System.Exception("No Debit Agency Configured.")
                                End If
                            End If
                        End If
                        moDatabase.CommitTransaction()
                    Catch ex As System.Exception
                        ' Clearing bDebitFound keeps a rolled-back release from loading a debit
                        ' card, although the exception is rethrown anyway.
                        bDebitFound = False
                        moDatabase.RollbackTransaction()
                        Throw
                    End Try

                    Try
                        ' Runs after the commit. A failure only emails support, and the release
                        ' stays complete.
                        ReleaseCreditCardProperty(Me.Name)
                    Catch ex As System.Exception
                        EMail.SendMailTF(GlobalSettings.UserOptions.TFSupportEmail, "Credit Card Release failure on Release: " & GlobalSettings.Site.Name, "Imate " & Me.DisplayName & " was closed with credit card property on the account.  The deletion of that information failed.", False, "")
                    End Try

                    ' This card-to-card step runs after the commit, so its exception does not undo
                    ' the posted release. It does reach the outer Catch, which ends the release as
                    ' failed. In demo mode no pairs are fetched.
                    If Type = ResidentReleaseType.DebitDisburse Then
                        If oSearch.ACHOnly Then
                            If Not oSearch.BankAccountID = GlobalSettings.CashDrawer.BankAccountID AndAlso GlobalSettings.UserOptions.DebitAgencyFundID > 0 AndAlso ParentTrans < 1 Then
                                Dim asSuperGroup(0) As Guid
                                asSuperGroup(0) = GUIDRef
                                Dim oPair As SecureDebitCards.PhysicalVirtualPair()
                                If Not GlobalSettings.UserOptions.DebitDemoMode Then
                                    oPair = GetPhysicalVirtualPairs(asSuperGroup, GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.TransysaANI, GlobalSettings.UserOptions.TransysaAgentNumber, GlobalSettings.UserOptions.TransysaVirtualANI, GlobalSettings.UserOptions.TransysaVirtualAgentNumber, True, WSTokenManager.GetServiceAnswerComponents(Of SecureDebitCards.AccessTokenAnswerComponents)(GetCreds))
                                End If
                                If oPair IsNot Nothing AndAlso oPair.Length > 0 Then
                                    ' An ACH debit for the whole primary account balance is
                                    ' recorded first. The transfer to the physical card follows
                                    ' and is skipped for unit tests.
                                    ACHDebit(GlobalSettings.Database, Nothing, Transaction.ACHTypes.WRCardToCard, PrimaryBankAccountID, GetPrimaryAccountBalance(PrimaryBankAccountID), "Physical debit card load " & Date.Now.ToShortDateString, Date.Now, Date.Now, "")
                                    If Not UnitTestTrans Then
                                        If Not CardToCardTransfer(GlobalSettings.UserOptions.CreditCardSiteCode, CStr(GetPrimaryAccountBalance(PrimaryBankAccountID)), CStr(oPair(0).VirtualCard.ID), CStr(oPair(0).PhysicalCard.ID), GlobalSettings.UserOptions.TransysaClientID, WSTokenManager.GetServiceAnswerComponents(Of SecureDebitCards.AccessTokenAnswerComponents)(GetCreds)) Then
                                            Throw New System.Exception("Card Load Failed for " & Me.Name & ".")
                                        End If
                                    End If

                                End If
                            End If
                        End If
                    End If

                    ' Export failures are logged and never stop the release.
                    If GlobalSettings.UserOptions.CysaRiaXMLInterfaceEnabled Then
                        Try
                            Dim CysaRiaExport As New CysariaXML
                            CysaRiaExport.ExportResident(Me, CysariaXML.RecordType.Modify)
                        Catch ex As System.Exception
                            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
                        End Try
                    End If

                    If GlobalSettings.UserOptions.GardeNixGenericLANDAVELInterfaceEnabled Then
                        GardeNixPerDiem()
                    End If

                    If bDebitFound AndAlso Not bLoadCardPerformed Then
                        Dim residentreleaseamount As Long = 0

                        ' The card load is capped by the DebitReleaseAmount option. Example: with
                        ' 15000 available and a cap of 10000, 10000 is loaded; with 8000
                        ' available, 8000 is loaded.
                        If iDebitAmount > GlobalSettings.UserOptions.DebitReleaseAmount Then
                            residentreleaseamount = GlobalSettings.UserOptions.DebitReleaseAmount
                        Else
                            residentreleaseamount = iDebitAmount
                        End If

                        ReleaseDebitCard(oRelTrans, CType(GlobalSettings.UserOptions.DebitCardLibrary, DebitLibrary), CardNumber,
                                    Address, Address2, City, State, ZipCode, SocialSecurityNumber, PhoneNumber, residentreleaseamount, "Debit Card Release", 0,
                                    UnitTestTrans, GlobalSettings.UserOptions.CreditCardReaderIsEncrypted, EncryptedTrack1, Nothing, KSN, 0, Nothing,
                                    Type)
                        bLoadCardPerformed = True
                    End If

                    ' EndRelease closes the run begun by BeginRelease. Success passes False; the
                    ' Catch passes True with the exception text before rethrowing.
                    EndRelease(False, String.Empty)
                Catch ex As Exception
                    EndRelease(True, ex.ToString)
                    Throw
                Finally
                    ' Lowers the shared in-progress flag on every exit from the inner block,
                    ' including early Exit Function paths.
                    Transaction._ReleaseInProgress = False
                End Try
            Else
                Throw New System.Exception("This resident is being released by another process")
            End If
        Finally
            ' When the run ends with recorded blocking errors, the release status is set to
            ' ErrorReleasing. Any failure while setting it is swallowed so the original outcome
            ' reaches the caller.
            If Errors IsNot Nothing AndAlso Errors.Length > 0 AndAlso bErrorFound Then
                Try
                    UpdateReleaseStatus(ReleaseSteps.ErrorReleasing)
                Catch ex As System.Exception

                End Try
            End If
        End Try
        Transaction._ReleaseInProgress = False
        ' On a completed release this is the release transaction's ID, boxed as Object.
        Return lTransactionID
    End Function
End Class
