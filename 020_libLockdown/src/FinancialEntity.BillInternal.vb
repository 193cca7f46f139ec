' Creates a bill transaction in which this entity pays PayToEntity, posts it, and can collect part
' or all of it straight away. It then does the follow-on work that the bill type and site options
' call for. The function first picks a bank account, validates the amount, and checks the current
' user's permissions and the payer's balance. It may also redirect a resident's cash deposit to a
' fund. Inside a duplicate-protection guard and a joined database transaction, it writes the bill,
' computes and pays the collection amount, may charge a fee bill through a nested BillInternal
' call, allocates incoming cash, runs external card loads and queues FinancialInterface rows. Any
' exception inside that transaction is logged, rolls the database work back, releases the
' protection with an error flag and is rethrown.
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports LockdownNet.UnisysWebServiceMapping
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports System.IO.Compression
Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Management
Imports System.ComponentModel
Imports System.Net.Http
Imports LockdownNet.SecureDebitCardsMapping
Imports System.DirectoryServices
Imports libDebitCards.modGeneral
Imports clDatabase
Imports Newtonsoft.Json
Imports libLockdown.Globals


Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

    ''' <summary>
    ''' Returns the new bill's TransactionID, or 0 when BeginDupeProtection declines the request.
    ''' AmountPaid is ByRef: the collection steps overwrite it with what they collected, and the
    ''' cash allocation and payroll steps later read it; when no collection runs, it keeps whatever
    ''' value the caller passed in. A non-Nothing ParentTrans marks a nested bill. Such a bill skips
    ''' the current-user permission checks, is exempt from the payer booking-ID check when the
    ''' parent is a resident merge, and can take its dates from the parent.
    ''' </summary>
    Public Function BillInternal(
        ByVal ParentTrans As Transaction,
        ByVal PayToEntity As FinancialEntity,
        ByVal SubtotalAmount As Long,
        ByVal Comment As String,
        ByVal Type As Transaction.BillTypeEnum,
        ByVal OverrideBankAccountID As Integer,
        ByVal InvoiceID As Long,
        ByVal DateWritten As Date,
        ByVal DatePosted As Date,
        ByVal GUIDReference As String,
        ByVal ReissueNumber As Long,
        ByVal OrigTransactionID As Long,
        ByVal CreditOrigTransID As Long,
        ByVal AttemptCollection As Boolean,
        ByVal AutoTransactionID As Long,
        ByVal FullPayment As Boolean,
        ByVal IgnoreNSF As Boolean,
        ByVal TaxAmount As Integer,
        ByVal IgnoreMinCommBal As Boolean,
        ByVal IsMergeBill As Boolean,
        ByVal NoBillPayment As Boolean,
        ByVal PayOffBillIDs() As Long,
        ByVal PayOffGUID As String,
        ByVal AllowFundRedirection As Boolean,
        ByVal RCheck As RestrictionCheck,
        ByVal GCDepositor As String,
        ByVal GCDepositorAddress As String,
        ByVal CashDrawerID As Long,
        ByVal JobAssignmentID As Integer,
        ByRef AmountPaid As Integer,
        SignatureGuid As System.Guid,
        ByVal PaymentGUIDReference As String,
        ByVal TagID As Integer,
        ByVal DebtNumber As String,
        ByVal PhoneTimePurchase As Boolean,
        ByVal SkipIncomingCashAllocation As Boolean,
        ByVal DepositorInfo As DepositorDetails
    )

        'Create a bill on this fund or accnt for a given amount


        Dim DBO As Database = GlobalSettings.Database
        ' Taken from GlobalSettings.TransactionFactory inside the Try and handed back through
        ' TransactionFactoryDiscard on both the commit path and the rollback path.
        Dim T As Transaction
        ' Stays 0 unless the bill is written, so a request declined by duplicate protection
        ' returns 0 without raising an error.
        Dim NewTransID As Long
        ' Percentage used for the initial collection in the deferred path. It is 100 for full
        ' payments and same-group transfers; otherwise it is a restriction override or the payee's
        ' CollectPercentInitial.
        Dim SavingsCollectPct As Integer = 0
        Dim ACHTrans As TransactionList
        Dim ACHDetail As TransactionDetailList
        ' Starts True. The free-fee checks set it to False while the allowance of fee-free bills
        ' is not used up, and the fee bill below is only created while it is True.
        Dim FeeOK As Boolean = True
        Dim BankAccountID As Integer
        Dim WRLoadTransId As Integer
        Dim FundEntity As FinancialEntity
        Dim CashDrawerList As New CashDrawerList
        ' Amount offered to PayBillFromAllBankAccounts in the deferred collection path; when it is
        ' zero or less, that payment call is skipped.
        Dim SavingsCollectAmount As Long
        ' Set False when the payer's monthly income does not exceed the bill's collection
        ' threshold, which suppresses all collection for this bill.
        Dim Collect As Boolean
        Dim IsRedirect As Boolean = False
        ' Starts as a blank entity and becomes the original resident payee only when a cash
        ' deposit is redirected to a fund; SaveBillDetail receives it together with IsRedirect.
        Dim RedirectAccount As FinancialEntity = New FinancialEntity
        ' Filled by PayBillFromAllBankAccounts. The load loop near the end reads its keys as bank
        ' account IDs and its values as amounts still to be moved from those accounts.
        Dim NSFDictionary As New System.Collections.Hashtable
        Dim AccountForIncomingMoney As BankAccount
        ' True only for the three cash-deposit bill types, which are the only types eligible for
        ' fund redirection.
        Dim IsCashDepositType As Boolean
        ' Stays Nothing in debit demo mode. The load step tests this to decide between recording
        ' the remote transaction ID and recording a placeholder.
        Dim LV As libDebitCards.SecureDebitCards.DebitCreditLoadVirtualResponse = Nothing

        ' An explicit override wins when it is positive. Otherwise the payer's primary account is
        ' used, and when that is 0 the current cash drawer's account is used. Example: override 0,
        ' primary 0, cash drawer account 12 gives BankAccountID 12.
        If OverrideBankAccountID > 0 Then
            BankAccountID = OverrideBankAccountID
        Else
            BankAccountID = PrimaryBankAccountID
            If BankAccountID = 0 Then BankAccountID = Globals.GlobalSettings.CashDrawer.BankAccountID
        End If

        ' The bill amount is the Long subtotal plus the Integer tax, held as an Integer. Every
        ' later balance check, WriteAmount and collection calculation uses this sum.
        Dim billAmount As Integer = TaxAmount + SubtotalAmount

        ' Each part is checked on its own, so a negative tax can never offset a larger subtotal
        ' even when their sum would be positive.
        If TaxAmount < 0 Or SubtotalAmount < 0 Then Throw New Exception("Bills cannot be negative.")

        ' A zero bill is allowed only together with IgnoreNSF. Example: tax 0 and subtotal 0 pass
        ' when IgnoreNSF is True and throw when it is False; any negative sum has already failed
        ' the line above.
        If billAmount <= 0 Then
            If billAmount = 0 And IgnoreNSF Then
                'Processing the bill outside processBill() method.  If 'IgnoreNSF' is true, then zero amount bills are allowed
            Else
                Throw New Exception("Bills must be greater than zero.")
            End If
        End If

        ' A resident payer needs the Billing permission; any bill with a ParentTrans skips this
        ' check.
        If Me.EntityGroup = EntityGroupEnum.Resident Then
            If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Billing) And ParentTrans Is Nothing Then Throw New SecurityException
        Else
            ' A fund payer needs FundBilling unless the bill has a ParentTrans or is a gift card
            ' deposit, phone time purchase or phone time refund. A user without that permission
            ' can still bill from the pre-booking fund. Paying the forfeiture entity from it then
            ' also needs PreBookingDisburse, and paying a resident needs ReceiveMoney; any other
            ' payee passes. Billing from any other fund throws SecurityException.
            If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.FundBilling) _
                And ParentTrans Is Nothing _
                AndAlso Type <> Transaction.BillTypeEnum.GiftCardDeposit _
                And Type <> Transaction.BillTypeEnum.PhoneTimePurchase _
                And Type <> Transaction.BillTypeEnum.PhoneTimeRefund Then
                If Me.EntityID = GlobalSettings.UserOptions.PreBookingFundID Then
                    If PayToEntity.EntityID = GlobalSettings.UserOptions.ForfeitureEntityID Then
                        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PreBookingDisburse) Then
                            Throw New SecurityException
                        End If
                    End If
                    If PayToEntity.EntityGroup = EntityGroupEnum.Resident Then
                        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ReceiveMoney) Then Throw New SecurityException
                    End If
                Else
                    Throw New SecurityException
                End If
            End If
        End If

        ' Site funds are checked for a usable bank account and for funds on hand; residents get
        ' their own rules in the ElseIf branch below.
        If EntityGroup = EntityGroupEnum.SiteFund Then

            ' Immediate collection from a fund has no default account to fall back on once both
            ' the override and the primary account are 0.
            If BankAccountID = 0 And AttemptCollection Then
                Throw New Exception("Bank account must be specified to bill with immediate collection from a fund.")
            End If

            If Not IgnoreNSF Then
                ' The whole bill is compared with the fund's primary balance in the chosen bank
                ' account. Example: balance 10000 and bill 12000 raise NSFException unless the
                ' fund is the over/short entity, the gift-card entity or allows a negative
                ' balance.
                If billAmount > Me.GetPrimaryAccountBalance(BankAccountID) Then
                    If Me.EntityID <> GlobalSettings.UserOptions.OverShortEntityID _
                        And Me.EntityID <> GlobalSettings.UserOptions.GiftCardEntityID _
                        And Me.AllowNegativeBalance = False Then
                        Throw New NSFException(Me)
                    End If
                End If
            End If

        ElseIf Me.EntityGroup = EntityGroupEnum.Resident Then
            ' Resident-to-resident transfers need their own permission and are limited to the five
            ' listed balance and savings bill types.
            If PayToEntity.EntityGroup = EntityGroupEnum.Resident Then
                If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.InmateToInmateBilling) Then Throw New SecurityException
                If Type <> Transaction.BillTypeEnum.PrimaryBalance _
                    And Type <> Transaction.BillTypeEnum.SavingsMain _
                    And Type <> Transaction.BillTypeEnum.SavingsSecond _
                    And Type <> Transaction.BillTypeEnum.ResidentXFER _
                    And Type <> Transaction.BillTypeEnum.SavingsMedical Then
                    Throw New Exception("Invalid bill type attempted for Resident to Resident transfer.")
                End If
                ' When booking IDs are both displayed and required, the literal "NonResident" is
                ' exempt. Any other value is parsed with CDbl, so it must be numeric, and a value
                ' of zero is rejected. Example: "0" throws ZeroBookingIDException naming the
                ' payee, while "00123" passes.
                If GlobalSettings.UserOptions.DisplayBookingID AndAlso GlobalSettings.UserOptions.RequireBookingID Then
                    If PayToEntity.BookingID <> "NonResident" Then
                        If CDbl(PayToEntity.BookingID) = 0 Then Throw New ZeroBookingIDException(PayToEntity.DisplayName)
                    End If
                End If
            End If
            ' The Then branch is left empty on purpose, so the balance and booking checks in the
            ' Else branch run only in three cases: the payee is cash-only, the payee is a resident
            ' receiving a non-savings bill type, or this is a phone time purchase.
            If Not PayToEntity.CashOnlySales _
                AndAlso (PayToEntity.EntityGroup <> EntityGroupEnum.Resident OrElse
                Type = Transaction.BillTypeEnum.SavingsMain OrElse
                Type = Transaction.BillTypeEnum.SavingsSecond OrElse
                Type = Transaction.BillTypeEnum.SavingsMedical) _
                AndAlso PhoneTimePurchase = False Then

            Else
                ' IgnoreNSF skips this check only when the payee is not a resident. The payer must
                ' keep the payee's MinDiscretionaryBalance. Example: balance 5000, minimum 1000
                ' and bill 4500 give 4500 > 4000, so NSFException is thrown.
                If Not IgnoreNSF OrElse PayToEntity.EntityGroup = EntityGroupEnum.Resident Then
                    If billAmount > (Me.GetPrimaryAccountBalance(BankAccountID) - PayToEntity.MinDiscretionaryBalance) Then
                        Throw New NSFException(Me)
                    End If
                End If

                ' Applies the same booking-ID rule to a resident payee on this path.
                If GlobalSettings.UserOptions.DisplayBookingID AndAlso GlobalSettings.UserOptions.RequireBookingID Then
                    If PayToEntity.EntityGroup = EntityGroupEnum.Resident Then
                        If PayToEntity.BookingID <> "NonResident" Then
                            If CDbl(PayToEntity.BookingID) = 0 Then Throw New ZeroBookingIDException(PayToEntity.DisplayName)
                        End If
                    End If
                End If
            End If

            ' The payer's own booking ID is checked as well. A zero ID is tolerated only when the
            ' bill is nested under a resident-merge parent transaction.
            If GlobalSettings.UserOptions.DisplayBookingID AndAlso GlobalSettings.UserOptions.RequireBookingID Then
                If Me.BookingID <> "NonResident" Then
                    If CDbl(Me.BookingID) = 0 Then
                        If ParentTrans Is Nothing OrElse ParentTrans.Type <> Transaction.TransactionType.ResidentMerge Then
                            Throw New ZeroBookingIDException(Me.DisplayName)
                        End If
                    End If
                End If
            End If
        End If

        ' Only these three types are treated as cash deposits; all other bill types bypass the
        ' redirection below.
        Select Case Type
            Case Transaction.BillTypeEnum.GiftCardDeposit, Transaction.BillTypeEnum.CommissaryCashDeposit, Transaction.BillTypeEnum.ExternalDeposit
                IsCashDepositType = True
            Case Else
                IsCashDepositType = False
        End Select

        ' A cash deposit to a resident goes to the resident's redirection fund instead, but only
        ' when that fund exists and the caller allows redirection.
        If IsCashDepositType Then
            If PayToEntity.EntityGroup = EntityGroupEnum.Resident Then
                FundEntity = PayToEntity.CashReceiptFundForRedirection
                If FundEntity IsNot Nothing And AllowFundRedirection Then
                    ' The comment prefix is built before PayToEntity is replaced, so it still
                    ' names the resident and their DOC number.
                    Comment = "Resident #" & PayToEntity.DisplayName & " DOC #" & PayToEntity.DOCNumber & " : " & Comment
                    IsRedirect = True
                    RedirectAccount = PayToEntity
                    ' From here on PayToEntity is the fund. The bill's secondary entity, the
                    ' protection key, the collection settings, the fee bill and the cash
                    ' allocation all use the fund, not the resident.
                    PayToEntity = FundEntity
                End If
            End If
        End If

        ' Keyed on the payee ID, the Bill transaction type and the bill type. When it returns
        ' False, nothing below runs and the function returns 0. Both exits from the Try end with
        ' EndProtection using the same key.
        If BeginDupeProtection(PayToEntity.EntityID, 0, Transaction.TransactionType.Bill, Type) Then

            Try
                ' Every database write in the Try belongs to this joined transaction, which is
                ' committed at the end or rolled back in the Catch.
                DBO.JoinTransaction()

                'Create the bill
                T = GlobalSettings.TransactionFactory.NewTransaction()
                With T
                    ' The payer is always the primary entity and the payee the secondary one; the
                    ' fee and interface logic later test SecEntityID against fund IDs.
                    .PrimaryEntityID = Me.EntityID
                    .SecEntityID = PayToEntity.EntityID
                    .Type = Transaction.TransactionType.Bill
                    ' The full amount is written as owed with nothing cleared; later payments
                    ' clear it.
                    .WriteAmount = billAmount
                    .ClrAmount = 0
                    .CommentOrig = Comment
                    .IsCleared = False
                    .ReissueNumber = ReissueNumber
                    .BillType = Type
                    .OrigTransactionID = OrigTransactionID
                    .AutoTransactionID = AutoTransactionID
                    .CreditOrigTransID = CreditOrigTransID
                    .JobAssignmentID = JobAssignmentID
                    .Tag = TagID
                    ' Copies this entity's _SweepAmountChanged flag onto the new bill.
                    .SweepAmountChanged = _SweepAmountChanged

                    ' Zero IDs leave the transaction's own defaults for cash drawer and bank
                    ' account.
                    If CashDrawerID > 0 Then .CashDrawerID = CashDrawerID
                    If BankAccountID > 0 Then .BankAccountID = BankAccountID

                    ' Full payments, fund-to-fund bills and resident-to-resident bills collect 100
                    ' percent at priority 9999. All other bills take the payee's collection
                    ' percent and priority.
                    If FullPayment = True OrElse (Me.EntityGroup = EntityGroupEnum.SiteFund And PayToEntity.EntityGroup = EntityGroupEnum.SiteFund) OrElse _
                    (Me.EntityGroup = EntityGroupEnum.Resident And PayToEntity.EntityGroup = EntityGroupEnum.Resident) Then
                        .CollectPercent = 100
                        .CollectPriority = 9999
                        SavingsCollectPct = 100
                    Else
                        ' A RestrictionCheck is created when the caller passes Nothing. A negative
                        ' result means no restriction applies, so the payee's initial percent is
                        ' used. Example: restriction 50 gives 50; restriction -1 with payee
                        ' initial 20 gives 20. This value affects only SavingsCollectPct, not
                        ' CollectPercent.
                        If RCheck Is Nothing Then RCheck = New RestrictionCheck
                        Dim InitialCollectPct As Integer = RCheck.GetRestrictedCollectPct(Me, PayToEntity.EntityID, RestrictionCheck.CollectPctTypes.Initial)
                        If InitialCollectPct >= 0 Then SavingsCollectPct = InitialCollectPct Else SavingsCollectPct = PayToEntity.CollectPercentInitial
                        .CollectPercent = PayToEntity.CollectPercent
                        .CollectPriority = PayToEntity.CollectPriority
                    End If
                    ' The payee's threshold is the default; the collection test after the With
                    ' block compares the payer's monthly income with it.
                    .CollectionAmountThreshold = PayToEntity.CollectionThresholdAmount

                    ' An active linked auto transaction replaces the threshold with its own; an
                    ' inactive or missing one leaves the payee's value in place.
                    If .AutoTransactionID > 0 Then
                        Dim TAL As New AutoTransactionList
                        TAL.DBFind(AutoTransactionList.DBFindEnum.ByID, .AutoTransactionID)
                        If TAL.Count > 0 Then
                            If TAL(0).IsActive Then .CollectionAmountThreshold = TAL(0).CollectionAmountThreshold
                        End If
                    End If

                    .InvoiceID = InvoiceID
                    ' Bills are marked posted as soon as they are created.
                    .IsPosted = True
                    If ParentTrans IsNot Nothing Then .ParentTransactionID = ParentTrans.TransactionID
                    ' A nested bill without an invoice inherits both dates from its parent. A bill
                    ' with an invoice, or a bill without a parent, uses the dates passed in.
                    If ParentTrans IsNot Nothing And InvoiceID = 0 Then
                        .DateWritten = ParentTrans.DateWritten
                        .DatePosted = ParentTrans.DatePosted
                    Else
                        .DateWritten = DateWritten
                        .DatePosted = DatePosted
                    End If

                    ' GUIDReference must not be Nothing; an empty string leaves the transaction's
                    ' default reference.
                    If GUIDReference.Length > 0 Then .GUIDReference = GUIDReference
                    ' DBNew runs before Post and SaveBillDetail so that the TransactionID they
                    ' rely on exists.
                    .DBNew()

                    'Post bill
                    .Post(True, ResidentBalanceType.ResidentBalanceTypeEnum.Savings, Me, PayToEntity)

                    ' Chooses the entity that SaveBillDetail receives for booking details.
                    ' Example: a resident payer with booking IDs required, or a fee-eligible
                    ' payer, passes Me. Otherwise a resident payee with booking IDs required
                    ' passes PayToEntity, and everything else passes Nothing.
                    Dim DisplayBookingID As Boolean = False
                    If EntityGroup = EntityGroupEnum.Resident AndAlso GlobalSettings.UserOptions.DisplayBookingID AndAlso GlobalSettings.UserOptions.RequireBookingID Then
                        DisplayBookingID = True
                    ElseIf IsFeeEligible(T.SecEntityID, Me) Then
                        DisplayBookingID = True
                    End If

                    ' The three calls differ only in that booking entity argument.
                    If DisplayBookingID Then
                        SaveBillDetail(TaxAmount, GCDepositor, GCDepositorAddress, T, SignatureGuid, PayToEntity, DebtNumber, IsRedirect, RedirectAccount, Me, ParentTrans, IsMergeBill, DepositorInfo)
                    ElseIf PayToEntity.EntityGroup = EntityGroupEnum.Resident AndAlso GlobalSettings.UserOptions.DisplayBookingID AndAlso GlobalSettings.UserOptions.RequireBookingID Then
                        SaveBillDetail(TaxAmount, GCDepositor, GCDepositorAddress, T, SignatureGuid, PayToEntity, DebtNumber, IsRedirect, RedirectAccount, PayToEntity, ParentTrans, IsMergeBill, DepositorInfo)
                    Else
                        SaveBillDetail(TaxAmount, GCDepositor, GCDepositorAddress, T, SignatureGuid, PayToEntity, DebtNumber, IsRedirect, RedirectAccount, Nothing, ParentTrans, IsMergeBill, DepositorInfo)
                    End If

                End With

                ' A positive threshold blocks collection when monthly income is at or below it.
                ' Example: threshold 2000 and income 1500 mean no collection; income 2500 allows
                ' it.
                Collect = True
                If T.CollectionAmountThreshold > 0 Then
                    If SumMonthlyIncome() <= T.CollectionAmountThreshold Then Collect = False
                End If

                ' LoadAccounts runs before any balance in this block is read. Without
                ' AttemptCollection, the bill stays fully open.
                If AttemptCollection AndAlso Collect Then
                    LoadAccounts()

                    ' Collects the whole WriteAmount at once for the over/short and gift-card
                    ' entities, for credit bills or full payments with IgnoreNSF, for loans, and
                    ' for payers allowed a negative balance.
                    If Me.EntityID = GlobalSettings.UserOptions.OverShortEntityID OrElse Me.EntityID = GlobalSettings.UserOptions.GiftCardEntityID OrElse _
                        (IgnoreNSF AndAlso CreditOrigTransID > 0) OrElse T.BillType = Transaction.BillTypeEnum.Loan OrElse (IgnoreNSF AndAlso FullPayment) OrElse AllowNegativeBalance Then

                        'Immediate collection
                        T.BillPayment(T, T, T.WriteAmount, T.DateWritten, T.DatePosted, AmountPaid, BankAccountID, True, IgnoreMinCommBal)

                    ElseIf PayToEntity.EntityID = GlobalSettings.UserOptions.DebitAgencyFundID Then

                        ' Bills payable to the debit agency fund also collect the full amount, but
                        ' the eighth argument is the caller's IgnoreNSF instead of True.
                        T.BillPayment(T, T, T.WriteAmount, T.DateWritten, T.DatePosted, AmountPaid, BankAccountID, IgnoreNSF, IgnoreMinCommBal)

                    Else

                        'Deferred collection where a percentage of an offset balance is collected now
                        If IsMergeBill Then
                            ' A merge bill collects the bill's CollectPercent of the primary
                            ' balance. Example: 25 percent of 8000 is 2000.
                            SavingsCollectAmount = CLng(T.CollectPercent * GetPrimaryAccountBalance(BankAccountID) / 100)
                        Else
                            ' Resident savings bills collect SavingsCollectPct of the matching
                            ' savings balance. Example: 20 percent of a 4500 savings balance is
                            ' 900. A fractional result is rounded when it is stored in the Long.
                            If EntityGroup = EntityGroupEnum.Resident Then
                                If T.BillType = Transaction.BillTypeEnum.SavingsMain Then
                                    SavingsCollectAmount = ((SavingsCollectPct * GetTotalResidentBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings)) / 100)
                                ElseIf T.BillType = Transaction.BillTypeEnum.SavingsSecond Then
                                    SavingsCollectAmount = ((SavingsCollectPct * GetTotalResidentBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary)) / 100)
                                ElseIf T.BillType = Transaction.BillTypeEnum.SavingsMedical Then
                                    SavingsCollectAmount = ((SavingsCollectPct * GetTotalResidentBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical)) / 100)
                                ElseIf T.BillType = Transaction.BillTypeEnum.SavingsMainSettlement Or T.BillType = Transaction.BillTypeEnum.PrimaryBalanceSettlement _
                                    Or T.BillType = Transaction.BillTypeEnum.SavingsSecondSettlement Or T.BillType = Transaction.BillTypeEnum.SavingsMedicalSettlement Then
                                    ' The four settlement types take their percentage from the
                                    ' primary account balance rather than from a savings balance.
                                    SavingsCollectAmount = CLng((SavingsCollectPct * GetPrimaryAccountBalance(BankAccountID) / 100))
                                Else
                                    ' Precedence is the bill's own amount, then a one-day setting
                                    ' using current balances, then a multi-day average. Example:
                                    ' CollectInitialPercentBill with 25 percent of a 3000 bill
                                    ' gives 750.
                                    If PayToEntity.CollectInitialPercentBill Then
                                        SavingsCollectAmount = CLng((SavingsCollectPct * T.WriteAmount / 100))
                                    ElseIf PayToEntity.InitialCollectionAvgDays = 1 Then
                                        ' One day means the current main balance, plus the same
                                        ' percentage of medical savings when the payee allows it.
                                        SavingsCollectAmount = ((SavingsCollectPct * GetTotalResidentBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Main)) / 100)
                                        'Initial collection on total savings
                                        If PayToEntity.AllowMedSavingsBillCollect Then
                                            SavingsCollectAmount += CLng((SavingsCollectPct * GetTotalResidentBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical)) / 100)
                                        End If
                                    Else
                                        'Initial collection is an X-day average based on global setting
                                        Dim AvgDailyBalance As Integer
                                        Dim TDL As New TransactionList
                                        ' The window covers InitialCollectionAvgDays days
                                        ' including today. Example: 7 days starting today gives a
                                        ' start date six days back.
                                        Dim StartDate As Date = DateToday().Subtract(New TimeSpan(PayToEntity.InitialCollectionAvgDays - 1, 0, 0, 0))

                                        TDL.DBFind(True, TransactionList.DBFindEnum.OpenLatestEntityByID, Me.EntityID)
                                        ' When the latest transaction found by the
                                        ' OpenLatestEntityByID lookup was posted after that start,
                                        ' the window is shortened to begin on its posting date.
                                        If TDL.Count > 0 AndAlso StartDate < TDL(0).DatePosted Then StartDate = TDL(0).DatePosted.Date

                                        ' The collection is SavingsCollectPct of this average.
                                        ' Example: 10 percent of an average of 3250 is 325.
                                        AvgDailyBalance = GetPrimaryAccount.GetAverageDailyBalance(StartDate)
                                        SavingsCollectAmount = CLng(SavingsCollectPct * AvgDailyBalance / 100)

                                        ' For payroll collection based on the average balance, the
                                        ' average is stored on the bill's first detail row. A
                                        ' missing detail throws, and the whole bill rolls back.
                                        If PayToEntity.AvgBalancePayrollCollection Then
                                            Dim TDetL As New TransactionDetailList
                                            TDetL.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, T.TransactionID)
                                            If TDetL.Count = 0 Then Throw New Exception("Could not find transaction detail to save initial collection amount.")
                                            TDetL(0).InitialCollectBalance = AvgDailyBalance
                                            TDetL(0).DBUpdate()
                                        End If
                                    End If
                                End If
                            Else
                                ' A non-resident payer offers its entire primary balance, and
                                ' PayBillFromAllBankAccounts decides how much is actually paid.
                                SavingsCollectAmount = GetPrimaryAccountBalance(BankAccountID)
                            End If
                        End If

                        ' When the payee collects only from closed accounts, an active payer has
                        ' nothing collected now, and the bill stays open.
                        If PayToEntity.CollectOnlyWhileClosed AndAlso IsActive Then SavingsCollectAmount = 0
                        If SavingsCollectAmount > 0 Then
                            ' Pays across the payer's bank accounts, replacing AmountPaid with the
                            ' result and recording the amounts that need external loads in
                            ' NSFDictionary.
                            AmountPaid = PayBillFromAllBankAccounts(T, T, SavingsCollectAmount, BankAccountID, IgnoreMinCommBal, PaymentGUIDReference, NSFDictionary, PayToEntity)

                        End If
                    End If
                End If

                ' Captured now because later steps build comments and filters from it.
                NewTransID = T.TransactionID
                'now call the ACH fee transaction if active
                ACHTrans = New TransactionList
                ACHDetail = New TransactionDetailList
                FeeOK = True

                ' Free-fee-by-day applies only on the configured weekday, matched by name. It
                ' counts other active bills today between the same two entities by the current
                ' user whose detail has BankingFee equal to 0.
                If GlobalSettings.UserOptions.EnableFreePhoneTimeFeeByDay Then
                    If DateTime.Now.DayOfWeek.ToString = GlobalSettings.UserOptions.FreePhoneTimeFeeDay Then
                        ACHTrans.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByPrimaryAndSecEntities, Me.EntityID, PayToEntity.EntityID, GlobalSettings.CurrentUser.UserID,
                                            DateTime.Now.Date, DateTime.Now)
                        ' The new bill is excluded so that it does not count against its own
                        ' allowance.
                        ACHTrans.ActivateFilter("TransactionID <>" & NewTransID)
                        ACHTrans.LoadDetailList()
                        ACHDetail = ACHTrans.Details
                        ACHDetail.ActivateFilter("BankingFee=0")

                        ' Fewer such bills than the allowance waives the fee. Example: allowance 2
                        ' with one earlier bill today sets FeeOK to False; two earlier bills set
                        ' it to True.
                        If ACHDetail.Count < GlobalSettings.UserOptions.NumberOfFreeFeeChargesByDay Then
                            FeeOK = False
                        Else
                            FeeOK = True

                        End If
                    End If

                End If
                ' The period check runs after the day check and overwrites FeeOK when both options
                ' are on, using the last NumberOfFreeFeeDaysPeriod days up to now.
                If GlobalSettings.UserOptions.EnableFreePhoneTimeFeePeriod Then
                    ACHTrans.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByPrimaryAndSecEntities, Me.EntityID, PayToEntity.EntityID, GlobalSettings.CurrentUser.UserID,
                                    DateTime.Now.AddDays(GlobalSettings.UserOptions.NumberOfFreeFeeDaysPeriod * -1),
                                    DateTime.Now)
                    ACHTrans.ActivateFilter("TransactionID <>" & NewTransID)
                    ACHTrans.LoadDetailList()
                    ACHDetail = ACHTrans.Details
                    ACHDetail.ActivateFilter("BankingFee=0")

                    If ACHDetail.Count < GlobalSettings.UserOptions.NumberOfFreeFeeChargesPeriod Then
                        FeeOK = False
                    Else
                        FeeOK = True
                    End If

                End If

                ' The fee bill is created only for a fee-eligible payer, with fee moving enabled,
                ' a configured fee fund and FeeOK still True.
                If (IsFeeEligible(T.SecEntityID, Me) AndAlso GlobalSettings.UserOptions.MovePhoneTimeFees AndAlso GlobalSettings.UserOptions.ACHPhoneFeesFund > 0) AndAlso FeeOK Then

                    ' Looks up the fee fund from the configured ID and uses its primary bank
                    ' account for the fee bill.
                    FundEntity = GlobalSettings.SiteFunds.Find(CLng(GlobalSettings.UserOptions.ACHPhoneFeesFund))
                    ' The payee, which after redirection may be the fund, bills the fee fund in a
                    ' nested BillInternal call with the fixed configured fee amount. T is passed
                    ' as the parent, so the nested call skips the user permission checks; its
                    ' comment names the new bill's ID.
                    PayToEntity.BillInternal(T, FundEntity, CLng(GlobalSettings.UserOptions.CysariaDebitTimeFeeAmount), "Fee Transfer for Trans: " & T.TransactionID, Transaction.BillTypeEnum.PhoneTimeFee, FundEntity.PrimaryBankAccountID, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, True,
                            True, Nothing, 0, 0)
                End If

                ' Select Case True runs the first Case whose expression is True. Deposit-like
                ' types allocate the incoming cash to the payee's own open bills.
                Select Case True
                    Case Type = Transaction.BillTypeEnum.GiftCardDeposit, Type = Transaction.BillTypeEnum.ResidentPay, Type = Transaction.BillTypeEnum.ICSKioskDeposit, Type = Transaction.BillTypeEnum.ACECashlessDeposit,
                        Type = Transaction.BillTypeEnum.CommissaryCashDeposit, Type = Transaction.BillTypeEnum.TelmateKiosk, Type = Transaction.BillTypeEnum.WesternUnion, Type = Transaction.BillTypeEnum.WesternUnionWebDeposit,
                        Type = Transaction.BillTypeEnum.ExternalDeposit, Type = Transaction.BillTypeEnum.PreBookingMerge, Type = Transaction.BillTypeEnum.MoneyGramV2,
                        Type = Transaction.BillTypeEnum.WRDirectDepositCardUnload AndAlso GlobalSettings.UserOptions.AllowDebtCollectionOnDDTransfers

                        Dim IsPayrollCollect As Boolean = False
                        If GlobalSettings.UserOptions.CollectSavingsForPayrollOnly Then IsPayrollCollect = True
                        ' The allocation uses AmountPaid as it stands after the collection step.
                        ' Callers that allocate the cash themselves set
                        ' SkipIncomingCashAllocation.
                        If SkipIncomingCashAllocation = False Then
                            PayToEntity.IncomingCashAllocation(DBO, AmountPaid, T, NoBillPayment, PayOffBillIDs, PayOffGUID, IsPayrollCollect, False, DateWritten, DatePosted)
                        End If

                    Case Type = Transaction.BillTypeEnum.ResidentPayroll, Type = Transaction.BillTypeEnum.ResidentPayrollBonus, Type = Transaction.BillTypeEnum.MerchandiseSale

                        ' Payroll and merchandise bills follow the site's deduction format; any
                        ' format other than these two does nothing here.
                        Select Case GlobalSettings.UserOptions.PayrollDeductionFormat
                            Case FinancialEntity.PayrollDeductionFormat.Standard
                                PayToEntity.IncomingCashAllocation(DBO, AmountPaid, T, NoBillPayment, PayOffBillIDs, PayOffGUID)

                            Case FinancialEntity.PayrollDeductionFormat.WV

                                If Type = Transaction.BillTypeEnum.MerchandiseSale Then
                                    'Weekly commission is 40% of the paycheck
                                    Dim CommissionForCashier As Integer = CInt((AmountPaid * 0.4))
                                    ' A merchandise sale under this format allocates a cashier
                                    ' commission of 40 percent of AmountPaid, rounded by CInt.
                                    ' Example: 1234 gives 493.6, which rounds to 494.
                                    PayToEntity.WVPayrollAllocation(T, CommissionForCashier, DateWritten, DatePosted, RCheck, True, JobAssignmentID)

                                Else
                                    ' All other payroll types pass the whole AmountPaid on to the
                                    ' payroll allocation.
                                    PayToEntity.WVPayrollAllocation(T, AmountPaid, DateWritten, DatePosted, RCheck, False, JobAssignmentID)

                                End If

                        End Select
                End Select

                ' With payment plans enabled and NewPaymentPlanOnNewDebt set, new debt on an
                ' inactive resident deactivates that resident's active plan, and the reason names
                ' the new bill.
                If GlobalSettings.UserOptions.PaymentPlansEnabled Then
                    If Me.EntityGroup = EntityGroupEnum.Resident Then
                        If Not IsActive Then
                            Dim PmtPlan As PaymentPlan = GetActivePaymentPlan()
                            If PmtPlan IsNot Nothing Then
                                If GlobalSettings.UserOptions.NewPaymentPlanOnNewDebt Then
                                    PmtPlan.DeactivatePlan("New debt added: TransID " & NewTransID & "; " & T.CommentOrig)
                                End If
                            End If
                        End If
                    End If
                End If

                ' Each key is a bank account ID. Accounts that are ACH-only, differ from the
                ' bill's account and still have a positive amount must be loaded from outside
                ' before the transfer can run.
                For Each v As Integer In NSFDictionary.Keys
                    AccountForIncomingMoney = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, v)
                    If AccountForIncomingMoney.ACHOnly AndAlso AccountForIncomingMoney.BankAccountID <> BankAccountID AndAlso NSFDictionary(v) > 0 Then
                        'ach this amount to the account
                        WRLoadTransId = PayToEntity.CreateWRAchFundsTransfer(v, NSFDictionary(v), DateWritten)

                        ' A configured debit agency fund is required here; a value of 0 aborts the
                        ' whole bill through the Catch.
                        If GlobalSettings.UserOptions.DebitAgencyFundID = 0 Then
                            Throw New Exception("Debit Agency Fund must be set for card loads.")
                        End If
                        ' Outside demo mode, the amount is loaded through the remote debit service
                        ' with site-configured codes and a token built from GetCreds.
                        If Not GlobalSettings.UserOptions.DebitDemoMode Then
                            LV = DebitCreditTrustVirtual(GlobalSettings.UserOptions.CreditCardSiteCode, NSFDictionary(v), GUIDRef, GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.TransysaVirtualANI, GlobalSettings.UserOptions.TransysaVirtualAgentNumber, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds()))
                        End If

                        ' Demo mode skips the remote call and counts as success. A failed load
                        ' throws, which rolls back the bill and everything written so far.
                        If GlobalSettings.UserOptions.DebitDemoMode OrElse LV.Success Then
                            ACHTrans = New TransactionList
                            ACHTrans.LoadDetailList()
                            ACHTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, WRLoadTransId)
                            Dim ta As Transaction = ACHTrans(0)
                            ' A real load records the remote transaction ID; demo mode records "1"
                            ' in its place.
                            If LV IsNot Nothing Then
                                ta.Detail.RemoteLoadTransID = LV.TransactionID
                            Else
                                ta.Detail.RemoteLoadTransID = CStr(1)
                            End If

                            ta.Detail.DBUpdate()
                            ' The transfer runs only after the remote ID has been saved on its
                            ' detail.
                            ta.RunWRAchFundsTransfer(DatePosted)
                        Else
                            Throw New Exception("Loading funds from external account failed.")
                        End If

                    End If

                Next

                ' Deposit export interfaces run only for these four deposit types. Only the first
                ' enabled export in the chain runs, and ResidentPay can reach only the last one.
                If Type = Transaction.BillTypeEnum.GiftCardDeposit OrElse Type = Transaction.BillTypeEnum.ResidentPay _
                    OrElse Type = Transaction.BillTypeEnum.CommissaryCashDeposit _
                    OrElse Type = Transaction.BillTypeEnum.ExternalDeposit Then
                    'Finally, do any interfaces for items that apply.

                    If (GlobalSettings.UserOptions.PrevatekDepositInterfaceEnabled And (Type = Transaction.BillTypeEnum.GiftCardDeposit OrElse Type = Transaction.BillTypeEnum.CommissaryCashDeposit OrElse Type = Transaction.BillTypeEnum.ExternalDeposit)) Then
                        ' Exports the committed-to-be bill T itself; the export classes receive no
                        ' other input.
                        Dim Dpx As New PrevatekDepositIO
                        Dpx.Export(T)
                    ElseIf (GlobalSettings.UserOptions.GenericDepositInterfaceEnabled And (Type = Transaction.BillTypeEnum.GiftCardDeposit OrElse Type = Transaction.BillTypeEnum.CommissaryCashDeposit _
                        OrElse Type = Transaction.BillTypeEnum.ExternalDeposit)) Then
                        Dim Dpx As New GenericDepositIO
                        Dpx.Export(T)

                    ElseIf (GlobalSettings.UserOptions.JailTrackerDepositInterfaceEnabled And Type <> Transaction.BillTypeEnum.Loan) Then
                        Dim dpx As New clJailTrackerDepositIO
                        dpx.Export(T)

                    End If

                ElseIf (Type = Transaction.BillTypeEnum.CommissionTransfer) Then
                    ' Commission transfers queue one upload row tied to the bill and its payer,
                    ' and only when UploadCommissionFees is enabled.
                    Dim FI As FinancialInterface
                    If GlobalSettings.UserOptions.UploadCommissionFees Then
                        FI = New FinancialInterface
                        FI.TransactionID = T.TransactionID
                        FI.Type = FinancialInterface.FinancialInterfaceTypes.TFCommissionUpload
                        FI.EntityID = CInt(T.PrimaryEntityID)
                        FI.DBNew()
                    End If
                ElseIf (Type = Transaction.BillTypeEnum.ATMBankingFee OrElse Type = Transaction.BillTypeEnum.BookingBankingFee OrElse Type = Transaction.BillTypeEnum.OtherBankingFee) Then
                    Dim FI As FinancialInterface
                    ' The three banking-fee types share a single upload row type.
                    If GlobalSettings.UserOptions.UploadBankingFee1 Then
                        FI = New FinancialInterface
                        FI.TransactionID = T.TransactionID
                        FI.Type = FinancialInterface.FinancialInterfaceTypes.TFBankingFee1Upload
                        FI.EntityID = CInt(T.PrimaryEntityID)
                        FI.DBNew()
                    End If
                ElseIf Type = Transaction.BillTypeEnum.SalesFees Then
                    ' Sales fees from a resident to the phone card fund queue one
                    ' FinancialInterface row for each enabled phone-time interface. Several
                    ' options can be on at once, so one bill can queue several rows.
                    If Me.EntityGroup = EntityGroupEnum.Resident Then
                        If GlobalSettings.UserOptions.PhoneICSPhoneTimeInterface Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeDebit
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.CalbemexDebitInterface
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.RentaNexInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.RentanexDebit
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.LANVAVIODebitInterfaceEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebit
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso (GlobalSettings.UserOptions.CysaRiaInterfaceEnabled OrElse GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled OrElse GlobalSettings.UserOptions.CysaRiaXMLInterfaceEnabled) Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.CysariaDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.RALSAVIADebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.RALSAVIADebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.TelmateDebitTimeTransfersEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.TelmateDebitPurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.HomeWAVDebitTimeTransfersEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.HomeWAVDebitPurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.SyvedexDebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.SyvedexDebitTimePurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.CTIDebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.CTIDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.TALSALIADebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.TALSALIADebitTimePurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.QuaviLiaPurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.ComAppDebitPurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.CSGDebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.CSGDebitTimePurchase
                                FI.DBNew()
                            End If
                        End If
                        ' Two interfaces skip bills whose original comment is exactly one of the
                        ' two fee comments, so only the purchase itself is queued.
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.PhoneLatticeDebitTimeEnabled AndAlso T.CommentOrig <> "Money Services Fee" AndAlso T.CommentOrig <> "Phone Provider Fee" Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                ' The same interface uses either a real-time row type or a batch
                                ' row type, depending on the site option.
                                If GlobalSettings.UserOptions.LatticeUseRealtimeDebitService Then
                                    FI.Type = FinancialInterface.FinancialInterfaceTypes.LatticeDebitTimeRealTime
                                Else
                                    FI.Type = FinancialInterface.FinancialInterfaceTypes.LatticeDebitTime
                                End If
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.PhoneRenmerenDebitTimeEnabled AndAlso T.CommentOrig <> "Money Services Fee" AndAlso T.CommentOrig <> "Phone Provider Fee" Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.RenmerenDebitTimeRealTime
                                FI.DBNew()
                            End If
                        End If
                        ' This row type and a few others also record the payer's entity ID; the
                        ' rest carry only the TransactionID.
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.LegacyInmatePhonesEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.EntityID = CInt(T.PrimaryEntityID)
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.LegacyInmateDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.DRABEVOPinServiceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.EntityID = CInt(T.PrimaryEntityID)
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.DRABEVOPinDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.EntityID = CInt(T.PrimaryEntityID)
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.CalbemexServiceDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.GTLICMPinServiceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.EntityID = CInt(T.PrimaryEntityID)
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.GTLVACIDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.InfinityDebitResidentEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.InfinityDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.ReliancePhoneTimeEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.RelianceDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.ICSWebServiceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.ZenriVioDebitUpload
                                FI.DBNew()
                            End If
                        End If
                    End If
                ElseIf Type = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                    ' The taxed sales-fee type queues the same set of rows with small differences.
                    ' Here the legacy phone row also excludes the two fee comments, and the four
                    ' interfaces checked first do not require phone time purchases to be allowed
                    ' in either block.
                    If Me.EntityGroup = EntityGroupEnum.Resident Then
                        If GlobalSettings.UserOptions.PhoneICSPhoneTimeInterface Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeDebit
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.CalbemexDebitInterface
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.RentaNexInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.RentanexDebit
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.LANVAVIODebitInterfaceEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebit
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.PhoneLatticeDebitTimeEnabled AndAlso T.CommentOrig <> "Money Services Fee" AndAlso T.CommentOrig <> "Phone Provider Fee" Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                If GlobalSettings.UserOptions.LatticeUseRealtimeDebitService Then
                                    FI.Type = FinancialInterface.FinancialInterfaceTypes.LatticeDebitTimeRealTime
                                Else
                                    FI.Type = FinancialInterface.FinancialInterfaceTypes.LatticeDebitTime
                                End If
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.PhoneRenmerenDebitTimeEnabled AndAlso T.CommentOrig <> "Money Services Fee" AndAlso T.CommentOrig <> "Phone Provider Fee" Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.RenmerenDebitTimeRealTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.LegacyInmatePhonesEnabled AndAlso T.CommentOrig <> "Money Services Fee" AndAlso T.CommentOrig <> "Phone Provider Fee" Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.EntityID = CInt(T.PrimaryEntityID)
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.LegacyInmateDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso (GlobalSettings.UserOptions.CysaRiaInterfaceEnabled OrElse GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled OrElse GlobalSettings.UserOptions.CysaRiaXMLInterfaceEnabled) Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.CysariaDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.RALSAVIADebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.RALSAVIADebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.TelmateDebitTimeTransfersEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.TelmateDebitPurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.HomeWAVDebitTimeTransfersEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.HomeWAVDebitPurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.SyvedexDebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.SyvedexDebitTimePurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.CTIDebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.CTIDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.TALSALIADebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.TALSALIADebitTimePurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.DRABEVOPinServiceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.EntityID = CInt(T.PrimaryEntityID)
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.DRABEVOPinDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.EntityID = CInt(T.PrimaryEntityID)
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.CalbemexServiceDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.GTLICMPinServiceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.EntityID = CInt(T.PrimaryEntityID)
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.ReliancePhoneTimeEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.RelianceDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.GTLVACIDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.InfinityDebitResidentEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.InfinityDebitTime
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.ICSWebServiceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.ZenriVioDebitUpload
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.QuaviLiaPurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.ComAppDebitPurchase
                                FI.DBNew()
                            End If
                        End If
                        If GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.CSGDebitInterfaceEnabled Then
                            If T.SecEntityID = GlobalSettings.UserOptions.PhoneCardFund Then
                                Dim FI As New FinancialInterface
                                FI.TransactionID = T.TransactionID
                                FI.Type = FinancialInterface.FinancialInterfaceTypes.CSGDebitTimePurchase
                                FI.DBNew()
                            End If
                        End If
                    End If
                ElseIf Type = Transaction.BillTypeEnum.WesternUnionDepositFee Then
                    ' Each of these three deposit-fee types always queues its matching row with
                    ' the payer's ID, with no option gate.
                    Dim FI As New FinancialInterface
                    FI.TransactionID = T.TransactionID
                    FI.Type = FinancialInterface.FinancialInterfaceTypes.WesternUnionDepositFee
                    FI.EntityID = CInt(T.PrimaryEntityID)
                    FI.DBNew()
                ElseIf Type = Transaction.BillTypeEnum.WesternUnionWebDepositFee Then
                    Dim FI As New FinancialInterface
                    FI.TransactionID = T.TransactionID
                    FI.Type = FinancialInterface.FinancialInterfaceTypes.WesternUnionWebDepositFee
                    FI.EntityID = CInt(T.PrimaryEntityID)
                    FI.DBNew()
                ElseIf Type = Transaction.BillTypeEnum.MoneyGramV2DepositFee Then
                    Dim FI As New FinancialInterface
                    FI.TransactionID = T.TransactionID
                    FI.Type = FinancialInterface.FinancialInterfaceTypes.MoneyGramV2DepositFee
                    FI.EntityID = CInt(T.PrimaryEntityID)
                    FI.DBNew()
                End If

                ' Protection is released as successful before the commit, using the same key as
                ' BeginDupeProtection.
                EndProtection(PayToEntity.EntityID, 0, Transaction.TransactionType.Bill, Type, False, String.Empty)

                ' Committing here makes the bill, its payments, the nested fee bill, the loads and
                ' the interface rows permanent together.
                DBO.CommitTransaction()
                GlobalSettings.TransactionFactoryDiscard(T)

            Catch ex As Exception
                ' The failure is logged and the protection is released with the error message
                ' before the rollback, so the same payee and bill type can be retried.
                EventLogEntry(Me.GetType, "Error In BillInternal", EventLogType.Error, ex)
                EndProtection(PayToEntity.EntityID, 0, Transaction.TransactionType.Bill, Type, True, ex.Message)
                DBO.RollbackTransaction()
                GlobalSettings.TransactionFactoryDiscard(T)
                ' The original exception is rethrown, so callers see the same failure after the
                ' rollback.
                Throw
            End Try
        End If

        ' Returns 0 when duplicate protection skipped the work; otherwise returns the ID captured
        ' right after collection.
        Return NewTransID

    End Function


End Class
