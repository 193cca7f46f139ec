' Declares the lookup keys used to pick TransactionList queries and sums, then wraps
' transaction-type records held in a typed ADO.NET dataset. TransactionType holds one
' TransactionTypesRow and reads and writes its columns in place. That row is either a new one it
' adds to a dataset or an existing one it is handed. TransactionTypesList owns one dataset and its
' TransactionTypes table, shares both with TableCollectionBase, and builds a fresh TransactionType
' wrapper each time a row is read by index, by Find or by enumeration. Because wrappers only point
' at rows, several wrappers can edit the same record, and identity is TransactionTypeID rather
' than object reference.
Imports clDatabase

Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' Every member has an explicit number, contiguous from 0 to 448. A new member should take 449.
    ''' Reusing a number would make two names equal as values, and Select Case would then treat them
    ''' as one.
    ''' </summary>
    Public Enum DBFindEnum
        ActiveTransactions = 0
        AllChecks = 1
        CheckByNumber = 2
        CheckRegister = 3
        TransactionByID = 4
        AddsAll = 5
        ByEntityID_Primary = 6
        UnclearedBillsByEntityID = 7
        ChildTransactions = 8
        ParentTransactions = 9
        CurrentAndChildTransactions = 10
        MoneyCounts = 11
        MoneyCountsByAllowedCashDrawers = 12
        AllDeposits = 13
        ReconcileInterest = 14
        ReconcileDeducts = 15
        AllChecksAndDeposits = 16
        VoidsForTransaction = 17
        ByEntityID_ALL = 18
        AllByPostingDate = 19
        ByMoneyCountID = 20
        ByReconcileID = 21
        ActiveAddsByEntity = 22
        ActiveChecksByEntity = 23
        ActiveBillsByEntity = 24
        FundSweeps = 25
        ChildBills = 26
        ChildBillsDesc = 27
        ChildLoanBills = 28
        EntityChecks = 29
        EntityMoneyReceipts = 30
        TransactionByGUIDReference = 31
        MergedTRIPDebts = 32
        ReissuesForTransaction = 33
        ByEntityID_ALL_NoInvoicePays = 34
        InvoiceTransByInvoiceID = 35
        ActiveBillsByPayToEntity = 36
        ActiveUnpaidBillsByPayToEntity = 37
        SweepBillsByEntity = 38
        SweepBillsByPayToEntity = 39
        EntityCashDisbursements = 40
        EntityInvoices = 41
        PeriodCloses = 42
        ChecksVoidsReissues = 43
        EntityChecksVoids = 44
        ActiveBillsByUser = 45
        ChecksVoidsByUser = 46
        CashDisbursementsByUser = 47
        MoneyReceiptsByUser = 48
        AllTransactionsByUser = 49
        ByEntityID_Secondary = 50
        UncountedCashByDrawer = 51
        AllCashDrawerTransactions = 52
        AllMoneyReceipts = 53
        UncountedImportsByDrawer = 54
        AllCashDisbursements = 55
        BillPaymentsForBillID = 56
        BillPaymentsALL = 57
        BillCreditsForBillID = 58
        PurchaseOrdersAll = 59
        InvoiceTransactionsAll = 60
        TransactionByReference = 61
        POReceiptsForPOID = 62
        POItemsForPOID = 63
        POCancelsForPOID = 64
        InventoryAdjustmentsAll = 65
        CustomerInvoicesAllPosted = 66
        ByProductID_ALL = 67
        BackOrderFillsForBackorderID = 68
        BackordersActive = 69
        CustomerInvoicesPostedByEntityID = 70
        CustomerInvoicesPostedByEntityIDNoCollect = 71
        CustomerInvoicesPostedByEntityIDOnlyCollect = 72
        InvoicesByCreditInvoiceID = 73
        MoneyCountsForDepositID = 74
        BillWriteOffsForBillID = 75
        BillWriteOffsActive = 76
        BillWriteOffsActiveByFundID = 77
        BillWriteOffsActiveByResidentID = 78
        BillWriteOffPostings = 79
        UnpaidBillsOlderThanDate = 80
        CustInvoiceTransactionsActivePosted = 81
        CustomerInvoicesByEntityIDActivePosted = 82
        BillPaymentsAndVoidsInvolvingEntityID = 83
        BillPaymentsAndVoidsInvolvingEntityIDOrForfeitureID = 84
        BillPaymentsNotVoidedNotDisbursedToEntityID = 85
        BackorderFillKitBuildsForBackorderID = 86
        InvoiceTaxTransferByInvoiceID = 87
        ChildTaxXFERTransactions = 88
        AllGroupReleases = 89
        AllBillsWithTax = 90
        UnclearedChecksNoVoids = 91
        AllWithSecEntity = 92
        BillsForBondID = 93
        BondsByEntityID = 94
        BondsPaid = 95
        FundChecks = 96
        InvKitAdjustByProductID = 97
        WithJournalEntry = 98
        CustomerInvoicesByInvoiceID = 99
        PurchaseOrderReceipts = 100
        IncomingInventory = 101
        PurchaseOrdersActive = 102
        MoneyCountsByBankAccountID = 103
        MoneyCountsByBankAccountIDAndAllowedCashDrawers = 104
        AllChecksByBankAccountID = 105
        AllDepositsByBankAccountID = 106
        AllChecksAndDepositsByBankAccountID = 107
        DebtTransfersForBillID = 108
        OpenBillsForResidentsReleasedSinceDate = 109
        ComboTransactionsByComboType = 110
        CustomerInvoiceCredits = 111
        CustomerCreditInvoicesByEntityID = 112
        CustomerInvoicesPostedNoCreditByEntityID = 113
        CustomerInvoicesNoCreditByEntityIDActivePosted = 114
        CustInvoiceTransactionsNoCreditActivePosted = 115
        CustomerInvoicesByEntityIDActiveUnposted = 116
        CustomerInvoicesPostedByInvoiceIDAndPrimaryEntity = 117
        BackordersActiveByParentID = 118
        POReceiptItemChildTransactions = 119
        BondsActiveByEntityID = 120
        BondsPaidUnswept = 121
        BondCancelForBondID = 122
        BondsSweptByCheckID = 123
        BondsPaidUnsweptJoin = 124
        AllActiveBills = 125
        AccountForfeitureByCheckID = 126
        BondPaymentsForBondID = 127
        BondSweepChecks = 128
        AllBonds = 129
        AllBondsNoVoids = 130
        ChecksNotAReissueNotCleared = 131
        VoidedChecks = 132
        BondsPaidUnsweptByAgencyID = 133
        AllTransactionsByMoneyCount = 134
        BackOrdersActiveBeforeDateAsc = 135
        BillsByBillType = 136
        BondFeesForBondID = 137
        DebtTransfersAll = 138
        VoidedChecksByVoidDate = 139
        BondsPaidUnsweptClosedOnly = 140
        BondsPaidUnsweptByAgencyIDClosedOnly = 141
        ATMAddsSinceDate = 142
        CustInvoiceTransactionsCreditActivePosted = 143
        CustomerInvoicesCreditByEntityIDActivePosted = 144
        CustomerInvoicesPostedCreditByEntityID = 145
        CustomerInvoicesByInventoryIDActivePosted = 146
        AllSettlements = 147
        SettlementsByCheckNumber = 148
        AllSettlementReceipts = 149
        SettlementReceiptForSettlement = 150
        SettlementCheckBySettlement = 151
        SettlementsByBankAccounts = 152
        BankInterestDistributionForBankAccountID = 153
        PayrollsNoVoidsByJobAssignmentList = 154
        Payrolls = 155
        HoldReleaseForHoldTransaction = 156
        HoldForAddTransaction = 157
        UnreleasedHolds = 158
        UnreleasedHoldsByEntityID = 159
        UnreleasedHoldsByParentTransactionID = 160
        SavingsTransferByCheckNumber = 161
        TransactionIDInList = 162
        TransactionIDInListOrderBySecEntityLoc2Loc4 = 163
        TransactionsByJobAssignmentID = 164
        HoldReleasesForEntity = 165
        AllACHs = 166
        AllTransactionsNoSkippedIDs = 167
        BillsByAutoTransactionID = 168
        PettyCashCounts = 169
        CashDrawerTransactionsByDrawer = 170
        AddsAllPRITANIX = 171
        OpenLatestEntityByID = 172
        AllDepositsAndACHDepositsByBankAccountID = 173
        AllDepositsAndACHDeposits = 174
        PhoneCardsSoldPRITANIX = 175
        TransactionsByOrigTransactionID = 176
        BillWithVoidsByEntityID = 177
        BillVoidForBillID = 178
        OpenBillsForTRIPEntityByEntityID = 179
        DebtTransfersByEntityID = 180
        DebtTransferUpdates = 181
        UnlinkedACHWithdrawals = 182
        BondsUnpaid = 183
        BondsUnpaidAndUnsweptPaidByAgencyID = 184
        TransactionsByGUIDList = 185
        UnclearedBondsNoVoids = 186
        AllTransactions = 187
        DebtTransfersUnaccepted = 188
        DebtTransfersByDebtNumberAndEntityID = 189
        BondPaymentsForBondIDNoVoids = 190
        TransactionIDInListNoVoids = 191
        BondRefundChecks = 192
        BondRefundChecksByBondEntityID = 193
        BondsmanPaysForBondID = 194
        ByTypeNoVoids = 195
        BondPaymentBillsNoVoids = 196
        BondFeePaymentsByParentTransactionIDInList = 197
        BondsPaidNotRefunded = 198
        AllChecksVoidsReissuesNotExported = 199
        DebtTransfersAccepted = 200
        IsBankClearedNotCleared = 201
        IsBankClearedNotClearedByBankAccountID = 202
        AllBankServiceCharges = 203
        AllMoneyCountErrors = 204
        BondsPaidByAgencyID = 205
        TransactionIDInListSortByPrimaryName = 206
        AllACHDeposits = 207
        AllBankInterest = 208
        AllPettyCashReceiptsByBankAccountID = 209
        BondsmanPaysForBondsman = 210
        TransactionByTransysaID = 211
        BillsAndBillVoidsInvolvingEntityID = 212
        AllTaggedOrigBills = 213
        AllBondsForEntityList = 214
        CommissionTransferByInvoiceID = 215
        PodKioskTransactionList = 216
        SecondBondFeesForBondID = 217
        InvoiceTax2TransferByInvoiceID = 218
        InvoiceTax3TransferByInvoiceID = 219
        InvoiceTax4TransferByInvoiceID = 220
        BillsByAutoTransactionIDExtraPayments = 221
        OpenPreviousEntityByIDAndTransID = 222
        AllResidentReleasesByDate = 223
        AllResidentOpensByEntityIDListAndDate = 224
        AllCashDrawerTransactionsInList = 225
        AllCashDisbursementsInList = 226
        MoneyCountsCashDrawerInList = 227
        AllMoneyReceiptsCashDrawerInList = 228
        CustomerInvoiceMostRecentByInvoiceID = 229
        UnRemittedTaggedTransactions = 230
        AllTransactionsByRemittedID = 231
        UnclearedTaggedBillsByEntityID = 232
        TagRemittanceChecks = 233
        AutoTransByRemittedID = 234
        NonAutoTransByRemittedID = 235
        AllActiveAddsToResidents = 236
        AllActiveHoldReleases = 237
        AllActiveFundCredits = 238
        TransactionsByOrigTransactionIDList = 239
        TransactionsByParentTransactionIDList = 240
        TransactionByParentTransactionID = 241
        BillsByAutoTransactionIDList = 242
        CustomerInvoicesByEntityIDListActivePosted = 243
        CustomerInvoicesCreditsByEntityIDListActivePosted = 244
        CustomerInvoicesNoCreditsByEntityIDListActivePosted = 245
        ResBalanceTransactionsInvolvingEntitiesInList = 246
        ActiveBillPaymentsByEntityIDList = 247
        BillPaymentsByPaymentPlanID = 248
        DebtTransfersByDebtNumber = 249
        RemittedTaggedTransactions = 250
        BillPaymentsForBillIDList = 251
        TaggedBillsInList = 252
        TaggedAndScheduledBills = 253
        TaggedBillsByScheduledTime = 254
        UnRemittedPreQuery = 255
        BillPaymentsForBillIDPassthrough = 256
        BillCreditsForBillIDList = 257
        ActiveBillsByAutoTransactionID = 258
        CreditsForWaiver = 259
        UnclearedWaivers = 260
        ActiveWaiversByAutoTransId = 261
        WaiversByAutoTransID = 262
        ByCreditOrigTransID = 263
        WaiversAndVoidsByAutoTransID = 264
        ActiveWaiversByFund = 265
        UnclearedWaiversByAutoTransID = 266
        ByAchFundingTransactionID = 267
        BySettlementPullFundingID = 268
        BySettlementSendFundingID = 269
        BondsActiveAll = 270
        AllBondsResidentOnly = 271
        AllBondsNonResidentOnly = 272
        AllTRIPDebtTransfers = 273
        BondsRecentlyCancelledByEntityID = 274
        CustomerInvoicesAllUnExported = 275
        CustomerInvoicesPostedByInvoiceID = 276
        CommissionCreditByInvoiceID = 277
        AllVoidTransactions = 278
        ByTransactionType = 279
        AllChecksandACHByBankAccountID = 280
        AchDebitsAndDepositsByFundID = 281
        CollectInvoiceForPostingID = 282
        StandardInvoiceForPostingID = 283
        CustomerInvoicesByEntityIDActivePostedNoCollect = 284
        CustomerInvoicesCreditByEntityIDActivePostedNoCollect = 285
        CustomerInvoicesNoCreditByEntityIDActivePostedNoCollect = 286
        CustInvoiceTransactionsActivePostedNoCollect = 287
        CustInvoiceTransactionsCreditActivePostedNoCollect = 288
        CustInvoiceTransactionsNoCreditActivePostedNoCollect = 289
        CustomerInvoicesByEntityIDListActivePostedNoCollect = 290
        CustomerInvoicesCreditsByEntityIDListActivePostedNoCollect = 291
        CustomerInvoicesNoCreditsByEntityIDListActivePostedNoCollect = 292
        CustInvoiceTransactionsCreditActivePostedNoCollectNoIndigent = 293
        CustInvoiceTransactionsActivePostedNoCollectNoIndigent = 294
        CustInvoiceTransactionsNoCreditActivePostedNoCollectNoIndigent = 295
        CustomerInvoicesNoCreditByEntityIDActivePostedNoCollectNoIndigent = 296
        CustomerInvoicesCreditByEntityIDActivePostedNoCollectNoIndigent = 297
        CustomerInvoicesByEntityIDActivePostedNoCollectNoIndigent = 298
        CustomerInvoicesByPostingID = 299
        CustomerInvoicesByPostingIDNoVoids = 300
        AllResidentReleasesByEntityIDListAndDate = 301
        ActiveDepositsByEntityByDate = 302
        AllACHDepositsByEntity = 303
        AllBondsForCauseNumberList = 304
        UnclearedNoVoidBondsNotFoundInIDList = 305
        AllBondsForEntityListNotCancelled = 306
        InvoiceTransByInvoiceIDList = 307
        AllACHsAndACHDeposits = 308
        ByStashID = 309
        AllBankAccountTransactions = 310
        BillVoidsByBillIDList = 311
        ResidentReceipts = 312
        OpenBillsForTRIPEntityByEntityIDList = 313
        AddsByAddType = 314
        MostRecentStatusTransactionsAfterTransID = 315
        MostRecentStatusTransactionsBeforeTransID = 316
        ByTransactionTypeByDateBySubType = 317
        AllResidentACHDeposits = 318
        AllResidentACHDepositsInCashDrawerList = 319
        VendingInvoiceForPostingID = 320
        BillByInvoiceIDAndEntityID = 321
        ResidentReleasesAndChildren = 322
        InventoryReceiptForProductIDInventoryIDMostRecentActiveNonzero = 323
        BillBySecEntityIDAndBIllType = 324
        ActiveBillsByPrimaryAndSecEntities = 325
        TransactionsByEntityIDAndBookingID = 326
        UnclearedBillsByPrimaryAndSecEntities = 327
        UnclearedBillsBySecEntities = 328
        PrimaryInListAndSecEntityID = 329
        ActiveUnpaidBillsByPrimaryListAndSecEntity = 330
        ChildBillsByParentAndPrimaryEntityID = 331
        BillByParentTransactionIDList = 332
        BillVoidsByParentTransactionIDList = 333
        BillsByPrimaryAndSecEntities = 334
        BillByParentTransactionID = 335
        PhoneTimeRefunds = 336
        DebtTransfersByParentList = 337
        PhoneTransactionList = 338
        ChildBillsByParentTransactionIDList = 339
        UnclearedBillsByPrimaryEntityIDAndWriteAmount = 340
        BondsByEntityIDList = 341
        ActiveBondCancelForBondID = 342
        ReceiptsByPreBookingID = 343
        DisbursementsByPreBookingID = 344
        PreviousTransactionByID = 345
        LikeCommentWithoutPaidInFull = 346
        ResidentReleases = 347
        ActiveBills_Debt_PrimaryEntityIDInList = 348
        NonATMAddsSinceTrasactionID = 349
        ActiveVendingTransHoldsByVendingID = 350
        TransactionsWithoutDetailTop = 351
        TransactionsWithoutDetailMultiFacTop = 352
        AllResidentTransactionsByType = 353
        TransactionsForAccountNumber = 354
        CurrentAndChildTransactionsByList = 355
        ParentOfTransaction = 356
        ChildTransactions_WithPrimaryOrSecEntity_DateWrittenDesc = 357
        GetTransactionIDInList_NotProfitSweep = 358
        BillPaymentsAndWriteoffsForBillID = 359
        UnprintedChecks = 360
        AllChecksWithNullPrintDate = 361
        TransactionsForfeitureIDInListAndType = 362
        ForfeituresCollectedNotDisbursed = 363
        ForfeituresCollectedSinceLastDisbursement = 364
        ByForfeitureID = 365
        BillsByBillTypeAndEntityID = 366
        BillsByBillTypeAndSecEntityID = 367
        BondsByGuid = 368
        ACHByBankAccountID = 369
        AdvancedFilter = 370
        AllAgenciesAllCollections = 371
        AllDebitsFromTransaction = 372
        BankAccountForfeitures = 373
        ByBillTypeDate = 374
        ByBondPaymentDate = 375
        ByCashDrawerID = 376
        ByCheckTransactionID = 377
        ByIDReversable = 378
        ByPaymentType = 379
        CNPTallyReportAccountTrans = 380
        CheckRemitTransID = 381
        DBFind_BulkReceiptPrint_Detail = 382
        DBFind_ViewForfiedTransactions_AN = 383
        DebtWriteoffReport = 384
        DebtsByDateRange = 385
        DebtsNoTransfer = 386
        DenialsForITR = 387
        DepositTransactionsByParentEntityToBeRanned = 388
        DetailReturningCheckTransID = 389
        DisbursementsByFund = 390
        DisbursementsByFundPostDate = 391
        ExportedDebtFirst = 392
        FindAgainstCombo = 393
        FindBondAddsByParentTransactionID = 394
        FindByBothDatesAndSecEntityID = 395
        FindByMajor = 396
        FindByMajorMinorType = 397
        FindByNotClearedBySecondary = 398
        FindByOutstandingNotSigned = 399
        FindByParentTransactions = 400
        FindByPrimaryIDNotVoided = 401
        FindBySettlementID = 402
        FindBySourceBatchingNumber = 403
        FindLastFirstComm = 404
        FindWorkReleasePaymentDeductionVoids = 405
        FindWorkReleasePaymentDeductions = 406
        Find_BanksByEntityIDFundNumberUserIDCreated = 407
        Find_LinkedBondTransactions = 408
        Find_TransactionsAwaitingApproval = 409
        GetAllCreditsByReceiptFundID = 410
        GetAllFromAccountsPayableTransfers = 411
        GetByEntityGridQuery = 412
        GetTransactionForFinEntityFromBondReleaseDate = 413
        InvoiceNumber_or_DateRange_or_MinAge = 414
        LedgerAndChecknum = 415
        LinkedTransactionID = 416
        LoadActiveValidTransactionsForSite = 417
        PPLockdownCashDrawer = 418
        PPNoNegative = 419
        PPUnsent = 420
        PayableExport = 421
        ReceivedByFund = 422
        RegisterChecks_RecUC = 423
        ReversalRefPK = 424
        SidFromEntity = 425
        SrchGroupID = 426
        TransBankDeposit = 427
        TransBankDisburseAll = 428
        TransactionIDPlus = 429
        TransactionsByTypeEntityDate = 430
        WesternUnionOrWebTransfersToConfirm = 431
        WithdrawlsToDrawer = 432
        bycTransID = 433
        dbTransactionID = 434
        dbfBillingInPeriod = 435
        dbfCashDrawerSettlementReceipt = 436
        dbfCollectionsInPeriod = 437
        dbfDepositsInPeriod = 438
        dbfFindTransfersBy = 439
        dbfResidentDebtBillingInPeriod = 440
        dbfUnclearedLongIDAndTransactionType = 441
        dbfindFromInvoiceSaleEntity = 442
        eLoadCollectingTransactionsForEntity = 443
        eSubTransIDClosingTransaction = 444
        eSubTransIDOffsetTransaction = 445
        fnProcessorReference = 446
        ftLoadByPurchaseID = 447
        ftLoadUnsentCredits = 448
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so an unassigned variable of this type holds 0, which matches no
    ''' member and falls through every named Case.
    ''' </summary>
    Public Enum DBFindTotalAmountEnum
        MoneyReceiptsByPrimaryEntityID = 1
        MoneyReceiptsAndFundCreditsByPrimaryEntityID = 2
    End Enum

    ''' <summary>
    ''' Also starts at 1, so 0 names no sum. Five of these names reappear in SumEnum, where each
    ''' carries this number plus 1000.
    ''' </summary>
    Public Enum DBSumEnum
        WriteAmount = 1
        ClrAmount = 2
        UnpaidDebt = 3
        UnpaidAutoTransID = 4
        AutoTransID = 5
        MoneyReceipts = 6
        FundCreditsIncludeGCs = 7
        FundCreditsExcludeGCs = 8
        GiftCards = 9
        HoldReleasesAsMoneyReceipts = 10
        HeldAdds = 11
        BillsByTagID = 12
        DebitTimeWithFee = 13
        DebitTimeNoFee = 14
        UncountedCashByDrawer = 15
    End Enum

    ''' <summary>
    ''' Zero-based, so a variable of this type that is never assigned reads as TransactionID.
    ''' </summary>
    Public Enum FindTypeEnum
        TransactionID = 0
        InvoiceID = 1
        ParentTransID = 2
        OrigTransID = 3
        PrimaryEntityID = 4
        TransactionType = 5
    End Enum

    ''' <summary>
    ''' The only member is 1, so the default value 0 names no group.
    ''' </summary>
    Public Enum GroupEnum
        GiftCardDeposit = 1
    End Enum

    ''' <summary>
    ''' Include is 0, so an IndigentFilter variable that is never set behaves as Include.
    ''' </summary>
    Public Enum IndigentFilter
        Include = 0
        Exclude = 1
        Only = 2
    End Enum

    Public Enum OrigTransFindEnum
        Bills = 1
    End Enum

    ''' <summary>
    ''' Each value is the DBSumEnum member of the same name plus 1000, e.g. MoneyReceipts 6 becomes
    ''' 1006 and HeldAdds 11 becomes 1011. Converting between the two must go by name or by that
    ''' offset, and DBSumEnum values 1–5, 7 and 12–15 have no counterpart here.
    ''' </summary>
    Public Enum SumEnum
        MoneyReceipts = 1006
        FundCreditsExcludeGCs = 1008
        GiftCards = 1009
        HoldReleasesAsMoneyReceipts = 1010
        HeldAdds = 1011
    End Enum

    ''' <summary>
    ''' Numbered exactly like IndigentFilter (Include 0, Exclude 1, Only 2), so an unassigned
    ''' variable also reads as Include.
    ''' </summary>
    Public Enum VendingFilter
        Include = 0
        Exclude = 1
        Only = 2
    End Enum

End Class

''' <summary>
''' Wraps one row of the TransactionTypes table. Each constructor ends with _Baserow pointing at the
''' same row as _row, so TableBase works on the record this class edits.
''' </summary>
Public Class TransactionType
    Inherits TableBase

    ''' <summary>
    ''' Typed row that every property reads and writes. Calling the public NewData again rebinds it,
    ''' and _Baserow, to a fresh row.
    ''' </summary>
    Protected _row As clDatabase.dsTransactionTypes.TransactionTypesRow

    ''' <summary>
    ''' Builds a private dsTransactionTypes just for this object and adds a new row to it. That row
    ''' is in no TransactionTypesList table, so use NewTransactionType when the record must appear
    ''' in a list.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        NewPrep()
        Dim ds As New clDatabase.dsTransactionTypes

        NewData(ds)
        NewPost()

    End Sub

    ''' <summary>
    ''' Wraps an existing row without adding one. Property sets change that row in its own table,
    ''' and every other wrapper over the same row sees the change.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsTransactionTypes.TransactionTypesRow)
        MyBase.New()
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()

    End Sub

    ''' <summary>
    ''' Adds a new row to the caller's dataset, so the record joins that dataset's TransactionTypes
    ''' table. NewTransactionType uses this form with the list's own dataset.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsTransactionTypes)
        MyBase.New()
        NewPrep()
        NewData(ds)
        NewPost()

    End Sub

    ''' <summary>
    ''' Gives TransactionType and Name values before the row is added, so reading ia or Name on a
    ''' fresh wrapper returns a set value. TransactionTypeID is left to the table's column settings.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsTransactionTypes)

        _row = ds.TransactionTypes.NewTransactionTypesRow
        _Baserow = _row
        _row.TransactionType = 0
        _row.Name = ""
        ds.TransactionTypes.AddTransactionTypesRow(_row)

    End Sub

    ''' <summary>
    ''' The value comes straight from the row. If this is the auto-increment column that the
    ''' TransactionTypesList constructor adjusts, rows added there start at -1.
    ''' </summary>
    Public ReadOnly Property TransactionTypeID() As Long
        Get
            Return _row.TransactionTypeID
        End Get
    End Property

    ''' <summary>
    ''' Maps directly onto the row's TransactionType column with no range check, so any Integer is
    ''' stored as given.
    ''' </summary>
    Public Property ia() As Integer
        Get
            Return _row.TransactionType
        End Get
        Set(ByVal lValue As Integer)
            _row.TransactionType = lValue
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _row.Name
        End Get
        Set(ByVal sValue As String)
            ' Stores what TruncateStringForDB returns for this row's Name column rather than
            ' sValue itself, so Name can read back differently from what was assigned.
            _row.Name = TruncateStringForDB(_row, "Name", sValue, False)
        End Set
    End Property

    ''' <summary>
    ''' Left empty, so no checks on ia or Name run before a save through this class.
    ''' </summary>
    Protected Overrides Sub Validate()

    End Sub

    ''' <summary>
    ''' Passes the rows, along with the TransactionTypes DataAdapter from GlobalSettings.Database,
    ''' to the base DBSaveHandler, which decides how they are written.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        MyBase.DBSaveHandler(GlobalSettings.Database.TableAdapters.TransactionTypes.DataAdapter, rows)

    End Sub

