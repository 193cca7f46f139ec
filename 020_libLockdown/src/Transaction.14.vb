Partial Public Class Transaction
    Inherits TableBase

    Public Delegate Sub TransactionFixedEventHandler(t As Transaction)
    Public Delegate Sub PrintTransactionEventHandler(tid As Long)
    ''' <summary>
    ''' Handlers answer by assigning the ByRef result. If no handler is attached, the caller's
    ''' initial value is left unchanged.
    ''' </summary>
    Public Delegate Sub RequestPermissionFromUserEventHandler(ByRef result As MsgBoxResult, Message As String)
    ''' <summary>
    ''' The handler fills the ByRef structure, for example with the GC number, in place.
    ''' </summary>
    Public Delegate Sub RequestGCNumberFromUserEventHandler(ByRef TransferResult As WrongAccountStorageStruct)

    Public Function DoVoid(comment As String) As DoVoidResultStruct
        ' The False is passed into a ByRef parameter, so any value the void writes back is
        ' discarded here.
        Return DoVoid(comment, False)
    End Function

    ''' <summary>
    ''' NoDebtNumber is ByRef and goes straight through to Void, so whatever Void sets is returned
    ''' to the caller.
    ''' </summary>
    Public Function DoVoid(comment As String, ByRef NoDebtNumber As Boolean) As DoVoidResultStruct
        Dim parentTransaction As Transaction = Nothing
        Dim result As DoVoidResultStruct
        Dim voidParent As Boolean = True
        ' ReturnEnum starts as Success and only the Catch changes it. A void that completes
        ' without throwing always reports Success.
        result.ReturnEnum = DoVoidCheckerReturnEnum.Success
        Dim transList As New TransactionList
        Try
            ' A ParentTransactionID of zero or less means there is no parent, so no lookup is
            ' made.
            If ParentTransactionID < 1 Then
                voidParent = False
            Else
                parentTransaction = transList.Find(ParentTransactionID)
                If IsNothing(parentTransaction) Then
                    voidParent = False
                Else
                    ' The parent is voided instead of this row only when it is a combo of the
                    ' receive-and-bill kind, so the receipt and its bill are reversed together.
                    ' Any other parent type, or a missing parent, falls through to voiding this
                    ' transaction alone.
                    If parentTransaction.Type <> TransactionType.ComboTransaction OrElse Not (parentTransaction.ComboType = ComboTypeEnum.ReceiveAndBill) Then
                        voidParent = False
                    End If
                End If
            End If

            If Not voidParent Then
                ' DateTime.Now is read twice, so the two timestamps can differ by a few ticks.
                Void(Nothing, comment, False, DateTime.Now, DateTime.Now, "", False, Nothing, True, False, NoDebtNumber)
                result.VoidedID = TransactionID
            Else
                parentTransaction.Void(Nothing, comment, False, DateTime.Now, DateTime.Now, "", False, Nothing, True, False, NoDebtNumber)
                ' The reported ID is the parent's, not this transaction's, so callers can tell
                ' which row was actually voided.
                result.VoidedID = ParentTransactionID
            End If
        Catch ex As Exception
            result.ReturnEnum = DoVoidCheckerReturnEnum.ExceptionThrown
            Return result
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Moves the debt on the given transaction to the configured debt collection fund and returns
    ''' the new transfer transaction's ID.
    ''' </summary>
    Public Shared Function SendDebtToCollection(TransactionID As Long, InmateEntityID As Long, ByRef ExportErrors As String) As Long
        Dim transList As New TransactionList
        transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
        Dim feList As New FinancialEntityList
        feList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.DebtCollectionFundID(""))
        ' Item(0) is taken without a count check, so the fund ID setting and TransactionID must
        ' both match a record.
        Dim collectionFund As FinancialEntity = feList.Item(0)
        Dim debtTransaction As Transaction = transList.Item(0)
        Dim newTransactionID As Long = transList.Item(0).DebtTransfer(Nothing, debtTransaction, collectionFund, "", DateTime.Now, DateTime.Now, "")

        If newTransactionID > 0 Then
            ' The collection file is written only when the transfer produced a transaction ID
            ' above 0, both the new-debts-only and export options are on, and the export format
            ' setting is 3. Otherwise the debt is still transferred but nothing is exported.
            If Globals.GlobalSettings.UserOptions.PayMyJailerOnlyNewDebts("") AndAlso Globals.GlobalSettings.UserOptions.DebtTransferExportEnabled("") AndAlso Globals.GlobalSettings.UserOptions.DebtExportFormat("") = 3 Then
                Dim pmjExport As New PayMyJailerExport
                ' The name is "PMJ_", then month, day, four-digit year, hour, minutes, seconds and
                ' milliseconds, then ".csv". "hh" is a 12-hour hour with no AM/PM marker.
                Dim fileName As String = "PMJ_" & DateTime.Now.ToString("MMddyyyyhhmmssfff") & ".csv"
                Dim restrictions As New RestrictionList
                Dim excludedEntities As New FinancialEntityList
                Dim entities As New FinancialEntityList
                ' ExportErrors is only assigned inside this branch. When no export runs, it keeps
                ' whatever value the caller passed in.
                ExportErrors = String.Empty
                restrictions.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.PayMyJailerResidentRestrictionID(""))
                ' The list is queried again for the new transfer transaction, because that
                ' transaction, not the original debt, is what goes into the export.
                transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, newTransactionID)
                pmjExport.FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.DebtExportFolder(""), fileName)
                ' Excluded entities are searched for only when the configured restriction exists.
                ' Otherwise an empty list is handed to the export.
                If restrictions.Count > 0 Then
                    excludedEntities.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityID, InmateEntityID, Nothing, Nothing, restrictions, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                End If
                entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, InmateEntityID, "", "")
                pmjExport.Entities = entities
                pmjExport.EntitiesExcluded = excludedEntities
                pmjExport.Export(transList, ExportErrors)
                ' The header is added only when the export reported something, so an empty string
                ' still means success.
                If ExportErrors.Length > 0 Then
                    ExportErrors = "There was a problem exporting Pay My Jailer file:" & vbCrLf & ExportErrors
                End If
            End If
        End If
        ' The transfer's ID is returned even when the export failed. Export problems are reported
        ' only through ExportErrors.
        Return newTransactionID
    End Function

    ''' <summary>
    ''' Carries the outcome of a wrong-account move together with the data a handler supplies, such
    ''' as the GC number and whether to create an NSF.
    ''' </summary>
    Public Structure WrongAccountStorageStruct
        Public ReturnEnum As WrongAccountReturnEnum
        Public CurrentResidentBalance As Integer '36479 7/24 change currentbalance to int since it is in cents
        Public Comment As String
        Public GCNumber As String
        Public CreateNSF As Boolean

    End Structure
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
    ''' These numbers are stored values. Value 4 is unused, and ReceiveAndBill (12) is the value
    ''' DoVoid tests for.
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
    End Enum

    ''' <summary>
    ''' Pairs a void check result with the name of the entity it concerns.
    ''' </summary>
    Public Structure DoVoidCheckerStruct
        Public ReturnEnum As DoVoidCheckerReturnEnum
        Public EntityName As String
    End Structure

    ''' <summary>
    ''' VoidedID is the transaction actually voided, which may be the parent rather than the one
    ''' DoVoid was called on.
    ''' </summary>
    Public Structure DoVoidResultStruct
        Public ReturnEnum As DoVoidCheckerReturnEnum
        Public VoidedID As Long
    End Structure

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

    Public Enum PostingChangeType
        MakeDateLessThanTarget
        MakeDateGreaterThanTarget
        MakeDateEqualTarget
        RestoreOrig
    End Enum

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
        ''' Most types follow the pattern base, base+1 for Void and base+2 for Reissue, e.g. Check
        ''' 2000, CheckVoid 2001, CheckReissue 2002.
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

    End Enum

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
    ''' Each member has an explicit stored number. Deprecated members keep their numbers so existing
    ''' rows still map.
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
    End Enum

    Public Enum BondTypes
        Cash
        Signature
        FailureToPay
    End Enum

    Public Enum CheckTypes
        StandardCheck = 0
        BondRefund = 1
        BondForfeiture = 2
        RemittanceCheck = 3
        AccountForfeitureCheck = 4
    End Enum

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

    Public Enum InventoryAdjustType
        InventoryCount
        InventoryReceipt
        InventoryKitBuild
        VendorReturn
    End Enum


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
    End Enum

    Public Enum PayrollType
        ByJobAssignment
        ByUnpaidDaysWorked
        ByJobAssignmentFixedMonth
    End Enum

    Public Enum SettlementTypeEnum
        Check
        Ach
    End Enum

    ''' <summary>
    ''' Only Processed is given an explicit value, so Pulled is 5001 and Shipped 5002, while
    ''' Unspecified and Approved are 0 and 1.
    ''' </summary>
    Public Enum StatusType
        Unspecified
        Approved
        Processed = 5000
        Pulled
        Shipped
    End Enum

    Public Enum ACHReceiptTypes
        Settlement = 1 'ends in zero
        AchReceipt = 6 'ends in 7
    End Enum

    Public Enum SavingsTransferTypes
        Savings = 2
        SavingsSecondary = 5
        SavingsMedical = 6
    End Enum

    Public Enum TransactionCountTypes
        Count
        Stash
    End Enum

    Public Enum TransactionHoldTypes
        Standard = 0
        VendingHold
    End Enum

End Class
