' Voids a transaction by inserting an offsetting void record, then voiding dependent transactions
' and running type-specific follow-up work. Void calls itself for reissues and for each dependent
' transaction, passing the new void record as ParentVoid. Nested calls therefore skip the steps
' kept for the outermost call: the entity booking update and inventory reposting. All calls share
' one ByRef RepostTransactions list, which the outermost call reposts just before committing.
' RevertPreBookingStatus resets a pre-booking when a void leaves it with a positive balance.
' IsBondVoidable checks whether a bond's linked transactions still block a void.
Option Explicit On

Imports libDebitCards.ModGeneral
Imports log4net
Imports libLockdown.libTransactions
Imports clDatabase

Partial Public Class Transaction
    Inherits TableBase

    ''' <summary>
    ''' Returns the TransactionID of the new void record, or 0 when it exits early. The two early
    ''' exits are when reissues exist and are handled instead, and when this transaction is already
    ''' voided with nothing cleared. Any exception inside the database transaction rolls back every
    ''' write made by this call and its nested calls, then rethrows.
    ''' </summary>
    Public Function Void(ParentVoid As Transaction, Comment As String, UseOrigPostDate As Boolean, DateWritten As Date, DatePosted As Date,
                         GUIDReference As String, IsCompleteInProgress As Boolean, ByRef RepostTransactions As TransactionList, PerformReposting As Boolean,
                         VoidDebitTime As Boolean, ByRef NoDebtNumber As Boolean) As Long

        Dim db As Database = GlobalSettings.Database
        Dim Tran As TransactionList = New TransactionList
        Dim NewTran As Transaction
        Dim UpdateTrans As TransactionList = New TransactionList
        Dim UpdateTran As Transaction
        Dim JournalList As JournalList = New JournalList
        Dim Accts As AccountList = New AccountList
        Dim Ents As FinancialEntityList = New FinancialEntityList
        Dim EntX As FinancialEntity
        Dim NewTranID As Long

        'issue 125056; update 07242013
        If (IsInventoryTransaction() AndAlso PerformReposting) Then
            ' When inventory is being reposted, the void is forced onto the original post date.
            ' This keeps the reversed quantities on the same date as the stock movement they undo.
            UseOrigPostDate = True
        End If

        ' The list is created once by the outermost caller. It is passed ByRef through every
        ' nested Void so each level adds to the same collection, and the repost at the end sees
        ' every affected inventory transaction.
        If RepostTransactions Is Nothing Then RepostTransactions = New TransactionList

        'check for any reissue transactions on the transaction we want to void
        If Not (IsVoidTransaction() Or IsReissueTransaction()) Then
            ' A transaction that is itself a void or a reissue is not searched for reissues. An
            ' already voided original is not searched either, so Tran stays empty and the method
            ' carries on.
            If (Not IsVoided) Then
                ' Finds reissues of this transaction. Each reissue that is not yet voided is
                ' voided through its own Void call with reposting on.
                Tran.DBFind(True, TransactionList.DBFindEnum.ReissuesForTransaction, Me)
            End If

            For Each NewTran In Tran
                If (Not NewTran.IsVoided) Then
                    NewTran.Void(ParentVoid, Comment, UseOrigPostDate, DateWritten, DatePosted, GUIDReference, IsCompleteInProgress, RepostTransactions, True, VoidDebitTime)
                End If
            Next

            ' If any reissue exists, voided or not, this call stops and returns 0. The original is
            ' not voided here, because voiding the reissues covers it.
            If (Tran.Count > 0) Then
                'exit function bc another object will do/redo the voiding
                Return (0)
            End If
        End If

        ' This runs before the database transaction is joined, so anything it throws leaves
        ' without a rollback.
        VerifyBeforeVoid(ParentVoid, VoidDebitTime)
        ' Exit Function returns the Long default, 0. An already voided row with a zero cleared
        ' amount needs no new void record.
        If (IsVoided) And (ClrAmount = 0) Then
            Exit Function
        End If

        Try

            ' Every insert and update from here to CommitTransaction, including those made by
            ' nested Void calls, belongs to this database transaction. A failure anywhere is
            ' rolled back in the Catch.
            db.JoinTransaction()

            UpdateTrans.FilterUpdateEnable()

            ' The void record copies the entities, amounts, quantity, product, inventory and bank
            ' account of the transaction being voided. The reversal affects the same balances.
            NewTran = Tran.NewTransaction
            NewTran.PrimaryEntityID = PrimaryEntityID
            NewTran.SecEntityID = SecEntityID
            NewTran.ThirdEntityID = ThirdEntityID
            NewTran.WriteAmount = WriteAmount
            NewTran.ClrAmount = ClrAmount
            NewTran.Qty = Qty
            NewTran.CommentOrig = Comment
            NewTran.BankAccountID = BankAccountID
            NewTran.ProductID = ProductID
            NewTran.Reference = Reference
            NewTran.InventoryID = InventoryID

            'set OrigTransactionID appropriately
            If (IsVoidTransaction() Or IsReissueTransaction) Then
                ' Voiding a void or a reissue points the new record at the same root original, not
                ' at the void or reissue itself. OrigTransactionID therefore always names a
                ' transaction that is neither.
                NewTran.OrigTransactionID = OrigTransactionID
            Else
                ' For an ordinary transaction the new void points straight back at this
                ' transaction.
                NewTran.OrigTransactionID = TransactionID
            End If

            'issue 121455; update 05012013
            Dim PostDate As Date = DatePosted
            ' The original post date is used when requested, or when the supplied date is earlier
            ' than the original. For example, an original posted on the 10th voided with a post
            ' date of the 8th gets a void posted on the 10th, so a void never predates what it
            ' reverses. DateWritten is only set in the Else branch.
            If (UseOrigPostDate) Or (DatePosted < Me.DatePosted) Then
                'use original transaction post date
                NewTran.DatePosted = Me.DatePosted
            Else
                'set current date and time for void transaction
                NewTran.DateWritten = DateWritten
                NewTran.DatePosted = DatePosted
            End If

            ' Nested calls pass an empty GUIDReference, so only the outermost void record receives
            ' the caller's reference.
            If (GUIDReference.Length > 0) Then
                NewTran.GUIDReference = GUIDReference
            End If

            NewTran.Type = Me.GetVoidTransactionType
            ' For nested voids ParentVoid is the void record of the transaction that triggered
            ' them. This links the whole tree of voids to the top-level void.
            If ParentVoid IsNot Nothing Then
                NewTran.ParentTransactionID = ParentVoid.TransactionID
            End If
            NewTran.CashDrawerID = CashDrawerID
            NewTran.IsPosted = True
            NewTran.AddType = AddType
            ' The void is inserted here so its TransactionID exists. The booking detail rows and
            ' the nested voids below both use that ID.
            NewTran.DBNew()

            'pull info for tran bookingID backfill
            Dim AmendReturnEnt As FinancialEntity
            ' When booking IDs are both displayed and required, a voided bill payment gets the
            ' booking ID of the resident entity it touched. The only exception is a payment whose
            ' parent transaction was a resident merge.
            If (GlobalSettings.UserOptions.DisplayBookingID) Then
                If (GlobalSettings.UserOptions.RequireBookingID) Then
                    If Type = TransactionType.BillPayment Then
                        Dim TranParent As TransactionList = New TransactionList
                        Dim DebtCalculatedFromTran As Transaction = Nothing
                        If ParentTransactionID > 0 Then
                            TranParent.DBFind(True, TransactionList.DBFindEnum.TransactionByID, ParentTransactionID)
                            DebtCalculatedFromTran = TranParent.Item(0)
                        End If
                        If Not (DebtCalculatedFromTran IsNot Nothing AndAlso DebtCalculatedFromTran.Type = TransactionType.ResidentMerge) _
                                AndAlso Not Type = TransactionType.ResidentMergeVoid Then 'This flag is to bypass booking ID validation when a pymt is reversed from resident merge/unmerge

                            Dim ResidentEnts As FinancialEntityList = New FinancialEntityList
                            Dim OtherEnts As FinancialEntityList = New FinancialEntityList
                            Dim ResidentEntPresent As Boolean = False
                            Dim OtherEntPresent As Boolean = False
                            ' The primary and secondary entities are each looked up only when
                            ' their ID is positive.
                            If PrimaryEntityID > 0 Then
                                ResidentEnts.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
                                ResidentEntPresent = True
                            End If
                            If (SecEntityID > 0) Then
                                OtherEnts.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, SecEntityID)
                                OtherEntPresent = True
                            End If
                            If ResidentEntPresent Then
                                ' A resident entity with the literal "NonResident" booking ID is
                                ' skipped. A resident with an empty booking ID aborts the whole
                                ' void through ZeroBookingIDException, which the Catch rolls back.
                                If ResidentEnts.Count > 0 AndAlso
                                                    ResidentEnts.Item(0).EntityGroup = FinancialEntity.EntityGroupEnum.Resident _
                                                    AndAlso ResidentEnts.Item(0).BookingID <> "NonResident" Then
                                    If ResidentEnts.Item(0).BookingID.Length = 0 Then
                                        Throw New ZeroBookingIDException(ResidentEnts.Item(0).DisplayName)
                                    End If
                                    AmendReturnEnt = ResidentEnts.Item(0)
                                End If
                            End If

                            If OtherEntPresent Then
                                If OtherEnts.Count > 0 AndAlso
                                                    OtherEnts.Item(0).EntityGroup = FinancialEntity.EntityGroupEnum.Resident _
                                                    AndAlso OtherEnts.Item(0).BookingID <> "NonResident" Then
                                    If OtherEnts.Item(0).BookingID.Length = 0 Then
                                        Throw New ZeroBookingIDException(OtherEnts.Item(0).DisplayName)
                                    End If
                                    ' The primary entity wins. The secondary entity's booking ID
                                    ' is used only when the primary gave none, though it is still
                                    ' validated.
                                    If AmendReturnEnt Is Nothing Then
                                        AmendReturnEnt = OtherEnts.Item(0)
                                    End If
                                End If
                            End If

                            Dim BookingDetails As TransactionDetailList = New TransactionDetailList
                            ' The booking ID goes into the first TransactionDetail row of the void
                            ' record. A new row is created when none exists.
                            BookingDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, NewTran.TransactionID)
                            If AmendReturnEnt IsNot Nothing Then
                                If BookingDetails IsNot Nothing Then
                                    If BookingDetails.Count > 0 Then
                                        BookingDetails.Item(0).BookingID = AmendReturnEnt.BookingID.Trim
                                        BookingDetails.Item(0).DBUpdate()
                                    Else
                                        Dim NewBookingDetail As TransactionDetail = New TransactionDetail
                                        NewBookingDetail.TransactionID = CInt(NewTran.TransactionID)
                                        NewBookingDetail.BookingID = AmendReturnEnt.BookingID.Trim
                                        NewBookingDetail.DBUpdate()
                                    End If
                                Else
                                    Dim NewBookingDetail As TransactionDetail = New TransactionDetail
                                    NewBookingDetail.TransactionID = CInt(NewTran.TransactionID)
                                    NewBookingDetail.BookingID = AmendReturnEnt.BookingID.Trim
                                    NewBookingDetail.DBUpdate()
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            'void entitylog transactions
            If (Type <> TransactionType.Check) And (Type <> TransactionType.CashDisbursement) Then
                ' For all types except checks and cash disbursements, child transactions are
                ' voided before PostVoid. Checks and cash disbursements void their children after
                ' PostVoid further down.
                UpdateTrans.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, TransactionID)
                ' Sorting by TransactionID descending voids the newest dependents first, the
                ' reverse of the order they were created. The filter is deactivated after each
                ' loop so the list can be searched again.
                UpdateTrans.ActivateFilter(, "TransactionID DESC")
                For Each UpdateTran In UpdateTrans
                    ' Child voids inherit the caller's PerformReposting flag. Most other dependent
                    ' loops below pass True explicitly.
                    UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, PerformReposting,
                                    VoidDebitTime, NoDebtNumber)
                    'issue 90037 - 20130214; this has to be replaced on current list for revert operations
                Next
                UpdateTrans.DeactivateFilter()

                ' Voiding a bill cascades to its payments, write-offs and debt transfers in that
                ' order. Bill credits are voided later, after PostVoid.
                If (Type = TransactionType.Bill) Or (Type = TransactionType.BillReissue) Then

                    UpdateTrans.DBFind(True, TransactionList.DBFindEnum.BillPaymentsForBillID, TransactionID)
                    UpdateTrans.ActivateFilter(, "TransactionID DESC")
                    For Each UpdateTran In UpdateTrans
                        UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, True, VoidDebitTime,
                                        NoDebtNumber)
                        'issue 90037 - 20130214; this has to be replaced on current list for revert operations
                    Next
                    UpdateTrans.DeactivateFilter()

                    UpdateTrans.DBFind(True, TransactionList.DBFindEnum.BillWriteOffsForBillID, TransactionID)
                    UpdateTrans.ActivateFilter(, "TransactionID DESC")
                    For Each UpdateTran In UpdateTrans
                        UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, True, VoidDebitTime,
                                        NoDebtNumber)
                        'issue 90037 - 20130214; this has to be replaced on current list for revert operations
                    Next
                    UpdateTrans.DeactivateFilter()

                    UpdateTrans.DBFind(True, TransactionList.DBFindEnum.DebtTransfersForBillID, TransactionID)
                    UpdateTrans.ActivateFilter(, "TransactionID DESC")
                    For Each UpdateTran In UpdateTrans
                        UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, True, VoidDebitTime,
                                        NoDebtNumber)
                        'issue 90037 - 20130214; this has to be replaced on current list for revert operations
                    Next
                    UpdateTrans.DeactivateFilter()
                ElseIf Type = TransactionType.Bond Then
                    ' Voiding a bond cascades to its bills, its bond cancels and its bondsman
                    ' payments.
                    UpdateTrans.DBFind(True, TransactionList.DBFindEnum.BillsForBondID, TransactionID)
                    UpdateTrans.ActivateFilter(, "TransactionID DESC")
                    For Each UpdateTran In UpdateTrans
                        UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, True, VoidDebitTime,
                                        NoDebtNumber)
                        'issue 90037 - 20130214; this has to be replaced on current list for revert operations
                    Next
                    UpdateTrans.DeactivateFilter()

                    UpdateTrans.DBFind(True, TransactionList.DBFindEnum.BondCancelForBondID, TransactionID)
                    UpdateTrans.ActivateFilter(, "TransactionID DESC")
                    For Each UpdateTran In UpdateTrans
                        UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, True, VoidDebitTime,
                                        NoDebtNumber)
                        'issue 90037 - 20130214; this has to be replaced on current list for revert operations
                    Next

                    UpdateTrans.DBFind(True, TransactionList.DBFindEnum.BondsmanPaysForBondID, TransactionID)
                    UpdateTrans.ActivateFilter(, "TransactionID DESC")
                    For Each UpdateTran In UpdateTrans
                        UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, True, VoidDebitTime,
                                        NoDebtNumber)
                        'issue 90037 - 20130214; this has to be replaced on current list for revert operations
                    Next
                ElseIf (Type = TransactionType.HeldFundsXFER) Then
                    ' Voiding a held-funds transfer also voids the hold releases recorded against
                    ' it.
                    UpdateTrans.DBFind(True, TransactionList.DBFindEnum.HoldReleaseForHoldTransaction, TransactionID)
                    UpdateTrans.ActivateFilter(, "TransactionID DESC")
                    For Each UpdateTran In UpdateTrans
                        UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, True, VoidDebitTime,
                                        NoDebtNumber)
                        'issue 90037 - 20130214; this has to be replaced on current list for revert operations
                    Next
                End If

                If (Type = TransactionType.PurchaseOrder) Then
                    UpdateTrans.DBFind(True, TransactionList.DBFindEnum.POCancelsForPOID, TransactionID)
                    ' The first search passes True and the next two pass False. That way cancels,
                    ' items and receipts of the purchase order end up in one list, voided together
                    ' newest first.
                    UpdateTrans.DBFind(False, TransactionList.DBFindEnum.POItemsForPOID, TransactionID)
                    UpdateTrans.DBFind(False, TransactionList.DBFindEnum.POReceiptsForPOID, TransactionID)
                    UpdateTrans.ActivateFilter(, "TransactionID DESC")
                    For Each UpdateTran In UpdateTrans
                        UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, PerformReposting,
                                        VoidDebitTime, NoDebtNumber)
                    Next
                    UpdateTrans.DeactivateFilter()
                End If

                If (Type = TransactionType.InventoryBackorderItem) Then
                    UpdateTrans.DBFind(True, TransactionList.DBFindEnum.BackOrderFillsForBackorderID, TransactionID)
                    ' Backorder fills and the kit builds made for those fills are combined in one
                    ' list and voided together.
                    UpdateTrans.DBFind(False, TransactionList.DBFindEnum.BackorderFillKitBuildsForBackorderID, TransactionID)
                    UpdateTrans.ActivateFilter(, "TransactionID DESC")
                    For Each UpdateTran In UpdateTrans
                        UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, PerformReposting,
                                        VoidDebitTime, NoDebtNumber)
                    Next
                    UpdateTrans.DeactivateFilter()
                End If

                If (Type = TransactionType.AutoTransactionWaiver) Then
                    ' Voiding an automatic waiver voids the credits it generated.
                    UpdateTrans.DBFind(True, TransactionList.DBFindEnum.CreditsForWaiver, TransactionID)
                    UpdateTrans.ActivateFilter(, "TransactionID DESC")
                    For Each UpdateTran In UpdateTrans
                        UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, True, VoidDebitTime,
                                        NoDebtNumber)
                        'issue 90037 - 20130214; this has to be replaced on current list for revert operations
                    Next
                    UpdateTrans.DeactivateFilter()
                End If
            End If

            'post void transaction - when using post void, update record is done in this call too
            NewTran.PostVoid(True, False)

            ' Checks and cash disbursements void their child transactions only after the void
            ' record has been posted.
            If (Type = TransactionType.Check) Or (Type = TransactionType.CashDisbursement) Then
                UpdateTrans.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, TransactionID)
                UpdateTrans.ActivateFilter(, "TransactionID DESC")
                For Each UpdateTran In UpdateTrans
                    UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, True, VoidDebitTime,
                                    NoDebtNumber)
                    'issue 90037 - 20130214; this has to be replaced on current list for revert operations
                Next
                UpdateTrans.DeactivateFilter()
                ' A check or disbursement drawn from the pre-booking fund may reopen the
                ' pre-booking; see RevertPreBookingStatus.
                If PrimaryEntityID = GlobalSettings.UserOptions.PreBookingFundID Then
                    RevertPreBookingStatus()
                End If
            End If

            ' Bill credits are voided after PostVoid, unlike the other bill dependents, which were
            ' voided before it.
            If (Type = TransactionType.Bill) Or (Type = TransactionType.BillReissue) Then
                UpdateTrans.DBFind(True, TransactionList.DBFindEnum.BillCreditsForBillID, TransactionID)
                UpdateTrans.ActivateFilter(, "TransactionID DESC")
                For Each UpdateTran In UpdateTrans
                    UpdateTran.Void(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted, "", IsCompleteInProgress, RepostTransactions, True, VoidDebitTime,
                                    NoDebtNumber)
                    'issue 90037 - 20130214; this has to be replaced on current list for revert operations
                Next
                UpdateTrans.DeactivateFilter()
                'Update Credit Information
                If (Me.CreditOrigTransID <> 0) Then
                    ' When this bill was created as a credit against another transaction, the tax
                    ' credit it carried is removed from the original. For example, an original
                    ' with TaxCreditAmount 10.00 and this credit's 2.50 is left with 7.50. This
                    ' only happens when the original bill type is sales fees with sales tax.
                    Dim OrigTran As TransactionList = New TransactionList
                    OrigTran.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Me.CreditOrigTransID)
                    If (OrigTran.Item(0).BillType = BillTypeEnum.SalesFeesWithSalesTax) Then
                        Dim OriginalDetails As TransactionDetailList = New TransactionDetailList
                        Dim CreditVoidDetails As TransactionDetailList = New TransactionDetailList
                        CreditVoidDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Me.TransactionID)
                        OriginalDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, OrigTran.Item(0).TransactionID)
                        OriginalDetails.Item(0).TaxCreditAmount -= CreditVoidDetails.Item(0).TaxCreditAmount
                        OriginalDetails.DBUpdate()
                    End If
                End If
            End If

            ' Each type runs its own follow-up after the void is posted. Types not listed, and
            ' Invoice, need nothing further.
            Select Case (Type)
                Case TransactionType.CloseEntity
                    AfterCloseEntityVoid()

                Case TransactionType.BillPayment
                    If BillType = BillTypeEnum.DebitRelease Then
                        ' The debit card follow-up is skipped when the database runs in
                        ' unit-testing mode.
                        If Not GlobalSettings.Database.UnitTesting Then
                            AfterDebitVoid(CType(GlobalSettings.UserOptions.DebitCardLibrary, DebitLibrary))
                        End If
                    Else
                        AfterBillPaymentVoid(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted)
                    End If

                Case TransactionType.Bill
                    ' Banking fee bills queue a refund upload record only when that upload option
                    ' is on. The record points at the new void record and the primary entity.
                    If BillType = BillTypeEnum.ATMBankingFee Or BillType = BillTypeEnum.BookingBankingFee Or BillType = BillTypeEnum.OtherBankingFee Then
                        If GlobalSettings.UserOptions.UploadBankingFee1 Then
                            Dim RefundTransmission As FinancialInterface = New FinancialInterface
                            RefundTransmission.TransactionID = NewTran.TransactionID
                            RefundTransmission.Type = FinancialInterface.FinancialInterfaceTypes.TFBankingFee1RefundUpload
                            RefundTransmission.EntityID = PrimaryEntityID
                            RefundTransmission.DBNew()
                        End If
                    ElseIf BillType = BillTypeEnum.PreBookingMerge OrElse
                            (PrimaryEntityID = GlobalSettings.UserOptions.PreBookingFundID AndAlso SecEntityID = GlobalSettings.UserOptions.ForfeitureEntityID) Then
                        ' Pre-booking merge bills, and bills moving pre-booking funds to the
                        ' forfeiture entity, reopen the pre-booking.
                        RevertPreBookingStatus()
                    ElseIf BillType = BillTypeEnum.DebitRelease AndAlso
                        PrimaryEntityID = GlobalSettings.UserOptions.PreBookingFundID Then
                        RevertPreBookingStatus()
                    ElseIf BillType = BillTypeEnum.WesternUnionDepositFee Then
                        ' Each of the three deposit fee types queues a FinancialInterface refund
                        ' record of its matching type, keyed to the void record and the primary
                        ' entity.
                        Dim RefundTransmission As FinancialInterface = New FinancialInterface
                        RefundTransmission.TransactionID = NewTran.TransactionID
                        RefundTransmission.Type = FinancialInterface.FinancialInterfaceTypes.WesternUnionDepositFeeRefund
                        RefundTransmission.EntityID = PrimaryEntityID
                        RefundTransmission.DBNew()
                    ElseIf BillType = BillTypeEnum.WesternUnionWebDepositFee Then
                        Dim RefundTransmission As FinancialInterface = New FinancialInterface
                        RefundTransmission.TransactionID = NewTran.TransactionID
                        RefundTransmission.Type = FinancialInterface.FinancialInterfaceTypes.WesternUnionWebDepositFeeRefund
                        RefundTransmission.EntityID = PrimaryEntityID
                        RefundTransmission.DBNew()
                    ElseIf BillType = BillTypeEnum.MoneyGramV2DepositFee Then
                        Dim RefundTransmission As FinancialInterface = New FinancialInterface
                        RefundTransmission.TransactionID = NewTran.TransactionID
                        RefundTransmission.Type = FinancialInterface.FinancialInterfaceTypes.MoneyGramV2DepositFeeRefund
                        RefundTransmission.EntityID = PrimaryEntityID
                        RefundTransmission.DBNew()
                    End If
                    ' AfterBillVoid runs for every bill, whichever fee branch above was taken.
                    AfterBillVoid(NewTran)

                Case TransactionType.ResidentDebtWriteoff
                    AfterBillWriteoffVoid(NoDebtNumber)

                Case TransactionType.Invoice

                Case TransactionType.InventoryBackorderFillItem
                    AfterBackOrderFillVoid()

                Case TransactionType.ResidentDebtTransfer
                    AfterDebtTransferVoid()

                Case TransactionType.POReceiptItem
                    AfterPOReceiptItemVoid()

                Case TransactionType.BondCancel
                    AfterBondCancelVoid()

                Case TransactionType.Check
                    AfterCheckVoid()

                Case TransactionType.SettlementReceipt
                    AfterSettlementReceiptVoid()

                Case TransactionType.ACH
                    AfterACHVoid()

                Case TransactionType.ACHDeposit
                    AfterAchDepositVoid(NewTran)

                Case TransactionType.MoneyCount
                    AfterMoneyCountVoid()

                Case TransactionType.Deposit
                    AfterDepositVoid()

                Case TransactionType.BondsmanBondPay
                    AfterBondsmanBondPayVoid()

                Case TransactionType.AutoTransactionWaiver
                    AfterAutoTransactionWaiverVoid(NewTran)

                Case TransactionType.Add
                    If PrimaryEntityID = GlobalSettings.UserOptions.PreBookingFundID Then
                        ' Voiding an add to the pre-booking fund marks the pre-booking Voided when
                        ' its remaining balance minus this amount is zero or less. For example,
                        ' balance 50 and WriteAmount 50 gives 0, so it is voided. Balance 80 with
                        ' 50 gives 30, so it stays unchanged.
                        Dim PreBookings As PreBookingList = New PreBookingList
                        PreBookings.DBFind(True, PreBookingList.DBFindEnum.ByTransactionID, TransactionID)
                        If PreBookings.Count > 0 Then
                            If (PreBookings.Item(0).GetTotalBalance - WriteAmount) <= 0 Then
                                PreBookings.Item(0).Status = PreBooking.Statuses.Voided
                                PreBookings.Item(0).DBUpdate()
                            End If
                        End If
                    End If
                    AfterAddVoid(NewTran)
            End Select

            'after the work signout is voided through this transaction, clear its bill link
            Dim AUList As WorkSignoutsList
            Dim AUItem As WorkSignouts
            AUList = New WorkSignoutsList
            ' This runs for every type. Any work signout billed through this transaction is
            ' unlinked by setting BillTransactionID to 0.
            AUList.DBFind(True, WorkSignoutsList.DBFindEnum.ByBillTransactionID, TransactionID)

            For Each AUItem In AUList
                AUItem.BillTransactionID = 0
                AUItem.DBUpdate()
            Next

            'set original transaction properties
            UpdateTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
            ' The row is reloaded from the database because nested voids may have changed it.
            ' Finding it already voided aborts and rolls back everything, so the same transaction
            ' is never voided twice.
            If UpdateTrans.Item(0).IsVoided Then
                Throw New Exception("Transaction is already voided")
            End If
            UpdateTran = UpdateTrans.Item(0)
            ' The stored row and this in-memory object are both marked voided, dated with the
            ' void's post date, and uncleared with a zero cleared amount. Callers holding this
            ' object then see the same state as the database.
            UpdateTran.IsVoided = True
            UpdateTran.DateVoided = NewTran.DatePosted
            UpdateTran.ClrAmount = 0
            UpdateTran.IsCleared = False
            UpdateTran.DBUpdate()
            IsVoided = True
            DateVoided = NewTran.DatePosted
            ClrAmount = 0
            IsCleared = False

            'if we're voiding a void, find original transaction and update properties
            If (IsVoidTransaction() Or IsReissueTransaction) Then
                ' A missing root original aborts the whole void.
                UpdateTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
                If UpdateTrans.Count < 1 Then
                    Throw New Exception("Void : Cannot find original transaction for voiding a void or reissue.")
                End If
                UpdateTran = UpdateTrans.Item(0)

                ' Voiding a void restores the original to not voided. Voiding a reissue marks the
                ' original voided.
                If IsVoidTransaction() Then
                    UpdateTran.IsVoided = False
                Else
                    UpdateTran.IsVoided = True
                End If

                UpdateTran.DBUpdate
            End If

            'issue 3400; update 11012011  - update entity Booking ID on tran voiding.

            If (ParentVoid Is Nothing) And (PrimaryEntityID > 0) Then

                ' The entity update only happens on the outermost call with a positive primary
                ' entity. Nested voids never repeat it for the same tree.
                Ents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)

                If Ents.Count < 1 Then
                    Throw New Exception("Can't find entity for this transaction")
                Else
                    EntX = Ents.Item(0)

                    ' Customer sites and vendors are skipped. For other entity groups, outstanding
                    ' bills are paid against the main balance using the new void.
                    If (EntX.EntityGroup <> FinancialEntity.EntityGroupEnum.CustomerSite) And (EntX.EntityGroup <> FinancialEntity.EntityGroupEnum.Vendor) Then

                        'On tran voiding, get amend bookingID
                        Dim Canproceed As Boolean = True
                        Dim AmendRequest As Boolean = False
                        If GlobalSettings.UserOptions.DisplayBookingID Then
                            If GlobalSettings.UserOptions.RequireBookingID Then

                                ' Under required booking IDs, a resident whose booking ID converts
                                ' to 0 aborts the void. Any other non-"NonResident" resident has
                                ' the booking ID copied onto the void record below.
                                If EntX.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                                    If EntX.BookingID <> "NonResident" Then
                                        If CDbl(EntX.BookingID) = 0 Then
                                            Canproceed = False
                                            Throw New ZeroBookingIDException(EntX.DisplayName)
                                        End If
                                        AmendRequest = True
                                    End If
                                End If
                            End If
                        End If

                        If Canproceed Then
                            EntX.AttemptBillPayments(NewTran, FinancialEntity.BillPaymentTypeEnum.MainBalance, 0, False, False, True, 0, 0, False)

                            If AmendRequest Then
                                'insert record in tran detail if, not exist
                                Dim MoveCrnt As TransactionDetailList = New TransactionDetailList
                                Dim MoveCrnt1 As TransactionDetail
                                Dim NeedUpdt As Boolean = False
                                ' Same pattern as the earlier backfill: update the first
                                ' TransactionDetail of the void record, or create one when there
                                ' are none.
                                MoveCrnt.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, NewTran.TransactionID)

                                If Not MoveCrnt Is Nothing Then
                                    If MoveCrnt.Count > 0 Then
                                        'Update TD
                                        MoveCrnt.Item(0).BookingID = EntX.BookingID.Trim
                                        MoveCrnt.Item(0).DBUpdate()

                                    Else
                                        NeedUpdt = True
                                    End If
                                Else
                                    NeedUpdt = True
                                End If

                                If NeedUpdt Then

                                    MoveCrnt1 = New TransactionDetail
                                    MoveCrnt1.TransactionID = CInt(NewTran.TransactionID)
                                    MoveCrnt1.BookingID = EntX.BookingID.Trim
                                    MoveCrnt1.DBUpdate()

                                End If
                            End If
                        End If

                    End If

                End If
            End If

            'insert record into table TransactionDetail to store PositivePay information for a Voided Check
            If (GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.WellsGarderio) Then
                ' With the Wells Garderio positive pay format, a check void always gets a
                ' TransactionDetail row, creating an empty one if none exists.
                If (NewTran.Type = TransactionType.CheckVoid) Then
                    ' Only a check void needs this row. An existing detail row is left as is, and
                    ' a new one is created holding only the transaction ID.
                    Dim NewDetailList As TransactionDetailList = New TransactionDetailList
                    Dim NewDetail As TransactionDetail
                    NewDetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, NewTran.TransactionID)
                    If (NewDetailList Is Nothing) OrElse (NewDetailList.Count <= 0) Then
                        NewDetail = New TransactionDetail
                        NewDetail.TransactionID = CInt(NewTran.TransactionID)
                        NewDetail.DBUpdate()
                    End If
                End If
            End If

            ' When no completion is already in progress, voiding a bill payment also runs
            ' BillPaymentVoidComplete for the new void. Other types do nothing here.
            If IsCompleteInProgress = False Then

                Select Case Type
                    Case TransactionType.BillPayment
                        BillPaymentVoidComplete(NewTran, Comment, UseOrigPostDate, DateWritten, DatePosted)
                    Case Else

                End Select


            End If

            'add reposting function

            Select Case (Type)
                ' These inventory-related types are added to the shared repost list. Find keeps
                ' each TransactionID from being added twice when several nested voids reach the
                ' same transaction.
                Case TransactionType.InventorySaleItem,
                     TransactionType.InventoryAdjust,
                     TransactionType.InventoryAdjustItem,
                     TransactionType.PurchaseOrder,
                     TransactionType.PurchaseOrderItem,
                     TransactionType.POReceipt,
                     TransactionType.POReceiptItem,
                     TransactionType.InventoryReceiptItem,
                     TransactionType.PurchaseOrderCancelItem,
                     TransactionType.InventoryAdjustKitItem

                    If PerformReposting Then

                        Dim ListedTran As Transaction = RepostTransactions.Find(TransactionID)
                        If (ListedTran Is Nothing) Then
                            ' Passing False adds the reloaded transaction to the existing list
                            ' instead of replacing it.
                            RepostTransactions.DBFind(False, TransactionList.DBFindEnum.TransactionByID, TransactionID)
                        End If

                    End If

            End Select

            ' Only the outermost call reposts, once, after every nested void has added its
            ' transactions. Reposting still happens before the commit, so a repost failure rolls
            ' back the void as well.
            If (ParentVoid Is Nothing) Then
                If (PerformReposting) Then
                    If (RepostTransactions.Count > 0) Then
                        For Each RepostTran As Transaction In RepostTransactions
                            RepostTran.RepostInventoryTransactions(Nothing)
                        Next
                    End If
                End If
            End If
            ' The ID is read before the commit so it can be returned afterwards.
            NewTranID = NewTran.TransactionID
            db.CommitTransaction()

        Catch ex As Exception
            ' The rollback undoes this call's writes and those of every nested Void. The innermost
            ' exception is then rethrown so callers see the original cause.
            db.RollbackTransaction()
            Throw ex.GetBaseException

        End Try

        Return NewTranID
    End Function

    ''' <summary>
    ''' Reopens the pre-booking tied to this transaction by setting it back to NewPreBooking, but
    ''' only when WriteAmount plus its total balance is above zero. For example, a WriteAmount of 25
    ''' with a balance of 0 gives 25 and resets it, while -25 with 0 leaves it alone. No pre-booking
    ''' means no change.
    ''' </summary>
    Private Sub RevertPreBookingStatus()
        Dim PreBookings As PreBookingList = New PreBookingList
        PreBookings.DBFind(True, PreBookingList.DBFindEnum.ByTransactionID, TransactionID)
        If PreBookings.Count > 0 Then
            If (WriteAmount + PreBookings.Item(0).GetTotalBalance) > 0 Then

                PreBookings.Item(0).Status = PreBooking.Statuses.NewPreBooking
                PreBookings.Item(0).DBUpdate()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True for any non-bond transaction. For a bond it returns False as soon as a
    ''' transaction pointing at the bond through OrigTransactionID has a parent that is not voided
    ''' and is either a gift card deposit bill or a credit card add.
    ''' </summary>
    Public Function IsBondVoidable() As Boolean
        '686: Check whether the check killing a bond is voided
        Dim Voidable As Boolean = True
        If Me.Type = TransactionType.Bond Then
            'Issue #1124: Allow exchange bonds to be voided.
            Dim Trans As TransactionList = New TransactionList
            ' Collects every transaction whose OrigTransactionID is this bond. The parent of each
            ' one is then checked.
            Trans.DBFind(True, TransactionList.DBFindEnum.TransactionsByOrigTransactionID, Me.TransactionID)
            For Each TranCheck As Transaction In Trans
                Dim BondOrig As Transaction = TranCheck.DBGetParentTransaction()
                If Not BondOrig.IsVoided Then
                    ' AndAlso binds tighter than OrElse, so this reads as (gift card deposit bill)
                    ' OrElse (credit card add).
                    If BondOrig.Type = TransactionType.Bill AndAlso BondOrig.BillType = BillTypeEnum.GiftCardDeposit _
                    OrElse BondOrig.Type = TransactionType.Add AndAlso BondOrig.AddType = AddTypeEnum.CreditCard Then
                        Voidable = False
                        Exit For
                    End If
                End If
            Next
        End If

        Return Voidable
    End Function


End Class