End Class

''' <summary>
''' Collection over one TransactionTypesDataTable. Items are not kept as objects but rebuilt from
''' rows on each read, so holding a TransactionType keeps a row, not a position in the list.
''' </summary>
Public Class TransactionTypesList
    Inherits TableCollectionBase(Of TransactionType)

    ''' <summary>
    ''' Set once in the constructor. NewTransactionType adds to _ds while Item, Find, Remove and the
    ''' enumerators read _table, so both must refer to the same dataset.
    ''' </summary>
    Protected _ds As clDatabase.dsTransactionTypes
    Protected _table As clDatabase.dsTransactionTypes.TransactionTypesDataTable

    ''' <summary>
    ''' All, the only member, takes the value 0 because no number is given.
    ''' </summary>
    Public Enum DBFindEnum
        All
    End Enum

    ''' <summary>
    ''' Goes through New(ds), so the row is in this list's table at once and is visible to Item,
    ''' Find and enumeration.
    ''' </summary>
    Public Function NewTransactionType() As TransactionType

        Return New TransactionType(_ds)

    End Function

    ''' <summary>
    ''' With ClearRecords False, the rows already held stay in place. In both cases the base cursor
    ''' returns to 0, and since no value is assigned, callers receive Nothing.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object

        With GlobalSettings.Database
            With .TableAdapters.TransactionTypes.DataAdapter
                ' Only clear the list if requested
                If ClearRecords Then Me.Clear()
                ' This is TableCollectionBase's cursor. It is separate from the _iCurrentRow each
                ' TransactionTypesEnumerator keeps for itself, which starts at -1.
                _iCurrentRow = 0
            End With

        End With

    End Function

    Public Sub DBFind(ByVal ClearRecords As Boolean, ByVal type As DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal Top As Integer, ByVal TopTransactionID As Integer, ByVal BankAccountList As BankAccountList)

        With GlobalSettings.Database
        End With

    End Sub

    ''' <summary>
    ''' Always passes ClearRecords True to the three-argument overload, so this form empties the
    ''' list on every call; it returns Nothing.
    ''' </summary>
    Public Function DBFind(ByVal type As DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As DateTime) As Object

        With GlobalSettings.Database
            DBFind(True, type, Value)
        End With

    End Function

    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal StartDate As DateTime, ByVal EndDate As DateTime) As Object

        With GlobalSettings.Database
        End With

    End Function

    ''' <summary>
    ''' Same steps as the three-argument overload: an optional clear, then the cursor reset to 0,
    ''' with Nothing returned.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object) As Object

        With GlobalSettings.Database
            With .TableAdapters.TransactionTypes.DataAdapter
                ' Only clear the list if requested
                If ClearRecords Then Me.Clear()
                _iCurrentRow = 0
            End With
        End With
    End Function

    ''' <summary>
    ''' Searches the whole table with DataTable.Select, ignoring any active list filter, and
    ''' compares the argument with TransactionTypeID. GetUpperBound(0) is -1 for no match, 0 for one
    ''' and 1 or more for duplicates: two rows with ID 5 give 1 and throw, while none gives -1 and
    ''' returns Nothing.
    ''' </summary>
    Public Function Find(ByVal TransactionID As Long) As TransactionType

        Dim rowselect() As dsTransactionTypes.TransactionTypesRow
        ' The ID is written into the filter text, so a negative local ID such as -2 becomes
        ' "TransactionTypeID = -2", which Select reads as a negative number.
        rowselect = DirectCast(_table.Select("TransactionTypeID = " & TransactionID.ToString), dsTransactionTypes.TransactionTypesRow())
        If rowselect.GetUpperBound(0) > 0 Then Throw New Exception("Multiple TransactionTypes found with the same identifiers.")
        Return If(rowselect.GetUpperBound(0) < 0, Nothing, New TransactionType(rowselect(0)))

    End Function

    ''' <summary>
    ''' Routes the base class's untyped indexed access through Item, so it follows the same filter
    ''' rule and also returns a new wrapper.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Index 0 is the first row of _table when no filter is active, or the first of FilteredRows
    ''' when one is; an index past the end throws from the underlying collection. The setter always
    ''' throws, so records are changed through the wrapper's properties instead.
    ''' </summary>
    Public Overridable Property Item(ByVal index As Integer) As TransactionType
        Get
            If Not _bFilterActive Then
                Dim row As dsTransactionTypes.TransactionTypesRow
                row = _table.Item(index)
                Return New TransactionType(row)
            Else
                Dim row As dsTransactionTypes.TransactionTypesRow
                row = FilteredRows.Item(index)
                Return New TransactionType(row)
            End If

        End Get
        Set(ByVal Value As TransactionType)

            Throw New Exception("Item Set NOT IMPLEMENTED")

        End Set
    End Property

    Overrides Sub Add(ByVal value As TransactionType)

        ' Exact type test: an instance of a class derived from TransactionType fails it and gets
        ' "Bad data type", even though it fits the parameter type.
        If value.GetType Is GetType(TransactionType) Then
            ' We can simply invoke the base class table's Add method
            _table.AddTransactionTypesRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If

    End Sub

    ''' <summary>
    ''' CType gives a TransactionType argument, so the typed Remove overload is chosen and this
    ''' method does not call itself. An object that isn't a TransactionType throws
    ''' InvalidCastException here.
    ''' </summary>
    Overrides Sub Remove(ByVal value As Object)

        Me.Remove(CType(value, TransactionType))

    End Sub

    ''' <summary>
    ''' Matches on TransactionTypeID rather than on the wrapper object, since every read builds a
    ''' new wrapper. Only the first matching row is removed, and False is returned when none match,
    ''' including on an empty table.
    ''' </summary>
    Overrides Function Remove(ByVal value As TransactionType) As Boolean

        ' Locate the specific item in our table, based on the value passed in
        If _bFilterActive Then
            ' Removal is refused whenever a filter is active, even if the row is in the filtered
            ' set.
            Throw New Exception("Remove attempted with filter active")
        End If
        For Each row As dsTransactionTypes.TransactionTypesRow In _table.Rows()
            If row.TransactionTypeID = value.TransactionTypeID Then
                ' Returning right after the removal stops the For Each before it moves on, since
                ' carrying on over Rows after changing it would throw. DataRowCollection.Remove
                ' detaches the row rather than marking it Deleted.
                _table.Rows.Remove(row)
                Return True
            End If
        Next
        Return False

    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of TransactionType)

        ' The unlocked enumerator ignores the filter and sort passed here and reads the parent
        ' live at each step, so rows added or removed during the loop change what it yields.
        Return New TransactionTypesEnumerator(Me._table, Me, MyBase._sCurrentFilter, MyBase._sCurrentSort, False)

    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of TransactionType)

        ' Snapshots the rows that match the base's current filter and sort at creation. Later adds
        ' and removes don't affect it, but field changes still show because the same row objects
        ' are held.
        Return New TransactionTypesEnumerator(Me._table, Me, MyBase._sCurrentFilter, MyBase._sCurrentSort, True)

    End Function

    Public Class TransactionTypesEnumerator
        Implements System.Collections.Generic.IEnumerator(Of TransactionType)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext brings it to 0; reading Current before that indexes
        ''' -1 and throws.
        ''' </summary>
        Private _iCurrentRow As Int32 = -1
        Private _ParentList As TransactionTypesList
        ''' <summary>
        ''' Filled only for a locked enumerator; unlocked ones leave it Nothing and never read it.
        ''' </summary>
        Private _rows As System.Collections.Generic.List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of TransactionType).Dispose

        End Sub

        Public Sub New(ByVal table As dsTransactionTypes.TransactionTypesDataTable, ByVal ParentList As TransactionTypesList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            MyBase.new()

            If IsLocked Then
                ' DataViewRowState.CurrentRows leaves out rows marked Deleted, so they never enter
                ' the snapshot.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList
        End Sub

        ''' <summary>
        ''' The non-generic Current forwards to the typed one, so both return a freshly built
        ''' wrapper on every read.
        ''' </summary>
        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As TransactionType Implements System.Collections.Generic.IEnumerator(Of TransactionType).Current
            Get
                ' Locked reads come from the snapshot. Unlocked reads repeat Item's choice between
                ' FilteredRows and _table at each access, so switching a filter on mid-loop
                ' changes which row an index means.
                If _IsLocked Then
                    Dim row As dsTransactionTypes.TransactionTypesRow
                    row = _rows.Item(_iCurrentRow)
                    Return New TransactionType(row)
                Else
                    If _ParentList.IsFilterActive Then
                        Dim row As dsTransactionTypes.TransactionTypesRow
                        row = _ParentList.FilteredRows.Item(_iCurrentRow)
                        Return New TransactionType(row)
                    Else
                        Dim row As dsTransactionTypes.TransactionTypesRow
                        row = _ParentList._table.Item(_iCurrentRow)
                        Return New TransactionType(row)
                    End If
                End If

            End Get
        End Property

        ''' <summary>
        ''' Returns True while the incremented index is a valid position: a locked snapshot of 3
        ''' rows gives True for 0, 1 and 2, then False at 3, and keeps giving False as the index
        ''' climbs. Unlocked, the bound is the parent's Count read at each step.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' Increment the current row. If we go beyond the end of the rows, then we get out of here
            _iCurrentRow += 1

            If _IsLocked Then
                ' Ensure that we don't go beyond the end
                If _iCurrentRow > _rows.Count - 1 Then Return False
                Return True
            Else
                ' Ensure that we don't go beyond the end
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
                Return True
            End If

        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset

            ' Set the current row to be erroneous. This way, requesting the current item
            ' before requesting the FIRST item will result in an error
            _iCurrentRow = -1

        End Sub

    End Class

    ''' <summary>
    ''' Builds the dataset and table this list owns for its whole life. The auto-increment change
    ''' has to happen here, before NewTransactionType or Add puts any row in.
    ''' </summary>
    Public Sub New()

        _ds = New clDatabase.dsTransactionTypes
        _table = _ds.TransactionTypes

        ' Set the appropriate auto-increment settings
        Dim col As DataColumn
        ' Only the first auto-increment column found in the dataset's first table is changed. With
        ' seed -1 and step -1, locally added rows get -1, -2, -3 and so on, which keeps them apart
        ' from IDs of zero or above.
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next col

        ' Keep a reference to the dataset and table
        _Baseds = _ds
        ' Together with _Baseds just above, gives TableCollectionBase the same dataset and table
        ' this class uses, so base-class code works on the rows that Item and Find read.
        Basetable = _table

    End Sub

End Class
