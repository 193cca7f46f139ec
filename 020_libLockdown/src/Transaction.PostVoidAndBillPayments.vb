' Posts reversals, bill payments, work-release ACH transfers and combined debt transfers for a
' Transaction, with each path writing journal entries or child transactions through BillInternal,
' DBNew and DBUpdate. BillPayment is the core: its overloads fill in defaults and funnel into one
' routine that limits the payable amount by balance rules, clears the bill fully or partly, and
' creates and posts a BillPayment child transaction. It then adds detail rows, sales-tax transfers
' and follow-up payments. Most write paths join the shared GlobalSettings.Database transaction and
' roll it back on any exception before rethrowing. The bond e-mail is sent only after BillPayment
' commits, and its failures are logged rather than raised.
Imports libLockdown.Database
Imports libLockdown.Transaction
Imports Newtonsoft.Json

Partial Public Class Transaction
    Inherits TableBase



#Region "Resident Transactions"

    ''' <summary>
    ''' Reverses a transaction by writing, for each of its journal entries, a new entry with the
    ''' debit and credit amounts swapped and attached to this transaction. When AllowNSFLoan is set
    ''' and a resident balance would go below zero, the shortfall is first lent from a site fund and
    ''' repaid right after the reversal, so the account never shows a negative balance in between.
    ''' </summary>
    Private Sub PostVoid(ByVal AllowNSFLoan As Boolean, ByVal VoidCurrentTransaction As Boolean)
        Dim ldJournalEntries As New JournalList()
        Dim ldAccountList As New AccountList
        Dim ldFinancialEntities As New FinancialEntityList
        Dim MoneyPositionFinancialEntities As New FinancialEntityList
        ' With VoidCurrentTransaction False, this object is the void record and the entries to
        ' reverse belong to the transaction it points at through OrigTransactionID; otherwise this
        ' transaction reverses its own entries.
        If VoidCurrentTransaction = False Then
            ldJournalEntries.DBFind(True, JournalList.DBFindEnum.ByTransactionID, OrigTransactionID)
        Else
            ldJournalEntries.DBFind(True, JournalList.DBFindEnum.ByTransactionID, TransactionID)
        End If

        ' Each entry is handled on its own, so a transaction touching several accounts can take a
        ' separate NSF loan per account.
        For Each ldJournalEntry As JournalEntry In ldJournalEntries
            'Read in the parent account from the journal entry
            ldAccountList.DBFind(True, AccountList.DBFindEnum.AccountID, ldJournalEntry.AccountID)
            ' The entry's account must exist; a missing account aborts the void with nothing
            ' further written for this entry.
            If ldAccountList.Count < 1 Then Throw New Exception("PostVoid: Account cannot be found.")
            Dim ldAccount As Account = ldAccountList.Item(0)

            Dim blFundsAvailable As Boolean = True

            Dim lnNSFAmount As Long
            Dim ldSiteFund As FinancialEntity
            Dim ldFinancialEntity As FinancialEntity
            ' The reversal debits the original credit amount, so a resident-balance account
            ' holding less than that would go negative. Example: balance 300, original CRAmount
            ' 1000 gives an NSF amount of 700.
            If (AllowNSFLoan = True) Then
                'overdraft to OverShort Fund
                If ldAccount.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES And ldAccount.Balance < ldJournalEntry.CRAmount Then
                    lnNSFAmount = ldJournalEntry.CRAmount - ldAccount.Balance
                    blFundsAvailable = False
                End If
            End If

            ' The lender defaults to the site fund whose EntityID matches the configured OverShort
            ' entity.
            If Not blFundsAvailable Then
                For Each ldSiteFund In GlobalSettings.SiteFunds
                    If ldSiteFund.EntityID = GlobalSettings.UserOptions.OverShortEntityID Then
                        Exit For
                    End If
                Next

                ' The borrower is the entity owning the account being reversed.
                ldFinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, ldAccount.EntityID)
                If ldFinancialEntities.Count < 1 Then
                    Throw New Exception("Can't find entity for this transaction")
                End If
                ldFinancialEntity = ldFinancialEntities.Item(0)

                ' need to check to see if resident paying off bill has a money position if so we use that
                If Type = TransactionType.BillPaymentVoid And ldFinancialEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                    Dim lnEntityID As Integer
                    If PrimaryEntityID = ldFinancialEntity.EntityID Then
                        lnEntityID = SecEntityID
                    Else
                        lnEntityID = PrimaryEntityID
                    End If
                    MoneyPositionFinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, lnEntityID)

                    If MoneyPositionFinancialEntities.Count > 0 Then
                        Dim nextFinancialEntity As FinancialEntity = MoneyPositionFinancialEntities.Item(0)
                        If nextFinancialEntity.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund Then
                            ldSiteFund = nextFinancialEntity
                        End If
                    End If
                End If

                ' Lends the shortfall to the resident before the reversal is written, using
                ' DateNow for both dates.
                ldSiteFund.BillInternal(Me, ldFinancialEntity, lnNSFAmount, "NSF LOAN", BillTypeEnum.Loan, BankAccountID, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                ' Rereads the account after the loan so ldAccount reflects the balance the loan
                ' produced.
                ldAccountList.DBFind(True, AccountList.DBFindEnum.AccountID, ldJournalEntry.AccountID)

                ldAccount = ldAccountList.Item(0)
            End If

            ' The reversal entry keeps the original account and uses this transaction's comment
            ' and posted date.
            Dim modifiedEntry As New JournalEntry

            With modifiedEntry
                .AccountID = ldJournalEntry.AccountID
                .Comment = CommentOrig

                ' reversal entry swaps
                .CRAmountPrecise = ldJournalEntry.DBAmountPrecise
                .DBAmountPrecise = ldJournalEntry.CRAmountPrecise
                .DatePosted = DatePosted


                ' Linking the entry to this transaction keeps the reversal separate from the
                ' original's entries, which stay untouched.
                .TransactionID = TransactionID
                .Transaction = Me
                .DBNew()
            End With
            ' Repays the exact loan amount from the resident back to the lending fund, dated with
            ' this transaction's written and posted dates.
            If (blFundsAvailable = False) Then
                ldFinancialEntity.BillInternal(Me, ldSiteFund, lnNSFAmount, "REPAY NSF LOAN", BillTypeEnum.LoanRepayment, BankAccountID, 0, DateWritten, DatePosted, "", 0, 0, 0, True, 0, False, False, Nothing, 0)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Pays a bill (or part of) from a transaction.
    ''' </summary>
    ''' <param name="Bill">The bill to be paid.</param>
    ''' <param name="ParentTrans">The parent transaction of the payment to be created.</param>
    ''' <param name="MaxAmount">The available amount.</param>
    ''' <param name="DateWritten">The written date</param>
    ''' <param name="DatePosted">The posted date</param>
    ''' <param name="AmountPaid">The amount paid on the bill.</param>
    ''' <remarks>
    '''  If the bill is paid in full, the cleared flag is set.
    ''' </remarks>
    Public Function BillPayment(ByVal Bill As Transaction, ByVal ParentTrans As Transaction, ByRef MaxAmount As Long, ByVal DateWritten As Date, ByVal DatePosted As Date, ByRef AmountPaid As Long, ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean) As Long

        Return BillPayment(Bill, ParentTrans, MaxAmount, DateWritten, DatePosted, AmountPaid, BankAccountID, IgnoreNSF, False, "")

    End Function

    ''' <summary>
    ''' Same as the shorter overload but lets the caller skip the minimum discretionary balance
    ''' rule; no GUID reference is stored.
    ''' </summary>
    Public Function BillPayment(ByVal Bill As Transaction, ByVal ParentTrans As Transaction, ByRef MaxAmount As Long, ByVal DateWritten As Date, ByVal DatePosted As Date, ByRef AmountPaid As Long, ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean, IgnoreMinCommBal As Boolean) As Long

        Return BillPayment(Bill, ParentTrans, MaxAmount, DateWritten, DatePosted, AmountPaid, BankAccountID, IgnoreNSF, IgnoreMinCommBal, "")

    End Function

    ''' <summary>
    ''' Adds a GUID reference; the entities are looked up from the bill's IDs.
    ''' </summary>
    Public Function BillPayment(ByVal Bill As Transaction, ByVal ParentTrans As Transaction, ByRef MaxAmount As Long, ByVal DateWritten As Date, ByVal DatePosted As Date, ByRef AmountPaid As Long, ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean, IgnoreMinCommBal As Boolean, GUIDReference As String) As Long

        Return BillPayment(Bill, ParentTrans, MaxAmount, DateWritten, DatePosted, AmountPaid, BankAccountID, IgnoreNSF, IgnoreMinCommBal, GUIDReference, Nothing, Nothing)

    End Function

    ''' <summary>
    ''' Lets the caller pass already-loaded primary and secondary entities to avoid two lookups; SDC
    ''' debt payments stay blocked by default.
    ''' </summary>
    Public Function BillPayment(ByVal Bill As Transaction, ByVal ParentTrans As Transaction, ByRef MaxAmount As Long, ByVal DateWritten As Date, ByVal DatePosted As Date, ByRef AmountPaid As Long, ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean, IgnoreMinCommBal As Boolean, GUIDReference As String, PrimaryEntity As FinancialEntity, SecEntity As FinancialEntity) As Long
        Return BillPayment(Bill, ParentTrans, MaxAmount, DateWritten, DatePosted, AmountPaid, BankAccountID, IgnoreNSF, IgnoreMinCommBal, GUIDReference, PrimaryEntity, SecEntity, False)
    End Function


    ''' <summary>
    ''' Pays up to MaxAmount on Bill and returns the new BillPayment transaction ID, or 0 when
    ''' nothing is created. On return MaxAmount has been reduced by the amount paid and AmountPaid
    ''' holds that amount. In the write-off case neither ByRef argument is touched.
    ''' </summary>
    Public Function BillPayment(ByVal Bill As Transaction, ByVal ParentTrans As Transaction, ByRef MaxAmount As Long, ByVal DateWritten As Date, ByVal DatePosted As Date, ByRef AmountPaid As Long, ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean, IgnoreMinCommBal As Boolean, GUIDReference As String, PrimaryEntity As FinancialEntity, SecEntity As FinancialEntity, SDCDebtPayment As Boolean) As Long

        ' Payments toward the debt-collection fund are refused when its export format is SDC,
        ' unless SDC debt payments are allowed globally or the caller marks this as an SDC debt
        ' payment.
        If GlobalSettings.UserOptions.AllowSDCDebtPayments = False AndAlso SDCDebtPayment = False Then
            If GlobalSettings.UserOptions.DebtCollectionFundID = Bill.SecEntityID Then
                If GlobalSettings.UserOptions.DebtExportFormat = modMisc.DebtExportFormat.SDC Then
                    Throw New Exception("Bill payments are not allowed on SDC Debt")
                End If
            End If
        End If

        Dim ldDatabase As clDatabase.Database = GlobalSettings.Database

        ' Outstanding is the unpaid part of the bill; a bill already fully cleared gives 0 and no
        ' payment transaction is created.
        Dim lnOutstanding As Long = Bill.WriteAmount - Bill.ClrAmount
        Dim lnPayAmount As Long = 0

        Dim lnBillPayTransId As Long
        Dim oBillPay As Transaction

        Dim ldPrimaryEntities As New FinancialEntityList
        Dim ldSecEntities As New FinancialEntityList
        Dim ldPrimaryEntity As FinancialEntity
        ' A caller-supplied entity is used as is; otherwise the bill's entity ID is looked up and
        ' the first match taken.
        If PrimaryEntity Is Nothing Then
            ldPrimaryEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Bill.PrimaryEntityID)
            ldPrimaryEntity = ldPrimaryEntities.Item(0)
        Else
            ldPrimaryEntity = PrimaryEntity
        End If

        Dim ldSecEntity As FinancialEntity
        If SecEntity Is Nothing Then
            ldSecEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Bill.SecEntityID)
            ldSecEntity = ldSecEntities.Item(0)
        Else
            ldSecEntity = SecEntity
        End If

        ' Bills written on or before today minus DebtWriteOffDays are treated as written off.
        ' Example: with 90 days, a bill dated 100 days ago returns 0 and nothing is written; one
        ' dated 30 days ago is paid.
        If ldSecEntity.DebtWriteOffDays > 0 AndAlso Not (DateToday().Subtract(New TimeSpan(ldSecEntity.DebtWriteOffDays, 0, 0, 0)) < Bill.DateWritten) Then
            ' the bill is past the write-off period, nothing is paid
        Else
            ' Accounts are loaded before any balance query below reads them.
            ldPrimaryEntity.LoadAccounts()
            Try
                ' All bill, payment, detail and tax writes share one database transaction, so any
                ' exception undoes the whole payment.
                ldDatabase.JoinTransaction()

                If Not IgnoreNSF Then
                    If ldPrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                        ' Keeps a minimum discretionary balance in the resident's account. Each
                        ' branch adds (balance - MaxAmount - minimum), which sets MaxAmount to
                        ' balance minus minimum. Example: balance 5000, minimum 1000, MaxAmount
                        ' 4500 gives 4000.
                        If Not IgnoreMinCommBal AndAlso ldSecEntity.MinDiscretionaryBalance > 0 Then
                            ' For savings bill types the matching savings balance sets the limit
                            ' unconditionally, so MaxAmount can rise as well as fall.
                            If Bill.BillType = BillTypeEnum.SavingsMain Then
                                MaxAmount += (ldPrimaryEntity.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, BankAccountID) - MaxAmount - ldSecEntity.MinDiscretionaryBalance)
                            ElseIf Bill.BillType = BillTypeEnum.SavingsSecond Then
                                MaxAmount += (ldPrimaryEntity.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, BankAccountID) - MaxAmount - ldSecEntity.MinDiscretionaryBalance)
                            ElseIf Bill.BillType = BillTypeEnum.SavingsMedical Then
                                MaxAmount += (ldPrimaryEntity.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical, BankAccountID) - MaxAmount - ldSecEntity.MinDiscretionaryBalance)
                            ElseIf ldPrimaryEntity.GetPrimaryAccountBalance(BankAccountID) - MaxAmount < ldSecEntity.MinDiscretionaryBalance Then
                                MaxAmount += (ldPrimaryEntity.GetPrimaryAccountBalance(BankAccountID) - MaxAmount - ldSecEntity.MinDiscretionaryBalance)
                            End If
                        End If
                    End If

                    ' Without enough primary balance the payment is refused, except for the
                    ' OverShort and gift card entities, entities allowed to go negative, and
                    ' savings bill types.
                    If MaxAmount > ldPrimaryEntity.GetPrimaryAccountBalance(BankAccountID) And ldPrimaryEntity.EntityID <> GlobalSettings.UserOptions.OverShortEntityID And ldPrimaryEntity.EntityID <> GlobalSettings.UserOptions.GiftCardEntityID And Not ldPrimaryEntity.AllowNegativeBalance AndAlso (Bill.BillType <> BillTypeEnum.SavingsMain AndAlso Bill.BillType <> BillTypeEnum.SavingsSecond AndAlso Bill.BillType <> BillTypeEnum.SavingsMedical) Then
                        Throw New Exception("PayOnBill MaxAmount larger than account balance.")
                    End If
                End If

                ' With nothing outstanding or nothing available, the block is skipped and the
                ' method commits and returns 0.
                If (lnOutstanding > 0) Then
                    If (MaxAmount > 0) Then
                        ' Example: outstanding 6000 and MaxAmount 2500 pays 2500 and leaves the
                        ' bill open; with MaxAmount 8000 it pays 6000 and clears the bill as of
                        ' DatePosted.
                        If (lnOutstanding > MaxAmount) Then
                            ' since this bill is larger than what is left, just pay what is left.
                            lnPayAmount = MaxAmount
                        Else
                            ' since this bill is smaller than what is left, pay off the bill and close it.
                            lnPayAmount = lnOutstanding
                            Bill.IsCleared = True
                            Bill.DateCleared = DatePosted
                        End If

                        ' The pre-payment amounts are kept for the sales-tax split, which needs
                        ' the bill balance before this payment.
                        Dim lnOrigWriteAmount As Integer = Bill.WriteAmount
                        Dim lnOrigClrAmount As Integer = Bill.ClrAmount

                        ' The bill's cleared amount is saved before the payment transaction
                        ' exists; a later failure rolls both back.
                        Bill.ClrAmount += lnPayAmount
                        Bill.DBUpdate()

                        ' Create a BillPayment Transaction
                        oBillPay = GlobalSettings.TransactionFactory.NewTransaction()
                        oBillPay.WriteAmount = lnPayAmount
                        oBillPay.ClrAmount = lnPayAmount

                        oBillPay.Tag = Bill.Tag
                        oBillPay.CommentOrig = Bill.CommentOrig
                        ' Marks a payment that cleared the bill so its comment shows the bill was
                        ' settled.
                        If Bill.IsCleared = True Then
                            oBillPay.CommentOrig = oBillPay.CommentOrig & " : PAID IN FULL"
                        End If
                        oBillPay.OrigTransactionID = Bill.TransactionID
                        ' A payment with no parent transaction is stored with parent ID 0.
                        If ParentTrans Is Nothing Then
                            oBillPay.ParentTransactionID = 0
                        Else
                            oBillPay.ParentTransactionID = ParentTrans.TransactionID
                        End If

                        oBillPay.PrimaryEntityID = Bill.PrimaryEntityID
                        oBillPay.SecEntityID = Bill.SecEntityID
                        oBillPay.ThirdEntityID = Bill.ThirdEntityID

                        oBillPay.Type = TransactionType.BillPayment
                        oBillPay.IsPosted = True

                        oBillPay.InvoiceID = Bill.InvoiceID
                        oBillPay.BillType = Bill.BillType

                        oBillPay.BankAccountID = BankAccountID

                        oBillPay.DateWritten = DateWritten
                        oBillPay.DatePosted = DatePosted

                        ' An empty reference leaves the payment's GUIDReference unchanged.
                        If GUIDReference.Length > 0 Then
                            oBillPay.GUIDReference = GUIDReference
                        End If

                        ' DBNew assigns the TransactionID used by every detail row created below.
                        oBillPay.DBNew()

                        ' Posting writes the payment's journal entries, using the entities already
                        ' resolved here instead of looking them up again.
                        oBillPay.Post(True, ResidentBalanceType.ResidentBalanceTypeEnum.Savings, ldPrimaryEntity, ldSecEntity)

                        lnBillPayTransId = oBillPay.TransactionID

                        ' For work-release debit card billing, maintenance fee payments are queued
                        ' as a FinancialInterface upload record tied to the payment and the
                        ' resident.
                        If GlobalSettings.UserOptions.DebitWorkReleaseEnabled Then
                            If GlobalSettings.UserOptions.WRDebitCardBillingRestriction > 0 Then
                                If Bill.BillType = BillTypeEnum.WRMaintenanceFee Then
                                    Dim newFinancialInterface As New FinancialInterface With {
                                        .Type = FinancialInterface.FinancialInterfaceTypes.WRDebitCardTFUpload,
                                        .TransactionID = oBillPay.TransactionID,
                                        .EntityID = oBillPay.PrimaryEntityID
                                    }
                                    newFinancialInterface.DBNew()
                                End If
                            End If

                        End If

                        ' Payments into the debt-collection fund always get a TransactionDetail
                        ' row, created empty when none exists yet.
                        If GlobalSettings.UserOptions.TripOrSDCEnabled() Then
                            If oBillPay.SecEntityID = GlobalSettings.UserOptions.DebtCollectionFundID Then
                                Dim aDetailList As New TransactionDetailList()
                                aDetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, lnBillPayTransId)
                                If aDetailList.Count = 0 Then
                                    Dim aDetail As New TransactionDetail With {
                                        .TransactionID = lnBillPayTransId
                                    }
                                    aDetail.DBUpdate()
                                End If
                            End If
                        End If


                        ' When booking IDs are required, each resident payment gets a detail row
                        ' carrying the resident's booking ID. Residents whose booking ID is
                        ' NonResident, and bills whose parent is a ResidentMerge, are exempt.
                        If GlobalSettings.UserOptions.DisplayBookingID = True Then
                            If GlobalSettings.UserOptions.RequireBookingID = True Then
                                If ldPrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                                    ' only check  for proceed on bill payments, forget any bill payment related to a merge
                                    If ldPrimaryEntity.BookingID <> "NonResident" Then
                                        Dim ldTransactionList As New TransactionList
                                        Dim parentTransaction As Transaction

                                        If Bill.ParentTransactionID > 0 Then
                                            ldTransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Bill.ParentTransactionID)

                                            If ldTransactionList.Count > 0 Then
                                                parentTransaction = ldTransactionList.Item(0)
                                            End If
                                        End If

                                        If parentTransaction Is Nothing OrElse parentTransaction.Type <> TransactionType.ResidentMerge Then
                                            If ldPrimaryEntity.BookingID > 0 Then
                                                Dim testDetail As New TransactionDetail With {
                                                    .TransactionID = oBillPay.TransactionID,
                                                    .BookingID = ldPrimaryEntity.BookingID.Trim()
                                                }
                                                testDetail.DBUpdate()
                                            Else
                                                ' A resident without a booking ID aborts the
                                                ' payment, and the catch block rolls back the bill
                                                ' update.
                                                Throw New ZeroBookingIDException(ldPrimaryEntity.DisplayName)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' An active payment plan is recorded on the payment's detail row, updating
                        ' the existing row or creating one.
                        If GlobalSettings.UserOptions.PaymentPlansEnabled Then
                            Dim pPaymentPlan As PaymentPlan = ldPrimaryEntity.GetActivePaymentPlan()
                            If pPaymentPlan IsNot Nothing Then
                                Dim m_oTransactionDetailList As New TransactionDetailList()
                                m_oTransactionDetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, lnBillPayTransId)

                                Dim detail As TransactionDetail
                                If m_oTransactionDetailList.Count > 0 Then
                                    detail = m_oTransactionDetailList.Item(0)
                                    detail.PaymentPlanID = pPaymentPlan.PaymentPlanID
                                    detail.DBUpdate()
                                Else
                                    detail = New TransactionDetail()
                                    detail.TransactionID = lnBillPayTransId
                                    detail.PaymentPlanID = pPaymentPlan.PaymentPlanID
                                    detail.DBUpdate()
                                End If
                            End If
                        End If

                        ' For taxed sales bills the tax part of this payment is moved to the tax
                        ' fund, except when the parent transaction has a CreditOrigTransID.
                        If (Bill.BillType = BillTypeEnum.SalesFeesWithSalesTax) And (ParentTrans Is Nothing OrElse ParentTrans.CreditOrigTransID = 0) Then
                            Me.BillPaymentTaxTransfer(Bill, lnPayAmount,BankAccountID, lnOrigWriteAmount, lnOrigClrAmount, oBillPay, ldSecEntity)
                        End If

                        ' The remaining amount is offered to the secondary entity's other bill
                        ' payment logic, limited to this payment transaction.
                        MaxAmount = MaxAmount - lnPayAmount

                        ' try to attepmt to pay off this bill from account balance.
                        If MaxAmount > 0 Then
                            ldSecEntity.AttemptBillPayments(oBillPay, FinancialEntity.BillPaymentTypeEnum.ThisTransactionOnly, BankAccountID, False, False, True, 0, 0, IgnoreMinCommBal)
                        End If

                    End If
                End If

                ' Tagged bills get a scheduled payment date of now on their payment's detail row,
                ' unless an earlier step already created one.
                If lnBillPayTransId <> 0 AndAlso lnBillPayTransId > 0 Then
                    If Bill.Tag > 0 Then
                        Dim m_oTransactionDetailList As New TransactionDetailList()
                        m_oTransactionDetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, lnBillPayTransId)

                        If m_oTransactionDetailList.Count <= 0 Then
                            Dim detail As New TransactionDetail With {
                                .TransactionID = lnBillPayTransId,
                                .ScheduledPaymentDate = DateNow()
                            }
                            detail.DBUpdate()
                        End If
                    End If
                End If

                ' The factory object is discarded whether the commit succeeds or the rollback
                ' runs.
                ldDatabase.CommitTransaction()
                GlobalSettings.TransactionFactoryDiscard(oBillPay)
            Catch ex As Exception
                ldDatabase.RollbackTransaction()
                GlobalSettings.TransactionFactoryDiscard(oBillPay)
                Throw
            End Try

            ' Sent after the commit so a mail problem cannot roll back a completed payment.
            SendBondCompleteEmail(Bill, ldPrimaryEntity)

            AmountPaid = lnPayAmount
            Return lnBillPayTransId
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Runs the transfer into the resident's primary bank account.
    ''' </summary>
    Public Function RunWRAchFundsTransfer(ByVal DatePosted As Date) As Object
        If Type <> TransactionType.ComboTransaction AndAlso ComboType <> ComboTypeEnum.WRAch Then
            Throw New Exception("RunWRAchFundsTransfer called on an invalid type")
        End If
        Dim ldFinancialEntities As New FinancialEntityList
        ldFinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
        Dim ldFinancialEntity As FinancialEntity = ldFinancialEntities.Item(0)

        Return RunWRAchFundsTransfer(DatePosted, ldFinancialEntity.PrimaryBankAccountID)
    End Function


    ''' <summary>
    ''' Moves this transaction's WriteAmount from the resident to the debit agency fund on this
    ''' transaction's bank account, then back from the agency to the resident on
    ''' DestinationBankAccountID, shifting the money between bank accounts through the agency. The
    ''' transaction is then marked posted and fully cleared.
    ''' </summary>
    Public Function RunWRAchFundsTransfer(ByVal DatePosted As Date, ByVal DestinationBankAccountID As Integer) As Object
        If Type <> TransactionType.ComboTransaction AndAlso ComboType <> ComboTypeEnum.WRAch Then
            Throw New Exception("RunWRAchFundsTransfer called on an invalid type")
        End If
        Dim ldFinancialEntities As New FinancialEntityList
        ldFinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
        Dim ldFinancialEntity As FinancialEntity = ldFinancialEntities.Item(0)

        ' DBFind is called with False and index 1 is read, so the agency fund is expected after
        ' the resident already in the list; fewer than two items means it was not found.
        ldFinancialEntities.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DebitAgencyFundID)
        If ldFinancialEntities.Count < 2 Then
            Throw New Exception("Could not find debit agency fund.")
        End If
        Dim ldDebitAgencyFE As FinancialEntity = ldFinancialEntities.Item(1)

        ' Both transfers and the status update commit together or are rolled back together.
        Try
            GlobalSettings.Database.JoinTransaction()
            ldFinancialEntity.BillInternal(Me, ldDebitAgencyFE, WriteAmount, CommentOrig, BillTypeEnum.WRAchTransfer, BankAccountID, 0, DatePosted, DatePosted, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            ldDebitAgencyFE.BillInternal(Me, ldFinancialEntity, WriteAmount, CommentOrig, BillTypeEnum.WRAchTransfer, DestinationBankAccountID, 0, DatePosted, DatePosted, "", 0, 0, 0, True, 0, True, True, Nothing, 0)

            IsPosted = True
            Me.DatePosted = DatePosted
            IsCleared = True
            ClrAmount = WriteAmount
            DBUpdate()

            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Works out how much of a sales-tax bill payment is tax, records it on the bill's detail row
    ''' and transfers it from the paid fund to its tax collection fund. BillWriteAmount and
    ''' BillClrAmount must be the bill amounts from before the payment.
    ''' </summary>
    Private Sub BillPaymentTaxTransfer(ByVal Bill As Transaction, ByVal iAmountToPay As Long, ByVal BankAccountID As Integer, ByVal BillWriteAmount As Integer, ByVal BillClrAmount As Integer, ByVal oBillPay As Transaction, ByVal PayToEntity As FinancialEntity)
        Dim ldTransactionDetailList As New TransactionDetailList()
        ldTransactionDetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Bill.TransactionID)

        If ldTransactionDetailList.Count < 1 Then
            Throw New Exception("Could not find transaction details")
        End If
        Dim ldTransactionDetail As TransactionDetail = ldTransactionDetailList.Item(0)
        ' Tax still owed is the detail's tax minus tax already cleared and tax credited.
        Dim lnTaxAmountLeft As Integer = ldTransactionDetail.TaxAmount - ldTransactionDetail.TaxClrAmount - ldTransactionDetail.TaxCreditAmount
        Dim lnBillBalanceLeft As Integer = BillWriteAmount - BillClrAmount
        Dim lnBillPaymentAmount As Integer

        ' When the bill balance left is no more than the tax left, the whole payment counts as
        ' tax.
        If lnBillBalanceLeft - lnTaxAmountLeft <= 0 Then
            lnBillPaymentAmount = iAmountToPay
        ElseIf lnBillBalanceLeft - iAmountToPay <= 0 Then
            lnBillPaymentAmount = lnTaxAmountLeft
        Else
            ' Otherwise the payment is split by the tax rate on the untaxed amount. Example: bill
            ' 1100 with tax 100 gives a rate of 0.1, and a payment of 550 splits into 500 base and
            ' 50 tax.
            Dim dTaxRate As Double = CDbl(ldTransactionDetail.TaxAmount) / CDbl(Bill.WriteAmount - ldTransactionDetail.TaxAmount)
            lnBillPaymentAmount = CInt(iAmountToPay - MoneyRounding(iAmountToPay / (1 + dTaxRate)))
        End If
        ' Caps the tax so cleared plus credited tax never exceeds the detail's TaxAmount.
        If lnBillPaymentAmount + ldTransactionDetail.TaxClrAmount + ldTransactionDetail.TaxCreditAmount > ldTransactionDetail.TaxAmount Then
            lnBillPaymentAmount = ldTransactionDetail.TaxAmount - ldTransactionDetail.TaxClrAmount - ldTransactionDetail.TaxCreditAmount
        End If

        If lnBillPaymentAmount < 0 Then lnBillPaymentAmount = System.Math.Abs(lnBillPaymentAmount)
        ' A zero tax portion writes nothing.
        If lnBillPaymentAmount > 0 Then

            ldTransactionDetail.TaxClrAmount += lnBillPaymentAmount
            ldTransactionDetail.DBUpdate()

            Dim ldTaxEntities As New FinancialEntityList
            ' A paid fund without a tax collection fund aborts the payment that called this.
            If PayToEntity.TaxCollectionFundID = 0 Then
                Throw New Exception("No sales tax entity assigned")
            End If
            ldTaxEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PayToEntity.TaxCollectionFundID)
            If ldTaxEntities.Count < 1 Then
                Throw New Exception("Could not locate specified tax fund for fund " & PayToEntity.DisplayName)
            End If
            Dim ldTaxEntity As FinancialEntity = ldTaxEntities.Item(0)

            ' When the fund is its own tax fund, only the detail's cleared tax changes and no
            ' transfer is made.
            If ldTaxEntity.EntityID <> PayToEntity.EntityID Then
                'Transfer from the sales agency fund to the tax agency fund.
                PayToEntity.BillInternal(oBillPay, ldTaxEntity, CLng(lnBillPaymentAmount), "Tax for bill pay " & oBillPay.TransactionID, BillTypeEnum.SalesTaxXFER, BankAccountID, oBillPay.InvoiceID, oBillPay.DateWritten, oBillPay.DatePosted, "", 0, 0, 0, True, 0, True, True, Nothing, 0, Bill.Tag)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Sends a bond notice by mail or fax for Bond bills when notification is enabled with a
    ''' recipient set. Any error is logged to the event log and never rethrown.
    ''' </summary>
    Public Sub SendBondCompleteEmail(ByVal Bill As Transaction, ByVal BillEntity As FinancialEntity)
        If Bill.BillType = Transaction.BillTypeEnum.Bond AndAlso GlobalSettings.UserOptions.BondNotificationSendTo.Length > 0 AndAlso GlobalSettings.UserOptions.BondNotificationEnabled = True Then
            Try

                Dim lsSubject As String = ""
                Dim lsBody As String = ""
                Dim lsRecipientAddr As String = GlobalSettings.UserOptions.BondNotificationSendTo.Trim()
                Dim lsSenderAddr As String = GlobalSettings.UserOptions.BondNotificationFrom.Trim()

                ' Without both a recipient and a sender, nothing is sent.
                If String.IsNullOrWhiteSpace(lsRecipientAddr) OrElse String.IsNullOrWhiteSpace(lsSenderAddr) Then
                    Return
                End If

                ' In fax mode the message goes in the subject with an empty body, and a numeric
                ' recipient gets the configured fax extension appended.
                If GlobalSettings.UserOptions.BondNotificationIsFax = True Then
                    If IsNumeric(lsRecipientAddr.Trim()) Then
                        lsRecipientAddr &= GlobalSettings.UserOptions.BondNotificationFaxExtension.Trim
                    End If
                    If BillEntity.IsActive Then
                        lsSubject = BillEntity.Name & " has posted bond and is pending release."
                        lsBody = ""
                    Else
                        lsSubject = BillEntity.Name & " who is not in custody at this time."
                        lsBody = ""
                    End If                    
                Else
                    If BillEntity.IsActive Then
                        lsSubject = "Bond Posted for " & BillEntity.Name
                        lsBody = BillEntity.Name & " has posted bond and is pending release."
                    Else
                        lsSubject = "Bond Posted for " & BillEntity.Name
                        lsBody = BillEntity.Name & " who is not in custody at this time."
                    End If
                End If

                ' A bill linked to an original transaction triggers the notice only once that
                ' original is cleared or its unpaid amount is no more than the bill's cleared
                ' amount; an unlinked bill always sends.
                If Bill.OrigTransactionID > 0 Then
                    Dim origTrans As New TransactionList
                    origTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Bill.OrigTransactionID)
                    If origTrans.Item(0).IsCleared = True OrElse (origTrans.Item(0).WriteAmount - origTrans.Item(0).ClrAmount <= Bill.ClrAmount) Then

                        ' adds additional information for the subject of the message.
                        If GlobalSettings.UserOptions.BondNotificationReceiptInfo Then
                            Dim sAuthor As String = BillEntity.DisplayName, lsCaseNumber As String = ""
                            Dim sStatus As String = "Open"

                            Dim parentTransaction As Transaction = Bill.DBGetParentTransaction
                            Dim originalTransaction As Transaction = origTrans.Item(0)

                            If parentTransaction IsNot Nothing Then
                                parentTransaction.LoadDetail()

                                If parentTransaction.Detail IsNot Nothing Then
                                    If Not String.IsNullOrEmpty(parentTransaction.Detail.DepositorName) Then
                                        sAuthor = parentTransaction.Detail.DepositorName
                                    End If
                                End If
                            End If

                            originalTransaction.LoadDetail()
                            If originalTransaction.Detail IsNot Nothing Then
                                If Not String.IsNullOrEmpty(originalTransaction.Detail.CaseNumber) Then
                                    lsCaseNumber = originalTransaction.Detail.CaseNumber()
                                End If
                            End If


                            If Not BillEntity.IsActive Then sStatus = "Closed"
                            lsSubject = "Bond Posted for " & BillEntity.DisplayName
                            lsBody = "Name:             " & BillEntity.Name & "<br>" &
                                    "Resident ID:      " & BillEntity.ResidentIDString & "<br>" &
                                    "Resident Status:  " & sStatus & "<br><br>" &
                                    "Case Number:      " & lsCaseNumber & "<br>" & "Description:      " & origTrans.Item(0).CommentOrig & "<br>" &
                                    "Posted By:        " & sAuthor & "<br>" &
                                    "Amount:           " & MoneyFormat(origTrans.Item(0).WriteAmount) & "<br>" &
                                    "Time:             " & DateNow().ToString("MM/dd/yyyy hh:mm:ss tt")
                        End If

                        EMail.SendMailTF(lsRecipientAddr, lsSubject, lsBody, True, lsSenderAddr)
                    End If
                Else
                    EMail.SendMailTF(lsRecipientAddr, lsSubject, lsBody, True, lsSenderAddr)
                End If

            Catch ex As Exception
                modMisc.EventLogEntry(Me.GetType(), ex.ToString, EventLogType.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Uses no preloaded resident list.
    ''' </summary>
    Public Function DebtTransferCombo(ByVal TransactionList As TransactionList, ByVal DebtCollectionAgency As FinancialEntity) As Long
        Return DebtTransferCombo(TransactionList, DebtCollectionAgency, Nothing)
    End Function

    ''' <summary>
    ''' Moves each listed transaction to the debt collection agency under one new combo transaction
    ''' and returns the combo's ID. All transfers commit together or roll back together.
    ''' </summary>
    Public Function DebtTransferCombo(ByVal TransactionList As TransactionList, ByVal DebtCollectionAgency As FinancialEntity, ByVal ResidentList As FinancialEntityList) As Long
        GlobalSettings.LoadCustomerSites()
        Dim o_AccountList As AccountList
        ' A cache already present means another run is using it, so this run refuses to start.
        If GlobalSettings.UserOptions.InvoiceAccountCache = True Then
            If GlobalSettings.AccountCache IsNot Nothing Then
                Throw New ApplicationException("AccountCache Concurrency problem.")
            End If
        End If
        Try
            ' Loads every account once into the global cache so the transfers below can use it.
            If GlobalSettings.UserOptions.InvoiceAccountCache = True Then
                o_AccountList = New AccountList
                o_AccountList.DBFind(True, AccountList.DBFindEnum.All, 0)
                GlobalSettings.AccountCache = o_AccountList
            End If

            GlobalSettings.Database.JoinTransaction()

            Dim ldComboTransaction As New Transaction
            ldComboTransaction.DatePosted = Date.Now
            ldComboTransaction.DateWritten = Date.Now
            ldComboTransaction.CommentOrig = "Combo Debt Transfer"
            ldComboTransaction.Type = TransactionType.ComboTransaction
            ldComboTransaction.ComboType = ComboTypeEnum.DebtTransferCombo
            ldComboTransaction.PrimaryEntityID = DebtCollectionAgency.EntityID

            ldComboTransaction.DBNew()
            Dim lnTransactionID As Long = ldComboTransaction.TransactionID
            Dim ldResidentList As New FinancialEntityList
            ' All financial entities are loaded once so each transaction's primary and secondary
            ' entities can be resolved in memory.
            ldResidentList.DBFind(True, FinancialEntityList.DBFindEnum.All, Nothing, Nothing, False)

            ' Cache financial entity list to be passed to the Debt Transfer below 
            ' in order to make the process faster.
            For Each l_oTransaction As Transaction In TransactionList
                Dim ResidentEntity As FinancialEntity
                Dim BondSecEntity As FinancialEntity
                ResidentEntity = ldResidentList.Find(l_oTransaction.PrimaryEntityID)
                BondSecEntity = ldResidentList.Find(l_oTransaction.SecEntityID)

                l_oTransaction.DebtTransfer(ldComboTransaction, l_oTransaction, DebtCollectionAgency, "", ldComboTransaction.DatePosted, ldComboTransaction.DateWritten, "", ResidentEntity, BondSecEntity)
            Next

            ' After the commit the cache is detached and its accounts are saved with DBSaveReload
            ' False.
            GlobalSettings.Database.CommitTransaction()
            If GlobalSettings.AccountCache IsNot Nothing Then
                GlobalSettings.AccountCache = Nothing
                o_AccountList.DBSaveReload = False
                o_AccountList.DBUpdate()
            End If

            Return lnTransactionID
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        Finally
            ' Clears the global cache only if it still holds this run's list, leaving another
            ' run's cache alone.
            If GlobalSettings.AccountCache Is o_AccountList Then GlobalSettings.AccountCache = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same combo flow as DebtTransferCombo, but each item goes through TRIPDebtTransfer with no
    ''' account cache or entity preload, and the combo's ID is returned.
    ''' </summary>
    Public Function TRIPDebtTransferCombo(ByVal TransactionList As TransactionList, ByVal DebtCollectionAgency As FinancialEntity) As Long
        Try
            GlobalSettings.Database.JoinTransaction()

            Dim ldComboTransaction As New Transaction
            ldComboTransaction.DatePosted = Date.Now
            ldComboTransaction.DateWritten = Date.Now
            ldComboTransaction.CommentOrig = "Combo Debt Transfer"
            ldComboTransaction.Type = TransactionType.ComboTransaction
            ldComboTransaction.ComboType = ComboTypeEnum.DebtTransferCombo
            ldComboTransaction.PrimaryEntityID = DebtCollectionAgency.EntityID
            ldComboTransaction.DBNew()
            Dim lnTransactionID As Long = ldComboTransaction.TransactionID
            For Each l_oTransaction As Transaction In TransactionList
                l_oTransaction.TRIPDebtTransfer(ldComboTransaction, l_oTransaction, DebtCollectionAgency, "", ldComboTransaction.DatePosted, ldComboTransaction.DateWritten, "")
            Next
            GlobalSettings.Database.CommitTransaction()
            Return lnTransactionID
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try

    End Function

#End Region


End Class
