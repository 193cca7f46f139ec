' Declares, as nested members of the partial UnitTest class, a long run of enumerations that each
' give names to the field positions of one command layout, plus two delegate signatures. Every
' enumeration starts with a member for the command itself at value 0. Visual Basic gives each
' later member the previous value plus one, so a member's value is its zero-based position in
' declaration order. Most enumerations are Private, so only code inside UnitTest can use them;
' three are Public and can be reached from outside as UnitTest.Name. Because positions come from
' order alone, inserting, removing or reordering a member moves the value of every member below
' it.
Imports System.Xml.Serialization
Imports clCashDrawer
Imports clDatabase
Imports clEnum
Imports System.ServiceModel
Imports System.Net.Mail

Partial Public Class UnitTest
    Implements IDisposable

    ''' <summary>
    ''' Positions run from Command 0 to TaxInPrice 7, so a layout that uses every member spans eight
    ''' fields. The explicit "= 0" gives the same value the language would assign anyway.
    ''' </summary>
    Private Enum ComboBillItemFormatEnum
        Command = 0
        PayToEntity
        NonTaxableAmount
        TaxableAmount
        TaxPercent
        Comment
        Type
        TaxInPrice
    End Enum

    ''' <summary>
    ''' ID sits at 1, the only field after Command.
    ''' </summary>
    Private Enum ComboBillStartFormatEnum
        Command = 0
        ID
    End Enum

    Private Enum CompareFilesFormat
        Command
        File1
        File2
    End Enum

    Private Enum ConfirmNoDuplicateInterfaceTransactionsFormatEnum
        Command
        GUIDReference
    End Enum

    ''' <summary>
    ''' OriginalBillRef is 1, WriteAmount 2 and ClearAmount 3.
    ''' </summary>
    Private Enum ConfirmTransferredDebtAmount
        Command
        OriginalBillRef
        WriteAmount
        ClearAmount
    End Enum

    Private Enum ContactFieldVerify
        Command
        ID
        Type
        FieldName
        Value
    End Enum

    ''' <summary>
    ''' SourceName is 1, DestinationName 2, CreatedDate 3 and ModifiedDate 4.
    ''' </summary>
    Private Enum CopyFile
        Command
        SourceName
        DestinationName
        CreatedDate
        ModifiedDate
    End Enum

    Private Enum CorrecTekBillImportFormat
        Command
        Filename
    End Enum

    Private Enum CountCashDrawerBillsEnum
        Command
        CashDrawerName
        ExpectedCount
    End Enum

    ''' <summary>
    ''' Eighteen positions: ResidentID 1, FundID 2, Amount 3, Condition1 to Condition3 at 7 to 9,
    ''' DatePosted 13, and SecondFeeAmount last at 17. A new member added after SecondFeeAmount
    ''' would take 18 without moving any existing value.
    ''' </summary>
    Private Enum CreateBondFormat
        Command = 0
        ResidentID
        FundID
        Amount
        Type
        Comment
        CaseNumber
        Condition1
        Condition2
        Condition3
        CustomCondition
        CourtDate
        DateWritten
        DatePosted
        FeeAmount
        Reference
        UsePercentDeposit
        SecondFeeAmount
    End Enum

    Private Enum CreateCollectPosting
        Command = 0
        Guid
        CreationDate
        Facility
        PostOnlyWithin
    End Enum

    ''' <summary>
    ''' Member for member the same as EditDeductionRuleFormatEnum, so DeductionReference is 1,
    ''' RuleType 8 and DefaultComment 13 in both. A change made to only one of them gives the same
    ''' name different positions in the two layouts.
    ''' </summary>
    Private Enum CreateDeductionRuleFormatEnum
        Command
        DeductionReference
        Name
        IsRequired
        IsOverrideable
        CalculateType
        OverageType
        FundReference
        RuleType
        RuleAmount
        RuleMinimum
        IntervalLength
        IntervalType
        DefaultComment
    End Enum

    Private Enum CreateIndigentEmailChoiceFormatEnum
        Command
        ResidentID
        ChoiceDate
        Choice
        EffectiveDate
    End Enum

    Private Enum CreateInventoryLocationFormat
        Command = 0
        InventoryID
        CustomerSiteID
        GUIDRef
    End Enum

    ''' <summary>
    ''' Shares positions 1 to 4 with JobAssignmentFormat (ResidentID, JobName, PayLevel,
    ''' DateAssigned). DaysWorked takes 5 here, where JobAssignmentFormat has DateTerminated.
    ''' </summary>
    Private Enum CreateJobPayrollDetailFormat
        Command = 0
        ResidentID
        JobName
        PayLevel
        DateAssigned
        DaysWorked
    End Enum

    Private Enum CreateOrEditFundGroupEnum
        Command = 0
        FundGroupName
        IsActive
        PreventSweep
    End Enum

    ''' <summary>
    ''' The rate fields run DailyRate 6, MonthlyRate 7, HourlyRate 8, OvertimeRate 9, then RateType
    ''' 10 and BonusHourlyRate last at 11.
    ''' </summary>
    Private Enum CreatePayGradeFormat
        Command = 0
        JobName
        Level
        Name
        IsAutoPromote
        PromotionDays
        DailyRate
        MonthlyRate
        HourlyRate
        OvertimeRate
        RateType
        BonusHourlyRate
    End Enum

    Private Enum CreatePreBookingFormatEnum
        Command = 0
        FirstName
        MiddleName
        LastName
        Suffix
        DateOfBirth
        ID
        Amount
        TransactionRef
    End Enum

    ''' <summary>
    ''' Public, so code outside UnitTest can name it as UnitTest.CreatePropertyFormat. Name is 1,
    ''' Group 2 and EntityIDString 3.
    ''' </summary>
    Public Enum CreatePropertyFormat
        Command
        Name
        Group
        EntityIDString
    End Enum

    Private Enum CreateResidentJob
        Command
        Name
        DefaultDays
        RentPercent
    End Enum

    Private Enum CreateSelfPerDiemFormat
        Command
        ID
    End Enum

    Private Enum CreateSettlement
        Command
        ToBankAccountID
        FromBankAccountID
    End Enum

    Private Enum CreateTagFormatEnum
        Command
        TagName
        IsActive
        CheckPaidTo
        CheckMemo
    End Enum

    Private Enum CreateVendLocationEnum
        Command = 0
        GUIDRef
        LocationName
        IsOnsite
    End Enum

    ''' <summary>
    ''' InventoryID is 6 and IsOnsite 7 here. EditVendMachineEnum puts IsActive at 6 and InventoryID
    ''' at 7, while positions 1 to 5 agree between the two.
    ''' </summary>
    Private Enum CreateVendMachineEnum
        Command = 0
        GUIDRef
        MachineName
        CustomerID
        LocationGUID
        PriceListName
        InventoryID
        IsOnsite
    End Enum

    ''' <summary>
    ''' No ID column here: OrigReference is 1, Amount 2 and TaxAmount 3, then DateWritten 5,
    ''' DatePosted 6 and Reference 7.
    ''' </summary>
    Private Enum CreditFormatEnum
        Command = 0
        OrigReference
        Amount
        TaxAmount
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum

    ''' <summary>
    ''' Ten fields follow Command, ending with IsUpdated at 10.
    ''' </summary>
    Private Enum CreditReasonEnum
        Command
        GUIDRef
        IsActive
        CodeNumber
        CodeDescription
        IsCreditInventory
        CreditType
        CreditReasonType
        DatePosted
        UserIDUpdate
        IsUpdated
    End Enum

    Private Enum CurrentUserIsAllowedFormatEnum
        Command
        Permission
        Value
    End Enum

    ''' <summary>
    ''' A layout with only Command names position 0 and no argument fields. The same holds for each
    ''' other single-member enumeration in the class.
    ''' </summary>
    Private Enum CustomerEntityVerify
        Command
    End Enum

    ''' <summary>
    ''' OrderCode 1, quantity 2 and TotalCost 3, the same positions InvAdjustDetailFormatEnum uses
    ''' with QtyReceived in slot 2.
    ''' </summary>
    Private Enum CustomerInvoiceDetailFormatEnum
        Command
        OrderCode
        QtyOrdered
        TotalCost
    End Enum

    Private Enum CustomerInvoiceFinalizeFormatEnum
        Command
        Reference
    End Enum

    ''' <summary>
    ''' ImmediatePost at 6 pushes Reference to 7. InvAdjustFormatEnum, with the same
    ''' RefNumber-to-DatePosted run at 2 to 5, has Reference at 6.
    ''' </summary>
    Private Enum CustomerInvoiceFormatEnum
        Command
        ID
        RefNumber
        Comment
        DateWritten
        DatePosted
        ImmediatePost
        Reference
    End Enum

    Private Enum CustomerInvoiceStartFormatEnum
        Command
    End Enum

    Private Enum DailyMaintEnum
        Command
    End Enum

    Private Enum DebitAccountInquiryFormat
        Command
        CardProxy
        ExpectedResultName
        ExpectedResultBalance
    End Enum

    Private Enum DebitCardMisLoadEnum
        Command
        CommentOfTransaction
    End Enum

    Private Enum DebitCardMisLoadVerifyEnum
        Command
        CommentOfTransaction1
        CommentOfTransaction2
        CommentOfTransaction3
    End Enum

    ''' <summary>
    ''' Shares positions 1 and 2 (CardProxies, ResidentBookingID) with DebitReleaseFormat. This
    ''' layout adds ContactGuidRef at 3 and ReleaseBalance at 4.
    ''' </summary>
    Private Enum DebitDisburseFormat
        Command
        CardProxies
        ResidentBookingID
        ContactGuidRef
        ReleaseBalance
    End Enum

    Private Enum DebitReleaseFormat
        Command
        CardProxies
        ResidentBookingID
    End Enum
    ''' <summary>
    ''' Value is at 1, the same slot ExpectedDebitTimeResult uses.
    ''' </summary>
    Private Enum DebitTimeFailEnum
        Commadn
        Value
    End Enum

    Private Enum DebtLetterStatusEnum
        Command
        ResidentID
        Type
    End Enum

    Private Enum DebtTransferFormat
        Command
        BillReference
        DateWritten
        DatePosted
        Reference
    End Enum

    ''' <summary>
    ''' Visual Basic identifiers are case-insensitive, so the lower-case member still names position
    ''' 0 like Command elsewhere.
    ''' </summary>
    Private Enum DeleteDatabaseTransactionsFormatEnum
        command
    End Enum

    Private Enum DeleteDeductionRuleFormatEnum
        Command
        DeductionReference
    End Enum

    Private Enum DeleteFilesFormat
        Command
        FileName
    End Enum

    Private Enum DeleteFolderContents
        Command
        FolderPath
    End Enum

    Private Enum DeleteJobAssignmentFormat
        Command
        Reference
    End Enum

    Private Enum DeleteTransactionByGuidRefEnum
        Command
        GuidRef
    End Enum

    Private Enum DemoteJob
        Command
        JobReference
        DateEffective
        NewJobReference
    End Enum

    ''' <summary>
    ''' Like CreditFormatEnum but without Amount or TaxAmount, so Comment moves to 2 and Reference
    ''' to 5.
    ''' </summary>
    Private Enum DepositFormatEnum
        Command = 0
        OrigReference
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum

    Private Enum DisbursePreBookingFormatEnum
        Command = 0
        ID
        TransactionRef
    End Enum

    Private Enum DistributeBankInterestFormat
        Command
        BankAccountNumber
        Amount
        Reference
    End Enum
    Private Enum DoGenericPosPayFormat
        Command
        IsService
        StartDate
        EndDate
    End Enum

    Private Enum EditDeductionRuleFormatEnum
        Command
        DeductionReference
        Name
        IsRequired
        IsOverrideable
        CalculateType
        OverageType
        FundReference
        RuleType
        RuleAmount
        RuleMinimum
        IntervalLength
        IntervalType
        DefaultComment
    End Enum

    Private Enum EditVendMachineEnum
        Command = 0
        GUIDRef
        MachineName
        CustomerID
        LocationGUID
        PriceListName
        IsActive
        InventoryID
    End Enum

    ''' <summary>
    ''' Fourteen positions ending with EmailAddress at 13. Name, Supervisor and ProbationOfficer
    ''' come first, so contact fields sit later than in InmateContactEnum: Phone is 6 here but 3
    ''' there.
    ''' </summary>
    Private Enum EmployerContactEnum
        Command
        ResidentID
        GUIDRef
        Name
        Supervisor
        ProbationOfficer
        Phone
        Street
        City
        State
        Zip
        CellPhone
        Income
        EmailAddress
    End Enum

    Private Enum EmployerFormat
        Command
        Name
        CommissionPercent
        Rate
    End Enum

    ''' <summary>
    ''' Public like CreatePropertyFormat; Reference sits at 1.
    ''' </summary>
    Public Enum EndACHTrans
        Command
        Reference
    End Enum

    Private Enum EntityEditFormatEnum
        Command
        SSNString
        BookingID
    End Enum

    Private Enum EntityFieldVerify
        Command
        ID
        FieldName
        Value
    End Enum

    Private Enum EntitySettingFormat
        Command
        SettingName
        ID
    End Enum

    Private Enum ExpectedDebitTimeResult
        Command
        Value
    End Enum

    Private Enum ExportPinsFormatEnum
        Command
    End Enum

    Private Enum FacilityAllowedUserFormat
        Command
        Name
        UserName
    End Enum

    Private Enum FacilityFormat
        Command
        Name
        IsActive
        FacilityCode
    End Enum
    Private Enum FileVerify
        Command
        FileName
    End Enum

    Private Enum FinancialInterfaceVerify
        Command
        TransactionReference
        Type
        SearchType
    End Enum

    Private Enum FindCheckPayableToByCommentEnum
        Command
        Comment
    End Enum

    ''' <summary>
    ''' GuidRef is 1 and NewResidentEntityID 2, and ExpectedResult is last at 6.
    ''' </summary>
    Private Enum FixTransactionWrongAccountEnum
        Command
        GuidRef
        NewResidentEntityID
        Comment
        AllowNSF
        GCNumber
        ExpectedResult
    End Enum

    Private Enum FolderContainsFormatEnum
        Command
        FilePath
        FileName
    End Enum

    Private Enum ForfeitureDisbursementEnum
        Command
        DisbursementDate
        CheckNumber
        BankAccountID
        Comment
        Reference
    End Enum

    ''' <summary>
    ''' Public, reachable as UnitTest.FundAllowedUserFormat. UserName is at 2, the same slot
    ''' FacilityAllowedUserFormat uses, with FundBookingID taking 1.
    ''' </summary>
    Public Enum FundAllowedUserFormat
        Command
        FundBookingID
        UserName
    End Enum

    Private Enum FundCollectPercent
        Command
        Fund
        CollectPercentInitial
        CollectPercentOverTime
        CollectPercentPayroll
        CollectPastAtNewPercent
    End Enum

    Private Enum FundCollectTaxFormatEnum
        Command
        ID
        CollectTax
        TaxRatePercent
        TaxIncludedInPrice
        CashOnlySales
    End Enum

    Private Enum FundCollectionAmountThreshold
        Command
        Fund
        CollectionAmountThreshold
    End Enum

    ''' <summary>
    ''' StartDate is 6 and EndDate 7 here. MaxBalanceOverTimeEnum holds the same two names at 3 and
    ''' 4.
    ''' </summary>
    Private Enum FundSweepEnum
        Command
        Comment
        BankAccount
        IsCollections
        FundGroupName
        FundsToSweep
        StartDate
        EndDate
    End Enum

    ''' <summary>
    ''' Columns 1 to 4 match GenericLANDAVELImport and MoneyGramImport. Only this layout adds
    ''' UCResponseExportPath, at 5.
    ''' </summary>
    Private Enum GenericBillImport
        Command
        Filename
        ArchiveFolderPath
        FailuresFolderPath
        PathFolderPath
        UCResponseExportPath
    End Enum

    Private Enum GenericBondingCreateAndSetAgencyFormatEnum
        Command
        AgencyName
    End Enum

    Private Enum GenericBondingFileImportFormatEnum
        Command
        FilePath
    End Enum

    Private Enum GenericBondingInterfaceBondVerifyFormatEnum
        Command
        BondStatus
        ArrestNumber
        BondAmount
        ResidentID
        Description
        CaseNum
    End Enum

    Private Enum GenericLANDAVELImport
        Command
        Filename
        ArchiveFolderPath
        FailuresFolderPath
        PathFolderPath
    End Enum

    ''' <summary>
    ''' Positions 2 to 7 (IDPaidTo through Reference) line up with GiftCardFormatEnum. Position 1 is
    ''' GiftCardFundID here where GiftCardFormatEnum has ID, and GCNumber 8 and FileName 9 extend
    ''' past the shared part.
    ''' </summary>
    Private Enum GiftCardAndAppendACHFormatEnum
        Command
        GiftCardFundID
        IDPaidTo
        Amount
        Comment
        DateWritten
        DatePosted
        Reference
        GCNumber
        FileName
    End Enum

    Private Enum GiftCardFormatEnum
        Command
        ID
        IDPaidTo
        Amount
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum

    Private Enum GroupReceiptImportException
        Command
        Filename
        BooleanResidentExceptionTrue
        BooleanFileExceptionTrue
    End Enum

    Private Enum GroupReceiptImportVerify
        Command
        Filename
        ExpectedValues
    End Enum

    ''' <summary>
    ''' Ten positions, with ReceiptNumber at 8 and HHTransactionID last at 9.
    ''' </summary>
    Private Enum HHTransactionFormatEnum
        Command
        HandheldCode
        OrderCode
        InmateID
        QtySold
        ResidentPrice
        TaxRate
        DateSold
        ReceiptNumber
        HHTransactionID
    End Enum

    Private Enum HoldFundsFormat
        Command
        ID
        Amount
        RemoveDays
        DateWritten
        DatePosted
        Reference
    End Enum

    Private Enum ImportACHFileFormatEnum
        Command = 0
        DoDeleteFile
    End Enum

    Private Enum ImportCreditReasonsEnum
        Command
        FileName
    End Enum

    Private Enum ImportCustomerOrderFormatEnum
        Command
        ID
        Format
        FileName
        CheckDuplicate
    End Enum

    Private Enum ImportUserEnum
        Command
        FileName
    End Enum

    ''' <summary>
    ''' Thirteen fields after Command, ending with ContactType at 13. FirstName 11 and LastName 12
    ''' come after the address and Birthday fields.
    ''' </summary>
    Private Enum InmateContactEnum
        Command
        ResidentID
        GUIDRef
        Phone
        CellPhone
        Street
        City
        State
        Zip
        EmailAddress
        Birthday
        FirstName
        LastName
        ContactType
    End Enum

    Private Enum InterfaceDuplicateCheckFormatEnum
        Command
        TransactionReference
        Type
    End Enum

    Private Enum InvAdjustDetailFormatEnum
        Command
        OrderCode
        QtyReceived
        TotalCost
    End Enum

    Private Enum InvAdjustFormatEnum
        Command
        Type
        RefNumber
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum

    Private Enum InvAdjustStartFormatEnum
        Command
    End Enum

    ''' <summary>
    ''' ResidentTax1 to ResidentTax4 take 5 to 8, between ResidentSubtotal 4 and ResidentTotal 9.
    ''' </summary>
    Private Enum InventoryDetailVerify
        Command
        TransactionReference
        ResidentID
        ProductOrderCode
        ResidentSubtotal
        ResidentTax1
        ResidentTax2
        ResidentTax3
        ResidentTax4
        ResidentTotal
    End Enum

    Private Enum InventoryProductFormat
        Command
        OrderCode
        InventoryID
        IsOnsite
        IsQtyTracked
        QtyOutOfStock
    End Enum

    ''' <summary>
    ''' Finalize is 4 here but 7 in InvoiceFormatEnum, and IsCredit is 5 against 3. Beyond ID at 1,
    ''' the two invoice layouts don't share index values.
    ''' </summary>
    Private Enum InvoiceAllFormat
        Command
        ID
        DateWritten
        DatePosted
        Finalize
        IsCredit
        PostOffsite
        PostOnsite
        PostingRestrictionName
        PostOnlyRestrictionName
        OffsiteTestReference
        OnsiteTestReference
    End Enum

    ''' <summary>
    ''' Eleven positions, with IsCollect last at 10.
    ''' </summary>
    Private Enum InvoiceFormatEnum
        Command = 0
        ID
        Comment
        IsCredit
        DateWritten
        DatePosted
        Reference
        Finalize
        PostOnlyRestriction
        CommissionPercent
        IsCollect
    End Enum

    Private Enum InvoiceHandheldFormatEnum
        Command = 0
        ID
        Reference
        IndigentReference
    End Enum

    Private Enum IsIndigentFormatEnum
        Command = 0
        ResidentID
        Value
        DatePerformed
    End Enum

    Private Enum JobAssignmentFormat
        Command
        ResidentID
        JobName
        PayLevel
        DateAssigned
        DateTerminated
        Reference
    End Enum

    Private Enum JobUnpaidTimeFormat
        Command
        JobAssignmentReference
        Days
        Hours
        OvertimeHours
        BonusPay
        BonusHours
    End Enum

    Private Enum IXVELIOPurchaseImportFormatEnum
        Command
        FilePath
    End Enum
    ''' <summary>
    ''' Digits in member names are not their values: Qty1 is 6 and Qty100 is 11, because
    ''' ReceiptNumber, Type, Amount, FeeAmount and QtyCredit fill 1 to 5. PhoneProviderID ends the
    ''' list at 22.
    ''' </summary>
    Private Enum KioskTransactionFormat
        Command
        ReceiptNumber
        Type
        Amount
        FeeAmount
        QtyCredit
        Qty1
        Qty5
        Qty10
        Qty20
        Qty50
        Qty100
        DatePosted
        Comment
        Depositor
        EntityID
        GiftCardNumber
        ATMCode
        IsPosted
        IsComplete
        OtherFeeAmount
        GUIDReference
        PhoneProviderID
    End Enum

    Private Enum LastCheckNumberVerifyEnum
        Command
        CheckNumber
    End Enum

    Private Enum LockBankAccountFormatEnum
        Command
        BankAccountNumber
        DateLocked
    End Enum

    Private Enum MarkInterfaceIncompleteFormatEnum
        Command
        TransactionReference
        Type
    End Enum

    Private Enum MassCheckVoidFormat
        Command
        CaptureFund
        Reference
        CheckStart
    End Enum

    Private Enum MassCreditFormatEnum
        Command = 0
        InvoiceReference
        OrderCode
    End Enum

    ''' <summary>
    ''' ResidentID 1, Value 2, then the date range at 3 and 4.
    ''' </summary>
    Private Enum MaxBalanceOverTimeEnum
        Command
        ResidentID
        Value
        StartDate
        EndDate
    End Enum

    ''' <summary>
    ''' Nested delegate type that any Sub taking a single Long matches; AddHandler and AddressOf are
    ''' checked against this signature.
    ''' </summary>
    Public Delegate Sub MaximumChangedEventHandler(Value As Long)

    Private Enum MergePreBookingFormatEnum
        Command = 0
        ID
        TransactionRef
    End Enum

    Private Enum MergeResidents
        Command
        OriginalResident
        NewResident
        DateWritten
        Reference
    End Enum

    Private Enum MinimumOrderRequirementFormatEnum
        Command = 0
        MinimumOrderBalance
    End Enum

    ''' <summary>
    ''' Matches any Sub taking two Strings, Message first and Test second. Passing them in the other
    ''' order still compiles but puts each value in the wrong parameter.
    ''' </summary>
    Public Delegate Sub MiscErrorEventHandler(Message As String, Test As String)

    Private Enum MoneyCountFormatEnum
        Command = 0
        ID
        Amount
        Comment
        DateWritten
        DatePosted
        Reference
        IsStash
    End Enum

    ''' <summary>
    ''' Same first five positions as MoneyCountFormatEnum, but OrigReference takes 6, so Reference
    ''' is 7 here against 6 there. MoneyCountFormatEnum ends with IsStash at 7 instead.
    ''' </summary>
    Private Enum MoneyCountVoidFormatEnum
        Command = 0
        ID
        Amount
        Comment
        DateWritten
        DatePosted
        OrigReference
        Reference
    End Enum

    Private Enum MoneyGramImport
        Command
        Filename
        ArchiveFolderPath
        FailuresFolderPath
        PathFolderPath
    End Enum

    Private Enum MoveDeductionRuleFormatEnum
        Command
        RuleReference
        TargetList
    End Enum

    ''' <summary>
    ''' ResidentID 1, OverrideBankAccountID 2, FullAmount 3 and Amount 4. MoveMoneyToVirtualCard
    ''' puts Amount at 2 because it has neither middle field.
    ''' </summary>
    Private Enum MoveMoneyFromVirtualCard
        Command
        ResidentID
        OverrideBankAccountID
        FullAmount
        Amount
    End Enum

    Private Enum MoveMoneyToVirtualCard
        Command
        ResidentID
        Amount
    End Enum

    Private Enum MoveTransactionToStashFormatEnum
        Command
        TransactionGroupDate
        CashDrawerID
        HoldReference
    End Enum

    Private Enum NLVGLBalanceFormat
        Command
        Amount
        Account
    End Enum

    Private Enum PRITANIXTransVerify
        Command
        Reference
        Amount
        DebitAccount
        CreditAccount
    End Enum

    Private Enum NullValueChecks
        Command
    End Enum

    ''' <summary>
    ''' EntityID sits at 1 in each of these layouts that has arguments. This one adds the two card
    ''' proxies at 2 and 3, and CaldenexWRMoveMoneyEnum adds Amount at 2.
    ''' </summary>
    Private Enum CaldenexWREnrollEnum
        Command
        EntityID
        PerDiemCardProxy
        DirectDepositCardProxy
    End Enum

    Private Enum CaldenexWRGraduateEnum
        Command
        EntityID
    End Enum

    Private Enum CaldenexWRMoveMoneyEnum
        Command
        EntityID
        Amount
    End Enum

    Private Enum CaldenexWRTFileImportEnum
        Command
    End Enum

    Private Enum CaldenexWRVoidPerDiemEnum
        Command
        EntityID
    End Enum

    ''' <summary>
    ''' Seventeen positions from command at 0 to PinNumber at 16. The name parts run LName 5, FName
    ''' 6, MName 7, the reverse of the first, middle, last order in OpenFormatEnum.
    ''' </summary>
    Private Enum ODISAddEdit
        command
        BookingID
        InmateID
        BookingNumber
        BookingDate
        LName
        FName
        MName
        Sex
        Race
        HGT
        WGT
        CellNum
        SSN
        DOB
        Classification
        PinNumber
    End Enum

    ''' <summary>
    ''' Name is 1 and ID 2 here, the reverse of OpenOnsiteCustomerFormatEnum. The four WebTaxRate
    ''' fields occupy 16 to 19.
    ''' </summary>
    Private Enum OpenCustomerFormat
        Command = 0
        Name
        ID
        Code
        PriceList
        BulkPriceList
        ImportFormat
        TaxRate
        CommissionRate
        TaxRate2
        TaxRate3
        TaxRate4
        UseForeignReceiptData
        WebPackCode
        IsWebPackCustomer
        VendingLocationReference
        WebTaxRate
        WebTaxRate2
        WebTaxRate3
        WebTaxRate4
    End Enum

    ''' <summary>
    ''' The widest layout in the class, with 33 positions from Command 0 to CheckPayTo 32. For
    ''' example, Reference is 27 and BookingID 28.
    ''' </summary>
    Private Enum OpenFormatEnum
        Command = 0
        ID
        FirstName
        MiddleName
        LastName
        SurName
        Name
        Location1
        Location2
        Location3
        Location4
        Gender
        Birthday
        Comment
        InitialDepositAmt
        InitialDepositComment
        CollectPercent
        CollectPriority
        EntityGroup
        CollectPercentInitial
        AllowNegBalance
        PayrollPercent
        AdmitKit
        SecondAdmitKit
        AverageBalancePayrollCollection
        AvgInitialBalanceDays
        AutoWriteOff
        Reference
        BookingID
        CollectInitialPercentBill
        CollectOnRelease
        CollectOnlyWhileClosed
        CheckPayTo
    End Enum

    ''' <summary>
    ''' FirstName is 1 here, not 2 as in OpenFormatEnum, because no ID column comes before it.
    ''' ResidentIDString closes the layout at 5.
    ''' </summary>
    Private Enum OpenNonResidentFormatEnum
        Command = 0
        FirstName
        MiddleName
        LastName
        SurName
        ResidentIDString
    End Enum

    ''' <summary>
    ''' The member named Unused still holds position 8. Removing it would shift TaxRate2 from 9 to 8
    ''' and move each later tax rate down by one.
    ''' </summary>
    Private Enum OpenOnsiteCustomerFormatEnum
        Command
        ID
        Name
        InitialDepositAmt
        InitialDepositComment
        CollectPercent
        CollectPriority
        TaxRate
        Unused
        TaxRate2
        TaxRate3
        TaxRate4
        WebTaxRate
        WebTaxRate2
        WebTaxRate3
        WebTaxRate4
    End Enum

    ''' <summary>
    ''' Shares positions 1 to 4 with OrderVerifyFormatEnum (OrigReference, CreditReference, ID,
    ''' OrderCode). RemoteEntityID is 6 here but 24 there.
    ''' </summary>
    Private Enum OrderCreditFormatEnum
        Command = 0
        OrigReference
        CreditReference
        ID
        OrderCode
        QtyToCredit
        RemoteEntityID
        CreditReason
    End Enum

    ''' <summary>
    ''' 26 positions. The first TaxRate sits apart at 11, with TaxAmount at 14, while the later rate
    ''' and amount pairs alternate: TaxRate2 18 and TaxAmount2 19, through TaxRate4 22 and
    ''' TaxAmount4 23.
    ''' </summary>
    Private Enum OrderVerifyFormatEnum
        Command = 0
        OrigReference
        CreditReference
        ID
        OrderCode
        QtyOrdered
        QtyShipped
        QtyCredited
        QtyPendingCredit
        SalePrice
        VendorPrice
        TaxRate
        BalanceAfter
        SubTotalAmount
        TaxAmount
        TotalAmount
        CommissionPercent
        CommissionTotal
        TaxRate2
        TaxAmount2
        TaxRate3
        TaxAmount3
        TaxRate4
        TaxAmount4
        RemoteEntityID
        IsWebOrder
    End Enum

    Private Enum OrigTransactionDetailVerifyFormatEnum
        Command
        GUIDRef
        BookingID
        CheckChildren
    End Enum

    Private Enum OverShortFormatEnum
        Command = 0
        ID
    End Enum

    ''' <summary>
    ''' Uses the same rule field names as CreateDeductionRuleFormatEnum but packs them after
    ''' RuleReference, so RuleType is 2 here against 8 there. Index values from one layout can't be
    ''' used for the other.
    ''' </summary>
    Private Enum OverrideDeductionRuleFormatEnum
        Command
        RuleReference
        RuleType
        RuleAmount
        RuleMinimum
        IntervalLength
        IntervalType
    End Enum

    Private Enum POCancelFormatEnum
        Command
        PONumber
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum
    ''' <summary>
    ''' PORcptDetailFormatEnum repeats positions 1 to 3. It has UnitsReceived at 4 where this one
    ''' has UnitsOrdered, and adds UnitTotalAmount at 5.
    ''' </summary>
    Private Enum PODetailFormatEnum
        Command
        ID
        OrderCode
        PurchaseUnit
        UnitsOrdered
    End Enum
    ''' <summary>
    ''' This layout has ID at 1, which pushes PONumber to 2 and Reference to 6. POCancelFormatEnum
    ''' and PORcptFormatEnum both put PONumber at 1 and Reference at 5.
    ''' </summary>
    Private Enum POFormatEnum
        Command
        ID
        PONumber
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum

    Private Enum PORcptDetailFormatEnum
        Command
        ID
        OrderCode
        PurchaseUnit
        UnitsReceived
        UnitTotalAmount
    End Enum

    Private Enum PORcptFormatEnum
        Command
        PONumber
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum
    Private Enum PORcptStartFormatEnum
        Command
    End Enum
    Private Enum POStartFormatEnum
        Command
    End Enum

    Private Enum PartialTransactionFixTransferFormatEnum
        Command
        ResidentID
        TransactionGUID
        FindByComment
    End Enum

    ''' <summary>
    ''' HoldReferences is 1 and DebtReferences 2, and ID is the last position, 6.
    ''' </summary>
    Private Enum PayDebtWithHeldFundsFormat
        Command
        HoldReferences
        DebtReferences
        DateWritten
        DatePosted
        Reference
        ID 'for vending Type
    End Enum

    ''' <summary>
    ''' PayFromID 1 and Amount 2; PayType at 6 puts Reference at 7.
    ''' </summary>
    Private Enum PayGroupFormat
        Command = 0
        PayFromID
        Amount
        Comment
        DateWritten
        DatePosted
        PayType
        Reference
    End Enum

    Private Enum PayGroupResidentFormat
        Command = 0
        ID
    End Enum

    Private Enum PayGroupStartFormat
        Command = 0
    End Enum

    Private Enum PaySettlement
        Command
        SweepFundID
        PayTo
        Comment
        Reference
        TargetBankAccountID
        AutoReceiptReference
        SettlementType
    End Enum

    Private Enum PaymentPlanActivationEnum
        Command
        ResidentID
        PlanGUID
        Type
        Confirmed
        Comment
    End Enum
    Private Enum PaymentPlanCommentEnum
        Command
        ResidentID
        PlanGUID
        Comment
    End Enum
    Private Enum PaymentPlanConfirmEnum
        Command
        ResidentID
        PlanGUID
    End Enum
    ''' <summary>
    ''' ResidentID is 1, as in the other PaymentPlan layouts. Here the plan's GUID is GUIDRef at 8,
    ''' while the activation, comment and confirm layouts hold PlanGUID at 2.
    ''' </summary>
    Private Enum PaymentPlanCreationEnum
        Command
        ResidentID
        PaymentAmount
        DayDue
        DateStart
        InmateContact
        EmployerContact
        IsConfirmed
        GUIDRef
    End Enum

    ''' <summary>
    ''' Counts are not grouped by position. Qty1 to Qty100 run 2 to 7 and the first cent counts 8 to
    ''' 12, but StationID 13 and CashDrawerID 14 come before Qty50Cent 15 and Qty2 16. ItemGuid ends
    ''' the list at 19.
    ''' </summary>
    Private Enum PendingCashLoadEnum
        Command = 0
        EntityID
        Qty1
        Qty5
        Qty10
        Qty20
        Qty50
        Qty100
        Qty1Cent
        Qty5Cent
        Qty10Cent
        Qty25Cent
        Qty100Cent
        StationID
        CashDrawerID
        Qty50Cent
        Qty2
        AddDate
        Processed
        ItemGuid
    End Enum

    Private Enum PeriodCloseFormatEnum
        Command
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum

    ''' <summary>
    ''' CashDrawer is 1, Amount 2, Comment 3, DateWritten 4 and DatePosted 5.
    ''' </summary>
    Private Enum PettyCashCount
        COmmand
        CashDrawer
        Amount
        Comment
        DateWritten
        DatePosted
    End Enum

    Private Enum PettyCashDrawerAssignFormatEnum
        Command
        Name
    End Enum

    ''' <summary>
    ''' Keeps the five positions of PettyCashCount and adds Reference at 6.
    ''' </summary>
    Private Enum PettyCashReceipt
        Command
        CashDrawer
        Amount
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum

End Class
