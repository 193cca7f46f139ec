' Declares a long run of enumerations and four delegate types as nested members of the partial
' UnitTest class. Each enumeration lists a Command member followed by named items, except
' SavingsTransferTypes. None declares an underlying type, so each is Integer-based with implicit
' values counted from 0 in declaration order: Command is 0 and every later member's value is its
' position. The enumerations hold no logic, so member order alone fixes every value, and
' reordering silently changes them. All are Private except four Public ones, and the private ones
' can be named only inside UnitTest, from any of its partial files.
Partial Public Class UnitTest
#Region "Enums"

    ''' <summary>
    ''' Command is 0, ID 1 and ResetFundInventory 2.
    ''' </summary>
    Private Enum SaleFundFormatEnum
        Command
        ID
        ResetFundInventory
    End Enum

    Private Enum SDCExportEnum
        Command
        CompareFile
    End Enum

    ''' <summary>
    ''' ZIP is 16. Inserting a member anywhere above it moves ZIP to 17 and shifts every later
    ''' value, which breaks any code that stores or compares these numbers under the old order.
    ''' </summary>
    Private Enum TigerAddEdit
        Command
        InmateID
        SecondaryInmateID
        FirstName
        MiddleName
        LastName
        Gender
        DOB
        Location
        Classification
        SpendingBalance
        BillBalance
        Restrictions
        ''' <summary>
        ''' The brackets only escape the identifier, and other code can refer to it as
        ''' TigerAddEdit.Address.
        ''' </summary>
        [Address]
        City
        State
        ZIP
    End Enum

    ''' <summary>
    ''' ArrestNumber is 2, ResidentID 4, CaseNumber 6, and BondCompanName ends the list at 7 under
    ''' that exact spelling.
    ''' </summary>
    Private Enum Spillman64PlusBondVerifyFormatEnum
        Command
        BondStatus
        ArrestNumber
        BondAmount
        ResidentID
        Description
        CaseNumber
        BondCompanName
    End Enum

    Private Enum ValidateBratevioRequestSchema
        Command
        SchemaLocation
    End Enum
    ''' <summary>
    ''' Matches ProductPriceCheckPricelistNameEnum except at position 1, which is PriceListID here
    ''' and PriceListName there. OrderCode 2, Property 3 and Value 4 agree in both.
    ''' </summary>
    Private Enum ProductPriceCheckEnum
        Command
        PriceListID
        OrderCode
        ''' <summary>
        ''' Property is a Visual Basic keyword, so this declaration needs the brackets.
        ''' </summary>
        [Property]
        Value
    End Enum

    Private Enum ProductPriceCheckPricelistNameEnum
        Command
        PriceListName
        OrderCode
        [Property]
        Value
    End Enum

    ''' <summary>
    ''' Position 3 holds PropertyName here, where the two price-check enumerations use [Property],
    ''' so the same value carries a different member name.
    ''' </summary>
    Private Enum StageProductPriceChangeEnum
        Command
        PricelistName
        OrderCode
        PropertyName
        Value
    End Enum
    Private Enum ProductOutOfStockFormatEnum
        Command
        OrderCode
        IsQtyTracked
        OutOfStockQty
    End Enum

    Private Enum PriceListAssignFormatEnum
        Command
        ID
        PriceListName
    End Enum

    Private Enum PreBookingFundFormatEnum
        Command
        ID
    End Enum

    ''' <summary>
    ''' Agrees with PreorderVerifyFormatEnum on positions 0 to 4 (Command, ID, IDPaidTo, OrderCode,
    ''' Qty). Position 5 is CheckRestrictions here but IsPosted there, so converting a value between
    ''' the two types changes its meaning from 5 onward.
    ''' </summary>
    Private Enum PreorderFormatEnum
        Command
        ID
        IDPaidTo
        OrderCode
        Qty
        CheckRestrictions
    End Enum

    ''' <summary>
    ''' Adds IsPosted 5, DateCreated 6 and DateUpdated 7 after the shared first five positions.
    ''' </summary>
    Private Enum PreorderVerifyFormatEnum
        Command
        ID
        IDPaidTo
        OrderCode
        Qty
        IsPosted
        DateCreated
        DateUpdated
    End Enum

    Private Enum PriceListFormatEnum
        Command
        Name
        MarkupMethod
    End Enum

    ''' <summary>
    ''' Thirty members, from Command 0 to Volume 29. WebTaxRate is 16 here but 14 in
    ''' ProductFormatEnum, so a shared member name does not mean a shared value.
    ''' </summary>
    Private Enum PriceListItemFormatEnum
        Command
        PriceListName
        ProductOrderCode
        ResidentPrice
        SitePrice
        TaxRate
        IsIndigent
        ExemptAmount
        ''' <summary>
        ''' TaxRate2 has the value 8, because the digit belongs to the name and not to the value.
        ''' </summary>
        TaxRate2
        TaxRate3
        TaxRate4
        IsActiveResident
        IsActiveWeb
        WebPrice
        IsActiveVend
        VendPrice
        WebTaxRate
        WebTaxRate2
        WebTaxRate3
        WebTaxRate4
        TaxExemptAmount
        OutOfStock
        MarkupPercent
        WebMarkupPercent
        VendMarkupPercent
        CommissionableAmount
        IsAutoPrice
        Picklist
        Mass
        Volume
    End Enum

    Private Enum PricelistImportEnum
        Command
        PricelistID
        FileName
    End Enum

    Private Enum PrimaryResidentRestrictionAssignFormat
        Command
        Name
    End Enum

    Private Enum PrivilegeFormatEnum
        Command
        ID
        Level
    End Enum

    Private Enum ProcessAutoTransWaiver
        Command
        WaiverReference
    End Enum

    ''' <summary>
    ''' Its only member is Command, which is 0, so a variable of this type left at its default
    ''' already holds Command.
    ''' </summary>
    Private Enum ProcessFinancialInterfaces
        Command
    End Enum

    Private Enum ProcessKioskTransactions
        Command
    End Enum

    ''' <summary>
    ''' Runs from Command 0 to Volume 32. Identifiers are not case-sensitive, so writing
    ''' OnsiteAltExportCode still reaches member 13.
    ''' </summary>
    Private Enum ProductFormatEnum
        Command
        OrderCode
        Description
        SalePrice
        VendorPrice
        TaxRate
        GroupID
        IsActive
        IsOnsite
        TaxRate2
        TaxRate3
        TaxRate4
        OnsiteAltExportCodeEnabled
        OnSiteAltExportCode
        WebTaxRate
        WebTaxRate2
        WebTaxRate3
        WebTaxRate4
        WebPrice
        VendPrice
        IsActiveWeb
        IsActiveVend
        MarkupPercent
        WebMarkupPercent
        VendMarkupPercent
        ExemptAmount
        TaxExemptAmount
        CommissionableAmount
        IsAutoPrice
        IsIndigent
        Picklist
        Mass
        Volume
    End Enum

    Private Enum ProductImportEnum
        Command
        FileName
        ArchiveFolderPath
        FailureFolderPath
    End Enum

    ''' <summary>
    ''' Has no VendorPrice member, so TaxRate is 4 here against 5 in ProductFormatEnum, and
    ''' WebTaxRate4 ends the list at 14.
    ''' </summary>
    Private Enum ProductKitFormatEnum
        Command
        OrderCode
        Description
        SalePrice
        TaxRate
        GroupID
        IsActive
        IsOnsite
        TaxRate2
        TaxRate3
        TaxRate4
        WebTaxRate
        WebTaxRate2
        WebTaxRate3
        WebTaxRate4
    End Enum

    ''' <summary>
    ''' Matches ProductKitPartVerifyFormatEnum member for member, but the two are separate types, so
    ''' editing one does not change the other.
    ''' </summary>
    Private Enum ProductKitPartFormatEnum
        Command
        PartOrderCode
        KitOrderCode
        Qty
    End Enum

    Private Enum ProductKitPartVerifyFormatEnum
        Command
        PartOrderCode
        KitOrderCode
        Qty
    End Enum

    ''' <summary>
    ''' Follows ProductVerifyFormatEnum only up to SalePrice 3. From TaxRatePercent on (4 here, 5
    ''' there) the positions differ, and IsOnsite is 11 here against 14 there.
    ''' </summary>
    Private Enum ProductKitVerifyFormatEnum
        Command
        OrderCode
        ShortDescription
        SalePrice
        TaxRatePercent
        IsActive
        QtyOnHand
        MaxKitsPossible
        QtyOutOfStock
        QtyAvailable
        QtyBackordered
        IsOnsite
    End Enum

    Private Enum ProductSetIndigentFormatEnum
        Command
        OrderCode
        IsIndigent
        PriceList
    End Enum

    Private Enum ProductVerifyFormatEnum
        Command
        OrderCode
        ShortDescription
        SalePrice
        VendorPrice
        TaxRatePercent
        IsActive
        QtyOnHand
        QtyOnOrder
        QtyOutOfStock
        QtyAvailable
        QtyReorder
        QtyBackordered
        AverageCost
        IsOnsite
    End Enum

    Private Enum PromoteJob
        Command
        JobReference
        DateEffective
        NewJobReference
    End Enum

    Private Enum PropertyGroupSettingFormat
        Command
        SettingName
        PropertyGroupname
    End Enum

    Private Enum PushDebitTimePurchase
        Command
        Amount
    End Enum

    ''' <summary>
    ''' BillToFundID 3 and AddType 4 sit between Amount 2 and the trailing Reference, DateWritten
    ''' and DatePosted at 5 to 7.
    ''' </summary>
    Private Enum ReceiveAndBillFormatEnum
        Command
        ResidentID
        Amount
        BillToFundID
        AddType
        Reference
        DateWritten
        DatePosted
    End Enum

    Private Enum ReceiveSettlement
        Command
        SettlementReference
        Reference
    End Enum

    ''' <summary>
    ''' ReconcileVerifyFormatEnum repeats these nine members at the same values 0 to 8, so any value
    ''' below 9 names the same member in both types.
    ''' </summary>
    Private Enum ReconcileFormatEnum
        Command
        StatementDate
        StartBalanceStatement
        EndBalanceStatement
        AmountAdditions
        AdditionComment
        AmountDeductions
        DeductionComment
        ReconcileComment
    End Enum

    Private Enum ReconcilePrintEnum
        Command
        StatementDate
    End Enum

    Private Enum ReconcileVerifyFormatEnum
        Command
        StatementDate
        StartBalanceStatement
        EndBalanceStatement
        AmountAdditions
        AdditionComment
        AmountDeductions
        DeductionComment
        ReconcileComment
        ''' <summary>
        ''' First value past ReconcileFormatEnum's layout, at 9. The list continues to
        ''' EndAdjustedBalance at 17.
        ''' </summary>
        ClearedCheckAmount
        OutstandingCheckAmount
        ClearedDepositAmount
        OutstandingDepositAmount
        VoidedCheckAmount
        VoidedDepositAmount
        EndBalance
        EndBalanceRegister
        EndAdjustedBalance
    End Enum

    ''' <summary>
    ''' Same five members in the same order as SettingFormatEnum. RelativePathSettingFormatEnum
    ''' differs only at position 2, where it has RelativePath instead of Value.
    ''' </summary>
    Private Enum RegistryFormatEnum
        Command
        Name
        Value
        IsSiteWide
        IsAllUsers
    End Enum

    Private Enum RegistryHistoryCheckFormatEnum
        Command
        Name
        ExpectedCount
    End Enum

    Private Enum ReissueFormatEnum
        Command
        OrigReference
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum

    Private Enum RelativePathSettingFormatEnum
        Command
        Name
        RelativePath
        IsSiteWide
        IsAllUsers
    End Enum

    ''' <summary>
    ''' Shares DateWritten 1 and DatePosted 2 with ReleaseHeldFundsFormat. After that this type has
    ''' only EntityID 3, while the other has HoldReference 3 and Reference 4.
    ''' </summary>
    Private Enum ReleaseAllHeldFundsFormat
        Command
        DateWritten
        DatePosted
        EntityID
    End Enum

    ''' <summary>
    ''' Nineteen members, from ID 1 to DebitReleaseReference 18. Reference falls at 11 in the middle
    ''' of the list, not last as in SavingsFormatEnum or ReissueFormatEnum.
    ''' </summary>
    Private Enum ReleaseFormatEnum
        Command
        ID
        ''' <summary>
        ''' Type is a reserved word in Visual Basic, so the brackets are needed to use it as a
        ''' member name.
        ''' </summary>
        [Type]
        Comment
        PaidTo
        CheckNumber
        PendingCreditLoan
        MergeEntityID
        DateWritten
        DatePosted
        SplitCashAmount
        Reference
        CashGUID
        CheckGUID
        SavingsCheckNumber
        CreditCardNumber
        RefundScheduledPayments
        NoDebtCollection
        DebitReleaseReference
    End Enum

    Private Enum ReleaseGroupFormatEnum
        Command
        [Type]
        Comment
        CheckNumber
        CheckPayTo
        DateWritten
        DatePosted
        CheckGUIDReference
        GUIDReference
        SavingsCheckNumber
    End Enum

    Private Enum ReleaseGroupResidentFormatEnum
        Command
        ID
    End Enum

    Private Enum ReleaseGroupStartFormatEnum
        Command
    End Enum

    Private Enum ReleaseHeldFundsFormat
        Command
        DateWritten
        DatePosted
        HoldReference
        Reference
    End Enum

    ''' <summary>
    ''' Being Public, it can be named outside the class as UnitTest.ReleasePropertyFormat.
    ''' SetPerdiemType, SetPropertyFormat and UnassignPropertyFormat are reachable the same way.
    ''' </summary>
    Public Enum ReleasePropertyFormat
        Command
        Name
    End Enum

    Private Enum RemitTagAddFormatEnum
        Command
        Tag
    End Enum

    Private Enum RemitTagsFormatEnum
        Command
        Fund
        IsSingleCheck
        StartDate
        EndDate
        SingleCheckPayTo
    End Enum

    Private Enum RemitTagsStartFormatEnum
        Command
    End Enum

    Private Enum RemoteTransVerifyFormatEnum
        Command
        OrigReference
    End Enum

    Private Enum RemoveDeductionRuleFormatEnum
        Command
        DeductionReference
    End Enum

    Private Enum RemoveEntityFromSELROLORBratevioResponse
        Command
        ResidentID
    End Enum

    Private Enum RemoveTransactionFromStashFormatEnum
        Command
        HoldReference
    End Enum

    Private Enum RemoveVendProductEnum
        Command
        LocationGUID
        ProductCode
        VendRow
        VendCol
    End Enum

    Private Enum ReopenFormat
        Command
        ID
        ChargeAdmitKit
        ChargeSecondAdmitKit
        BookingID
    End Enum

    Private Enum ReorderDeductionRulesFormatEnum
        Command
        RuleReferences
    End Enum

    Private Enum ReplicateNetworkProblemFormatEnum
        Command
    End Enum

    ''' <summary>
    ''' Same layout as ResetSecondBondFeeFormat: BondReference 1 and NewAmount 2.
    ''' </summary>
    Private Enum ResetBondFeeFormat
        Command
        BondReference
        NewAmount
    End Enum

    Private Enum ResetFundIDsFormat
        Command
        ID
    End Enum

    ''' <summary>
    ''' OnlyReset0 has the value 3 and SetInactiveTo0 the value 4, because the trailing 0 is part of
    ''' each name and not a value.
    ''' </summary>
    Private Enum ResetPINsEnum
        Command
        [Type]
        OnlyResetBelowMinimum
        OnlyReset0
        SetInactiveTo0
        ForceRandom
        RandomIfNoLastPIN
        LastPINRespectsLength
    End Enum

    Private Enum ResetSecondBondFeeFormat
        Command
        BondReference
        NewAmount
    End Enum

    Private Enum ResidentEventVerifyFormatEnum
        Command
        ResidentID
        Action
        DatePosted
    End Enum

    Private Enum ResidentIsOpenEnum
        Command
        ResidentID
        ExpectOpen
    End Enum

    Private Enum ResidentItemSaleFormat
        Command
        ResidentID
        Amount
        DateWritten
        DatePosted
        SaleEntity
        [Type]
        Reference
    End Enum

    ''' <summary>
    ''' RestrictionAssignVerify keeps positions 0 to 4 of this layout and leaves out IsAutoRemove 5
    ''' and Comment 6.
    ''' </summary>
    Private Enum RestrictionAssignFormatEnum
        Command
        ID
        RestrictionName
        DateAssigned
        DateRemove
        IsAutoRemove
        Comment
    End Enum

    Private Enum RestrictionAssignVerify
        Command
        ID
        RestrictionName
        DateAssigned
        DateRemove
    End Enum

    Private Enum RestrictionBankOverrideFormatEnum
        Command
        RestrictionName
        BankAccountID
        SavingsAccountID
    End Enum

    ''' <summary>
    ''' ManualAssignDays is 6, and the list ends at FacilityCode 14.
    ''' </summary>
    Private Enum RestrictionFormatEnum
        Command
        Name
        IsActive
        IsAutoAssign
        IsManualAssign
        IsPretax
        ManualAssignDays
        IsAutoRemove
        Comment
        PeriodType
        PostOnlyItemsWithin
        IsRemoveOnReleaseChecked
        NoMoneyReceipts
        IsVendingOnly
        FacilityCode
    End Enum

    Private Enum RestrictionFundFormat
        Command
        RestrictionName
        FundReference
        CollectPercentInitial
        CollectPercentOverTime
        PayrollCollectPercent
    End Enum

    ''' <summary>
    ''' The single-purchase members QtySingle 5 and AmountSingle 6 come before the period members
    ''' QtyPeriod 7, AmountPeriod 8 and Period 9. PropertyGroupID ends the list at 11.
    ''' </summary>
    Private Enum RestrictionLimitFormatEnum
        Command
        RestrictionName
        LimitType
        ItemCode
        GroupCode
        QtySingle
        AmountSingle
        QtyPeriod
        AmountPeriod
        Period
        QtyMaxActive
        PropertyGroupID
    End Enum

    Private Enum RestrictionMatchFormatEnum
        Command
        ID
        RestrictionName
        CheckIndigent
        DoBalanceCheck
    End Enum

    Private Enum RestrictionOverrideFormatEnum
        Command
        Action
        OverrideRestrictionName
        OverriddenRestrictionName
    End Enum

    ''' <summary>
    ''' Thirty members: Location1 through Location4 take the values 3 through 6, and
    ''' IndigentEmailPeriod ends the list at 29.
    ''' </summary>
    Private Enum RestrictionRuleFormatEnum
        Command
        RestrictionName
        IsInclusive
        ''' <summary>
        ''' Location1 has the value 3, because the digit belongs to the name.
        ''' </summary>
        Location1
        Location2
        Location3
        Location4
        Gender
        AgeMin
        AgeMax
        BalanceMin
        BalanceMax
        BalancePeriodDays
        PrivilegeLevelMin
        PrivilegeLevelMax
        IndigentStatus
        DebtMin
        DebtMax
        BillingFundID
        BillingPeriod
        MinBillAmount
        MaxBillAmount
        MinCollectAmount
        MaxCollectAmount
        ResidentIsActive
        BalancePeriodDisqualifier
        NotOrdered
        NotOrderedPeriod
        ExcludeUndecided
        IndigentEmailPeriod
    End Enum

    Private Enum RestrictionSettingFormat
        Command
        SettingName
        RestrictionName
    End Enum

    Private Enum RestrictionValidateForAutopostingTodayEnum
        Command
        RestrictionName
        ExpectedValue
    End Enum

    Private Enum SDCImportEnum
        Command
        SDCFile
        CompareFile
    End Enum

    Private Enum SELROLORCommandsFormatEnum
        Command
        SELROLORFunction
        SELROLORValue
        SELROLORBalanceType
    End Enum

    Private Enum SMARTKioskOrderImportFormatEnum
        Command
        FilePath
    End Enum

    Private Enum SSNStringEnum
        Command
        ID
        SSN
    End Enum

    ''' <summary>
    ''' SavingsFormatEnum and SavingsReleaseFormatEnum are identical, with ID 1 through Reference 6,
    ''' but they remain separate types.
    ''' </summary>
    Private Enum SavingsFormatEnum
        Command
        ID
        Amount
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum

    Private Enum SavingsReleaseFormatEnum
        Command
        ID
        Amount
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum

    ''' <summary>
    ''' TransferType is 5, followed by DateWritten 6, DatePosted 7 and Reference 8.
    ''' </summary>
    Private Enum SavingsTransferFormat
        Command
        ID
        BankAccountNumber
        SavingsType
        Amount
        TransferType
        DateWritten
        DatePosted
        Reference
    End Enum

    ''' <summary>
    ''' Has no Command member, so ToSavings is 0 and FromSavings 1, and a variable of this type left
    ''' at its default reads as ToSavings.
    ''' </summary>
    Private Enum SavingsTransferTypes
        ToSavings
        FromSavings
    End Enum

    Private Enum SecurityFormat
        Command
        Username
        Flag
        Value
    End Enum

    Private Enum SelectForfeitureEnum
        Command
        TransactionID
    End Enum

    Private Enum SetACHImportPathFormatEnum
        Command
        Path
    End Enum

    Private Enum SetAlternatePostingTime
        Command
        Name
        UseAlternatePostingTime
        TimeOfAlternatePostingTime
    End Enum

    Private Enum SetBookinDateFormatEnum
        Command
        ID
        BookinDate
    End Enum

    Private Enum SetCurrentBankAccountFormat
        Command
        AccountNumber
    End Enum

    Private Enum SetCurrentInventoryFormat
        Command
        InventoryID
    End Enum

    Private Enum SetCurrentUserSecurityFormatEnum
        Command
        Permission
        Value
    End Enum

    Private Enum SetDebitServiceResponse
        Command
        FileName
    End Enum

    Private Enum SetDebtCollectionFundFormat
        Command
        Reference
    End Enum

    Private Enum SetFundAllowedIDFormat
        Command
        FundReference
        UserName
    End Enum

    Private Enum SetFundCollectMedSavings
        Command
        Fund
        Value
    End Enum

    Private Enum SetFundCustomer
        Command
        FundID
        CustomerID
    End Enum

    Private Enum SetFundDebtWriteoffDaysFormat
        Command
        ID
        WriteOffDays
    End Enum

    Private Enum SetFundDiscretionaryAmount
        Command
        ID
        Amount
    End Enum

    Private Enum SetFundFormat
        Command
        ReferenceID
        SettingName
    End Enum

    Private Enum SetFundInventory
        Command
        FundID
        InventoryID
    End Enum

    Private Enum SetFundTaxEntityFormat
        Command
        ID
        TaxFundID
        TaxFund2ID
        TaxFund3ID
        TaxFund4ID
    End Enum

    Private Enum SetGetBatchStatusResponse
        Command
        Response
        BatchStatus
    End Enum

    Private Enum SetGetHoldBalancesResponse
        Command
        Response
    End Enum

    Private Enum SetGroupForFund
        Command
        FundID
        FundGroupName
    End Enum

    Private Enum SetIsBankClearedEnum
        Command
        TransactionGUID
        IsBankCleared
        ClearedDate
    End Enum

    Private Enum SetIsServiceUserFormatEnum
        Command
        Value
    End Enum

    Private Enum SetOnsiteCommissaryFundEnum
        Command
        Fund
    End Enum

    Private Enum SetOnsiteCommissaryFundOverrideEnum
        Command
        Fund
        OrderCode
        InventoryID
    End Enum

    Private Enum SetOnsiteInvExportRestrictionByNameEnum
        Command
        RestrictionName
    End Enum

    Private Enum SetPINEnum
        Command
        ResidentID
        PIN
    End Enum

    Public Enum SetPerdiemType
        Command
        ID
        [Type]
    End Enum

    Private Enum SetPrimaryBankAccount
        Command
        ID
        BankAccountNumber
    End Enum

    Private Enum SetPrimaryContactFormat
        Command
        ContactGuidRef
    End Enum

    Public Enum SetPropertyFormat
        Command
        Group
        ProductOrderCode
        InventoryName
        AllowDuplicates
    End Enum

    Private Enum SetReleaseGroupFundFormatEnum
        Command
        ID
    End Enum

    ''' <summary>
    ''' Sunday is 2 and Saturday 8, so these members do not line up with System.DayOfWeek, where
    ''' Sunday is 0. For example, DayOfWeek.Saturday is 6, and adding 2 gives 8. SetRestrictionDays
    ''' has the identical layout.
    ''' </summary>
    Private Enum SetRestrictionAutoPostDays
        Command
        Name
        Sunday
        Monday
        Tuesday
        Wednesday
        Thursday
        Friday
        Saturday
    End Enum

    Private Enum SetRestrictionCustomerFormat
        Command
        RestrictionName
        CustomerReference
    End Enum

    Private Enum SetRestrictionDays
        Command
        Name
        Sunday
        Monday
        Tuesday
        Wednesday
        Thursday
        Friday
        Saturday
    End Enum

    Private Enum SetSELROLORResidentBalanceEnum
        Command
        ResidentID
        Balance
        BalanceType
    End Enum

    Private Enum SetSavingsFormat
        Command
        ID
        Enabled
    End Enum

    Private Enum SetSettleHoldsResponse
        Command
        Response
    End Enum

    Private Enum SetTriggerHoldsResponse
        Command
        Response
        BatchStatus
    End Enum

    Private Enum SettingFormatEnum
        Command
        Name
        Value
        IsSiteWide
        IsAllUsers
    End Enum

    Private Enum SettingFormatVerifyEnum
        Command
        Name
        Value
    End Enum

    Private Enum SettingPriorityFormat
        Command
        Name
        Priority
    End Enum

    Private Enum Spillman64PlusBondingFileImportFormatEnum
        Command
        FileWithPath
    End Enum

    Private Enum SpillmanImportFormat
        Command
        FileName
    End Enum

    Private Enum SweepFundEnum
        Command
        FundID
    End Enum

    Private Enum SystemDateFormatEnum
        Command
        SystemDate
    End Enum

    Private Enum TFPreorderImportFormatEnum
        Command
        FilePath
    End Enum

    Private Enum TagTransactionFormatEnum
        Command
        TransID
        Tag
    End Enum

    Private Enum TelmateOrderAddFormatEnum
        Command
        ResidentID
        TelmateOrderID
        OrderCode
        Quantity
    End Enum

    Private Enum TelmateOrderImportFormatEnum
        Command
    End Enum

    Private Enum TerminateAllJobAssignmentsFormat
        Command
        ResidentID
    End Enum

    Private Enum TerminateJobAssignmentFormat
        Command
        Reference
    End Enum

    Private Enum TigerRemove
        Command
        InmateID
    End Enum

    Private Enum ToggleSavingsFormat
        Command
        ID
        Value
    End Enum

    Private Enum TransactionDepthFormat
        Command
        Depth
    End Enum

    ''' <summary>
    ''' Both bond-fee pairs are listed, BondFeeAmount 5 with BondFeePaid 6 and SecondBondFeeAmount 8
    ''' with SecondBondFeePaid 9, and SubType closes the list at 12.
    ''' </summary>
    Private Enum TransactionDetailVerifyFormatEnum
        Command
        TransactionReference
        TaxAmount
        TaxClrAmount
        TaxCreditAmount
        BondFeeAmount
        BondFeePaid
        BookingID
        SecondBondFeeAmount
        SecondBondFeePaid
        BankingFee
        GrossAmount
        SubType
    End Enum

    Private Enum TransactionFixTransferFormatEnum
        Command
        ResidentID
        PutInmateIntoDebt
        TransactionGUID
        FindByComment
    End Enum

    ''' <summary>
    ''' TransactionGroupVerifyFormatEnum repeats these six members at 0 to 5 and adds TransAmount 6.
    ''' Both Unstash enumerations stop at CashDrawerID 4.
    ''' </summary>
    Private Enum TransactionGroupCreateFormatEnum
        Command
        DateCreated
        UserID
        [Type]
        CashDrawerID
        IsActive
    End Enum

    Private Enum TransactionGroupUnstashFormatEnum
        Command
        DateCreated
        UserID
        [Type]
        CashDrawerID
    End Enum

    Private Enum TransactionGroupUnstashVerifyFormatEnum
        Command
        DateCreated
        UserID
        [Type]
        CashDrawerID
    End Enum

    Private Enum TransactionGroupVerifyFormatEnum
        Command
        DateCreated
        UserID
        [Type]
        CashDrawerID
        IsActive
        TransAmount
    End Enum

    ''' <summary>
    ''' Runs from OrigReference 1 to DateVoided 12. IsCleared, IsPosted and IsVoided sit at 6 to 8,
    ''' between ReissueNumber 5 and the four dates.
    ''' </summary>
    Private Enum TransactionVerifyFormatEnum
        Command
        OrigReference
        Comment
        WriteAmount
        ClrAmount
        ReissueNumber
        IsCleared
        IsPosted
        IsVoided
        DateWritten
        DatePosted
        DateCleared
        DateVoided
    End Enum

    Private Enum TrialBalancePrintEnum
        Command
        StatementDate
    End Enum

    Public Enum UnassignPropertyFormat
        Command
        Name
    End Enum

    Private Enum UpdateMultiplePricelistsEnum
        Command
        CommaSeparatedPriclistNames
    End Enum

    ''' <summary>
    ''' LookUpResidentID 1 and ResidentID 2 are separate members, and IsIndigent ends the list at
    ''' 10.
    ''' </summary>
    Private Enum UpdateResidentInSELROLORBratevioResponseEnum
        Command
        LookUpResidentID
        ResidentID
        FirstName
        MiddleName
        LastName
        RegularBalanceType
        RegularBalanceAmount
        SavingsBalanceType
        SavingsBalanceAmount
        IsIndigent
    End Enum

    Private Enum UpdateVendLocationEnum
        Command
        GUIDRef
        LocationName
        IsActive
    End Enum

    ''' <summary>
    ''' Runs from Username 1 to HandheldIsAdmin 9. The handheld members take the values 7 to 9.
    ''' </summary>
    Private Enum UserFormat
        Command
        Username
        FirstName
        LastName
        Password
        IsActive
        IsGroupTemplate
        HandheldUserName
        HandheldPassword
        HandheldIsAdmin
    End Enum

    Private Enum UserGroupAssignmetFormat
        Command
        UserName
        GroupName
    End Enum

    Private Enum ValidateGenericPosPayFormat
        Command
        FilePath
        ExpectFailure
    End Enum

    ''' <summary>
    ''' Repeats VendRequestEnum's four members at 0 to 3 and adds VendSuccess 4.
    ''' </summary>
    Private Enum VendCompleteEnum
        Command
        MachineGUID
        ResidentID
        ProductCode
        VendSuccess
    End Enum

    Private Enum VendRequestEnum
        Command
        MachineGUID
        ResidentID
        ProductCode
    End Enum

    Private Enum VendorProductFormatEnum
        Command
        ID
        OrderCode
        PuchaseUnit
        PuchaseName
        SKU
        SalePiecesPerUnit
        VendorPrice
        IsOutofStock
    End Enum

    Private Enum VerifyAutoTransFormatEnum
        Command
        Comment
        EndDate
    End Enum

    Private Enum VerifyDebitTimeResidentFormatEnum
        Command
        ResidentID
        FieldName
        Value
    End Enum

    ''' <summary>
    ''' Seventeen members, with DefaultComment at 15 and PriorityIndex last at 16.
    ''' </summary>
    Private Enum VerifyDeductionRuleFormatEnum
        Command
        DeductionReference
        Name
        IsActive
        IsRequired
        IsOverrideable
        IsDeleted
        CalculateType
        OverageType
        FundReference
        RuleType
        RuleAmount
        RuleMinimum
        IntervalLength
        IntervalType
        DefaultComment
        PriorityIndex
    End Enum

    Private Enum VerifyFileEnum
        Command
        Directory
        FilePattern
        FileContents
    End Enum

    Private Enum VerifyHeldFundsFormat
        Command
        Amount
        ReleaseDate
        HoldReference
    End Enum

    Private Enum VerifyJobPayrollDetailFormat
        Command
        ResidentID
        JobName
        PayLevel
        DateAssigned
        DaysWorked
    End Enum

    Private Enum VerifyLatticeIDFormat
        Command
        ID
        APIN
        DOCID
        DOB
    End Enum

    Private Enum VerifyPINEnum
        Command
        ResidentID
        PIN
        Length
    End Enum

    ''' <summary>
    ''' Identifiers are not case-sensitive, so writing PostingGuid reaches this same member, value
    ''' 1.
    ''' </summary>
    Private Enum VerifyPosting
        Command
        PostingGUid
        Status
        StartDate
        CompleteDate
        FacilityID
    End Enum

    Private Enum VerifyPreBookingFormatEnum
        Command
        ID
        Amount
        Status
    End Enum

    Private Enum VerifyPrimaryBankAccountFormatEnum
        Command
        ResidentID
        BankAccountNumber
    End Enum

#End Region

#Region "Events"

    ''' <summary>
    ''' Only the signature is declared here: a handler must be a Sub that takes one Reconcile
    ''' argument.
    ''' </summary>
    Public Delegate Sub PrintReconcileEventHandler(ByVal Reconcile As Reconcile)

    ''' <summary>
    ''' A handler must be a Sub that takes a single Date, passed as EndDate.
    ''' </summary>
    Public Delegate Sub PrintTrialBalanceEventHandler(ByVal EndDate As Date)

    ''' <summary>
    ''' Value is a 64-bit Long. A handler that converts it with CInt gets an OverflowException for
    ''' any value above 2147483647.
    ''' </summary>
    Public Delegate Sub ProgressUpdateEventHandler(ByVal Value As Long)

    ''' <summary>
    ''' Takes no arguments, so a handler learns only that the notice was raised, not which
    ''' transaction is still active.
    ''' </summary>
    Public Delegate Sub TransactionStillActiveEventHandler()

#End Region

End Class
