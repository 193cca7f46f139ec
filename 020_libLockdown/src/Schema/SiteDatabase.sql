-- A blank site database (PelnoLioDB<n>) at the version DatabaseUpgrade requires (906): every
-- table and column that the typed data sets, table adapters, entity classes and SQL of the
-- programs use. The SQL Server stand-in (stubs/SqlServer) creates a site database from this
-- script when the program attaches one that has no file yet. It ends with the rows a new site's
-- first run makes.

CREATE TABLE [dbo].[Registry] (
    [RegistryID] INT IDENTITY (1, 1) NOT NULL,
    [Priority] INT NOT NULL DEFAULT (0),
    [ID] INT NOT NULL DEFAULT (0),
    [Name] VARCHAR (100) NOT NULL,
    [Value] VARCHAR (MAX) NULL,
    [UserID] INT NOT NULL DEFAULT (0),
    [StationID] INT NOT NULL DEFAULT (0),
    [SiteID] INT NOT NULL DEFAULT (0),
    [CacheItem] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_Registry] PRIMARY KEY CLUSTERED ([RegistryID] ASC)
)

CREATE INDEX [IX_Registry_Name] ON [dbo].[Registry] ([Name] ASC, [Priority] ASC, [ID] ASC)

CREATE TABLE [dbo].[RegPriorityAssignments] (
    [Name] CHAR (50) NOT NULL,
    [Priority] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_RegPriorityAssignments] PRIMARY KEY CLUSTERED ([Name] ASC)
)

CREATE TABLE [dbo].[RegistryHistory] (
    [RegistryHistoryID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR (100) NOT NULL,
    [ID] INT NOT NULL DEFAULT (0),
    [Priority] INT NOT NULL DEFAULT (0),
    [OldValue] VARCHAR (MAX) NULL,
    [NewValue] VARCHAR (MAX) NULL,
    [DateChanged] DATETIME NOT NULL DEFAULT (GETDATE()),
    [UserID] INT NOT NULL DEFAULT (0),
    [StationID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_RegistryHistory] PRIMARY KEY CLUSTERED ([RegistryHistoryID] ASC)
)

CREATE TABLE [dbo].[Accounts] (
    [AccountID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [AccountNumber] INT NULL,
    [SubAccountKey] INT NOT NULL DEFAULT (0),
    [Type] INT NULL,
    [Balance] MONEY NOT NULL DEFAULT (0),
    [IsDebitBalance] BIT NULL,
    [BankAccountID] INT NOT NULL DEFAULT (0),
    [AccountVersion] TIMESTAMP NOT NULL,
    CONSTRAINT [PK_Accounts] PRIMARY KEY CLUSTERED ([AccountID] ASC)
)

CREATE TABLE [dbo].[AutoOffsiteBackups] (
    [AutoOffsiteBackupID] INT IDENTITY (1, 1) NOT NULL,
    [FileName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [BackupType] TINYINT NOT NULL DEFAULT (0),
    [BackupDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [UploadedDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [BackupStatus] TINYINT NOT NULL DEFAULT (0),
    [UploadFailures] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_AutoOffsiteBackups] PRIMARY KEY CLUSTERED ([AutoOffsiteBackupID] ASC)
)

CREATE TABLE [dbo].[AutoTransactions] (
    [AutoTransactionID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [Amount] INT NOT NULL DEFAULT (0),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [DateAssigned] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateStart] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateEnd] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateLastApplied] DATETIME NOT NULL DEFAULT (GETDATE()),
    [Type] INT NOT NULL DEFAULT (0),
    [PeriodType] INT NOT NULL DEFAULT (0),
    [WeekStart] INT NOT NULL DEFAULT (0),
    [Comment] VARCHAR(2000) NOT NULL DEFAULT (''),
    [UserID] INT NOT NULL DEFAULT (0),
    [LastUpdateUserID] INT NOT NULL DEFAULT (0),
    [IsProrated] BIT NOT NULL DEFAULT (1),
    [SecEntityID] INT NOT NULL DEFAULT (0),
    [DateNextDue] DATETIME NOT NULL DEFAULT (GETDATE()),
    [FacilityID] INT NOT NULL DEFAULT (0),
    [IsRefunded] BIT NOT NULL DEFAULT (0),
    [TagID] INT NOT NULL DEFAULT (0),
    [DateDisabled] DATETIME NOT NULL DEFAULT (GETDATE()),
    [TotalAmount] INT NOT NULL DEFAULT (0),
    [ProcessingMethod] INT NOT NULL DEFAULT (0),
    [RestrictionID] INT NOT NULL DEFAULT (0),
    [PeriodLength] INT NOT NULL DEFAULT (0),
    [CollectionAmountThreshold] INT NOT NULL DEFAULT (0),
    [FixedRateDays] TINYINT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_AutoTransactions] PRIMARY KEY CLUSTERED ([AutoTransactionID] ASC)
)

CREATE TABLE [dbo].[BankAccounts] (
    [BankAccountID] INT IDENTITY (1, 1) NOT NULL,
    [BankAccountNumber] VARCHAR(50) NOT NULL DEFAULT (''),
    [BankAccountName] VARCHAR(50) NOT NULL DEFAULT (''),
    [LedgerReference] INT NOT NULL DEFAULT (0),
    [AllowedUserID] INT NOT NULL DEFAULT (0),
    [InterestFundID] INT NOT NULL DEFAULT (0),
    [InterestDistributionType] INT NOT NULL DEFAULT (0),
    [InterestDonationFundID] INT NOT NULL DEFAULT (0),
    [ACHOnly] BIT NOT NULL DEFAULT (0),
    [Routing] VARCHAR(9) NOT NULL DEFAULT (''),
    [FacilityCheckPrintInfo] VARCHAR(200) NOT NULL DEFAULT (''),
    [BankCheckPrintInfo] VARCHAR(200) NOT NULL DEFAULT (''),
    [MicrAccount] VARCHAR(30) NOT NULL DEFAULT (''),
    [DateLocked] DATETIME NOT NULL DEFAULT (GETDATE()),
    CONSTRAINT [PK_BankAccounts] PRIMARY KEY CLUSTERED ([BankAccountID] ASC)
)

CREATE TABLE [dbo].[CashDrawers] (
    [CashDrawerID] INT IDENTITY (1, 1) NOT NULL,
    [Name] NVARCHAR(50) NOT NULL DEFAULT (''),
    [LedgerReference] INT NOT NULL DEFAULT (0),
    [KioskFolder] NVARCHAR(1000) NOT NULL DEFAULT (''),
    [KioskLastTransaction] INT NOT NULL DEFAULT (0),
    [IsKiosk] BIT NOT NULL DEFAULT (0),
    [BankingFee] INT NOT NULL DEFAULT (0),
    [BankingFeeFundID] INT NOT NULL DEFAULT (0),
    [PettyCashDrawer] BIT NOT NULL DEFAULT (0),
    [BankAccountID] INT NOT NULL DEFAULT (0),
    [KioskCode] NVARCHAR(25) NOT NULL DEFAULT (''),
    [IsActive] BIT NOT NULL DEFAULT (1),
    [LastUncountedReceiptPrint] DATETIME NOT NULL DEFAULT (GETDATE()),
    [AllowedUserID] INT NOT NULL DEFAULT (0),
    [BookingKioskStatus] INT NOT NULL DEFAULT (1),
    [MinAmtForBankingFee] INT NOT NULL DEFAULT (0),
    [SecondBankingFee] INT NOT NULL DEFAULT (0),
    [SecondBankingFeeFundID] INT NOT NULL DEFAULT (0),
    [BondFee] INT NOT NULL DEFAULT (0),
    [BondFeeFundID] INT NOT NULL DEFAULT (0),
    [BondFeeEnabled] BIT NOT NULL DEFAULT (0),
    [AltFeesFeeEnabled] BIT NOT NULL DEFAULT (0),
    [AltFeesFee] INT NOT NULL DEFAULT (0),
    [FeesFeeFundID] INT NOT NULL DEFAULT (0),
    [HideChargeFee] BIT NOT NULL DEFAULT (0),
    [MaxFillCount] INT NULL,
    [AlertPercent] INT NULL,
    [FillPercent] INT NULL,
    CONSTRAINT [PK_CashDrawers] PRIMARY KEY CLUSTERED ([CashDrawerID] ASC)
)

CREATE TABLE [dbo].[CheckGroups] (
    [GroupID] INT IDENTITY (1, 1) NOT NULL,
    [BankAccountID] INT NOT NULL DEFAULT (0),
    [GroupName] VARCHAR(50) NOT NULL DEFAULT (''),
    [LastCheck] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_CheckGroups] PRIMARY KEY CLUSTERED ([GroupID] ASC)
)

CREATE TABLE [dbo].[CommunicationLinks] (
    [CommunicationLinkID] INT IDENTITY (1, 1) NOT NULL,
    [ResidentEntityID] INT NOT NULL DEFAULT (0),
    [ContactEntityID] INT NOT NULL DEFAULT (0),
    [IsEmailAllowed] BIT NOT NULL DEFAULT (0),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [ContactType] INT NOT NULL DEFAULT (0),
    [VisitorID] INT NULL,
    [Relation] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_CommunicationLinks] PRIMARY KEY CLUSTERED ([CommunicationLinkID] ASC)
)

CREATE TABLE [dbo].[Contacts] (
    [ContactID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [Title] VARCHAR(50) NOT NULL DEFAULT (''),
    [FirstName] VARCHAR(50) NOT NULL DEFAULT (''),
    [MiddleName] VARCHAR(50) NOT NULL DEFAULT (''),
    [LastName] VARCHAR(50) NOT NULL DEFAULT (''),
    [SurName] VARCHAR(50) NOT NULL DEFAULT (''),
    [HomePhone] VARCHAR(50) NOT NULL DEFAULT (''),
    [BusinessPhone] VARCHAR(50) NOT NULL DEFAULT (''),
    [BusinessFax] VARCHAR(50) NOT NULL DEFAULT (''),
    [CarPhone] VARCHAR(50) NOT NULL DEFAULT (''),
    [MobilePhone] VARCHAR(50) NOT NULL DEFAULT (''),
    [Pager] VARCHAR(50) NOT NULL DEFAULT (''),
    [Radio] VARCHAR(50) NOT NULL DEFAULT (''),
    [OtherPhone] VARCHAR(50) NOT NULL DEFAULT (''),
    [BusinessStreet] VARCHAR(50) NOT NULL DEFAULT (''),
    [BusinessCity] VARCHAR(50) NOT NULL DEFAULT (''),
    [BusinessState] VARCHAR(50) NOT NULL DEFAULT (''),
    [BusinessZIP] VARCHAR(50) NOT NULL DEFAULT (''),
    [HomeStreet] VARCHAR(50) NOT NULL DEFAULT (''),
    [HomeCity] VARCHAR(50) NOT NULL DEFAULT (''),
    [HomeState] VARCHAR(50) NOT NULL DEFAULT (''),
    [HomeZIP] VARCHAR(50) NOT NULL DEFAULT (''),
    [ShipStreet] VARCHAR(50) NOT NULL DEFAULT (''),
    [ShipCity] VARCHAR(50) NOT NULL DEFAULT (''),
    [ShipState] VARCHAR(50) NOT NULL DEFAULT (''),
    [ShipZIP] VARCHAR(50) NOT NULL DEFAULT (''),
    [Email] VARCHAR(50) NOT NULL DEFAULT (''),
    [WebSite] VARCHAR(50) NOT NULL DEFAULT (''),
    [IMAddress] VARCHAR(50) NOT NULL DEFAULT (''),
    [Type] INT NOT NULL DEFAULT (0),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [SupervisorName] VARCHAR(100) NOT NULL DEFAULT (''),
    [Income] INT NOT NULL DEFAULT (0),
    [DateOfBirth] DATETIME NOT NULL DEFAULT (GETDATE()),
    [GUIDRef] VARCHAR(36) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_Contacts] PRIMARY KEY CLUSTERED ([ContactID] ASC)
)

CREATE TABLE [dbo].[CreditReasons] (
    [CreditReasonID] INT IDENTITY (1, 1) NOT NULL,
    [GUIDRef] UNIQUEIDENTIFIER NOT NULL DEFAULT (NEWID()),
    [CreditReasonType] INT NOT NULL DEFAULT (0),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [CodeNumber] INT NOT NULL DEFAULT (0),
    [CodeDescription] VARCHAR(255) NOT NULL DEFAULT (''),
    [IsCreditInventory] BIT NOT NULL DEFAULT (0),
    [CreditType] INT NOT NULL DEFAULT (0),
    [UserIDUpdate] INT NOT NULL DEFAULT (0),
    [DatePosted] DATETIME NOT NULL DEFAULT (GETDATE()),
    [IsUpdated] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_CreditReasons] PRIMARY KEY CLUSTERED ([CreditReasonID] ASC)
)

CREATE TABLE [dbo].[CustomerDetails] (
    [DetailID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [ShipMethod] VARCHAR(50) NOT NULL DEFAULT (''),
    [SalesRep] VARCHAR(50) NOT NULL DEFAULT (''),
    [IsExport] BIT NOT NULL DEFAULT (0),
    [IsLocalDatabase] BIT NOT NULL DEFAULT (0),
    [PriceListID] INT NOT NULL DEFAULT (0),
    [ExportFormat] INT NOT NULL DEFAULT (0),
    [ImportFormat] INT NOT NULL DEFAULT (0),
    [Code] VARCHAR(20) NOT NULL DEFAULT (''),
    [Type] INT NOT NULL DEFAULT (0),
    [TaxRate] INT NOT NULL DEFAULT (0),
    [IsTaxRemit] BIT NOT NULL DEFAULT (0),
    [IsBalanceOnResReceipt] BIT NOT NULL DEFAULT (1),
    [CommissionRate] INT NOT NULL DEFAULT (0),
    [PerDiemRate] INT NOT NULL DEFAULT (0),
    [IsWholesaleOnInvoice] BIT NOT NULL DEFAULT (1),
    [IsTaxColumnOnInvoice] BIT NOT NULL DEFAULT (1),
    [UseForeignReceiptData] BIT NOT NULL DEFAULT (0),
    [BulkPriceListID] INT NOT NULL DEFAULT (0),
    [RcptAuthorizeStatement] VARCHAR(255) NOT NULL DEFAULT (''),
    [ReportInvoice] BIT NOT NULL DEFAULT (1),
    [ReportResidentList] BIT NOT NULL DEFAULT (1),
    [ReportResidentHousingList] BIT NOT NULL DEFAULT (1),
    [ReportProductList] BIT NOT NULL DEFAULT (1),
    [ReportGroupSales] BIT NOT NULL DEFAULT (1),
    [ReportResidentReceipts] BIT NOT NULL DEFAULT (1),
    [ReportResRcptCopies] INT NOT NULL DEFAULT (1),
    [ReportResidentDetails] BIT NOT NULL DEFAULT (0),
    [ReportBillofLading] BIT NOT NULL DEFAULT (0),
    [ReportGroupSalesProducts] BIT NOT NULL DEFAULT (0),
    [ReportPullSheet] BIT NOT NULL DEFAULT (0),
    [ReportOrderVerification] BIT NOT NULL DEFAULT (0),
    [ReportPrintSepPullRcpts] BIT NOT NULL DEFAULT (0),
    [ImportFolder] VARCHAR(255) NOT NULL DEFAULT (''),
    [ReportResidentTotals] BIT NOT NULL DEFAULT (0),
    [ReportResidentPicklists] BIT NOT NULL DEFAULT (0),
    [ReportBulkProductList] BIT NOT NULL DEFAULT (0),
    [BulkProductReportUnits] BIT NOT NULL DEFAULT (0),
    [RemitContactID] INT NOT NULL DEFAULT (-1),
    [ReportProductInvoice] BIT NOT NULL DEFAULT (0),
    [InvoiceComment] VARCHAR(1000) NOT NULL DEFAULT (''),
    [ReceiptSort] INT NOT NULL DEFAULT (0),
    [PrintZeroItemReceipts] INT NOT NULL DEFAULT (1),
    [PerdiemType] INT NOT NULL DEFAULT (0),
    [TaxRate2] INT NOT NULL DEFAULT (0),
    [TaxRate3] INT NOT NULL DEFAULT (0),
    [TaxRate4] INT NOT NULL DEFAULT (0),
    [SpanishNameOnReceipt] BIT NOT NULL DEFAULT (1),
    [ReportBlindReceipts] BIT NOT NULL DEFAULT (0),
    [BlindReceiptPrinter] VARCHAR(150) NOT NULL DEFAULT (''),
    [IsWebPackCustomer] BIT NOT NULL DEFAULT (0),
    [DefaultNormalCreditReason] UNIQUEIDENTIFIER NULL,
    [DefaultMassCreditReason] UNIQUEIDENTIFIER NULL,
    [CreditReasonFormat] INT NOT NULL DEFAULT (0),
    [WebPackEmailCode] VARCHAR(255) NOT NULL DEFAULT (''),
    [DBDeductionIntervalType] INT NOT NULL DEFAULT (0),
    [VendingLocationID] INT NOT NULL DEFAULT (-1),
    [WebserviceFileTransfer] BIT NOT NULL DEFAULT (0),
    [WebTaxRate] INT NOT NULL DEFAULT (0),
    [WebTaxRate2] INT NOT NULL DEFAULT (0),
    [WebTaxRate3] INT NOT NULL DEFAULT (0),
    [WebTaxRate4] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_CustomerDetails] PRIMARY KEY CLUSTERED ([DetailID] ASC)
)

