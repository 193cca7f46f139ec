' Voids a transaction, or its parent when the parent is a receive-and-bill combo. It also moves a
' resident's debt to the configured collection fund and can write a collection export file, and it
' declares the delegate signatures, result structures and numeric enums that the Transaction class
' and its callers exchange. DoVoid picks the transaction to void, calls Void on it and reports the
' ID it voided through DoVoidResultStruct, turning any exception into ExceptionThrown instead of
' letting it escape. SendDebtToCollection works in a fixed order: it loads the debt transaction
' and the fund, then calls DebtTransfer. Only on a positive new ID, with the export settings on,
' does it reload the list with the new transaction and hand it to PayMyJailerExport. Enum members
' carry explicit or implicit integer values, and several TransactionType names share one number,
' so comparisons of types are comparisons of numbers.
Partial Public Class Transaction
    Inherits TableBase

    ''' <summary>
    ''' Handlers with this signature receive the fixed Transaction object itself, not just its ID.
    ''' </summary>
    Public Delegate Sub TransactionFixedEventHandler(t As Transaction)
    ''' <summary>
    ''' Handlers of this signature get only the transaction ID as a Long, so anything beyond the ID
    ''' has to be loaded by the handler.
    ''' </summary>
    Public Delegate Sub PrintTransactionEventHandler(tid As Long)
    ''' <summary>
    ''' result is ByRef, so the handler answers by assigning a MsgBoxResult to it, and the raising
    ''' code reads it after the event returns. If no handler is attached, RaiseEvent does nothing
    ''' and result keeps whatever value the caller set beforehand.
    ''' </summary>
    Public Delegate Sub RequestPermissionFromUserEventHandler(ByRef result As MsgBoxResult, Message As String)
    ''' <summary>
    ''' The parameter is ByRef, so the handler fills the caller's WrongAccountStorageStruct in
    ''' place, for example GCNumber or ReturnEnum. Because the structure is a value type, changes to
    ''' a copy would be lost on return.
    ''' </summary>
    Public Delegate Sub RequestGCNumberFromUserEventHandler(ByRef TransferResult As WrongAccountStorageStruct)

    ''' <summary>
    ''' Overload for callers that do not need the NoDebtNumber flag. Passing the literal False to a
    ''' ByRef parameter makes VB pass a temporary, so anything the longer overload writes back to
    ''' that flag is discarded here.
    ''' </summary>
    Public Function DoVoid(comment As String) As DoVoidResultStruct
        Return DoVoid(comment, False)
    End Function

    ''' <summary>
    ''' Decides whether to void this transaction or its parent, voids it, and reports which ID was
    ''' voided. NoDebtNumber is handed on to Void in both branches, and it can only reach the caller
    ''' through this ByRef parameter.
    ''' </summary>
    Public Function DoVoid(comment As String, ByRef NoDebtNumber As Boolean) As DoVoidResultStruct
        Dim parentTransaction As Transaction = Nothing
        Dim result As DoVoidResultStruct
        ' Starts True and is cleared by each failing check below. It survives only when all three
        ' hold: a parent ID of at least 1, a parent that Find returns, and a parent that is a
        ' ComboTransaction with ComboType ReceiveAndBill.
        Dim voidParent As Boolean = True
        ' Set up front so that a run which finishes without an exception reports Success. VoidedID
        ' keeps the structure default of 0 until a branch assigns it after its Void call.
        result.ReturnEnum = DoVoidCheckerReturnEnum.Success
        Dim transList As New TransactionList
        Try
            ' An ID below 1 counts as no parent, so 0 or a negative ID voids this transaction
            ' directly.
            If ParentTransactionID < 1 Then
                voidParent = False
            Else
                ' A parent ID for which Find yields Nothing also falls back to voiding this
                ' transaction rather than failing.
                parentTransaction = transList.Find(ParentTransactionID)
                If IsNothing(parentTransaction) Then
                    voidParent = False
                Else
                    ' Worked case: a ComboTransaction parent with ComboType BillCombo fails the
                    ' second test and leaves voidParent False, and so does any non-combo parent
                    ' whatever its ComboType. Only type 19100 paired with combo type 12 passes.
                    If parentTransaction.Type <> TransactionType.ComboTransaction OrElse Not (parentTransaction.ComboType = ComboTypeEnum.ReceiveAndBill) Then
                        voidParent = False
                    End If
                End If
            End If

            If Not voidParent Then
                ' Both branches make the same Void call, with DateTime.Now for both date
                ' arguments; only the target object differs. VoidedID is assigned after Void
                ' returns, so a Void that throws leaves it at 0.
                Void(Nothing, comment, False, DateTime.Now, DateTime.Now, "", False, Nothing, True, False, NoDebtNumber)
                result.VoidedID = TransactionID
            Else
                ' The ReceiveAndBill parent is voided in place of this child, and the result
                ' carries the parent's ID rather than TransactionID. Callers cannot assume
                ' VoidedID equals the ID of the object they called DoVoid on.
                parentTransaction.Void(Nothing, comment, False, DateTime.Now, DateTime.Now, "", False, Nothing, True, False, NoDebtNumber)
                result.VoidedID = ParentTransactionID
            End If
        Catch ex As Exception
            result.ReturnEnum = DoVoidCheckerReturnEnum.ExceptionThrown
            Return result
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Transfers the debt on the given transaction to the fund named by the DebtCollectionFundID
    ''' setting and returns the ID that DebtTransfer produced. ExportErrors is written only on the
    ''' export path; when no export runs, the caller's value is left as it was.
    ''' </summary>
    Public Shared Function SendDebtToCollection(TransactionID As Long, InmateEntityID As Long, ByRef ExportErrors As String) As Long
        Dim transList As New TransactionList
        ' Both lookups below read Item(0), so each relies on its DBFind having loaded at least one
        ' row: the transaction matching TransactionID, and the entity matching the configured fund
        ' ID.
        transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
        Dim feList As New FinancialEntityList
        feList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.DebtCollectionFundID(""))
        Dim collectionFund As FinancialEntity = feList.Item(0)
        Dim debtTransaction As Transaction = transList.Item(0)
        ' The same Transaction object is both the instance DebtTransfer runs on and its
        ' debt-transaction argument. Its empty strings and two DateTime.Now values are passed as
        ' they stand.
        Dim newTransactionID As Long = transList.Item(0).DebtTransfer(Nothing, debtTransaction, collectionFund, "", DateTime.Now, DateTime.Now, "")

        ' Zero or a negative result skips the export and is returned unchanged, so the return
        ' value tells the caller whether a transfer produced a transaction.
        If newTransactionID > 0 Then
            ' The collection file is written only when the transfer produced a transaction ID
            ' above 0, both the new-debts-only and export options are on, and the export format
            ' setting is PMJ. Otherwise the debt is still transferred but nothing is exported.
            If Globals.GlobalSettings.UserOptions.PayMyJailerOnlyNewDebts("") AndAlso Globals.GlobalSettings.UserOptions.DebtTransferExportEnabled("") AndAlso Globals.GlobalSettings.UserOptions.DebtExportFormat("") = modMisc.DebtExportFormat.PMJ Then
                Dim pmjExport As New PayMyJailerExport
                ' The name is "PMJ_", then month, day, four-digit year, hour, minutes, seconds and
                ' milliseconds, then ".csv". "HH" is a 24-hour hour.
                Dim fileName As String = "PMJ_" & DateTime.Now.ToString("MMddyyyyHHmmssfff") & ".csv"
                Dim restrictions As New RestrictionList
                Dim excludedEntities As New FinancialEntityList
                Dim entities As New FinancialEntityList
                ' Cleared before the export so that any text found afterwards comes only from this
                ' run; the length test below depends on that.
                ExportErrors = String.Empty
                ' The resident restriction ID from settings selects the restriction rows that
                ' decide exclusions below.
                restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.PayMyJailerResidentRestrictionID(""))
                ' transList is reloaded with the newly created transfer transaction. The file
                ' therefore lists the new transaction, not the debt transaction looked up at the
                ' start.
                transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, newTransactionID)
                ' The folder comes from the DebtExportFolder setting and Path.Combine supplies the
                ' separator. The name part is always "PMJ_" plus seventeen digits plus ".csv", 25
                ' characters in all.
                pmjExport.FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.DebtExportFolder(""), fileName)
                ' With no restriction rows, the exclusion query is skipped and EntitiesExcluded
                ' stays the newly constructed list.
                If restrictions.Count > 0 Then
                    ' Searches only the resident's own entity ID under the loaded restrictions,
                    ' combined with the AND operator.
                    excludedEntities.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityID, InmateEntityID, Nothing, Nothing, restrictions, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                End If
                ' The resident's entity is loaded whatever the restrictions were. The exporter
                ' gets it in Entities, and also in EntitiesExcluded when the restriction search
                ' matched it.
                entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, InmateEntityID, "", "")
                pmjExport.Entities = entities
                pmjExport.EntitiesExcluded = excludedEntities
                ' Whatever text is in ExportErrors after Export returns goes back to the caller,
                ' with a heading added below.
                pmjExport.Export(transList, ExportErrors)
                If ExportErrors.Length > 0 Then
                    ' Worked case: if Export leaves "X" in ExportErrors, the caller gets the
                    ' heading line, a CR-LF, then "X". An empty string goes back as it is, with no
                    ' heading.
                    ExportErrors = "There was a problem exporting Pay My Jailer file:" & vbCrLf & ExportErrors
                End If
            End If
        End If
        ' Returned whether or not the export ran or reported errors; export problems never change
        ' this value.
        Return newTransactionID
    End Function

    ''' <summary>
    ''' Carries a wrong-account transfer request and its answer between the raising code and a
    ''' RequestGCNumberFromUser handler. It is a structure and so is copied on assignment, which is
    ''' why that delegate takes it ByRef. A default instance has ReturnEnum Success, a balance of 0,
    ''' CreateNSF False and Nothing in both strings.
    ''' </summary>
    Public Structure WrongAccountStorageStruct
        Public ReturnEnum As WrongAccountReturnEnum
        ''' <summary>
        ''' As an Integer count of cents, the balance tops out at 2,147,483,647 cents, a little over
        ''' 21.47 million in currency units.
        ''' </summary>
        Public CurrentResidentBalance As Integer '36479 7/24 change currentbalance to int since it is in cents
        Public Comment As String
        Public GCNumber As String
        Public CreateNSF As Boolean

    End Structure
    ''' <summary>
    ''' Members take implicit values 0 through 10 in declaration order, with Success as 0. Adding a
    ''' member anywhere but the end renumbers every member after it.
    ''' </summary>
    Public Enum WrongAccountReturnEnum
        Success
        RequestGCNumber
        NSFException
        PartialTransferCannotBeDone
        ResidentNotAllowedReceive
        BankAccountsDoNotMatch
        ResidentsAreTheSame
        ExceptionThrown
        InsufficientPrivilege
        InvalidGCNumber
        NSFMoveCancle
    End Enum

    ''' <summary>
    ''' Values are explicit and 4 is skipped, so no member maps to 4. DoVoid tests for
    ''' ReceiveAndBill (12) when deciding whether to void the parent.
    ''' </summary>
    Public Enum ComboTypeEnum
        BillCombo = 0
        VoidCombo = 1
        DebtTransferCombo = 2
        MoneyReceiptCombo = 3
        BankInterestDistCombo = 5
        ResidentSettlementSweep = 6
        ResidentSettlementReceipt = 7
        AvgPayrollBalCollect = 8 'used for combos made when billing average payroll balances
        WRAch = 9
        OutPayACH = 10
        BondPaymentCombo = 11
        ReceiveAndBill = 12
        Adjustment = 13
        FilingFee = 14
        DepositSanctionCombo = 15
        Original = 16
        FoodCharge = 17
        ctCredit = 18
        Money = 19
        InvoiceBillSideID = 20
        DebitCardCombo = 21
    End Enum

    ''' <summary>
    ''' Pairs a DoVoidCheckerReturnEnum outcome with an entity name, sharing the outcome enum with
    ''' DoVoidResultStruct.
    ''' </summary>
    Public Structure DoVoidCheckerStruct
        Public ReturnEnum As DoVoidCheckerReturnEnum
        Public EntityName As String
    End Structure

    ''' <summary>
    ''' What DoVoid returns: the outcome plus the ID actually voided. That ID is the parent's when a
    ''' ReceiveAndBill parent was voided, and 0 after an exception.
    ''' </summary>
    Public Structure DoVoidResultStruct
        Public ReturnEnum As DoVoidCheckerReturnEnum
        Public VoidedID As Long
    End Structure

    ''' <summary>
    ''' Implicit values run 0 through 12. Success is 0, so an unassigned ReturnEnum already reads as
    ''' Success, and ExceptionThrown is 11.
    ''' </summary>
    Public Enum DoVoidCheckerReturnEnum
        Success
        CancelVoid
        NoAssociatedEntity
        PrimaryEntityInactive
        SecEntityInactive
        AlreadyVoided
        Reconciled
        InsufficientPrivilege
        RequestGCNumber
        InvalidGCNumber
        DifferentCashDrawers
        ExceptionThrown
        BondDisbursed
    End Enum

    ''' <summary>
    ''' Implicit values 0 to 3 in declaration order.
    ''' </summary>
    Public Enum PostingChangeType
        MakeDateLessThanTarget
        MakeDateGreaterThanTarget
        MakeDateEqualTarget
        RestoreOrig
    End Enum

    ''' <summary>
    ''' Implicit values 0 to 6, with None as 0, so an unset ReleaseType reads as None.
    ''' </summary>
    Public Enum ReleaseType
        None
        NoDisburse
        Cash
        Check
        Debit
        Split
        Deposit
    End Enum

    'DO NOT RE-ORDER! Must update the following in scheduler code as well: ImportCredit.vb, Settings.vb
    <Serializable()> Public Enum TransactionType
        ''' <summary>
        ''' Many base types sit on a multiple of 100, with the void at base+1 and the reissue at
        ''' base+2, for example Check 2000, CheckVoid 2001, CheckReissue 2002. Every value is
        ''' written out, so text order does not set the numbers: BillPayment 4500 follows Transfer
        ''' 5000, and CollectAllowanceAdd 88100 sits between 35000 and 36000.
        ''' </summary>
        Add = 1000
        AddVoid = 1001
        AddReissue = 1002
        Check = 2000
        CheckVoid = 2001
        CheckReissue = 2002
        Deposit = 3000
        DepositVoid = 3001
        DepositReissue = 3002
        Bill = 4000
        BillVoid = 4001
        BillReissue = 4002
        BillGroup = 4600
        BillGroupVoid = 6401
        PayGroup = 4700
        PayGroupVoid = 4701
        Payroll = 4800
        PayrollVoid = 4801
        Transfer = 5000
        TransferVoid = 5001
        TransferReissue = 5002
        BillPayment = 4500
        BillPaymentVoid = 4501
        BillPaymentReissue = 4502
        BankInterest = 6000
        BankInterestVoid = 6001
        BankInterestReissue = 6002
        BankServiceCharge = 7000
        BankServiceChargeVoid = 7001
        BankServiceChargeReissue = 7002
        BankMiscCredit = 8000
        BankMiscCreditVoid = 8001
        BankMiscCreditReissue = 8002
        BankMiscDebit = 9000
        BankMiscDebitVoid = 9001
        BankMiscDebitReissue = 9002
        MoneyCount = 10000
        MoneyCountVoid = 10001
        MoneyCountReissue = 10002
        PettyCashCount = 10500
        PettyCashCountVoid = 10501
        MoneyCountError = 11000
        MoneyCountErrorVoid = 11001
        MoneyCountErrorReissue = 11002
        PettyCashCountError = 11500
        PettyCashCountErrorVoid = 11501
        OpenEntity = 12000
        OpenEntityVoid = 12001
        OpenEntityReissue = 12002
        OpenChildAccount = 13000
        OpenChildAccountVoid = 13001
        OpenChildAccountReissue = 13002
        CloseEntity = 14000
        CloseEntityVoid = 14001
        CloseEntityReissue = 14002
        ReleaseGroup = 14600
        ReleaseGroupVoid = 14601
        CloseChildAccount = 15000
        CloseChildAccountVoid = 15001
        CloseChildAccountReissue = 15002
        BalanceForward = 16000
        BalanceForwardVoid = 16001
        BalanceForwardReissue = 16002
        AccountingAdjustment = 17000
        AccountingAdjustmentVoid = 17001
        AccountingAdjustmentReissue = 17002
        ResidentRelease = 18000
        ResidentReleaseVoid = 18001
        ResidentReleaseReissue = 18002
        CashDisbursement = 19000
        CashDisbursementVoid = 19001
        CashDisbursementReissue = 19002
        ComboTransaction = 19100
        ComboTransactionVoid = 19101
        PettyCashReceipt = 19200
        PettyCashReceiptVoid = 19201
        Bond = 19300
        BondVoid = 19301
        BondCancel = 19400
        BondCancelVoid = 19401
        BondsmanBondPay = 19500
        BondsmanBondPayVoid = 19501
        FundSweep = 20000
        FundSweepVoid = 20001
        FundSweepReissue = 20002
        Invoice = 21000
        InvoiceVoid = 21001
        InvoiceReissue = 21002
        PostChange = 22000
        PeriodClose = 23000
        PeriodCloseVoid = 23001
        SavingsXFER = 24000
        SavingsXFERVoid = 24001
        SavingsReleaseXFER = 24100
        SavingsReleaseXFERVoid = 24101
        HeldFundsXFER = 24200
        HeldFundsXferVoid = 24201
        HeldFundsRelease = 24300
        HeldFundsReleaseVoid = 24301
        CustomerInvoice = 25000
        CustomerInvoiceVoid = 25001
        InventorySaleItem = 26000
        InventorySaleItemVoid = 26001
        InventoryAdjust = 27100
        InventoryAdjustVoid = 27101
        InventoryAdjustItem = 27150
        InventoryAdjustItemVoid = 27151
        PurchaseOrder = 27200
        PurchaseOrderVoid = 27201
        PurchaseOrderItem = 27250
        PurchaseOrderItemVoid = 27251
        POReceipt = 27300
        POReceiptVoid = 27301
        POReceiptItem = 27350
        POReceiptItemVoid = 27351
        InventoryCredit = 27400
        InventoryCreditVoid = 27401
        InventoryReceiptItem = 27600
        InventoryReceiptItemVoid = 27601
        PurchaseOrderCancel = 27700
        PurchaseOrderCancelVoid = 27701
        PurchaseOrderCancelItem = 27750
        PurchaseOrderCancelItemVoid = 27751
        InventoryBackorder = 27800
        InventoryBackorderVoid = 27801
        InventoryBackorderItem = 27850
        InventoryBackorderItemVoid = 27851
        InventoryBackorderFill = 27900
        InventoryBackorderFillVoid = 27901
        InventoryBackorderFillItem = 27950
        InventoryBackorderFillItemVoid = 27951
        ResidentDebtTransfer = 28100
        ResidentDebtTransferVoid = 28101
        ResidentDebtWriteoff = 28000
        ResidentDebtWriteoffVoid = 28001
        InventoryKitBuild = 28130
        InventoryKitBuildVoid = 28131
        InventoryAdjustKitItem = 28150
        InventoryAdjustKitItemVoid = 28151
        InventoryBackorderFillBuildKitItem = 28200
        InventoryBackorderFillBuildKitItemVoid = 28201
        Settlement = 29000
        SettlementVoid = 29001
        SettlementSweep = 29010
        SettlementSweepVoid = 29011
        SettlementReceipt = 29100
        SettlementReceiptVoid = 29101
        ResidentMerge = 30000
        ResidentMergeVoid = 30001
        ACH = 31000
        ACHVoid = 31001
        ACHDeposit = 32000
        ACHDepositVoid = 32001
        AutoTransactionWaiver = 34100
        AutoTransactionWaiverVoid = 34101
        BratevioKioskImport = 35000
        CollectAllowanceAdd = 88100
        CollectAllowanceAddVoid = 88101
        CollectAllowanceDisburse = 88200
        CollectAllowanceDisburseVoid = 88201
        OpenPhoneAccount = 36000
        ClosePhoneAccount = 36100
        NewMedia = 36200
        OldMedia = 36300
        ResidentReturn = 36400
        AutoMagOut = 36500
        AutoDeduction = 36600
        AutoTransaction = 36700
        PrepaidPhoneCredit = 36800
        PrepaidPhoneDebit = 36900
        BillWriteoff = 37000
        ' Types named by the application, the services and the e-mail connector. Numbers 40000 and up follow
        ' the base / base+1 (void or reversal) pattern; 90000 and up are balance-marker types read by the
        ' balance reports. Names carrying a number (eJournal7001) keep that number.
        None = 0 'no type; ShowFixScreen passes 0 for no second type
        ''' <summary>
        ''' Several names below reuse a number given above. eDebitMemo6000 equals BankInterest,
        ''' eJournalVoid7000 equals BankServiceCharge, eInterestCreditCardVoid9000 equals
        ''' BankMiscDebit, eDebitCardPurchaseVoid19200 equals PettyCashReceipt, eTransferVoid31000
        ''' equals ACH and eCreditCardPayment32000 equals ACHDeposit, each with its +1 partner. The
        ''' two names are one value: = and Select Case cannot tell them apart, and ToString may
        ''' return either name.
        ''' </summary>
        eDebitMemo6000 = 6000
        eDebitMemoVoid6001 = 6001
        ''' <summary>
        ''' In this group the word Void does not mark the +1 slot. eJournalVoid7000,
        ''' eInterestCreditCardVoid9000, eDebitCardPurchaseVoid19200 and eTransferVoid31000 sit on
        ''' the base number, so read these members by value rather than by name.
        ''' </summary>
        eJournalVoid7000 = 7000
        eJournal7001 = 7001
        eInterestCreditCardVoid9000 = 9000
        eInterestCreditCard9001 = 9001
        ''' <summary>
        ''' Shares 12001 with OpenEntityVoid, so a stored 12001 matches both names.
        ''' </summary>
        WriteOffAccount = 12001 'the DOC balance report reads it against CloseEntity (14000) with the 2000 step
        eDebitCardPurchaseVoid19200 = 19200
        eDebitCardPurchase19201 = 19201
        eTransferVoid31000 = 31000
        eTransfer31001 = 31001
        eCreditCardPayment32000 = 32000
        eCreditCardPaymentVoid32001 = 32001
        ''' <summary>
        ''' ClothesIN and ClothesOUT are two separate base numbers, 40000 and 40100, not a type and
        ''' its +1 reversal.
        ''' </summary>
        ClothesIN = 40000
        ClothesOUT = 40100
        ResidentDeposit = 40200
        ResidentDisbursement = 40300
        ResidentDebitMemo = 40400
        WorkCrewMoneyAdjustment = 40500
        WorkCrewMoneyAdjustmentCancellation = 40501
        FacilityMoneyAdjustments = 40600
        FacilityMoneyAdjustmentsCancellation = 40601
        FacilityRevenueAdjustment = 40700
        FacilityRevenueAdjustmentCancellation = 40701
        Reclassification = 40800
        ReclassificationCancellation = 40801
        StatusChange = 40900
        StatusChangeCancellation = 40901
        FacilityMoveMoney = 41000
        FacilityMoveMoneyCancellation = 41001
        ApplicationUpdate = 41100
        ApplicationUpdateCancellation = 41101
        ProductAdjustmentDecrease = 41200
        ProductAdjustmentDecreaseCredit = 41300
        ProductAdjustmentIncrease = 41400
        ProductAdjustmentIncreaseDebit = 41500
        ArchiveInventoryAdjustmentDecrease = 41600
        ArchiveInventoryAdjustmentDecreaseCredit = 41700
        ArchiveInventoryAdjustmentIncrease = 41800
        ArchiveInventoryAdjustmentIncreaseDebit = 41900
        ProductAdjustmentBackorderDecrease = 42000
        ProductAdjustmentBackorderDecreaseDebit = 42100
        ProductAdjustmentBackorderIncrease = 42200
        ProductAdjustmentBackorderIncreaseCredit = 42300
        ArchiveInventoryAdjustmentBackorderDecrease = 42400
        ArchiveInventoryAdjustmentBackorderDecreaseDebit = 42500
        ArchiveInventoryAdjustmentBackorderIncrease = 42600
        ArchiveInventoryAdjustmentBackorderIncreaseCredit = 42700
        ErrorAdjustmentDecrease = 42800
        ErrorAdjustmentIncrease = 42900
        ProductConversionIncrease = 43000
        ProductConversionDecrease = 43100
        BillDetail = 43200
        BillDetailCredit = 43300
        Fee = 43500
        DebtCollect = 43600
        DebtCollectReversal = 43601
        Encumbrance = 43700
        EncumbranceReversal = 43701
        Lien = 43800
        LienReversal = 43801
        ComboAdjustment = 43900
        CourtBond = 44000
        eCBOTXG_EFT_Deposit = 44100
        OneTimeExp = 44200
        Reversal = 44600
        ID = 44700
        Debt_Payment = 44800
        AdjustmentTransaction = 45100
        BVDeposit = 45200
        ZerodBalanceWarrantAuto = 45400
        ZerodBalanceWarrantManual = 45500
        BVAdjustment = 45600
        CheckWDraw = 45700
        BVTransfer = 45800
        CheckWDraw_BackOffice = 45900
        COCash = 46000
        COCheck = 46100
        COMoney_Order = 46200
        DriverCashExport = 46300
        DriverFundMoneyOrder = 46400
        BVTransfer_Alternate = 46500
        BVWDraw = 46600
        DebitCardOrdered = 46700
        WatchFund = 46800
        AddFunds = 46900
        DebitAdjustment = 47000
        CreditBoxCheck = 47100
        CreditECheck = 47200
        CreditDebitCard = 47300
        DebitCardBalance = 47400
        BillAdded = 47500
        BillPaid = 47600
        CreditCardOrdered = 47700
        CreditCardCancelled = 47800
        DebitCardLoaded = 47900
        DebitCardUnloaded = 48000
        GenericDebitCardOrdered = 48100
        GenericDebitCardCancelled = 48200
        PrimaryCardSwapped = 48300
        AdditionalCardSwapped = 48400
        VoidMarquee = 48500
        RFIDTagAdded = 48600
        SanctionSkipped = 48700
        Draft = 48800
        GeneralJournal = 48900
        Sanction = 49000
        BankFees = 49100
        CommissarySale = 49200
        Charge = 49300
        CreditMemo = 49400
        AdjustmentCredit = 49500
        AdjustmentDebit = 49600
        AccountsPayableTransfer = 49700
        PaperBond = 49800
        BillingDebit = 49900
        CreditAdjustment = 50000
        ttComboFoodOtherCommissary = 50100
        ttComboFoodCommissary = 50200
        ttFoodService = 50300
        ttAdminDeduction = 50400
        ttReturnRestitution = 50500
        ttCourtFee = 50600
        ttCharge = 50700
        ttCredit = 50800
        ttPayment = 50900
        ttRefund = 51000
        ttClrAdjust = 51100
        tlTrustFundMassReduction = 51300
        Deposit_Cash = 51400
        Deposit_Check = 51500
        Deposit_Fund7 = 51600
        Deposit_Money_Order = 51700
        Deposit_Other = 51800
        DisburseFundIssued = 51900
        DisburseFundVoidLastCheck = 52000
        Release_Debit_Check_Issued = 52100
        Release_Debit_Check_Issued_VOID = 52101
        TransferInmateToInmate = 52200
        TransferInmateToInmateReversed = 52201
        Status_Change_Status_7_MDOC = 52300
        Status_Change_Status_7_MDOC_Reversed = 52301
        Status_Change_Status_1_Accredited_Agent_Release = 52400
        Status_Change_Status_1_Accredited_Agent_Release_VOID = 52401
        Status_Change_Released = 52500
        Status_Change_Released_VOID = 52501
        FundTransfer = 52600
        FundTransferReversed = 52601
        AdjustDebtService = 52700
        enumDebitAdjustment = 52800
        CreditSettlementReceipt = 52900
        DebitCredit = 53000
        DebitCreditVoid = 53001
        OpeningCollected = 53100
        OpeningCollectedVoid = 53101
        ManualAdjustment = 53200
        ManualAdjustmentVoid = 53201
        CashDiscountGiven = 53300
        CashDiscountReceived = 53400
        CashDiscountGiven_POSDebit = 53500
        CashDiscountReceived_POSDebit = 53600
        CashDiscountGiven_Undeposited = 53700
        CashDiscountReceived_Undeposited = 53800
        CashDiscountGiven_UndepositedPOSDebit = 53900
        CashDiscountReceived_UndepositedPOSDebit = 54000
        PartialCancelledPickOrderFromSales = 54100
        PartialCancelledPickOrderFromSales_VoidEcheck = 54101
        FullCancelledPickOrderFromSales = 54200
        FullCancelledPickOrderFromSales_VoidEcheck = 54201
        CancelledPickOrderFromMO = 54300
        CancelledPickOrderFromMO_VoidEcheck = 54301
        FullyCancelledPickOrderFromMO = 54400
        FullyCancelledPickOrderFromManOrder_VoidEcheck = 54500
        CancelledPickOrderFromRMA = 54600
        CancelledPickOrderFromRMA_VoidEcheck = 54601
        AR = 54700
        AR_POSDebit = 54800
        AP = 54900
        AP_POSDebit = 55000
        PartialCancelledReceiveOrderFromPurchase = 55100
        PartialCancelledReceiveOrderFromPurchase_VoidEcheck = 55101
        CancelOrderReceiveFromRMA = 55200
        CancelOrderReceiveFromRMA_VoidEcheck = 55201
        ''' <summary>
        ''' Bracketed because Return is a VB keyword; code refers to it as TransactionType.Return.
        ''' </summary>
        [Return] = 55300
        CurrencyTransPositive = 55400
        CurrencyTransNegative = 55500
        CouponPayment = 55600
        apCredit = 55700
        arVendorDisbursement = 55800
        arRefundManual = 55900
        arRefund = 56000
        LedgerAdjustment = 56100
        LedgerAdjustmentPositive = 56200
        LedgerAdjustment2 = 56300
        LedgerAdjustment2Positive = 56400
        LedgerAdjustment4 = 56500
        LedgerAdjustment4Positive = 56600
        arFundIncrease = 56700
        arFundDecrease = 56800
        arTransfer = 56900
        ProcessSingleCashItem = 57000
        LedgerFinalDisbursement = 57100
        Waive = 57200
        DebitOn = 57300
        DebitOff = 57400
        UnbillWriteBill = 57500
        UnWriteBill = 57600
        WriteBill = 57700
        rptAcctBal_Adj_Chg = 57800
        UnWithdraw = 57900
        UnWithdrawType2 = 58000
        CloseCheck = 58100
        CloseCheck2 = 58200
        UnEmpCheck = 58300
        UnEmpCheck2 = 58400
        Adjust = 58500
        tfr_Spending_Main = 58600
        WorkReleasePresentationReversal = 59100
        WorkReleasePresentationVoid = 59200
        BankTransfer = 59300
        CashDrawerDeposit = 59400
        ttRetailCheck = 59500
        DebitCardTransaction = 59700
        EFT = 59800
        tgCash = 59900
        BankAdjustment = 60000
        GiftCard = 60200
        GiftCardVoid = 60201
        CDSiteTransferSend = 60300
        CDSiteTransferReceive = 60400
        CDTransferSend = 60500
        CDTransferReceive = 60600
        ReverseCCRefund = 60800
        ExternalOrderPayment = 60900
        ExternalOrderPaymentReversed = 60901
        LockdownRefund = 61000
        tcAddReserve = 61100
        inInmateDeposit = 61200
        outInmateCashStoreDeposit = 61300
        inArrestFee = 61400
        inInmateFinTrans = 61500
        outInmateFinTrans = 61600
        ttBalanceTransactions = 61700
        ttCashBalanceTransaction = 61800
        ttCheckBalanceTransaction = 61900
        ttDebitBalanceTransactions = 62000
        Refund = 62100
        ttESDraw = 62200
        AssessMoney = 62300
        SITE_TO_RESTRICTED = 62400
        PropertyTax = 62500
        BondReleaseCheck = 62600
        BondRenewal = 62700
        CashBond = 62800
        PropertyBond = 62900
        InProcessFees = 63000
        InvoicePayment = 63100
        InvoiceBill = 63200
        ReceiptRestitution = 63300
        ReleaseCheck = 63400
        ''' <summary>
        ''' This family takes six consecutive values, 63500 through 63505, for the setoff, clear and
        ''' transfer variants. The TransferOutFunds groups likewise use 63600 to 63603 and 63700 to
        ''' 63703.
        ''' </summary>
        AwardFunds_BusinessCharitableContribution = 63500
        AwardFunds_BusinessCharitableContributionSetoff = 63501
        AwardFunds_BusinessCharitableContributionClear = 63502
        AwardFunds_BusinessCharitableContributionClearSetoff = 63503
        AwardFunds_BusinessCharitableContributionClearTransfer = 63504
        AwardFunds_BusinessCharitableContributionClearTransferSetoff = 63505
        TransferOutFunds_Commissary = 63600
        TransferOutFunds_CommissarySetoff = 63601
        TransferOutFunds_CommissaryClear = 63602
        TransferOutFunds_CommissaryClearSetoff = 63603
        TransferOutFunds_Institutional = 63700
        TransferOutFunds_InstitutionalSetoff = 63701
        TransferOutFunds_InstitutionalClear = 63702
        TransferOutFunds_InstitutionalClearSetoff = 63703
        ''' <summary>
        ''' These run in steps of 100 from 90000 to 91300, with no +1 partners.
        ''' </summary>
        IndigentAvailBalance = 90000
        IndigentClosedBalance = 90100
        ClosingCreditBal = 90200
        ClosingDebitBal = 90300
        DormantAll = 90400
        DormantHousing = 90500
        ReopenAll = 90600
        ReopenHousing = 90700
        AccountClosed = 90800
        UpdateInactive = 90900
        Closing = 91000
        ResidentChange = 91100
        BankruptcyClosure = 91200
        BankruptcyFlagAdjustment = 91300

    End Enum

    ''' <summary>
    ''' Values are explicit and contiguous from 0 to 7, with DebitCard as the default 0.
    ''' </summary>
    Public Enum ACHTypes
        DebitCard = 0
        PhoneACH = 1
        SettlementACH = 2
        WRCardToCard = 3
        Partner = 4     'used for all partner ACH's that are desired to be left generic
        Disbursement = 5  'reserved for partiner ACH's that are disbursing funds
        EmailACH = 6
        DirectDepositCardTransfer = 7
    End Enum

    ''' <summary>
    ''' Explicit and contiguous from 0 to 116 with no gaps. Deprecated members such as BondRefund
    ''' (11) and ResidentXFER (25) keep their slots, so no number is reused.
    ''' </summary>
    <Serializable()> Public Enum BillTypeEnum
        SalesFees = 0
        InvoiceXFER = 1
        SalesTaxXFER = 2
        Loan = 3
        LoanRepayment = 4
        ProfitSweep = 5
        UnclaimedXFER = 6
        GiftCardDeposit = 7
        SalesFeesWithSalesTax = 8
        SalesTaxCredit = 9
        Bond = 10
        BondRefund = 11 'deprecated
        ResidentPay = 12
        BondFee = 13
        ResidentPayroll = 14
        InterestPayment = 15
        PrimaryBalance = 16
        SavingsMain = 17
        SavingsSecond = 18
        ResidentPayrollBonus = 19
        MerchandiseSale = 20
        PrimaryBalanceSettlement = 21
        SavingsMainSettlement = 22
        SavingsSecondSettlement = 23
        DebitRelease = 24
        ResidentXFER = 25  'This bill type is deprecated. This transfer directly into FE will now be completed without a bill
        ICSKioskDeposit = 26
        PhoneTimePurchase = 27
        PhoneTimeRefund = 28
        SavingsMedical = 29
        SavingsMedicalSettlement = 30
        WRAchTransfer = 31
        CommissaryCashDeposit = 32
        ACECashlessDeposit = 33
        CommissionTransfer = 34
        ATMBankingFee = 35
        BookingBankingFee = 36
        OtherBankingFee = 37
        CommissionCredit = 38
        ATMBankingFee2 = 39
        BookingBankingFee2 = 40
        OtherBankingFee2 = 41
        ExternalPhonePurchase = 42
        SecondBondFee = 43
        SalesTax2XFER = 44
        SalesTax3XFER = 45
        SalesTax4XFER = 46
        AutoTransactionPayoff = 47
        WRMaintenanceFee = 48
        TelmateKiosk = 49
        WesternUnion = 50
        AchSettlementReceipt = 51
        CardLoad = 52
        CardUnload = 53
        PhoneTimeFee = 54 'in the calling card company website there is an option to set
        'a fee for every minute when a call is made. w/c this bill type is used for
        'if it has been set.
        ExternalDeposit = 55
        CalrevelRealTime = 56
        PreBookingMerge = 57
        WesternUnionDepositFee = 58
        WesternUnionWebDeposit = 59
        WesternUnionWebDepositFee = 60
        MoneyGramV2DepositFee = 61
        MoneyGramV2 = 62
        NegativeProfitSweep = 63
        WRDebitCardLoad = 64
        WRDebitCardUnload = 65
        WRDirectDepositCardLoad = 66
        WRDirectDepositCardUnload = 67
        Adjustment = 68
        AdminAllocation = 69
        MedicalAllocation = 70
        ExcessNoChildren = 71
        KioskBankingFee = 72
        KioskBankingFee5 = 73
        KioskSecondBankingFee = 74
        KioskSecondBankingFee5 = 75
        SalesFees3 = 76
        SalesTaxBill = 77
        TFCorrecTekPayment = 78
        Recurring = 79
        CourtCost = 80
        Fine = 81
        Restitution = 82
        TransferSSACombo = 83
        ResidentWorkerBill = 84
        InmateOrRestrictionFundToInmateOrRestrictionFund = 85
        Bill = 86
        FreewaysFromAmtnt = 87
        CommissaryFromWork = 88
        CommissaryFromPhotobook = 89
        CommissaryFromSanction = 90
        CommissaryFromDiscipline = 91
        ATMCardPurchase = 92
        CreditBondTrans = 93
        eWithdrawal = 94
        cRevenue = 95
        cDisbursement = 96
        btDoNotHold = 97
        ftFTRCurBillCurDepOS = 98
        cdDebitCard = 99
        Donation = 100
        Collection = 101
        ACHCommissionTransfer = 102
        Purchase = 103
        GoldPass = 104
        BookingFeeAdvanceNotice = 105
        PhoneProductFee = 106
        DebitCardFee = 107
        Commissary = 108
        OutsideExclude = 109
        OutsideInclude = 110
        VoidExclude = 111
        VoidInclude = 112
        BondNonFinFee = 113
        Deposit = 114
        ExternalOrderPayment = 115
        BondPayback = 116
    End Enum

    ''' <summary>
    ''' Implicit values 0 to 2, with Cash as the default.
    ''' </summary>
    Public Enum BondTypes
        Cash
        Signature
        FailureToPay
    End Enum

    ''' <summary>
    ''' Explicit values 0 to 4, with StandardCheck as the default.
    ''' </summary>
    Public Enum CheckTypes
        StandardCheck = 0
        BondRefund = 1
        BondForfeiture = 2
        RemittanceCheck = 3
        AccountForfeitureCheck = 4
    End Enum

    ''' <summary>
    ''' Implicit numbering gives UNKNOWN 0 through ReceiptToStock 6. AutomaticAdjust is then set to
    ''' 5, the same value as ReturnedToVendor, so the two are indistinguishable once stored as a
    ''' number.
    ''' </summary>
    Public Enum InventoryAdjustReasonCodeEnum
        UNKNOWN
        CycleCount
        Damage
        DateCode
        Theft
        [ReturnedToVendor]
        ReceiptToStock
        [AutomaticAdjust] = 5
    End Enum

    ''' <summary>
    ''' Implicit values 0 to 6 in declaration order.
    ''' </summary>
    Public Enum InventoryAdjustType
        InventoryCount
        InventoryReceipt
        InventoryKitBuild
        VendorReturn
        DefaultType
        iatIncBeg
        iatShrinkage
    End Enum


    ''' <summary>
    ''' Explicit and contiguous from 0 to 34, with Cash as the default 0.
    ''' </summary>
    Public Enum AddTypeEnum
        Cash = 0
        Check = 1
        MoneyOrder = 2
        Import = 3
        CreditCard = 4
        SettlementCheck = 5
        ACH = 6
        Payroll = 7
        HoldMoney = 8
        Deposit = 9
        ManualAdjustment = 10
        EmployerFund = 11
        Transfer = 12
        Automatic = 13
        Charge_fee = 14
        DebitCardReissueVoid = 15
        VoidReissueFromBVAdjust = 16
        BVAdjustCredit = 17
        BVTransferCredit = 18
        CheckBalanceDebit = 19
        WarrantTransfer = 20
        EnterFundsOnBehalfOfResident = 21
        Payment = 22
        eClient = 23
        Normal = 24
        ElectronicChk = 25
        Other = 26
        AdjustBankAccountCreditOn = 27
        CashiersCheck = 28
        GovernmentCheck = 29
        Money_Added_from_Unclaimed_Property = 30
        Memo = 31
        Judgment = 32
        Balance_from_Bookkeeping = 33
        TransferNoDetails = 34
    End Enum

    ''' <summary>
    ''' Implicit values 0 to 15 in declaration order, so inserting a member renumbers every later
    ''' one.
    ''' </summary>
    Public Enum PayrollType
        ByJobAssignment
        ByUnpaidDaysWorked
        ByJobAssignmentFixedMonth
        Trays
        RFDatabase
        ManualEntry
        Weekly
        MonthlyByDay
        Timesheets
        BiWeeklyPayment
        Other
        Daily
        Monthly
        Prisontrak
        PosseTrakUSM
        PayPeriod
    End Enum

    ''' <summary>
    ''' Implicit values: Check is 0 and Ach is 1.
    ''' </summary>
    Public Enum SettlementTypeEnum
        Check
        Ach
    End Enum

    ''' <summary>
    ''' Unspecified 0 and Approved 1 take implicit values. Processed is set to 5000, and implicit
    ''' numbering continues from it, so Pulled is 5001 and Shipped 5002.
    ''' </summary>
    Public Enum StatusType
        Unspecified
        Approved
        Processed = 5000
        Pulled
        Shipped
    End Enum

    ''' <summary>
    ''' No member has the value 0, which an unassigned variable of this type holds, and 4 and 5 are
    ''' unused too. The members are listed out of numeric order, but each value is explicit.
    ''' </summary>
    Public Enum ACHReceiptTypes
        Settlement = 1 'ends in zero
        AchReceipt = 6 'ends in 7
        achrGiftCard = 2
        achrDirectDeposit = 3
    End Enum

    ''' <summary>
    ''' Explicit values 2, 5, 6, 7 and 8. 0 is not a member, so a default-initialized variable holds
    ''' a value with no name.
    ''' </summary>
    Public Enum SavingsTransferTypes
        Savings = 2
        SavingsSecondary = 5
        SavingsMedical = 6
        stESMandatory = 7
        stESVoluntary = 8
    End Enum

    ''' <summary>
    ''' Implicit values: Count is 0 and Stash is 1.
    ''' </summary>
    Public Enum TransactionCountTypes
        Count
        Stash
    End Enum

    ''' <summary>
    ''' Standard is 0 and VendingHold follows implicitly as 1.
    ''' </summary>
    Public Enum TransactionHoldTypes
        Standard = 0
        VendingHold
    End Enum

End Class