CREATE TABLE [dbo].[CustomerEntities] (
    [CustomerEntityID] INT IDENTITY (1, 1) NOT NULL,
    [CustomerSiteID] INT NOT NULL DEFAULT (0),
    [TransactionID] INT NOT NULL DEFAULT (0),
    [SSN] BIGINT NOT NULL DEFAULT (0),
    [SSNString] VARCHAR(20) NOT NULL DEFAULT (''),
    [BookingID] BIGINT NOT NULL DEFAULT (0),
    [BookingIDString] VARCHAR(20) NOT NULL DEFAULT (''),
    [FirstName] VARCHAR(50) NOT NULL DEFAULT (''),
    [MiddleName] VARCHAR(50) NOT NULL DEFAULT (''),
    [LastName] VARCHAR(50) NOT NULL DEFAULT (''),
    [SurName] VARCHAR(50) NOT NULL DEFAULT (''),
    [Location1] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location2] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location3] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location4] VARCHAR(100) NOT NULL DEFAULT (''),
    [BalanceAfter] INT NOT NULL DEFAULT (0),
    [SoundexLastName] VARCHAR(10) NOT NULL DEFAULT (''),
    [SSNPrefix] VARCHAR(20) NOT NULL DEFAULT (''),
    [ForeignTaxAmount] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [ForeignReceiptNumber] VARCHAR(15) NOT NULL DEFAULT (''),
    [UserID] INT NOT NULL DEFAULT (0),
    [IsVerified] BIT NOT NULL DEFAULT (0),
    [BoxCode] VARCHAR(50) NOT NULL DEFAULT (''),
    [PickerID] INT NOT NULL DEFAULT (0),
    [DatePicked] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateVerified] DATETIME NOT NULL DEFAULT (GETDATE()),
    [StartOverUserID] VARCHAR(20) NOT NULL DEFAULT (''),
    [PostingID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_CustomerEntities] PRIMARY KEY CLUSTERED ([CustomerEntityID] ASC)
)

CREATE TABLE [dbo].[DebitReleases] (
    [DebitReleaseID] INT IDENTITY (1, 1) NOT NULL,
    [TransactionID] INT NOT NULL DEFAULT (0),
    [EntityID] INT NOT NULL DEFAULT (0),
    [CardNumber] VARCHAR(1000) NOT NULL DEFAULT (''),
    [IsLoaded] BIT NOT NULL DEFAULT (0),
    [ACHTransID] INT NOT NULL DEFAULT (0),
    [ErrorMessage] VARCHAR(1000) NOT NULL DEFAULT (''),
    [VoidACHTransID] INT NOT NULL DEFAULT (0),
    [CardHash] VARCHAR(100) NOT NULL DEFAULT (''),
    [LoadTransactionGUID] VARCHAR(36) NOT NULL DEFAULT (''),
    [ReleaseToContactID] INT NOT NULL DEFAULT (0),
    [ProxyName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [ReleaseType] SMALLINT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_DebitReleases] PRIMARY KEY CLUSTERED ([DebitReleaseID] ASC)
)

CREATE TABLE [dbo].[DeductionRules] (
    [DeductionRuleID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR(100) NOT NULL DEFAULT (''),
    [GUIDReference] VARCHAR(50) NOT NULL DEFAULT (''),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [IsRequired] BIT NOT NULL DEFAULT (0),
    [IsOverrideable] BIT NOT NULL DEFAULT (0),
    [IsDeleted] BIT NOT NULL DEFAULT (0),
    [FundID] INT NOT NULL DEFAULT (0),
    [DBCalculateType] INT NOT NULL DEFAULT (0),
    [DBOverageHandlingType] INT NOT NULL DEFAULT (0),
    [DBDeductionRuleType] INT NOT NULL DEFAULT (0),
    [DefaultComment] VARCHAR(2000) NOT NULL DEFAULT (''),
    [RuleAmount] INT NOT NULL DEFAULT (0),
    [RuleMinimum] INT NOT NULL DEFAULT (0),
    [IntervalLength] INT NOT NULL DEFAULT (0),
    [DBIntervalType] INT NOT NULL DEFAULT (0),
    [PriorityIndex] INT NULL,
    [FacilityID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_DeductionRules] PRIMARY KEY CLUSTERED ([DeductionRuleID] ASC)
)

CREATE TABLE [dbo].[Entities] (
    [EntityID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR(50) NOT NULL DEFAULT (''),
    [SSN] BIGINT NULL,
    [SSNString] VARCHAR(32) NOT NULL DEFAULT (''),
    [BookingID] VARCHAR(20) NOT NULL DEFAULT (''),
    [IsActive] BIT NULL,
    [DateOpened] DATETIME NULL,
    [DateClosed] DATETIME NULL,
    [Comment] VARCHAR(8000) NULL,
    [FirstName] VARCHAR(50) NOT NULL DEFAULT (''),
    [MiddleName] VARCHAR(50) NOT NULL DEFAULT (''),
    [LastName] VARCHAR(50) NOT NULL DEFAULT (''),
    [SurName] VARCHAR(50) NOT NULL DEFAULT (''),
    [Location1] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location2] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location3] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location4] VARCHAR(100) NOT NULL DEFAULT (''),
    [Race] VARCHAR(20) NOT NULL DEFAULT (''),
    [Birthday] DATETIME NULL,
    [Gender] VARCHAR(1) NOT NULL DEFAULT (''),
    [SoundexLastName] VARCHAR(10) NOT NULL DEFAULT (''),
    [EntityGroup] INT NULL,
    [LedgerReference] INT NULL,
    [CheckPayTo] VARCHAR(50) NOT NULL DEFAULT (''),
    [CollectPercent] INT NULL,
    [CollectPriority] INT NULL,
    [CashOnlySales] BIT NULL,
    [PrivilegeLevel] INT NOT NULL DEFAULT (0),
    [EthnicCode] INT NOT NULL DEFAULT (0),
    [DetailID] INT NOT NULL DEFAULT (0),
    [SavingsEnabled] BIT NOT NULL DEFAULT (0),
    [PerDiemCustomerID] INT NOT NULL DEFAULT (0),
    [BookInDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [PIN] INT NOT NULL DEFAULT (0),
    [SSNPrefix] VARCHAR(20) NOT NULL DEFAULT (''),
    [CollectSalesTax] BIT NOT NULL DEFAULT (0),
    [SalesTaxPercent] INT NOT NULL DEFAULT (0),
    [SalesTaxInPrice] BIT NOT NULL DEFAULT (0),
    [CollectPercentInit] INT NOT NULL DEFAULT (100),
    [MergeEntityID] INT NOT NULL DEFAULT (0),
    [IsBondFund] BIT NOT NULL DEFAULT (0),
    [DebtWriteOffDays] INT NOT NULL DEFAULT (0),
    [TaxCollectionFundID] INT NOT NULL DEFAULT (0),
    [BankAccountID] INT NOT NULL DEFAULT (0),
    [MinDiscretionaryBalance] INT NOT NULL DEFAULT (0),
    [AllowedUserID] INT NOT NULL DEFAULT (0),
    [SocialSecurityID] VARCHAR(20) NOT NULL DEFAULT (''),
    [DOCNumber] VARCHAR(25) NOT NULL DEFAULT (''),
    [DriversLicense] VARCHAR(25) NOT NULL DEFAULT (''),
    [IndividualBondSweepChecks] BIT NOT NULL DEFAULT (0),
    [EntitySubGroup] INT NOT NULL DEFAULT (0),
    [PhotoFile] VARCHAR(255) NOT NULL DEFAULT (''),
    [AllowNegativeBalance] BIT NOT NULL DEFAULT (0),
    [MinimumShippingBalance] INT NOT NULL DEFAULT (0),
    [InventoryID] INT NOT NULL DEFAULT (0),
    [CustomerID] INT NOT NULL DEFAULT (0),
    [PayrollCollectionPercent] INT NOT NULL DEFAULT (0),
    [PrimarySavingsBankAccountID] INT NULL,
    [IgnoreCheckDisbNSF] BIT NOT NULL DEFAULT (0),
    [FederalID] VARCHAR(30) NOT NULL DEFAULT (''),
    [ScheduledReleaseDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [HeldForAgency] VARCHAR(500) NOT NULL DEFAULT (''),
    [EntityVersion] TIMESTAMP NOT NULL,
    [InitCollectAvgDays] INT NOT NULL DEFAULT (1),
    [AvgBalancePayrollCollection] INT NULL,
    [AutoTransWriteOffDebt] BIT NOT NULL DEFAULT (0),
    [GUIDRef] UNIQUEIDENTIFIER NOT NULL DEFAULT (NEWID()),
    [ReleaseDisposition] VARCHAR(100) NOT NULL DEFAULT (''),
    [PhoneOrderID] VARCHAR(20) NOT NULL DEFAULT (''),
    [AllowMedSavingsBillCollect] BIT NOT NULL DEFAULT (0),
    [OPUSID] VARCHAR(20) NOT NULL DEFAULT (''),
    [CollectOnlyWhileClosed] BIT NOT NULL DEFAULT (0),
    [AllowNegativeCashDisbursements] BIT NOT NULL DEFAULT (0),
    [OldDebtWriteOffEnabled] BIT NOT NULL DEFAULT (1),
    [Tax2CollectionFundID] INT NOT NULL DEFAULT (0),
    [Tax3CollectionFundID] INT NOT NULL DEFAULT (0),
    [Tax4CollectionFundID] INT NOT NULL DEFAULT (0),
    [IsLANDAVELActive] BIT NOT NULL DEFAULT (0),
    [WriteOffReleaseDebt] BIT NOT NULL DEFAULT (0),
    [AssignedUserID] INT NOT NULL DEFAULT (0),
    [Jurisdiction] VARCHAR(100) NOT NULL DEFAULT (''),
    [EMType] VARCHAR(100) NOT NULL DEFAULT (''),
    [District] VARCHAR(100) NOT NULL DEFAULT (''),
    [BillingCode] VARCHAR(30) NOT NULL DEFAULT (''),
    [CollectInitialPercentBill] BIT NOT NULL DEFAULT (0),
    [CollectOnRelease] BIT NOT NULL DEFAULT (1),
    [CollectionAmountThreshold] INT NOT NULL DEFAULT (0),
    [FundGroupID] INT NULL,
    [IsOnsiteCommissaryFund] BIT NULL,
    [CollectWithPayroll] INT NULL,
    [SoundexName] CHAR (10) NULL,
    CONSTRAINT [PK_Entities] PRIMARY KEY CLUSTERED ([EntityID] ASC)
)

CREATE TABLE [dbo].[EntityHistory] (
    [HistoryID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [UserID] INT NOT NULL DEFAULT (0),
    [IsLocationChange] BIT NOT NULL DEFAULT (0),
    [IsIDChange] BIT NOT NULL DEFAULT (0),
    [DatePosted] DATETIME NOT NULL DEFAULT (GETDATE()),
    [SSN] VARCHAR(20) NOT NULL DEFAULT (''),
    [Location1] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location2] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location3] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location4] VARCHAR(100) NOT NULL DEFAULT (''),
    [PerDiemCustomerID] INT NOT NULL DEFAULT (0),
    [IsPerDiemChange] BIT NOT NULL DEFAULT (0),
    [IsPinChange] BIT NOT NULL DEFAULT (0),
    [Pin] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_EntityHistory] PRIMARY KEY CLUSTERED ([HistoryID] ASC)
)

CREATE TABLE [dbo].[EntityMessages] (
    [EntityMessageID] INT IDENTITY (1, 1) NOT NULL,
    [RecipientEntityID] INT NOT NULL DEFAULT (0),
    [SenderEntityID] INT NOT NULL DEFAULT (0),
    [SendDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [ReceiveDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [ReadDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [ReviewDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [ReviewUserID] INT NOT NULL DEFAULT (0),
    [EditorUserID] INT NOT NULL DEFAULT (0),
    [ReviewStatus] INT NOT NULL DEFAULT (0),
    [Subject_Orig] VARCHAR(200) NOT NULL DEFAULT (''),
    [Subject_Edited] VARCHAR(200) NOT NULL DEFAULT (''),
    [Message_Orig] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [Message_Edited] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [IsRead] BIT NOT NULL DEFAULT (0),
    [ReplyParentGUID] VARCHAR(36) NOT NULL DEFAULT (''),
    [IsExternalEmail] BIT NOT NULL DEFAULT (0),
    [IsExportedToEmailServer] BIT NOT NULL DEFAULT (0),
    [GUID] VARCHAR(36) NOT NULL DEFAULT (''),
    [BillTransactionID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_EntityMessages] PRIMARY KEY CLUSTERED ([EntityMessageID] ASC)
)

CREATE TABLE [dbo].[EntityReleaseActions] (
    [EntityReleaseActionID] INT IDENTITY (1, 1) NOT NULL,
    [EntityReleaseID] INT NOT NULL DEFAULT (0),
    [ActionType] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [IsProcessed] BIT NOT NULL DEFAULT (0),
    [ActionName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [DataType] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [DataValue1] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [DataValue2] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [ProcessType] TINYINT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_EntityReleaseActions] PRIMARY KEY CLUSTERED ([EntityReleaseActionID] ASC)
)

CREATE TABLE [dbo].[EntityReleases] (
    [EntityReleaseID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [ReleaseStep] INT NOT NULL DEFAULT (0),
    [LastUpdated] DATETIME NOT NULL DEFAULT (GETDATE()),
    [EntityReleaseVersion] TIMESTAMP NOT NULL,
    [StationID] INT NULL,
    [StationType] INT NULL,
    [UserID] INT NULL,
    CONSTRAINT [PK_EntityReleases] PRIMARY KEY CLUSTERED ([EntityReleaseID] ASC)
)

CREATE TABLE [dbo].[EntitySetAssignments] (
    [EntitySetAssignmentID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NULL,
    [EntitySetID] INT NULL,
    CONSTRAINT [PK_EntitySetAssignments] PRIMARY KEY CLUSTERED ([EntitySetAssignmentID] ASC)
)

CREATE TABLE [dbo].[EntitySets] (
    [EntitySetID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR(50) NULL,
    CONSTRAINT [PK_EntitySets] PRIMARY KEY CLUSTERED ([EntitySetID] ASC)
)

CREATE TABLE [dbo].[Facilities] (
    [FacilityID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR(50) NOT NULL DEFAULT (''),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [AllowedUserID] INT NOT NULL DEFAULT (0),
    [FacilityCode] VARCHAR(255) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_Facilities] PRIMARY KEY CLUSTERED ([FacilityID] ASC)
)

CREATE TABLE [dbo].[FacilityEntityDetails] (
    [FacilityEntityDetailID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [FacilityID] INT NOT NULL DEFAULT (0),
    [DateLastPayroll] DATETIME NOT NULL DEFAULT (GETDATE()),
    CONSTRAINT [PK_FacilityEntityDetails] PRIMARY KEY CLUSTERED ([FacilityEntityDetailID] ASC)
)

CREATE TABLE [dbo].[FileTransfers] (
    [FileTransferID] INT IDENTITY (1, 1) NOT NULL,
    [FileName] NVARCHAR(260) NOT NULL DEFAULT (''),
    [SiteCode] NVARCHAR(20) NOT NULL DEFAULT (''),
    [TransferTime] DATETIME NOT NULL DEFAULT (GETDATE()),
    [Type] INT NOT NULL DEFAULT (0),
    [Retries] INT NOT NULL DEFAULT (0),
    [StationName] NVARCHAR(25) NOT NULL DEFAULT (''),
    [UserID] INT NOT NULL DEFAULT (0),
    [WindowsUser] NVARCHAR(35) NOT NULL DEFAULT (''),
    [Message] NVARCHAR(255) NOT NULL DEFAULT (''),
    [WebserviceFileTransfer] BIT NOT NULL DEFAULT (0),
    [WebPackEmailCode] VARCHAR(MAX) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_FileTransfers] PRIMARY KEY CLUSTERED ([FileTransferID] ASC)
)

CREATE TABLE [dbo].[FinancialInterfaceDetails] (
    [FinancialInterfaceDetailID] INT IDENTITY (1, 1) NOT NULL,
    [FinancialInterfaceID] INT NOT NULL DEFAULT (0),
    [AttemptDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [Response] VARCHAR(2500) NOT NULL DEFAULT (''),
    [Success] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_FinancialInterfaceDetails] PRIMARY KEY CLUSTERED ([FinancialInterfaceDetailID] ASC)
)

CREATE TABLE [dbo].[FinancialInterfaces] (
    [FinancialInterfacesID] INT IDENTITY (1, 1) NOT NULL,
    [Guid] UNIQUEIDENTIFIER NOT NULL DEFAULT (NEWID()),
    [Type] INT NOT NULL DEFAULT (0),
    [DateCreated] DATETIME NOT NULL DEFAULT (GETDATE()),
    [IsComplete] BIT NOT NULL DEFAULT (0),
    [TransactionID] INT NOT NULL DEFAULT (0),
    [EntityID] INT NOT NULL DEFAULT (0),
    [FacilityID] INT NOT NULL DEFAULT (1),
    [Attempts] INT NULL,
    CONSTRAINT [PK_FinancialInterfaces] PRIMARY KEY CLUSTERED ([FinancialInterfacesID] ASC)
)

CREATE TABLE [dbo].[Forfeitures] (
    [ForfeitureID] INT IDENTITY (1, 1) NOT NULL,
    [ForfeitureDate] DATETIME NULL,
    CONSTRAINT [PK_Forfeitures] PRIMARY KEY CLUSTERED ([ForfeitureID] ASC)
)

CREATE TABLE [dbo].[FundGroups] (
    [FundGroupID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR(255) NULL,
    [IsActive] BIT NULL,
    [PreventSweep] BIT NULL,
    CONSTRAINT [PK_FundGroups] PRIMARY KEY CLUSTERED ([FundGroupID] ASC)
)

CREATE TABLE [dbo].[FundSweepDetails] (
    [FundSweepDetailID] INT IDENTITY (1, 1) NOT NULL,
    [TransactionID] INT NOT NULL DEFAULT (0),
    [StartDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [EndDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [CollectionsSweep] BIT NOT NULL DEFAULT (0),
    [FundGroupID] INT NULL,
    CONSTRAINT [PK_FundSweepDetails] PRIMARY KEY CLUSTERED ([FundSweepDetailID] ASC)
)

CREATE TABLE [dbo].[HandheldTransactions] (
    [HandheldLineID] INT IDENTITY (1, 1) NOT NULL,
    [HandheldCode] INT NOT NULL DEFAULT (0),
    [ProductID] INT NOT NULL DEFAULT (0),
    [EntityID] INT NOT NULL DEFAULT (0),
    [UserID] INT NOT NULL DEFAULT (0),
    [QtySold] INT NOT NULL DEFAULT (0),
    [QtyPaidFor] INT NOT NULL DEFAULT (0),
    [ResidentPrice] INT NOT NULL DEFAULT (0),
    [TaxRate] INT NOT NULL DEFAULT (0),
    [DateSold] DATETIME NOT NULL DEFAULT (GETDATE()),
    [ReceiptNumber] INT NOT NULL DEFAULT (0),
    [IsPosted] BIT NOT NULL DEFAULT (0),
    [HHTransactionID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_HandheldTransactions] PRIMARY KEY CLUSTERED ([HandheldLineID] ASC)
)

CREATE TABLE [dbo].[IVRCalls] (
    [IVRCallID] INT IDENTITY (1, 1) NOT NULL,
    [DateCallStart] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateCallEnd] DATETIME NOT NULL DEFAULT (GETDATE()),
    [CallSeconds] INT NOT NULL DEFAULT (0),
    [CallHour] INT NOT NULL DEFAULT (0),
    [EntityID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_IVRCalls] PRIMARY KEY CLUSTERED ([IVRCallID] ASC)
)

CREATE TABLE [dbo].[IndigentEmailChoices] (
    [IndigentEmailChoiceID] INT IDENTITY (1, 1) NOT NULL,
    [ResidentGUID] UNIQUEIDENTIFIER NOT NULL DEFAULT (NEWID()),
    [ChoseEmail] BIT NOT NULL DEFAULT (0),
    [ChoiceDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [EffectiveDate] DATETIME NULL,
    CONSTRAINT [PK_IndigentEmailChoices] PRIMARY KEY CLUSTERED ([IndigentEmailChoiceID] ASC)
)

CREATE TABLE [dbo].[InterfaceMappings] (
    [InterfaceMappingID] INT IDENTITY (1, 1) NOT NULL,
    [InterfaceType] INT NOT NULL DEFAULT (0),
    [Mapping1ID] INT NULL,
    [Mapping2ID] INT NULL,
    [ExportID] VARCHAR(100) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_InterfaceMappings] PRIMARY KEY CLUSTERED ([InterfaceMappingID] ASC)
)

CREATE TABLE [dbo].[InterfaceTransactionDetails] (
    [TransactionID] INT NOT NULL DEFAULT (0),
    [InterfaceTransactionID] VARCHAR(100) NOT NULL DEFAULT (''),
    [InterfaceCode] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_InterfaceTransactionDetails] PRIMARY KEY CLUSTERED ([TransactionID] ASC)
)

CREATE TABLE [dbo].[InventoryDetails] (
    [InventoryDetailID] INT IDENTITY (1, 1) NOT NULL,
    [CustomerSiteID] INT NOT NULL DEFAULT (0),
    [TransactionID] INT NOT NULL DEFAULT (0),
    [CustomerEntityID] INT NOT NULL DEFAULT (0),
    [VendorProductID] INT NOT NULL DEFAULT (0),
    [ProductID] INT NOT NULL DEFAULT (0),
    [Type] INT NOT NULL DEFAULT (0),
    [UnitsReceived] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [UnitsOrdered] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [UnitRcvTotalAmount] INT NOT NULL DEFAULT (0),
    [UnitOrderTotalAmount] INT NOT NULL DEFAULT (0),
    [QtyReceived] INT NOT NULL DEFAULT (0),
    [QtyOrdered] INT NOT NULL DEFAULT (0),
    [ResidentPrice] INT NOT NULL DEFAULT (0),
    [VendorPrice] INT NOT NULL DEFAULT (0),
    [UnitPrice] INT NOT NULL DEFAULT (0),
    [SubTotalAmount] INT NOT NULL DEFAULT (0),
    [TaxAmount] INT NOT NULL DEFAULT (0),
    [TotalAmount] INT NOT NULL DEFAULT (0),
    [LineMessage] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [ProductOrderCode] INT NOT NULL DEFAULT (0),
    [PurchaseName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [SKU] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [PurchaseUnit] INT NOT NULL DEFAULT (0),
    [SalePiecesPerUnit] INT NOT NULL DEFAULT (0),
    [TaxRate] INT NOT NULL DEFAULT (0),
    [DateOrdered] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateReceived] DATETIME NOT NULL DEFAULT (GETDATE()),
    [PurchaseGroupName] CHAR(20) NOT NULL DEFAULT (''),
    [PurchaseGroupCode] INT NOT NULL DEFAULT (0),
    [PurchaseNameSpanish] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [ResidentQtyRequested] INT NOT NULL DEFAULT (0),
    [RequestQty] INT NOT NULL DEFAULT (0),
    [QtyShipped] INT NOT NULL DEFAULT (0),
    [QtyScanShipped] INT NOT NULL DEFAULT (0),
    [CreditReference] CHAR(30) NOT NULL DEFAULT (''),
    [AccountNumber] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [SubAccount] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [BlanketAward] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [ExpiryDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [TaxRate2] INT NOT NULL DEFAULT (0),
    [TaxRate3] INT NOT NULL DEFAULT (0),
    [TaxRate4] INT NOT NULL DEFAULT (0),
    [TaxAmount2] INT NOT NULL DEFAULT (0),
    [TaxAmount3] INT NOT NULL DEFAULT (0),
    [TaxAmount4] INT NOT NULL DEFAULT (0),
    [TaxAmountShipped] INT NULL,
    [TaxAmountPriority] BIT NULL,
    [CreditReason] INT NULL,
    [VendingMachineID] INT NULL,
    CONSTRAINT [PK_InventoryDetails] PRIMARY KEY CLUSTERED ([InventoryDetailID] ASC)
)

CREATE TABLE [dbo].[InventoryProductFundAssignments] (
    [InventoryProductFundAssignmentID] INT IDENTITY (1, 1) NOT NULL,
    [FundID] INT NOT NULL DEFAULT (0),
    [InventoryProductID] INT NOT NULL DEFAULT (0),
    [FacilityID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_InventoryProductFundAssignments] PRIMARY KEY CLUSTERED ([InventoryProductFundAssignmentID] ASC)
)

CREATE TABLE [dbo].[InventoryProducts] (
    [InventoryProductID] INT IDENTITY (1, 1) NOT NULL,
    [ProductID] INT NOT NULL DEFAULT (0),
    [InventoryID] INT NOT NULL DEFAULT (0),
    [IsStocked] BIT NOT NULL DEFAULT (0),
    [StockLocation] INT NOT NULL DEFAULT (0),
    [QtyReorder] INT NOT NULL DEFAULT (0),
    [ReorderMethod] INT NOT NULL DEFAULT (0),
    [ReorderWeeks] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [IsOnsiteItem] BIT NOT NULL DEFAULT (0),
    [QtyOutOfStock] INT NOT NULL DEFAULT (0),
    [IsQtyTracked] BIT NOT NULL DEFAULT (0),
    [Vendor1ID] INT NOT NULL DEFAULT (0),
    [Vendor2ID] INT NOT NULL DEFAULT (0),
    [Vendor3ID] INT NOT NULL DEFAULT (0),
    [Vendor4ID] INT NOT NULL DEFAULT (0),
    [Vendor5ID] INT NOT NULL DEFAULT (0),
    [LastCost] INT NOT NULL DEFAULT (0),
    [PropertyGroupID] INT NOT NULL DEFAULT (0),
    [BinLocation1] VARCHAR(50) NOT NULL DEFAULT (''),
    [BinLocation2] VARCHAR(50) NOT NULL DEFAULT (''),
    [BinLocation3] VARCHAR(50) NOT NULL DEFAULT (''),
    [BinLocation4] VARCHAR(50) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_InventoryProducts] PRIMARY KEY CLUSTERED ([InventoryProductID] ASC)
)

CREATE TABLE [dbo].[InvoiceDetails] (
    [InvoiceDetailID] INT IDENTITY (1, 1) NOT NULL,
    [SaleEntityID] INT NULL,
    [OrderEntityID] INT NULL,
    [ProductID] INT NULL,
    [QtyShipped] INT NULL,
    [QtyOrdered] INT NULL,
    [QtyCredited] INT NULL,
    [InvoiceID] INT NULL,
    [ResidentPrice] INT NULL,
    [VendorPrice] INT NULL,
    [TaxRate] INT NULL,
    [SubTotalAmount] INT NULL,
    [TaxAmount] INT NULL,
    [TotalAmount] INT NULL,
    [LineMessage] VARCHAR(500) NOT NULL DEFAULT (''),
    [ProductOrderCode] VARCHAR(10) NOT NULL DEFAULT (''),
    [BalanceAfter] INT NULL,
    [QtyPendingCredit] INT NULL,
    [CreditInvoiceID] INT NULL,
    [ProductGroupID] INT NULL,
    [DateFinalized] DATETIME NOT NULL DEFAULT (GETDATE()),
    [CreditLineMessage] VARCHAR(500) NOT NULL DEFAULT (''),
    [SaleLocation1] VARCHAR(10) NOT NULL DEFAULT (''),
    [HHReceiptNumber] BIGINT NOT NULL DEFAULT (0),
    [UserID] INT NOT NULL DEFAULT (0),
    [CustomerSIteID] INT NOT NULL DEFAULT (0),
    [CommissionExemptAmount] INT NOT NULL DEFAULT (0),
    [TaxRate2] INT NOT NULL DEFAULT (0),
    [TaxRate3] INT NOT NULL DEFAULT (0),
    [TaxRate4] INT NOT NULL DEFAULT (0),
    [TaxAmount2] INT NOT NULL DEFAULT (0),
    [TaxAmount3] INT NOT NULL DEFAULT (0),
    [TaxAmount4] INT NOT NULL DEFAULT (0),
    [RemoteEntityID] INT NOT NULL DEFAULT (0),
    [CreditReason] INT NOT NULL DEFAULT (0),
    [IsWebOrder] BIT NOT NULL DEFAULT (0),
    [IsVendOrder] BIT NULL,
    [VendingMachineID] INT NULL,
    CONSTRAINT [PK_InvoiceDetails] PRIMARY KEY CLUSTERED ([InvoiceDetailID] ASC)
)

CREATE TABLE [dbo].[Invoices] (
    [InvoiceID] INT IDENTITY (1, 1) NOT NULL,
    [SaleEntityID] INT NULL,
    [DateFinalized] DATETIME NULL,
    [IsFinalized] BIT NULL,
    [SubTotalAmount] INT NULL,
    [TaxAmount] INT NULL,
    [TotalAmount] INT NULL,
    [Reference] VARCHAR(30) NOT NULL DEFAULT (''),
    [CheckID] INT NULL,
    [IsPaid] BIT NULL,
    [DatePaid] DATETIME NULL,
    [Comment] VARCHAR(2000) NOT NULL DEFAULT (''),
    [IsCredit] BIT NULL,
    [IsOnsite] BIT NOT NULL DEFAULT (0),
    [IsIndigent] BIT NOT NULL DEFAULT (0),
    [IsHandheld] BIT NOT NULL DEFAULT (0),
    [BankAccountID] INT NOT NULL DEFAULT (0),
    [CustomerSiteID] INT NOT NULL DEFAULT (0),
    [CommissionPercent] INT NOT NULL DEFAULT (0),
    [TaxAmount2] INT NOT NULL DEFAULT (0),
    [TaxAmount3] INT NOT NULL DEFAULT (0),
    [TaxAmount4] INT NOT NULL DEFAULT (0),
    [RestrictionID] INT NOT NULL DEFAULT (0),
    [IsCollect] BIT NOT NULL DEFAULT (0),
    [GUID] VARCHAR(36) NOT NULL DEFAULT (''),
    [PostingID] INT NOT NULL DEFAULT (0),
    [IsVending] BIT NULL,
    CONSTRAINT [PK_Invoices] PRIMARY KEY CLUSTERED ([InvoiceID] ASC)
)

CREATE TABLE [dbo].[JobAssignments] (
    [JobAssignmentID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [JobID] INT NOT NULL DEFAULT (0),
    [DateAssigned] DATETIME NOT NULL DEFAULT (GETDATE()),
    [IsActive] BIT NULL,
    [JobPayGradeID] INT NOT NULL DEFAULT (0),
    [AssignUserID] INT NOT NULL DEFAULT (0),
    [TerminateUserID] INT NOT NULL DEFAULT (0),
    [DateTerminated] DATETIME NOT NULL DEFAULT (GETDATE()),
    [Comment] VARCHAR(2000) NOT NULL DEFAULT (''),
    [FacilityID] INT NOT NULL DEFAULT (0),
    [IsDeleted] BIT NOT NULL DEFAULT (0),
    [DeleteUserID] INT NOT NULL DEFAULT (0),
    [DateDeleted] DATETIME NOT NULL DEFAULT (GETDATE()),
    [IsTimesheet] BIT NOT NULL DEFAULT (0),
    [UnpaidDaysWorked] INT NOT NULL DEFAULT (0),
    [UnpaidHoursWorked] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [UnpaidOTHoursWorked] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [UnpaidBonusAmount] INT NOT NULL DEFAULT (0),
    [Wk1Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [Wk2Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [Wk3Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [Wk4Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [Wk5Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [Wk6Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [UnpaidBonusHoursWorked] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [PayrollComment] VARCHAR(1000) NOT NULL DEFAULT (''),
    [CreatedStationID] INT NOT NULL DEFAULT (0),
    [UserID] INT NOT NULL DEFAULT (0),
    [DateRemoved] DATETIME NOT NULL DEFAULT (GETDATE()),
    [IsPaid] BIT NOT NULL DEFAULT (0),
    [SundayStatus] INT NOT NULL DEFAULT (1),
    [MondayStatus] INT NOT NULL DEFAULT (1),
    [TuesdayStatus] INT NOT NULL DEFAULT (1),
    [WednesdayStatus] INT NOT NULL DEFAULT (1),
    [ThursdayStatus] INT NOT NULL DEFAULT (1),
    [FridayStatus] INT NOT NULL DEFAULT (1),
    [SaturdayStatus] INT NOT NULL DEFAULT (1),
    [PayTransID] INT NOT NULL DEFAULT (0),
    [NumDays] INT NOT NULL DEFAULT (0),
    [DaysAssigned] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_JobAssignments] PRIMARY KEY CLUSTERED ([JobAssignmentID] ASC)
)

CREATE TABLE [dbo].[JobPaygrades] (
    [PayGradeID] INT IDENTITY (1, 1) NOT NULL,
    [JobID] INT NOT NULL DEFAULT (0),
    [Name] VARCHAR(50) NOT NULL DEFAULT (''),
    [GradeLevel] INT NOT NULL DEFAULT (0),
    [DaysUntilPromotion] INT NOT NULL DEFAULT (0),
    [IsAutoPromote] BIT NOT NULL DEFAULT (0),
    [PayRate] INT NOT NULL DEFAULT (0),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [PayRateMonthly] INT NOT NULL DEFAULT (0),
    [PayType] INT NOT NULL DEFAULT (0),
    [PayRateHourly] INT NOT NULL DEFAULT (0),
    [PayRateOvertimeHourly] INT NOT NULL DEFAULT (0),
    [PayRateBonusHourly] INT NOT NULL DEFAULT (0),
    [MaxAssignments] INT NOT NULL DEFAULT (0),
    [HourlyPayRate] INT NULL,
    [OvertimeHourlyPayRate] INT NULL,
    CONSTRAINT [PK_JobPaygrades] PRIMARY KEY CLUSTERED ([PayGradeID] ASC)
)

CREATE TABLE [dbo].[JobPayrollDetails] (
    [JobPayrollDetailID] INT IDENTITY (1, 1) NOT NULL,
    [UserID] INT NOT NULL DEFAULT (0),
    [DateStart] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateEnd] DATETIME NOT NULL DEFAULT (GETDATE()),
    [PayTransID] INT NOT NULL DEFAULT (0),
    [DaysWorked] INT NOT NULL DEFAULT (0),
    [JobAssignmentID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_JobPayrollDetails] PRIMARY KEY CLUSTERED ([JobPayrollDetailID] ASC)
)

CREATE TABLE [dbo].[Journal] (
    [EntryID] INT IDENTITY (1, 1) NOT NULL,
    [TransactionID] INT NOT NULL DEFAULT (0),
    [AccountID] INT NOT NULL DEFAULT (0),
    [CRAmount] MONEY NOT NULL DEFAULT (0),
    [DBAmount] MONEY NOT NULL DEFAULT (0),
    [DatePosted] DATETIME NOT NULL DEFAULT (GETDATE()),
    CONSTRAINT [PK_Journal] PRIMARY KEY CLUSTERED ([EntryID] ASC)
)

CREATE TABLE [dbo].[KioskTransactionBondRelationships] (
    [KioskTransactionBondRelationhipID] INT IDENTITY (1, 1) NOT NULL,
    [KioskTransactionID] INT NOT NULL DEFAULT (0),
    [BondTransactionID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_KioskTransactionBondRelationships] PRIMARY KEY CLUSTERED ([KioskTransactionBondRelationhipID] ASC)
)

CREATE TABLE [dbo].[KioskTransactions] (
    [KioskTransactionID] INT IDENTITY (1, 1) NOT NULL,
    [ReceiptNumber] VARCHAR(50) NOT NULL DEFAULT (''),
    [TransactionType] INT NOT NULL DEFAULT (0),
    [Amount] INT NOT NULL DEFAULT (0),
    [FeeAmount] INT NOT NULL DEFAULT (0),
    [QtyCredit] INT NOT NULL DEFAULT (0),
    [Qty1] INT NOT NULL DEFAULT (0),
    [Qty5] INT NOT NULL DEFAULT (0),
    [Qty10] INT NOT NULL DEFAULT (0),
    [Qty20] INT NOT NULL DEFAULT (0),
    [Qty50] INT NOT NULL DEFAULT (0),
    [Qty100] INT NOT NULL DEFAULT (0),
    [DatePosted] DATETIME NOT NULL DEFAULT (GETDATE()),
    [Comment] VARCHAR(255) NOT NULL DEFAULT (''),
    [Depositor] VARCHAR(100) NOT NULL DEFAULT (''),
    [CCNumber] VARBINARY(25) NOT NULL,
    [CCAuthorization] VARCHAR(50) NOT NULL DEFAULT (''),
    [CCLocation] VARCHAR(50) NOT NULL DEFAULT (''),
    [CCTransactionID] VARCHAR(50) NOT NULL DEFAULT (''),
    [CCExpiration] VARBINARY(50) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [GiftCardNumber] VARCHAR(50) NOT NULL DEFAULT (''),
    [ATMCode] VARCHAR(25) NOT NULL DEFAULT (''),
    [IsPosted] BIT NOT NULL DEFAULT (0),
    [IsComplete] BIT NOT NULL DEFAULT (0),
    [Timestamp] TIMESTAMP NOT NULL,
    [GUID] VARCHAR(36) NOT NULL DEFAULT (''),
    [OtherFee] INT NOT NULL DEFAULT (0),
    [IsExported] BIT NOT NULL DEFAULT (0),
    [PhoneAccount] VARCHAR(50) NOT NULL DEFAULT (''),
    [DepositorFirstName] VARCHAR(50) NOT NULL DEFAULT (''),
    [DepositorLastName] VARCHAR(50) NOT NULL DEFAULT (''),
    [Address] VARCHAR(50) NOT NULL DEFAULT (''),
    [Address2] VARCHAR(50) NOT NULL DEFAULT (''),
    [City] VARCHAR(50) NOT NULL DEFAULT (''),
    [State] VARCHAR(20) NOT NULL DEFAULT (''),
    [ZIP] VARCHAR(10) NOT NULL DEFAULT (''),
    [LastExportError] VARCHAR(500) NOT NULL DEFAULT (''),
    [PhoneProviderID] INT NOT NULL DEFAULT (0),
    [DepositorPhone] VARCHAR(25) NOT NULL DEFAULT (''),
    [DLNumber] VARCHAR(MAX) NULL,
    [DepositorDOB] DATETIME NULL,
    CONSTRAINT [PK_KioskTransactions] PRIMARY KEY CLUSTERED ([KioskTransactionID] ASC)
)

CREATE TABLE [dbo].[KitProducts] (
    [KitProductLineID] INT IDENTITY (1, 1) NOT NULL,
    [KitProductID] INT NOT NULL DEFAULT (0),
    [PartProductID] INT NOT NULL DEFAULT (0),
    [Qty] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_KitProducts] PRIMARY KEY CLUSTERED ([KitProductLineID] ASC)
)

CREATE TABLE [dbo].[Locations] (
    [LocationID] INT IDENTITY (1, 1) NOT NULL,
    [Name] NVARCHAR(100) NOT NULL DEFAULT (''),
    [Type] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_Locations] PRIMARY KEY CLUSTERED ([LocationID] ASC)
)

CREATE TABLE [dbo].[PRITANIXTransactions] (
    [TransactionID] INT NOT NULL DEFAULT (0),
    [DebitAccount] VARCHAR(50) NULL,
    [CreditAccount] VARCHAR(50) NULL,
    [TransactionType] INT NULL,
    [WriteAmount] INT NULL,
    [CashDrawerID] INT NULL,
    [PrimaryEntityID] INT NULL,
    [SecEntityID] INT NULL,
    [DatePosted] DATETIME NULL,
    CONSTRAINT [PK_PRITANIXTransactions] PRIMARY KEY CLUSTERED ([TransactionID] ASC)
)

CREATE TABLE [dbo].[PasswordHistory] (
    [PasswordHistoryID] INT IDENTITY (1, 1) NOT NULL,
    [UserID] INT NOT NULL DEFAULT (0),
    [Password] VARBINARY(MAX) NOT NULL,
    [DateCreated] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateEnded] DATETIME NOT NULL DEFAULT (GETDATE()),
    [UserReset] INT NULL,
    CONSTRAINT [PK_PasswordHistory] PRIMARY KEY CLUSTERED ([PasswordHistoryID] ASC)
)

CREATE TABLE [dbo].[PaymentPlans] (
    [PaymentPlanID] INT IDENTITY (1, 1) NOT NULL,
    [DatePosted] DATETIME NULL,
    [UserOpened] INT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [AgreementFormGUID] VARCHAR(36) NULL,
    [DatePlanStart] DATETIME NULL,
    [Comment] VARCHAR(1000) NULL,
    [PaymentAmount] INT NULL,
    [DayDue] INT NULL,
    [IsActive] BIT NOT NULL DEFAULT (0),
    [IsConfirmed] BIT NULL,
    [DateClosed] DATETIME NULL,
    [UserClosed] INT NULL,
    [InmateContactID] INT NULL,
    [EmployerContactID] INT NULL,
    [InitialDebtAmount] INT NULL,
    [GUIDRef] VARCHAR(36) NOT NULL DEFAULT (''),
    [NextDueDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateCreated] DATETIME NOT NULL DEFAULT (GETDATE()),
    [FirstPayDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [AuthFormPath] VARCHAR(75) NOT NULL DEFAULT (''),
    [AgreementFormPath] VARCHAR(75) NOT NULL DEFAULT (''),
    [MonthlyPaymentAmount] INT NOT NULL DEFAULT (0),
    [Notes] VARCHAR(1000) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_PaymentPlans] PRIMARY KEY CLUSTERED ([PaymentPlanID] ASC)
)

CREATE TABLE [dbo].[PayrollDetails] (
    [PayrollDetailID] INT IDENTITY (1, 1) NOT NULL,
    [TransactionID] INT NOT NULL DEFAULT (0),
    [PayPeriodStartDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [PayPeriodEndDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [MonthlyRate] INT NOT NULL DEFAULT (0),
    [DaysPaid] INT NOT NULL DEFAULT (0),
    [DailyRate] INT NOT NULL DEFAULT (0),
    [HoursPaid] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [HourlyRate] INT NOT NULL DEFAULT (0),
    [OTHoursPaid] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [OTHourlyRate] INT NOT NULL DEFAULT (0),
    [BonusHoursPaid] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [BonusHourlyRate] INT NOT NULL DEFAULT (0),
    [BonusAmount] INT NOT NULL DEFAULT (0),
    [Wk1Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [Wk2Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [Wk3Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [Wk4Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [Wk5Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [Wk6Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    [Comment] VARCHAR(1000) NULL,
    CONSTRAINT [PK_PayrollDetails] PRIMARY KEY CLUSTERED ([PayrollDetailID] ASC)
)

CREATE TABLE [dbo].[PendingCashLoads] (
    [PendingCashLoadID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [Qty1] SMALLINT NOT NULL DEFAULT (0),
    [Qty5] SMALLINT NOT NULL DEFAULT (0),
    [Qty10] SMALLINT NOT NULL DEFAULT (0),
    [Qty20] SMALLINT NOT NULL DEFAULT (0),
    [Qty50] SMALLINT NOT NULL DEFAULT (0),
    [Qty100] SMALLINT NOT NULL DEFAULT (0),
    [Qty1Cent] SMALLINT NOT NULL DEFAULT (0),
    [Qty5Cent] SMALLINT NOT NULL DEFAULT (0),
    [Qty10Cent] SMALLINT NOT NULL DEFAULT (0),
    [Qty25Cent] SMALLINT NOT NULL DEFAULT (0),
    [Qty100Cent] SMALLINT NOT NULL DEFAULT (0),
    [StationID] INT NOT NULL DEFAULT (0),
    [CashDrawerID] INT NOT NULL DEFAULT (0),
    [Qty50Cent] INT NOT NULL DEFAULT (0),
    [Qty2] INT NOT NULL DEFAULT (0),
    [AddDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [Processed] BIT NOT NULL DEFAULT (0),
    [ItemGuid] VARCHAR(36) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_PendingCashLoads] PRIMARY KEY CLUSTERED ([PendingCashLoadID] ASC)
)

CREATE TABLE [dbo].[PendingExportsDetails] (
    [PendingExportDetailID] INT IDENTITY (1, 1) NOT NULL,
    [PendingExportID] INT NOT NULL DEFAULT (0),
    [PendingExportAttemptDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [Response] VARCHAR(2500) NOT NULL DEFAULT (''),
    [Success] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_PendingExportsDetails] PRIMARY KEY CLUSTERED ([PendingExportDetailID] ASC)
)

CREATE TABLE [dbo].[PendingExports] (
    [PendingExportID] INT IDENTITY (1, 1) NOT NULL,
    [ExportType] INT NOT NULL DEFAULT (0),
    [ExportDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [IsExported] BIT NOT NULL DEFAULT (0),
    [ExportData] VARCHAR(MAX) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_PendingExports] PRIMARY KEY CLUSTERED ([PendingExportID] ASC)
)

CREATE TABLE [dbo].[PerDiem] (
    [PerDiemID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [PerDiemEntityID] INT NOT NULL DEFAULT (0),
    [UserIDOpen] INT NOT NULL DEFAULT (0),
    [UserIDClose] INT NOT NULL DEFAULT (0),
    [IsClosed] BIT NOT NULL DEFAULT (0),
    [DateStart] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateEnd] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateOpened] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateClosed] DATETIME NOT NULL DEFAULT (GETDATE()),
    CONSTRAINT [PK_PerDiem] PRIMARY KEY CLUSTERED ([PerDiemID] ASC)
)

CREATE TABLE [dbo].[PhoneTimeRefundRetries] (
    [PhoneTimeRefundRetriesID] INT IDENTITY (1, 1) NOT NULL,
    [PrimaryEntityID] INT NOT NULL DEFAULT (0),
    [SecondaryEntityID] INT NOT NULL DEFAULT (0),
    [Amount] INT NOT NULL DEFAULT (0),
    [IsComplete] BIT NOT NULL DEFAULT (0),
    [Type] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_PhoneTimeRefundRetries] PRIMARY KEY CLUSTERED ([PhoneTimeRefundRetriesID] ASC)
)

CREATE TABLE [dbo].[Postings] (
    [PostingID] INT IDENTITY (1, 1) NOT NULL,
    [GuidRef] UNIQUEIDENTIFIER NOT NULL DEFAULT (NEWID()),
    [DateStarted] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateComplete] DATETIME NOT NULL DEFAULT (GETDATE()),
    [Status] TINYINT NOT NULL DEFAULT (0),
    [FacilityID] INT NOT NULL DEFAULT (0),
    [Type] TINYINT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_Postings] PRIMARY KEY CLUSTERED ([PostingID] ASC)
)

CREATE TABLE [dbo].[PreBookingDetails] (
    [PreBookingDetailID] INT IDENTITY (1, 1) NOT NULL,
    [PreBookingID] INT NOT NULL DEFAULT (0),
    [TransactionID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_PreBookingDetails] PRIMARY KEY CLUSTERED ([PreBookingDetailID] ASC)
)

CREATE TABLE [dbo].[PreBookings] (
    [PreBookingID] INT IDENTITY (1, 1) NOT NULL,
    [FirstName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [MiddleName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [LastName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [Suffix] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [DateOfBirth] DATETIME NOT NULL DEFAULT (GETDATE()),
    [Status] INT NOT NULL DEFAULT (0),
    [DateCreated] DATETIME NOT NULL DEFAULT (GETDATE()),
    [ID] VARCHAR(20) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_PreBookings] PRIMARY KEY CLUSTERED ([PreBookingID] ASC)
)

CREATE TABLE [dbo].[Preorders] (
    [LineID] INT IDENTITY (1, 1) NOT NULL,
    [SaleEntityID] INT NOT NULL DEFAULT (0),
    [OrderEntityID] INT NOT NULL DEFAULT (0),
    [ProductID] INT NOT NULL DEFAULT (0),
    [Quantity] INT NOT NULL DEFAULT (0),
    [IsPosted] BIT NOT NULL DEFAULT (0),
    [InvoiceID] INT NOT NULL DEFAULT (0),
    [CreditInvoiceID] INT NOT NULL DEFAULT (0),
    [QtyOrdered] INT NOT NULL DEFAULT (0),
    [LineMessage] VARCHAR(500) NOT NULL DEFAULT (''),
    [HandheldLineID] INT NOT NULL DEFAULT (0),
    [CustomerSiteID] INT NOT NULL DEFAULT (0),
    [DateCreated] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateUpdated] DATETIME NOT NULL DEFAULT (GETDATE()),
    [UserUpdated] INT NOT NULL DEFAULT (0),
    [IsWebOrder] BIT NOT NULL DEFAULT (0),
    [RemoteEntityID] INT NOT NULL DEFAULT (0),
    [VendingMachineID] INT NOT NULL DEFAULT (0),
    [PostingID] INT NULL,
    [WebPricePaid] INT NULL,
    CONSTRAINT [PK_Preorders] PRIMARY KEY CLUSTERED ([LineID] ASC)
)

CREATE TABLE [dbo].[PriceLists] (
    [PriceListID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR(500) NOT NULL DEFAULT (''),
    [DateLastUpdated] DATETIME NOT NULL DEFAULT (GETDATE()),
    [LastUpdateUserID] INT NOT NULL DEFAULT (0),
    [MarkupMethod] INT NOT NULL DEFAULT (0),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [TaxRateDefault] INT NOT NULL DEFAULT (0),
    [AllowedUserID] INT NOT NULL DEFAULT (0),
    [WarehousePricelistID] INT NOT NULL DEFAULT (0),
    [SeparateExemptions] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_PriceLists] PRIMARY KEY CLUSTERED ([PriceListID] ASC)
)

CREATE TABLE [dbo].[ProductGroups] (
    [GroupID] INT IDENTITY (1, 1) NOT NULL,
    [GroupCode] INT NOT NULL DEFAULT (0),
    [Name] NVARCHAR(20) NOT NULL DEFAULT (''),
    [PrintPriority] INT NOT NULL DEFAULT (0),
    [OrderPriority] INT NOT NULL DEFAULT (0),
    [MinItemCode] INT NOT NULL DEFAULT (0),
    [MaxItemCode] INT NOT NULL DEFAULT (0),
    [SitePurchaseLimit] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_ProductGroups] PRIMARY KEY CLUSTERED ([GroupID] ASC)
)

CREATE TABLE [dbo].[ProductPricing] (
    [PricingID] INT IDENTITY (1, 1) NOT NULL,
    [ProductID] INT NOT NULL DEFAULT (0),
    [PriceListID] INT NOT NULL DEFAULT (0),
    [ResidentPrice] INT NOT NULL DEFAULT (0),
    [SitePrice] INT NOT NULL DEFAULT (0),
    [TaxRate] INT NOT NULL DEFAULT (0),
    [MarkupPercent] INT NOT NULL DEFAULT (0),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [IsTaxable] BIT NOT NULL DEFAULT (0),
    [PickList] INT NOT NULL DEFAULT (0),
    [CommissionableAmount] INT NOT NULL DEFAULT (0),
    [ExemptAmount] INT NOT NULL DEFAULT (0),
    [IsAutoPrice] BIT NOT NULL DEFAULT (1),
    [IsIndigent] BIT NOT NULL DEFAULT (0),
    [OutOfStock] BIT NOT NULL DEFAULT (0),
    [UserID] INT NOT NULL DEFAULT (1),
    [DateChanged] DATETIME NOT NULL DEFAULT (GETDATE()),
    [TaxRate2] INT NOT NULL DEFAULT (0),
    [TaxRate3] INT NOT NULL DEFAULT (0),
    [TaxRate4] INT NOT NULL DEFAULT (0),
    [IsTaxable2] BIT NOT NULL DEFAULT (0),
    [IsTaxable3] BIT NOT NULL DEFAULT (0),
    [IsTaxable4] BIT NOT NULL DEFAULT (0),
    [Mass] INT NOT NULL DEFAULT (0),
    [Volume] INT NOT NULL DEFAULT (0),
    [IsActiveWeb] BIT NOT NULL DEFAULT (0),
    [WebPrice] INT NOT NULL DEFAULT (0),
    [IsActiveVend] BIT NOT NULL DEFAULT (0),
    [VendPrice] INT NOT NULL DEFAULT (0),
    [WebMarkupPercent] INT NOT NULL DEFAULT (0),
    [VendMarkupPercent] INT NOT NULL DEFAULT (0),
    [WebTaxable] BIT NOT NULL DEFAULT (0),
    [WebTaxable2] BIT NOT NULL DEFAULT (0),
    [WebTaxable3] BIT NOT NULL DEFAULT (0),
    [WebTaxable4] BIT NOT NULL DEFAULT (0),
    [WebTaxRate] INT NOT NULL DEFAULT (0),
    [WebTaxRate2] INT NOT NULL DEFAULT (0),
    [WebTaxRate3] INT NOT NULL DEFAULT (0),
    [WebTaxRate4] INT NOT NULL DEFAULT (0),
    [TaxExemptAmount] INT NULL,
    CONSTRAINT [PK_ProductPricing] PRIMARY KEY CLUSTERED ([PricingID] ASC)
)

CREATE TABLE [dbo].[ProductUPCs] (
    [UPC] NVARCHAR(50) NOT NULL DEFAULT (''),
    [ProductID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_ProductUPCs] PRIMARY KEY CLUSTERED ([UPC] ASC)
)

CREATE TABLE [dbo].[Products] (
    [ProductID] INT IDENTITY (1, 1) NOT NULL,
    [SiteID] INT NULL,
    [OrderCode] INT NULL,
    [ShortDescription] NVARCHAR(255) NULL,
    [SalePrice] INT NULL,
    [VendorPrice] INT NULL,
    [TaxRate] INT NULL,
    [GroupID] INT NULL,
    [IsActive] BIT NULL,
    [QtyOnHand] INT NOT NULL DEFAULT (0),
    [QtyOnOrder] INT NOT NULL DEFAULT (0),
    [QtyOutofStock] INT NOT NULL DEFAULT (0),
    [QtyReorder] INT NOT NULL DEFAULT (0),
    [AverageCost] INT NOT NULL DEFAULT (0),
    [LastCost] INT NOT NULL DEFAULT (0),
    [LastPurchaseDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [LastCountDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [LastPurchaseVendor] INT NOT NULL DEFAULT (0),
    [IsQtyTracked] BIT NOT NULL DEFAULT (0),
    [IsOnsiteItem] BIT NOT NULL DEFAULT (0),
    [Vendor1ID] INT NOT NULL DEFAULT (0),
    [Vendor2ID] INT NOT NULL DEFAULT (0),
    [Vendor3ID] INT NOT NULL DEFAULT (0),
    [Vendor4ID] INT NOT NULL DEFAULT (0),
    [Vendor5ID] INT NOT NULL DEFAULT (0),
    [StockLocation] INT NOT NULL DEFAULT (0),
    [Comment] NVARCHAR(2000) NOT NULL DEFAULT ('0'),
    [LongDescription] NVARCHAR(2000) NOT NULL DEFAULT ('0'),
    [ReorderMethod] INT NOT NULL DEFAULT (0),
    [ReorderWeeks] DECIMAL(19, 4) NOT NULL DEFAULT (2),
    [ShortDescSpanish] NVARCHAR(255) NOT NULL DEFAULT (''),
    [TinyDescription] NVARCHAR(50) NOT NULL DEFAULT (''),
    [IsKit] BIT NOT NULL DEFAULT (0),
    [SalesUnit] INT NOT NULL DEFAULT (0),
    [ExemptAmount] INT NOT NULL DEFAULT (0),
    [IsIndigent] BIT NOT NULL DEFAULT (0),
    [PiecesSold] INT NOT NULL DEFAULT (1),
    [WarehouseOutOfStock] BIT NOT NULL DEFAULT (0),
    [PhoneticDescription] NVARCHAR(255) NOT NULL DEFAULT (''),
    [OnsiteAltExportCodeEnabled] BIT NOT NULL DEFAULT (0),
    [OnSiteAltExportCode] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_Products] PRIMARY KEY CLUSTERED ([ProductID] ASC)
)

CREATE TABLE [dbo].[PropertyGroup] (
    [PropertyGroupID] INT IDENTITY (1, 1) NOT NULL,
    [GroupName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [AllowDuplicates] BIT NOT NULL DEFAULT (0),
    [PreBuiltLocations] BIT NOT NULL DEFAULT (0),
    [IsZeroValueUponAssign] BIT NOT NULL DEFAULT (0),
    [IsGivenResidentOnRelease] BIT NOT NULL DEFAULT (1),
    [ReplacementDays] INT NOT NULL DEFAULT (0),
    [IsFacilityProvided] BIT NOT NULL DEFAULT (0),
    [IsInventoryTracked] BIT NOT NULL DEFAULT (0),
    [ReturnPropertyGroupID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_PropertyGroup] PRIMARY KEY CLUSTERED ([PropertyGroupID] ASC)
)

CREATE TABLE [dbo].[PropertyKitItems] (
    [PropertyKitItemID] INT IDENTITY (1, 1) NOT NULL,
    [PropertyKitID] INT NOT NULL DEFAULT (0),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [ItemDescription] VARCHAR(100) NOT NULL DEFAULT (''),
    [GroupID] INT NOT NULL DEFAULT (0),
    [Amount] INT NOT NULL DEFAULT (0),
    [ItemNumber] VARCHAR(50) NOT NULL DEFAULT (''),
    [InventoryEntityID] INT NOT NULL DEFAULT (0),
    [Qty] INT NOT NULL DEFAULT (0),
    [VendorEntityID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_PropertyKitItems] PRIMARY KEY CLUSTERED ([PropertyKitItemID] ASC)
)

CREATE TABLE [dbo].[PropertyKits] (
    [PropertyKitID] INT IDENTITY (1, 1) NOT NULL,
    [KitName] VARCHAR(100) NOT NULL DEFAULT (''),
    [UserID] INT NOT NULL DEFAULT (0),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [FacilityID] INT NOT NULL DEFAULT (0),
    [IsGlobal] BIT NOT NULL DEFAULT (0),
    [Comment] VARCHAR(1000) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_PropertyKits] PRIMARY KEY CLUSTERED ([PropertyKitID] ASC)
)

CREATE TABLE [dbo].[Reconciles] (
    [ReconcileID] INT IDENTITY (1, 1) NOT NULL,
    [UserID] INT NOT NULL DEFAULT (0),
    [BankAccountID] INT NOT NULL DEFAULT (0),
    [StatementDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [StartBalanceStmt] INT NOT NULL DEFAULT (0),
    [EndBalanceStmt] INT NOT NULL DEFAULT (0),
    [StartBalanceReg] INT NOT NULL DEFAULT (0),
    [EndBalanceReg] INT NOT NULL DEFAULT (0),
    [AmountDeductions] INT NOT NULL DEFAULT (0),
    [AmountAdditions] INT NOT NULL DEFAULT (0),
    [DeductionComment] NVARCHAR(1000) NOT NULL DEFAULT (''),
    [AdditionComment] NVARCHAR(1000) NOT NULL DEFAULT (''),
    [ReconcileComment] NVARCHAR(1000) NOT NULL DEFAULT (''),
    [ReconcileDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    CONSTRAINT [PK_Reconciles] PRIMARY KEY CLUSTERED ([ReconcileID] ASC)
)

CREATE TABLE [dbo].[ReleaseActionConditions] (
    [ReleaseActionConditionID] INT IDENTITY (1, 1) NOT NULL,
    [EntityReleaseActionID] INT NOT NULL DEFAULT (0),
    [ConditionType] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [MatchValues] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [MultiValueFieldIndex] INT NOT NULL DEFAULT (0),
    [HasMultiValueFieldIndex] BIT NOT NULL DEFAULT (0),
    [ContinuationType] TINYINT NOT NULL DEFAULT (0),
    [HasContinuation] BIT NOT NULL DEFAULT (0),
    [InvertResult] BIT NOT NULL DEFAULT (0),
    [PropertyName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [DataType] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [IgnoreCase] BIT NOT NULL DEFAULT (0),
    [DateTimeSpan] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [BaseDate] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [DateMatchType] TINYINT NOT NULL DEFAULT (0),
    [HasDateMatchType] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_ReleaseActionConditions] PRIMARY KEY CLUSTERED ([ReleaseActionConditionID] ASC)
)

CREATE TABLE [dbo].[ResidentBalanceTypes] (
    [BalanceTypeID] INT IDENTITY (1, 1) NOT NULL,
    [Name] NVARCHAR(20) NULL,
    [LedgerReference] INT NULL,
    [Type] INT NULL,
    [IsActive] BIT NULL,
    CONSTRAINT [PK_ResidentBalanceTypes] PRIMARY KEY CLUSTERED ([BalanceTypeID] ASC)
)

CREATE TABLE [dbo].[ResidentEvents] (
    [EventID] INT IDENTITY (1, 1) NOT NULL,
    [ParentEventID] INT NULL,
    [EntityID] INT NULL,
    [DatePosted] DATETIME NULL,
    [Action] INT NULL,
    [UserID] INT NULL,
    [Comment] VARCHAR(1000) NULL,
    [DocGUID] VARCHAR(36) NULL,
    [PaymentPlanID] INT NOT NULL DEFAULT (0),
    [GUIDRef] VARCHAR(36) NOT NULL DEFAULT (''),
    [PrintingStatus] INT NOT NULL DEFAULT (0),
    [PrintedDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    CONSTRAINT [PK_ResidentEvents] PRIMARY KEY CLUSTERED ([EventID] ASC)
)

CREATE TABLE [dbo].[ResidentInvoiceDetails] (
    [ResidentInvoiceDetailID] INT IDENTITY (1, 1) NOT NULL,
    [GUIDRef] UNIQUEIDENTIFIER NOT NULL DEFAULT (NEWID()),
    [ResidentEntityID] INT NOT NULL DEFAULT (0),
    [InvoiceID] INT NOT NULL DEFAULT (0),
    [DateCreated] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateConfirmed] DATETIME NOT NULL DEFAULT (GETDATE()),
    [SigningUserID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_ResidentInvoiceDetails] PRIMARY KEY CLUSTERED ([ResidentInvoiceDetailID] ASC)
)

CREATE TABLE [dbo].[ResidentProperty] (
    [ResidentPropertyID] INT IDENTITY (1, 1) NOT NULL,
    [ItemDescription] VARCHAR(100) NOT NULL DEFAULT (''),
    [PropertyGroupID] INT NULL,
    [IsActive] BIT NOT NULL DEFAULT (0),
    [EntityID] INT NOT NULL DEFAULT (0),
    [IsVoid] BIT NOT NULL DEFAULT (0),
    [Location1] VARCHAR(100) NULL,
    [Location2] VARCHAR(100) NULL,
    [Location3] VARCHAR(100) NULL,
    [UserIDReceived] INT NULL,
    [Amount] INT NOT NULL DEFAULT (0),
    [Comment] VARCHAR(2000) NOT NULL DEFAULT (''),
    [DateReceived] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateReleased] DATETIME NOT NULL DEFAULT (GETDATE()),
    [ItemNumber] VARCHAR(35) NOT NULL DEFAULT (''),
    [UserIDReleased] INT NULL,
    [BatchNumber] VARCHAR(35) NOT NULL DEFAULT (''),
    [ReleasedTo] VARCHAR(35) NOT NULL DEFAULT (''),
    [TransID] INT NOT NULL DEFAULT (0),
    [Condition] INT NOT NULL DEFAULT (3),
    [VendorEntityID] INT NOT NULL DEFAULT (0),
    [OriginalValue] INT NOT NULL DEFAULT (0),
    [DateRetired] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateFacilityReceived] DATETIME NOT NULL DEFAULT (GETDATE()),
    [UserIDFacilityReceived] INT NOT NULL DEFAULT (0),
    [UserIDRetired] INT NOT NULL DEFAULT (0),
    [IsRetired] BIT NOT NULL DEFAULT (0),
    [IsPropertyDeleted] BIT NULL,
    [DatePosted] DATETIME NOT NULL DEFAULT (GETDATE()),
    [GUIDReference] VARCHAR(36) NOT NULL DEFAULT (''),
    [InventoryEntityID] INT NOT NULL DEFAULT (0),
    [DateReturned] DATETIME NOT NULL DEFAULT (GETDATE()),
    [IsReturned] BIT NOT NULL DEFAULT (0),
    [UserIDReturned] INT NOT NULL DEFAULT (0),
    [GUIDFacilityReceiveBatch] VARCHAR(36) NOT NULL DEFAULT (''),
    [GUIDReceiveBatch] VARCHAR(36) NOT NULL DEFAULT (''),
    [GUIDReleaseBatch] VARCHAR(36) NOT NULL DEFAULT (''),
    [GUIDReturnBatch] VARCHAR(36) NOT NULL DEFAULT (''),
    [GUIDRetireBatch] VARCHAR(36) NOT NULL DEFAULT (''),
    [UserIDUpdate] INT NOT NULL DEFAULT (0),
    [Type] INT NOT NULL DEFAULT (0),
    [UserID] INT NOT NULL DEFAULT (0),
    [LastUser] INT NOT NULL DEFAULT (-1),
    [IsDeleted] BIT NOT NULL DEFAULT (0),
    [SignInSignatureGUID] CHAR(36) NULL,
    [SignOutSignatureGUID] CHAR(36) NULL,
    CONSTRAINT [PK_ResidentProperty] PRIMARY KEY CLUSTERED ([ResidentPropertyID] ASC)
)

CREATE TABLE [dbo].[ResidentWorkerJob] (
    [JobID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR(50) NULL,
    [IsActive] BIT NULL,
    [DefaultDays] INT NULL,
    [RentPercent] FLOAT NOT NULL DEFAULT (0),
    [FacilityID] INT NOT NULL DEFAULT (0),
    [PreloadDays] BIT NOT NULL DEFAULT (1),
    CONSTRAINT [PK_ResidentWorkerJob] PRIMARY KEY CLUSTERED ([JobID] ASC)
)

CREATE TABLE [dbo].[RestrictionAssignments] (
    [RestrictionAssignmentID] INT IDENTITY (1, 1) NOT NULL,
    [RestrictionID] INT NOT NULL DEFAULT (0),
    [EntityID] INT NOT NULL DEFAULT (0),
    [UserID] INT NOT NULL DEFAULT (0),
    [DateAssigned] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateRemove] DATETIME NOT NULL DEFAULT (GETDATE()),
    [IsAutoRemove] BIT NOT NULL DEFAULT (0),
    [Comment] VARCHAR(2000) NOT NULL DEFAULT (''),
    [RemovedOn] DATETIME NOT NULL DEFAULT (GETDATE()),
    [RemovedByUserID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_RestrictionAssignments] PRIMARY KEY CLUSTERED ([RestrictionAssignmentID] ASC)
)

CREATE TABLE [dbo].[RestrictionFunds] (
    [RestrictionFundID] INT IDENTITY (1, 1) NOT NULL,
    [FundID] INT NOT NULL DEFAULT (0),
    [RestrictionID] INT NOT NULL DEFAULT (0),
    [NoBilling] BIT NOT NULL DEFAULT (0),
    [BillWarning] BIT NOT NULL DEFAULT (0),
    [CollectPercentInitial] INT NOT NULL DEFAULT (-1),
    [CollectPercentOverTime] INT NOT NULL DEFAULT (-1),
    [PayrollChargePercent] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_RestrictionFunds] PRIMARY KEY CLUSTERED ([RestrictionFundID] ASC)
)

CREATE TABLE [dbo].[RestrictionLimits] (
    [RestrictionLimitID] INT IDENTITY (1, 1) NOT NULL,
    [RestrictionID] INT NOT NULL DEFAULT (0),
    [LimitType] INT NOT NULL DEFAULT (0),
    [ProductID] INT NOT NULL DEFAULT (0),
    [ProductGroupID] INT NOT NULL DEFAULT (0),
    [QtySingle] INT NOT NULL DEFAULT (0),
    [AmountSingle] INT NOT NULL DEFAULT (0),
    [QtyPeriod] INT NOT NULL DEFAULT (0),
    [AmountPeriod] INT NOT NULL DEFAULT (0),
    [Period] INT NOT NULL DEFAULT (0),
    [QtyOrders] INT NOT NULL DEFAULT (-1),
    [PropertyGroupID] INT NOT NULL DEFAULT (0),
    [QtyMaxActive] INT NOT NULL DEFAULT (-1),
    CONSTRAINT [PK_RestrictionLimits] PRIMARY KEY CLUSTERED ([RestrictionLimitID] ASC)
)

CREATE TABLE [dbo].[RestrictionOverrides] (
    [RestrictionOverrideID] INT IDENTITY (1, 1) NOT NULL,
    [OverrideRestrictionID] INT NOT NULL DEFAULT (0),
    [OverriddenRestrictionID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_RestrictionOverrides] PRIMARY KEY CLUSTERED ([RestrictionOverrideID] ASC)
)

CREATE TABLE [dbo].[RestrictionRules] (
    [RestrictionRuleID] INT IDENTITY (1, 1) NOT NULL,
    [RestrictionID] INT NOT NULL DEFAULT (0),
    [IsInclusive] BIT NOT NULL DEFAULT (0),
    [Location1] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location2] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location3] VARCHAR(100) NOT NULL DEFAULT (''),
    [Location4] VARCHAR(100) NOT NULL DEFAULT (''),
    [Gender] VARCHAR(1) NOT NULL DEFAULT (''),
    [AgeMin] INT NOT NULL DEFAULT (0),
    [AgeMax] INT NOT NULL DEFAULT (0),
    [BalanceMin] INT NOT NULL DEFAULT (0),
    [BalanceMax] INT NOT NULL DEFAULT (0),
    [BalancePeriodDays] INT NOT NULL DEFAULT (0),
    [PrivilegeLevelMin] INT NOT NULL DEFAULT (0),
    [PrivilegeLevelMax] INT NOT NULL DEFAULT (0),
    [Weekday] INT NOT NULL DEFAULT (0),
    [IndigentStatus] INT NOT NULL DEFAULT (0),
    [PropertyGroupID] INT NOT NULL DEFAULT (0),
    [DebtMin] INT NOT NULL DEFAULT (-1),
    [DebtMax] INT NOT NULL DEFAULT (-1),
    [BillingFundID] INT NOT NULL DEFAULT (0),
    [BillingPeriod] INT NOT NULL DEFAULT (-1),
    [MaxBillAmount] INT NOT NULL DEFAULT (-1),
    [MinBillAmount] INT NOT NULL DEFAULT (-1),
    [MaxBillCollectAmount] INT NOT NULL DEFAULT (-1),
    [MinBillCollectAmount] INT NOT NULL DEFAULT (-1),
    [ResidentIsActive] INT NOT NULL DEFAULT (0),
    [BalancePeriodDaysMax] INT NOT NULL DEFAULT (0),
    [NotOrdered] VARCHAR(200) NOT NULL DEFAULT ('*'),
    [NODays] INT NOT NULL DEFAULT (-1),
    [IndigentEmail] BIT NOT NULL DEFAULT (0),
    [IEDays] INT NOT NULL DEFAULT (-1),
    CONSTRAINT [PK_RestrictionRules] PRIMARY KEY CLUSTERED ([RestrictionRuleID] ASC)
)

CREATE TABLE [dbo].[Restrictions] (
    [RestrictionID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR(50) NOT NULL DEFAULT (''),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [IsPretax] BIT NOT NULL DEFAULT (0),
    [IsAutoRemove] BIT NOT NULL DEFAULT (0),
    [IsAutoAssign] BIT NOT NULL DEFAULT (0),
    [ManualAssignDays] INT NOT NULL DEFAULT (0),
    [IsManualAssign] BIT NOT NULL DEFAULT (0),
    [PeriodType] INT NOT NULL DEFAULT (0),
    [Comment] VARCHAR(2000) NOT NULL DEFAULT (''),
    [IsScanReject] BIT NOT NULL DEFAULT (0),
    [IsActiveMonday] BIT NOT NULL DEFAULT (1),
    [IsActiveTuesday] BIT NOT NULL DEFAULT (1),
    [IsActiveWednesday] BIT NOT NULL DEFAULT (1),
    [IsActiveThursday] BIT NOT NULL DEFAULT (1),
    [IsActiveFriday] BIT NOT NULL DEFAULT (1),
    [IsActiveSaturday] BIT NOT NULL DEFAULT (1),
    [IsActiveSunday] BIT NOT NULL DEFAULT (1),
    [PriceListID] INT NOT NULL DEFAULT (0),
    [CustomerSiteID] INT NOT NULL DEFAULT (0),
    [NoMoneyReceipts] BIT NOT NULL DEFAULT (0),
    [AutoPostMonday] BIT NOT NULL DEFAULT (0),
    [AutoPostTuesday] BIT NOT NULL DEFAULT (0),
    [AutoPostWednesday] BIT NOT NULL DEFAULT (0),
    [AutoPostThursday] BIT NOT NULL DEFAULT (0),
    [AutoPostFriday] BIT NOT NULL DEFAULT (0),
    [AutoPostSaturday] BIT NOT NULL DEFAULT (0),
    [AutoPostSunday] BIT NOT NULL DEFAULT (0),
    [AutoPostEnabled] BIT NOT NULL DEFAULT (0),
    [TransactionalRestriction] BIT NOT NULL DEFAULT (1),
    [PrimaryBankAccount] INT NULL,
    [PrimarySavingsAccount] INT NULL,
    [IsOverridable] BIT NOT NULL DEFAULT (0),
    [PostOnlyItemsWithin] BIT NOT NULL DEFAULT (0),
    [NoCommunication] BIT NOT NULL DEFAULT (0),
    [AutoBillingFundID] INT NOT NULL DEFAULT (0),
    [AutoBillingFundAmount] INT NOT NULL DEFAULT (0),
    [AutoBillingFundComment] VARCHAR(100) NOT NULL DEFAULT (''),
    [AutoBillingFundFrequency] INT NOT NULL DEFAULT (0),
    [NoWebOrders] BIT NOT NULL DEFAULT (0),
    [RemoveOnRelease] BIT NOT NULL DEFAULT (0),
    [NoVideoCommunication] BIT NOT NULL DEFAULT (0),
    [VendingOnly] BIT NOT NULL DEFAULT (0),
    [NoVending] BIT NOT NULL DEFAULT (0),
    [FacilityID] INT NOT NULL DEFAULT (0),
    [UseAlternatePostTime] BIT NULL,
    [AlternatePostTime] DATETIME NULL,
    [PriorityLvl] INT NOT NULL DEFAULT (0),
    [ExcludeFromKioskMenu] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_Restrictions] PRIMARY KEY CLUSTERED ([RestrictionID] ASC)
)

CREATE TABLE [dbo].[SavedTransactions] (
    [SavedTransactionID] INT IDENTITY (1, 1) NOT NULL,
    [Name] NVARCHAR(50) NOT NULL DEFAULT (''),
    [EntityID] INT NOT NULL DEFAULT (0),
    [Amount] INT NOT NULL DEFAULT (0),
    [UserID] INT NOT NULL DEFAULT (0),
    [Comment] NVARCHAR(2000) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_SavedTransactions] PRIMARY KEY CLUSTERED ([SavedTransactionID] ASC)
)

CREATE TABLE [dbo].[SharedDocuments] (
    [DocumentID] INT IDENTITY (1, 1) NOT NULL,
    [FileType] INT NOT NULL DEFAULT (0),
    [ExpirationDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [CreatedBy] INT NOT NULL DEFAULT (0),
    [DocumentName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [Data] VARBINARY(MAX) NOT NULL,
    [LastUpdated] DATETIME NOT NULL DEFAULT (GETDATE()),
    CONSTRAINT [PK_SharedDocuments] PRIMARY KEY CLUSTERED ([DocumentID] ASC)
)

CREATE TABLE [dbo].[Tags] (
    [TagID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR(50) NOT NULL DEFAULT (''),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [CheckPaidTo] VARCHAR(50) NOT NULL DEFAULT (''),
    [CheckMemo] VARCHAR(200) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_Tags] PRIMARY KEY CLUSTERED ([TagID] ASC)
)

CREATE TABLE [dbo].[TransactionDetails] (
    [TransactionDetailID] INT IDENTITY (1, 1) NOT NULL,
    [TransactionID] INT NOT NULL DEFAULT (0),
    [Qty1] INT NOT NULL DEFAULT (0),
    [Qty2] INT NOT NULL DEFAULT (0),
    [Qty5] INT NOT NULL DEFAULT (0),
    [Qty10] INT NOT NULL DEFAULT (0),
    [Qty20] INT NOT NULL DEFAULT (0),
    [Qty50] INT NOT NULL DEFAULT (0),
    [Qty100] INT NOT NULL DEFAULT (0),
    [TaxAmount] INT NOT NULL DEFAULT (0),
    [TaxClrAmount] INT NOT NULL DEFAULT (0),
    [IsIndigent] BIT NOT NULL DEFAULT (0),
    [TaxCreditAmount] INT NOT NULL DEFAULT (0),
    [CaseNumber] VARCHAR(63) NOT NULL DEFAULT (''),
    [IsCancelled] BIT NOT NULL DEFAULT (0),
    [Condition1] BIT NOT NULL DEFAULT (0),
    [Condition2] BIT NOT NULL DEFAULT (0),
    [Condition3] BIT NOT NULL DEFAULT (0),
    [CustomCondition] VARCHAR(255) NOT NULL DEFAULT (''),
    [CourtDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [CourtContactID] INT NOT NULL DEFAULT (0),
    [AddItemNumber] VARCHAR(50) NOT NULL DEFAULT (''),
    [BondStatus] INT NOT NULL DEFAULT (0),
    [WarrantNumber] VARCHAR(63) NOT NULL DEFAULT (''),
    [CitationNumber] VARCHAR(63) NOT NULL DEFAULT (''),
    [ArrestNumber] VARCHAR(63) NOT NULL DEFAULT (''),
    [DisburseTransactionID] INT NOT NULL DEFAULT (0),
    [IgnoreBondRelease] BIT NOT NULL DEFAULT (0),
    [Qty1Cent] SMALLINT NOT NULL DEFAULT (0),
    [Qty5Cent] SMALLINT NOT NULL DEFAULT (0),
    [Qty10Cent] SMALLINT NOT NULL DEFAULT (0),
    [Qty25Cent] SMALLINT NOT NULL DEFAULT (0),
    [Qty100Cent] SMALLINT NOT NULL DEFAULT (0),
    [DepositorName] VARCHAR(35) NOT NULL DEFAULT (''),
    [DepositorAddress] VARCHAR(75) NOT NULL DEFAULT (''),
    [CaseClosed] BIT NOT NULL DEFAULT (0),
    [BondFeeAmount] INT NOT NULL DEFAULT (0),
    [BondFeeCollected] INT NOT NULL DEFAULT (0),
    [CauseNumber] VARCHAR(63) NOT NULL DEFAULT (''),
    [BusAddress] VARCHAR(50) NOT NULL DEFAULT (''),
    [BusCity] VARCHAR(50) NOT NULL DEFAULT (''),
    [BusState] VARCHAR(20) NOT NULL DEFAULT (''),
    [BusZipCode] VARCHAR(15) NOT NULL DEFAULT (''),
    [VendorID] VARCHAR(10) NOT NULL DEFAULT (''),
    [Courtroom] VARCHAR(50) NOT NULL DEFAULT (''),
    [BankingFee] INT NOT NULL DEFAULT (0),
    [StateID] VARCHAR(50) NOT NULL DEFAULT (''),
    [SocialSecurityNumber] VARCHAR(50) NOT NULL DEFAULT (''),
    [InstitutionName] VARCHAR(50) NOT NULL DEFAULT (''),
    [IsExported] BIT NOT NULL DEFAULT (0),
    [PayPeriodStartDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [PayPeriodEndDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [PayrollDaysPaid] INT NOT NULL DEFAULT (0),
    [HoldRemoveDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [TargetBankAccountID] INT NOT NULL DEFAULT (0),
    [PayrollHoursPaid] INT NOT NULL DEFAULT (0),
    [PayrollOTHoursPaid] INT NOT NULL DEFAULT (0),
    [PayrollBonusPaid] INT NOT NULL DEFAULT (0),
    [BondPercentDeposit] BIT NOT NULL DEFAULT (0),
    [BondOffenseDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [SignatureGuid] VARCHAR(36) NOT NULL DEFAULT (''),
    [Qty50Cent] INT NOT NULL DEFAULT (0),
    [Printed] BIT NOT NULL DEFAULT (0),
    [InitialCollectBalance] INT NOT NULL DEFAULT (0),
    [DebtNumber] VARCHAR(100) NOT NULL DEFAULT (''),
    [RedirectEntityId] INT NOT NULL DEFAULT (0),
    [AchFundingTransID] INT NOT NULL DEFAULT (0),
    [RefundedBondID] INT NOT NULL DEFAULT (0),
    [BondRefundAmount] INT NOT NULL DEFAULT (0),
    [RemoteLoadTransID] VARCHAR(50) NOT NULL DEFAULT (''),
    [SecondBankingFee] INT NOT NULL DEFAULT (0),
    [BookingID] VARCHAR(20) NOT NULL DEFAULT ('0'),
    [SecondBondFeeAmount] INT NOT NULL DEFAULT (0),
    [SecondBondFeeCollected] INT NOT NULL DEFAULT (0),
    [RemittanceTransID] INT NOT NULL DEFAULT (0),
    [PaymentPlanID] INT NOT NULL DEFAULT (0),
    [ScheduledPaymentDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [SettlementPullFundingID] INT NOT NULL DEFAULT (0),
    [SettlementSendFundingID] INT NOT NULL DEFAULT (0),
    [IsConfirmed] BIT NOT NULL DEFAULT (0),
    [ExportBatchDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [IsCollect] BIT NOT NULL DEFAULT (0),
    [RemoteEntityID] INT NOT NULL DEFAULT (0),
    [PostingID] INT NOT NULL DEFAULT (0),
    [GrossAmount] INT NOT NULL DEFAULT (0),
    [SubType] TINYINT NOT NULL DEFAULT (0),
    [DepositorPhone] VARCHAR(25) NOT NULL DEFAULT (''),
    [DepositorZip] VARCHAR(15) NOT NULL DEFAULT (''),
    [IsVending] BIT NULL,
    [DepositorDOB] DATETIME NULL,
    [CheckPrintedDateTime] DATETIME NULL,
    [ForfeitureID] INT NULL,
    [InitialCollectAmount] INT NULL,
    CONSTRAINT [PK_TransactionDetails] PRIMARY KEY CLUSTERED ([TransactionDetailID] ASC)
)

CREATE TABLE [dbo].[TransactionDupeProtections] (
    [TransactionDupeProtectionID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [SecEntityID] INT NOT NULL DEFAULT (0),
    [ThirdEntityID] INT NOT NULL DEFAULT (0),
    [RowVersion] TIMESTAMP NOT NULL,
    [TransType] INT NOT NULL DEFAULT (0),
    [TransSubType] INT NOT NULL DEFAULT (0),
    [StepStatus] INT NOT NULL DEFAULT (0),
    [LastUpdated] DATETIME NOT NULL DEFAULT (GETDATE()),
    CONSTRAINT [PK_TransactionDupeProtections] PRIMARY KEY CLUSTERED ([TransactionDupeProtectionID] ASC)
)

CREATE TABLE [dbo].[TransactionGroups] (
    [TransactionGroupID] INT IDENTITY (1, 1) NOT NULL,
    [DateCreated] DATETIME NOT NULL DEFAULT (GETDATE()),
    [UserID] INT NOT NULL DEFAULT (0),
    [Type] INT NOT NULL DEFAULT (0),
    [CashDrawerID] INT NOT NULL DEFAULT (0),
    [IsActive] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_TransactionGroups] PRIMARY KEY CLUSTERED ([TransactionGroupID] ASC)
)

CREATE TABLE [dbo].[TransactionTypes] (
    [TransactionTypeID] INT IDENTITY (1, 1) NOT NULL,
    [TransactionType] INT NULL,
    [Name] VARCHAR(50) NULL,
    CONSTRAINT [PK_TransactionTypes] PRIMARY KEY CLUSTERED ([TransactionTypeID] ASC)
)

CREATE TABLE [dbo].[Transactions] (
    [TransactionID] INT IDENTITY (1, 1) NOT NULL,
    [UserID] INT NOT NULL DEFAULT (0),
    [StationID] INT NOT NULL DEFAULT (0),
    [GUIDReference] VARCHAR(50) NOT NULL DEFAULT (''),
    [ParentTransactionID] INT NOT NULL DEFAULT (0),
    [OrigTransactionID] INT NOT NULL DEFAULT (0),
    [ReissueNumber] INT NOT NULL DEFAULT (0),
    [CashDrawerID] INT NOT NULL DEFAULT (0),
    [TransactionType] INT NOT NULL DEFAULT (0),
    [WriteAmount] INT NOT NULL DEFAULT (0),
    [ClrAmount] INT NOT NULL DEFAULT (0),
    [DateWritten] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateCleared] DATETIME NOT NULL DEFAULT (GETDATE()),
    [IsCleared] BIT NOT NULL DEFAULT (0),
    [IsVoided] BIT NOT NULL DEFAULT (0),
    [DateVoided] DATETIME NOT NULL DEFAULT (GETDATE()),
    [CommentOrig] VARCHAR(2000) NOT NULL DEFAULT (''),
    [AddNumber] INT NOT NULL DEFAULT (0),
    [AddType] INT NOT NULL DEFAULT (0),
    [DatePosted] DATETIME NOT NULL DEFAULT (GETDATE()),
    [CheckPayableTo] VARCHAR(100) NOT NULL DEFAULT (''),
    [CheckNumber] INT NOT NULL DEFAULT (0),
    [BankAccountID] INT NOT NULL DEFAULT (0),
    [MoneyCountID] INT NOT NULL DEFAULT (0),
    [IsReclaimed] BIT NOT NULL DEFAULT (0),
    [DateReclaimed] DATETIME NOT NULL DEFAULT (GETDATE()),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [DaysActive] INT NOT NULL DEFAULT (0),
    [PrimaryEntityID] INT NOT NULL DEFAULT (0),
    [SecEntityID] INT NOT NULL DEFAULT (0),
    [CollectPriority] INT NOT NULL DEFAULT (0),
    [CollectPercent] INT NOT NULL DEFAULT (0),
    [InvoiceID] INT NOT NULL DEFAULT (0),
    [DepositID] INT NOT NULL DEFAULT (0),
    [ReconcileID] INT NOT NULL DEFAULT (0),
    [IsPosted] BIT NOT NULL DEFAULT (0),
    [DBAccountID] INT NOT NULL DEFAULT (0),
    [CRAccountID] INT NOT NULL DEFAULT (0),
    [AutoTransactionID] INT NOT NULL DEFAULT (0),
    [CreditOrigTransID] INT NOT NULL DEFAULT (0),
    [ProductID] INT NOT NULL DEFAULT (0),
    [Qty] INT NOT NULL DEFAULT (0),
    [ThirdEntityID] INT NOT NULL DEFAULT (0),
    [PaymentID] INT NOT NULL DEFAULT (0),
    [TagUser] INT NOT NULL DEFAULT (0),
    [TagDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [Tag] INT NOT NULL DEFAULT (0),
    [InventoryDetailID] INT NOT NULL DEFAULT (0),
    [InventoryID] INT NOT NULL DEFAULT (0),
    [JobAssignmentID] INT NOT NULL DEFAULT (0),
    [IsBankCleared] BIT NOT NULL DEFAULT (0),
    [CollectionAmountThreshold] INT NOT NULL DEFAULT (0),
    [SweepAmountChanged] BIT NULL,
    [ApprovalUserID] INT NULL,
    [ApprovalDate] DATETIME NULL,
    [Status] INT NULL,
    CONSTRAINT [PK_Transactions] PRIMARY KEY CLUSTERED ([TransactionID] ASC)
)

CREATE TABLE [dbo].[UserAuths] (
    [UserAuthID] INT IDENTITY (1, 1) NOT NULL,
    [UserID] INT NULL,
    [Username] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [User2FA] UNIQUEIDENTIFIER NOT NULL DEFAULT (NEWID()),
    [Username2FA] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [AccessStart] DATETIME NOT NULL DEFAULT (GETDATE()),
    [AccessHeartbeat] DATETIME NOT NULL DEFAULT (GETDATE()),
    [AccessEnd] DATETIME NOT NULL DEFAULT (GETDATE()),
    [StationID] INT NOT NULL DEFAULT (0),
    [AuthResponseLocal] INT NOT NULL DEFAULT (0),
    [AuthResponseWeb] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_UserAuths] PRIMARY KEY CLUSTERED ([UserAuthID] ASC)
)

CREATE TABLE [dbo].[UserGroupAssignments] (
    [GroupAssignmentID] INT IDENTITY (1, 1) NOT NULL,
    [UserID] INT NOT NULL DEFAULT (0),
    [GroupID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_UserGroupAssignments] PRIMARY KEY CLUSTERED ([GroupAssignmentID] ASC)
)

CREATE TABLE [dbo].[Users] (
    [UserID] INT IDENTITY (1, 1) NOT NULL,
    [FirstName] VARCHAR(50) NOT NULL DEFAULT (''),
    [LastName] VARCHAR(50) NOT NULL DEFAULT (''),
    [UserName] VARCHAR(20) NOT NULL DEFAULT (''),
    [Password] VARBINARY(24) NOT NULL,
    [IsActive] BIT NOT NULL DEFAULT (0),
    [IsAdmin] BIT NOT NULL DEFAULT (0),
    [SecurityToken1] BIGINT NOT NULL DEFAULT (0),
    [SecurityToken2] BIGINT NOT NULL DEFAULT (0),
    [HandheldUserName] VARCHAR(10) NOT NULL DEFAULT (''),
    [HandheldPassword] VARCHAR(10) NOT NULL DEFAULT (''),
    [HandheldIsAdmin] BIT NOT NULL DEFAULT (0),
    [IsGroupTemplate] BIT NOT NULL DEFAULT (0),
    [CashDrawerID] INT NOT NULL DEFAULT (-1),
    [IsInternal] BIT NOT NULL DEFAULT (0),
    [DefaultFacilityID] INT NOT NULL DEFAULT (0),
    [UserIDString] VARCHAR(20) NOT NULL DEFAULT (''),
    [AccountType] INT NOT NULL DEFAULT (0),
    [Web2FA] BIT NOT NULL DEFAULT (0),
    [IsImported] BIT NOT NULL DEFAULT (0),
    [ForcePasswordReset] BIT NOT NULL DEFAULT (0),
    [Lockout] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_Users] PRIMARY KEY CLUSTERED ([UserID] ASC)
)

CREATE TABLE [dbo].[VendingLocationDetails] (
    [VendingLocationDetailID] INT IDENTITY (1, 1) NOT NULL,
    [VendingLocationID] INT NOT NULL DEFAULT (0),
    [ProductID] INT NOT NULL DEFAULT (0),
    [VendingRow] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [VendingColumn] VARCHAR(MAX) NOT NULL DEFAULT (''),
    CONSTRAINT [PK_VendingLocationDetails] PRIMARY KEY CLUSTERED ([VendingLocationDetailID] ASC)
)

CREATE TABLE [dbo].[VendingLocations] (
    [VendingLocationID] INT IDENTITY (1, 1) NOT NULL,
    [LocationName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [LastEditedBy] INT NOT NULL DEFAULT (0),
    [LastEditDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    [GUIDReference] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [IsOnsite] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_VendingLocations] PRIMARY KEY CLUSTERED ([VendingLocationID] ASC)
)

CREATE TABLE [dbo].[VendingMachines] (
    [VendingMachineID] INT IDENTITY (1, 1) NOT NULL,
    [MachineName] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [GUIDReference] VARCHAR(MAX) NOT NULL DEFAULT (''),
    [IsActive] BIT NOT NULL DEFAULT (0),
    [InventoryID] INT NOT NULL DEFAULT (0),
    [PricelistID] INT NOT NULL DEFAULT (0),
    [CustomerID] INT NOT NULL DEFAULT (0),
    [VendingLocationID] INT NOT NULL DEFAULT (0),
    [IsOnsite] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_VendingMachines] PRIMARY KEY CLUSTERED ([VendingMachineID] ASC)
)

CREATE TABLE [dbo].[VendorDetails] (
    [DetailID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [Code] NVARCHAR(30) NOT NULL DEFAULT (''),
    [Type] INT NOT NULL DEFAULT (0),
    [SubAccount] NVARCHAR(30) NOT NULL DEFAULT (''),
    [BlanketAward] NVARCHAR(30) NOT NULL DEFAULT (''),
    [ExpiryDate] DATETIME NOT NULL DEFAULT (GETDATE()),
    CONSTRAINT [PK_VendorDetails] PRIMARY KEY CLUSTERED ([DetailID] ASC)
)

CREATE TABLE [dbo].[VendorProducts] (
    [VendorProductID] INT IDENTITY (1, 1) NOT NULL,
    [ProductID] INT NOT NULL DEFAULT (0),
    [EntityID] INT NOT NULL DEFAULT (0),
    [PurchaseName] VARCHAR(500) NOT NULL DEFAULT (''),
    [SKU] VARCHAR(50) NOT NULL DEFAULT (''),
    [PurchaseUnit] INT NOT NULL DEFAULT (0),
    [SalePiecesPerUnit] INT NOT NULL DEFAULT (0),
    [VendorPrice] INT NOT NULL DEFAULT (0),
    [IsOutOfStock] BIT NOT NULL DEFAULT (0),
    [IsActive] BIT NOT NULL DEFAULT (1),
    [OverrideImportQty] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_VendorProducts] PRIMARY KEY CLUSTERED ([VendorProductID] ASC)
)

CREATE TABLE [dbo].[WebResidents] (
    [WebResidentID] INT IDENTITY (1, 1) NOT NULL,
    [ResidentEntityID] INT NOT NULL DEFAULT (0),
    [NeedsUpload] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_WebResidents] PRIMARY KEY CLUSTERED ([WebResidentID] ASC)
)

CREATE TABLE [dbo].[WorkSignouts] (
    [WorkSignoutID] INT IDENTITY (1, 1) NOT NULL,
    [EntityID] INT NOT NULL DEFAULT (0),
    [EmployerEntityID] INT NOT NULL DEFAULT (0),
    [UserID] INT NOT NULL DEFAULT (0),
    [BillTransactionID] INT NOT NULL DEFAULT (0),
    [DateOut] DATETIME NOT NULL DEFAULT (GETDATE()),
    [DateIn] DATETIME NOT NULL DEFAULT (GETDATE()),
    [Hours] DECIMAL(19, 4) NOT NULL DEFAULT (0),
    CONSTRAINT [PK_WorkSignouts] PRIMARY KEY CLUSTERED ([WorkSignoutID] ASC)
)


-- The database is at the version the code requires, so DatabaseUpgrade finds nothing to do.
INSERT INTO [dbo].[RegPriorityAssignments] ([Name], [Priority]) VALUES ('DBVersion', 500)
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'DBVersion', '906')

-- The rows a new site's first run makes (DatabaseUpgrade.UpgradeVersion1Data), as it saves them.
-- The upgrade runs that step only from version 0, and only after its structure steps (2 to 906),
-- which cannot run on this finished schema, so the rows are made here: the opening transaction,
-- the retained earnings account, the bank account (with its check group and ledger accounts),
-- Cash Drawer #1, the ADMIN user (password SERVICE), the Main balance type, the Commissary,
-- General Fund and Over / Short funds with their accounts and opening transactions, the ten
-- product groups, the funds' user options and the Microsoft Money check format. Then the rows of
-- the later data steps that a new site needs: the Default Facility (UpgradeVersion193Data) and
-- each user's assignment to it (UpgradeVersion194Data), without which no one can log in.
INSERT INTO [dbo].[Transactions] ([UserID], [StationID], [GUIDReference], [CashDrawerID], [TransactionType], [CommentOrig], [BankAccountID], [IsActive], [PrimaryEntityID], [CollectPriority], [CollectPercent], [IsPosted]) VALUES (1, 1, '7a7f1d8e314646adb1dcb0e01f92ea20', 1, 17000, 'Creating Primary Bank Account', 1, 1, 0, 1, 100, 0)
INSERT INTO [dbo].[Transactions] ([UserID], [StationID], [GUIDReference], [CashDrawerID], [TransactionType], [CommentOrig], [BankAccountID], [IsActive], [PrimaryEntityID], [CollectPriority], [CollectPercent], [IsPosted]) VALUES (1, 1, 'dd910b03f9de4c79bdf645153127c97f', 1, 12000, 'OPENING ACCOUNT', 1, 1, 1, 1, 100, 1)
INSERT INTO [dbo].[Transactions] ([UserID], [StationID], [GUIDReference], [CashDrawerID], [TransactionType], [CommentOrig], [BankAccountID], [IsActive], [PrimaryEntityID], [CollectPriority], [CollectPercent], [IsPosted]) VALUES (1, 1, '8f57f71157db41969b10dfcbfb3bc24e', 1, 12000, 'OPENING ACCOUNT', 1, 1, 2, 1, 100, 1)
INSERT INTO [dbo].[Transactions] ([UserID], [StationID], [GUIDReference], [CashDrawerID], [TransactionType], [CommentOrig], [BankAccountID], [IsActive], [PrimaryEntityID], [CollectPriority], [CollectPercent], [IsPosted]) VALUES (1, 1, 'ff17134a96ef4fe58cc5d351bc137f2f', 1, 12000, 'OPENING ACCOUNT', 1, 1, 3, 1, 100, 1)
INSERT INTO [dbo].[Accounts] ([EntityID], [AccountNumber], [SubAccountKey], [Type], [IsDebitBalance], [BankAccountID]) VALUES (1, 9000, 0, 9, 0, 0)
INSERT INTO [dbo].[Accounts] ([EntityID], [AccountNumber], [SubAccountKey], [Type], [IsDebitBalance], [BankAccountID]) VALUES (0, 1000, 0, 1, 1, 1)
INSERT INTO [dbo].[Accounts] ([EntityID], [AccountNumber], [SubAccountKey], [Type], [IsDebitBalance], [BankAccountID]) VALUES (0, 1050, 0, 1, 1, 1)
INSERT INTO [dbo].[Accounts] ([EntityID], [AccountNumber], [SubAccountKey], [Type], [IsDebitBalance], [BankAccountID]) VALUES (0, 4100, 0, 4, 0, 1)
INSERT INTO [dbo].[Accounts] ([EntityID], [AccountNumber], [SubAccountKey], [Type], [IsDebitBalance], [BankAccountID]) VALUES (0, 5100, 0, 5, 1, 1)
INSERT INTO [dbo].[Accounts] ([EntityID], [AccountNumber], [SubAccountKey], [Type], [IsDebitBalance], [BankAccountID]) VALUES (0, 1100, 1, 1, 1, 1)
INSERT INTO [dbo].[Accounts] ([EntityID], [AccountNumber], [SubAccountKey], [Type], [IsDebitBalance], [BankAccountID]) VALUES (1, 9001, 1, 9, 0, 0)
INSERT INTO [dbo].[Accounts] ([EntityID], [AccountNumber], [SubAccountKey], [Type], [IsDebitBalance], [BankAccountID]) VALUES (2, 9001, 2, 9, 0, 0)
INSERT INTO [dbo].[Accounts] ([EntityID], [AccountNumber], [SubAccountKey], [Type], [IsDebitBalance], [BankAccountID]) VALUES (3, 9001, 3, 9, 0, 0)
INSERT INTO [dbo].[BankAccounts] ([BankAccountNumber], [BankAccountName], [InterestDistributionType], [DateLocked]) VALUES ('0', 'Checking', 1, '1900-01-01')
INSERT INTO [dbo].[CheckGroups] ([BankAccountID], [GroupName], [LastCheck]) VALUES (1, 'Default', 999)
INSERT INTO [dbo].[CashDrawers] ([Name], [LedgerReference], [BankAccountID], [IsActive], [LastUncountedReceiptPrint], [BookingKioskStatus], [MaxFillCount], [AlertPercent], [FillPercent]) VALUES ('Cash Drawer #1', 1, 1, 1, '1900-01-01', 1, 0, 0, 0)
INSERT INTO [dbo].[Users] ([FirstName], [LastName], [UserName], [Password], [IsActive], [SecurityToken1], [SecurityToken2], [CashDrawerID]) VALUES ('ADMIN', 'ACCOUNT', 'ADMIN', 0xBBD4DFD8EFDACCFC9F3253800700DB1CC5C4B74F291CBDC3, 1, -1, -1, -1)
INSERT INTO [dbo].[ResidentBalanceTypes] ([Name], [LedgerReference], [Type], [IsActive]) VALUES ('Main', 1, 1, 1)
INSERT INTO [dbo].[Entities] ([Name], [SSN], [SSNString], [BookingID], [IsActive], [DateOpened], [DateClosed], [Comment], [Birthday], [Gender], [SoundexLastName], [EntityGroup], [LedgerReference], [CollectPercent], [CollectPriority], [CashOnlySales], [PrivilegeLevel], [EthnicCode], [PayrollCollectionPercent], [PrimarySavingsBankAccountID], [ScheduledReleaseDate], [AvgBalancePayrollCollection]) VALUES ('Commissary', 0, '8696a701a01847ac98ab38bbad53bb4c', 'NonResident', 1, GETDATE(), GETDATE(), 'Primary commissary account.', '1800-01-01', 'M', '0', 2, 1, 100, 100, 0, 5, -1, 100, 0, '1900-01-01', 0)
INSERT INTO [dbo].[Entities] ([Name], [SSN], [SSNString], [BookingID], [IsActive], [DateOpened], [DateClosed], [Comment], [Birthday], [Gender], [SoundexLastName], [EntityGroup], [LedgerReference], [CollectPercent], [CollectPriority], [CashOnlySales], [PrivilegeLevel], [EthnicCode], [PayrollCollectionPercent], [PrimarySavingsBankAccountID], [ScheduledReleaseDate], [AvgBalancePayrollCollection]) VALUES ('General Fund', 0, '8a02fa98dc7b420da589d2c928ebf600', 'NonResident', 1, GETDATE(), GETDATE(), 'General Fund account.', '1800-01-01', 'M', '0', 2, 2, 100, 9999, 0, 5, -1, 100, 0, '1900-01-01', 0)
INSERT INTO [dbo].[Entities] ([Name], [SSN], [SSNString], [BookingID], [IsActive], [DateOpened], [DateClosed], [Comment], [Birthday], [Gender], [SoundexLastName], [EntityGroup], [LedgerReference], [CollectPercent], [CollectPriority], [CashOnlySales], [PrivilegeLevel], [EthnicCode], [PayrollCollectionPercent], [PrimarySavingsBankAccountID], [ScheduledReleaseDate], [AvgBalancePayrollCollection]) VALUES ('Over / Short', 0, '53dd1d2da04f4081b277684546479d0d', 'NonResident', 1, GETDATE(), GETDATE(), 'Handles Over and Short situations.', '1800-01-01', 'M', '0', 2, 3, 100, 9999, 0, 5, -1, 100, 0, '1900-01-01', 0)
INSERT INTO [dbo].[EntityHistory] ([EntityID], [UserID], [IsLocationChange], [IsIDChange], [SSN], [IsPerDiemChange], [IsPinChange]) VALUES (1, 1, 1, 1, '8696a701a01847ac98ab38bbad53bb4c', 1, 1)
INSERT INTO [dbo].[EntityHistory] ([EntityID], [UserID], [IsLocationChange], [IsIDChange], [SSN], [IsPerDiemChange], [IsPinChange]) VALUES (2, 1, 1, 1, '8a02fa98dc7b420da589d2c928ebf600', 1, 1)
INSERT INTO [dbo].[EntityHistory] ([EntityID], [UserID], [IsLocationChange], [IsIDChange], [SSN], [IsPerDiemChange], [IsPinChange]) VALUES (3, 1, 1, 1, '53dd1d2da04f4081b277684546479d0d', 1, 1)
INSERT INTO [dbo].[ProductGroups] ([GroupCode], [Name], [PrintPriority], [OrderPriority], [MinItemCode], [MaxItemCode], [SitePurchaseLimit]) VALUES (0, 'Site Items', 0, 0, 0, 999, -1)
INSERT INTO [dbo].[ProductGroups] ([GroupCode], [Name], [PrintPriority], [OrderPriority], [MinItemCode], [MaxItemCode], [SitePurchaseLimit]) VALUES (1, 'Clothing', 1, 1, 1000, 1999, -1)
INSERT INTO [dbo].[ProductGroups] ([GroupCode], [Name], [PrintPriority], [OrderPriority], [MinItemCode], [MaxItemCode], [SitePurchaseLimit]) VALUES (2, 'Personal Hygiene', 2, 2, 2000, 2999, -1)
INSERT INTO [dbo].[ProductGroups] ([GroupCode], [Name], [PrintPriority], [OrderPriority], [MinItemCode], [MaxItemCode], [SitePurchaseLimit]) VALUES (3, 'Medical', 3, 3, 3000, 3999, -1)
INSERT INTO [dbo].[ProductGroups] ([GroupCode], [Name], [PrintPriority], [OrderPriority], [MinItemCode], [MaxItemCode], [SitePurchaseLimit]) VALUES (4, 'Misc', 4, 4, 4000, 4999, -1)
INSERT INTO [dbo].[ProductGroups] ([GroupCode], [Name], [PrintPriority], [OrderPriority], [MinItemCode], [MaxItemCode], [SitePurchaseLimit]) VALUES (5, 'Candy', 5, 5, 5000, 5999, -1)
INSERT INTO [dbo].[ProductGroups] ([GroupCode], [Name], [PrintPriority], [OrderPriority], [MinItemCode], [MaxItemCode], [SitePurchaseLimit]) VALUES (6, 'Beverages', 6, 6, 6000, 6999, -1)
INSERT INTO [dbo].[ProductGroups] ([GroupCode], [Name], [PrintPriority], [OrderPriority], [MinItemCode], [MaxItemCode], [SitePurchaseLimit]) VALUES (7, 'Chips / Snacks', 7, 7, 7000, 7999, -1)
INSERT INTO [dbo].[ProductGroups] ([GroupCode], [Name], [PrintPriority], [OrderPriority], [MinItemCode], [MaxItemCode], [SitePurchaseLimit]) VALUES (8, 'Tobacco', 8, 8, 8000, 8999, -1)
INSERT INTO [dbo].[ProductGroups] ([GroupCode], [Name], [PrintPriority], [OrderPriority], [MinItemCode], [MaxItemCode], [SitePurchaseLimit]) VALUES (9, 'Special', 9, 9, 9000, 9999, -1)
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'CashDrawerLedgerRefSite', '1')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ResBalanceTypeLedgerRefSite', '1')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'SiteFundLedgerRefSite', '3')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'DefaultSaleEntityID', '1')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'DefaultGeneralFundID', '2')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'SweepEntityID', '2')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'OverShortEntityID', '3')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'BankFundID', '3')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblPaidBy1', '0.2578125')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblPaidBy1', '0.516203703703704')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblPaidBy2', '0.2578125')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblPaidBy2', '0.849537037037037')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblPaidByLabel2', '0.114583333333333')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblPaidByLabel2', '0.849537037037037')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblPaidByLabel1', '0.114583333333333')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblPaidByLabel1', '0.516203703703704')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblPaidToLabel2', '0.114583333333333')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblPaidToLabel2', '0.828703703703704')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblPaidToLabel1', '0.114583333333333')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblPaidToLabel1', '0.49537037037037')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblMemoLabel2', '0.114583333333333')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblMemoLabel2', '0.891203703703704')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblMemoLabel1', '0.114583333333333')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblMemoLabel1', '0.560185185185185')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXtxtMemo3', '0.0651041666666667')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYtxtMemo3', '0.1875')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXtxtMemo2', '0.2578125')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYtxtMemo2', '0.5625')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXtxtMemo1', '0.2578125')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYtxtMemo1', '0.891203703703704')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblDate3', '0.2578125')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblDate3', '0.868055555555556')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblAmountLabel2', '0.114583333333333')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblAmountLabel2', '0.474537037037037')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblAmountLabel1', '0.114583333333333')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblAmountLabel1', '0.80787037037037')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblDate2', '0.2578125')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblDate2', '0.539351851851852')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblDateLabel2', '0.114583333333333')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblDateLabel2', '0.539351851851852')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblDate1', '0.854166666666667')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblDate1', '0.025462962962963')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblDateLabel1', '0.114583333333333')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblDateLabel1', '0.87037037037037')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblAmountInWords', '0.1015625')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblAmountInWords', '0.108796296296296')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblPayTo2', '0.114583333333333')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblPayTo2', '0.0717592592592593')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblPayTo1', '0.2578125')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblPayTo1', '0.493055555555556')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblAmount2', '0.854166666666667')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblAmount2', '0.0694444444444444')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblAmount1', '0.2578125')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblAmount1', '0.474537037037037')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblAmount3', '0.2578125')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblAmount3', '0.805555555555556')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblPayTo3', '0.2578125')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblPayTo3', '0.828703703703704')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblCheckNumber1', '0.854166666666667')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblCheckNumber1', '0.005')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblCheckNumber2', '0.854166666666667')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblCheckNumber2', '0.336018518518155')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYpicSignature', '0.173611111111111')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXpicSignature', '0.59375')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblMicrCheckNum', '0.15625')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblMicrCheckNum', '0.287037037037037')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblMicrAccount', '0.518229166666667')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblMicrAccount', '0.287037037037037')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXlblMicrRouting', '0.3046875')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYlblMicrRouting', '0.287037037037037')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXtxtBankInfo', '0.546875')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYtxtBankInfo', '0.00462962962962963')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkXtxtAccountInfo', '0.104166666666667')
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'ChkYtxtAccountInfo', '0.00462962962962963')
-- The rows the first run's later data steps make on a new site, as they save them (the ADMIN user
-- saving): DatabaseUpgrade.UpgradeVersion96Data, the onsite customer site Main Site on its price
-- list Default Pricing (the site's code, which a blank database cannot know, is left for its
-- customer screen) and the option OnsiteCustomerID; UpgradeVersion190Data, the inventory location
-- Main Inventory that the Commissary sells from, for the Main Site customer.
INSERT INTO [dbo].[Entities] ([Name], [SSN], [SSNString], [BookingID], [IsActive], [DateOpened], [DateClosed], [Comment], [Birthday], [Gender], [SoundexLastName], [EntityGroup], [LedgerReference], [CollectPercent], [CollectPriority], [CashOnlySales], [PrivilegeLevel], [EthnicCode], [PayrollCollectionPercent], [PrimarySavingsBankAccountID], [ScheduledReleaseDate], [AvgBalancePayrollCollection]) VALUES ('Main Site', 0, '1b3d999b2aed4e77a8cf9ab017c7e341', 'NonResident', 1, GETDATE(), GETDATE(), '', '1800-01-01', 'M', '0', 5, 1, 100, 1, 0, 5, -1, 100, 0, '1900-01-01', 0)
INSERT INTO [dbo].[Transactions] ([UserID], [StationID], [GUIDReference], [CashDrawerID], [TransactionType], [CommentOrig], [BankAccountID], [IsActive], [PrimaryEntityID], [CollectPriority], [CollectPercent], [IsPosted]) VALUES (1, 1, 'df52494fb9484afc924d1689319208e7', 1, 12000, 'OPENING ACCOUNT', 1, 1, 4, 1, 100, 1)
INSERT INTO [dbo].[Accounts] ([EntityID], [AccountNumber], [SubAccountKey], [Type], [IsDebitBalance], [BankAccountID]) VALUES (4, 2400, 1, 2, 0, 0)
INSERT INTO [dbo].[Accounts] ([EntityID], [AccountNumber], [SubAccountKey], [Type], [IsDebitBalance], [BankAccountID]) VALUES (4, 1400, 1, 1, 1, 0)
INSERT INTO [dbo].[EntityHistory] ([EntityID], [UserID], [IsLocationChange], [IsIDChange], [SSN], [IsPerDiemChange], [IsPinChange]) VALUES (4, 1, 1, 1, '1b3d999b2aed4e77a8cf9ab017c7e341', 1, 1)
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'CustSiteLedgerRef', '1')
INSERT INTO [dbo].[PriceLists] ([Name], [DateLastUpdated], [LastUpdateUserID]) VALUES ('Default Pricing', GETDATE(), 1)
INSERT INTO [dbo].[CustomerDetails] ([EntityID], [IsExport], [PriceListID], [ExportFormat], [ImportFormat], [RcptAuthorizeStatement], [ReportPrintSepPullRcpts], [PrintZeroItemReceipts], [IsWebPackCustomer], [DefaultNormalCreditReason], [DefaultMassCreditReason], [DBDeductionIntervalType], [WebserviceFileTransfer]) VALUES (4, 1, 1, 60, 60, 'By signing, I authorize the deduction of funds from my account.', 1, -1, 1, '00000000-0000-0000-0000-000000000000', '00000000-0000-0000-0000-000000000000', 5, 1)
INSERT INTO [dbo].[Registry] ([Priority], [ID], [Name], [Value]) VALUES (500, 0, 'OnsiteCustomerID', '4')
INSERT INTO [dbo].[Entities] ([Name], [SSN], [SSNString], [BookingID], [IsActive], [DateOpened], [DateClosed], [Comment], [Birthday], [Gender], [SoundexLastName], [EntityGroup], [LedgerReference], [CollectPercent], [CollectPriority], [CashOnlySales], [PrivilegeLevel], [EthnicCode], [PayrollCollectionPercent], [PrimarySavingsBankAccountID], [ScheduledReleaseDate], [AvgBalancePayrollCollection]) VALUES ('Main Inventory', 0, '626d37d246bd4eaea22312133584751d', 'NonResident', 1, GETDATE(), GETDATE(), '', '1800-01-01', 'M', '0', 7, 0, 100, 1, 0, 5, -1, 100, 0, '1900-01-01', 0)
INSERT INTO [dbo].[Transactions] ([UserID], [StationID], [GUIDReference], [CashDrawerID], [TransactionType], [CommentOrig], [BankAccountID], [IsActive], [PrimaryEntityID], [CollectPriority], [CollectPercent], [IsPosted]) VALUES (1, 1, '502abe2000234a378b215cc7ba19e82e', 1, 12000, 'Opening Entity', 1, 1, 5, 1, 100, 0)
INSERT INTO [dbo].[EntityHistory] ([EntityID], [UserID], [IsLocationChange], [IsIDChange], [SSN], [IsPerDiemChange], [IsPinChange]) VALUES (5, 1, 1, 1, '626d37d246bd4eaea22312133584751d', 1, 1)
UPDATE [dbo].[Entities] SET [CustomerID] = 4, [InventoryID] = 5 WHERE [EntityID] = 1
UPDATE [dbo].[Transactions] SET [InventoryID] = 5
INSERT INTO [dbo].[RegPriorityAssignments] ([Name], [Priority]) SELECT [Name], [Priority] FROM [dbo].[Registry] WHERE [Name] <> 'DBVersion'
INSERT INTO [dbo].[Facilities] ([Name], [IsActive], [AllowedUserID], [FacilityCode]) VALUES ('Default Facility', 1, 0, '')
UPDATE [dbo].[Users] SET [DefaultFacilityID] = (SELECT MIN([FacilityID]) FROM [dbo].[Facilities]) WHERE [IsGroupTemplate] = 0
