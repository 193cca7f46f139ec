' Brings the SQL Server schema and stored settings forward one release at a time, with each
' private method of the partial DatabaseUpgrade class handling one version step. Structure methods
' send T-SQL text to Database.SQLNonQuery, and each statement is wrapped in an existence check
' against the system catalog (sys.tables, sys.columns, sys.indexes, sys.foreign_key_columns or
' INFORMATION_SCHEMA), so running it again on an upgraded database changes nothing. Data methods
' load users, facilities, transactions or global user options through the application's list and
' settings classes, then write changes back with DBUpdate, DBNew or option setters. Later steps
' assume earlier ones have run: the 7.7.6 step adds a column to the FundSweepDetails table created
' in the 6.5.3 step, and the 7.6.8 data step reads and sets the AccountType column that its
' structure step adds.
Option Strict On

Partial Public Class DatabaseUpgrade

  ''' <summary>
  ''' Creates FundSweepDetails with a foreign key to Transactions, then adds a nullable
  ''' SweepAmountChanged flag to Transactions. The table and its constraint sit in one guarded
  ''' batch, so the constraint is added only in the run that creates the table.
  ''' </summary>
  Private Sub UpgradeVersion653DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.5.2 to 6.5.3
    Dim sSQL As String = String.Empty

    ' The CREATE and the ALTER run together inside the begin/end block, so Transactions must
    ' already exist or the foreign key statement fails.
    sSQL = "if not exists(select * from sys.tables where name = N'FundSweepDetails') " & _
           "begin " & _
           "CREATE TABLE [dbo].[FundSweepDetails] ( " & _
           "[FundSweepDetailID] [int] IDENTITY (1,1) NOT NULL PRIMARY KEY, " & _
           "[TransactionID] [int] NOT NULL, " & _
           "[StartDate] [DATETIME] NOT NULL, " & _
           "[EndDate] [DATETIME] NOT NULL, " & _
           "[CollectionsSweep] [bit] NOT NULL DEFAULT 0 " & _
           ") ON [PRIMARY] " & _
           "ALTER TABLE FundSweepDetails " & _
           "WITH CHECK " & _
           "ADD CONSTRAINT [FK_FundSweepDetails_TransactionID] " & _
           "FOREIGN KEY([TransactionID]) " & _
           "REFERENCES [dbo].[Transactions] ([TransactionID]) " & _
           "end"
    Database.SQLNonQuery(sSQL)

    ' COL_LENGTH returns NULL when the column is absent, which gives the same guard as the
    ' sys.columns checks used elsewhere. Existing Transactions rows get NULL because the default
    ' is NULL.
    sSQL = "if COL_LENGTH('[dbo].[Transactions]', 'SweepAmountChanged') IS NULL BEGIN " & _
           "ALTER TABLE [dbo].[Transactions] " & _
           "ADD SweepAmountChanged [bit] NULL DEFAULT NULL " & _
           "END"
    Database.SQLNonQuery(sSQL)
  End Sub

  Private Sub UpgradeVersion654DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.5.3 to 6.5.4
    Dim sSQL As String = String.Empty

    ' WebResidents holds at most one row per resident entity, because the UNIQUE constraint on
    ' ResidentEntityID rejects a second row. NeedsUpload has no default, so every insert must
    ' supply it.
    sSQL = "if not exists(select * from sys.tables where name = N'WebResidents') " & _
           "begin " & _
           "CREATE TABLE [dbo].[WebResidents]" & _
             "([WebResidentID] [Int] IDENTITY(1,1) Not NULL," & _
              "[ResidentEntityID] [int] Not NULL UNIQUE," & _
              "[NeedsUpload] [bit] Not NULL," & _
              "CONSTRAINT [PK_WebResidents] PRIMARY KEY CLUSTERED(" & _
                "[WebResidentID] ASC)" & _
              "WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY])" & _
            " ON [PRIMARY]" & _
            "end"
    Database.SQLNonQuery(sSQL)
  End Sub

  Private Sub UpgradeVersion655DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.5.4 to 6.5.5
    Dim sSQL As String = String.Empty

    ' Each of the four ProductPricing columns has its own check, so a database that already has
    ' some of them gets only the missing ones. NOT NULL with DEFAULT 0 fills existing rows with 0
    ' during the ALTER.
    sSQL = "if not exists(select * from sys.columns " & _
           "where Name = N'IsActiveVend' and Object_ID = Object_ID(N'ProductPricing')) " & _
           "begin " & _
           " ALTER TABLE ProductPricing ADD IsActiveVend bit NOT NULL DEFAULT 0 " & _
           "end"
    Database.SQLNonQuery(sSQL)

    sSQL = "If not exists(select * from sys.columns " & _
           "where Name = N'VendPrice' and Object_ID = Object_ID(N'ProductPricing')) " & _
           "begin " & _
           "ALTER TABLE ProductPricing ADD VendPrice int NOT NULL DEFAULT 0 " & _
           "end"
    Database.SQLNonQuery(sSQL)

    sSQL = "If not exists(select * from sys.columns " & _
           "where Name = N'WebMarkupPercent' and Object_ID = Object_ID(N'ProductPricing')) " & _
           "begin " & _
           "ALTER TABLE ProductPricing ADD WebMarkupPercent int NOT NULL DEFAULT 0 " & _
           "end"
    Database.SQLNonQuery(sSQL)

    sSQL = "If not exists(select * from sys.columns " & _
           "where Name = N'VendMarkupPercent' and Object_ID = Object_ID(N'ProductPricing')) " & _
           "begin " & _
           "ALTER TABLE ProductPricing ADD VendMarkupPercent int NOT NULL DEFAULT 0 " & _
           "end"
    Database.SQLNonQuery(sSQL)
  End Sub

  Private Sub UpgradeVersion656DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.5.5 to 6.5.6
    Dim sSQL As String = String.Empty

    ' WITH NOCHECK adds the rule without validating rows already in PendingCashLoads, so existing
    ' rows with EntityID 0 do not block the upgrade. The following CHECK CONSTRAINT keeps the rule
    ' enforced, so new inserts and updates with EntityID 0 are rejected.
    sSQL = "IF NOT EXISTS(SELECT * FROM INFORMATION_SCHEMA.CHECK_CONSTRAINTS WHERE CONSTRAINT_NAME = 'CK_PendingCashLoads_NonzeroEntityID')
                BEGIN
	              ALTER TABLE [dbo].[PendingCashLoads] WITH NOCHECK ADD CONSTRAINT [CK_PendingCashLoads_NonzeroEntityID] CHECK (([EntityID]<>(0)))
	              ALTER TABLE [dbo].[PendingCashLoads] CHECK CONSTRAINT [CK_PendingCashLoads_NonzeroEntityID]
                END"
    Database.SQLNonQuery(sSQL)
  End Sub

  Private Sub UpgradeVersion657DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.5.6 to 6.5.7
    Dim sSQL As String = String.Empty

    ' The four default constraints are added in the same guarded batch as the table, so inserts
    ' may omit BackupDate, UploadedDate, BackupStatus and UploadFailures. The two dates default to
    ' a fixed date literal and the two counters default to 0. FileName and BackupType have no
    ' default and must always be supplied.
    sSQL = "if not exists(select * from sys.tables where name = N'AutoOffsiteBackups') " & _
           "begin " & _
           "CREATE TABLE [dbo].[AutoOffsiteBackups](" & _
              "[AutoOffsiteBackupID] [int] IDENTITY(1,1) Not NULL," & _
              "[FileName] [varchar](100) NOT NULL," & _
              "[BackupType] [tinyint] NOT NULL," & _
              "[BackupDate] [datetime] NOT NULL," & _
              "[UploadedDate] [datetime] NOT NULL," & _
              "[BackupStatus] [tinyint] NOT NULL," & _
              "[UploadFailures] [integer] NOT NULL," & _
              "CONSTRAINT [PK_AutoOffsiteBackups] PRIMARY KEY CLUSTERED " & _
              "([AutoOffsiteBackupID] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" & _
           ") ON [PRIMARY]" & _
           "ALTER TABLE [dbo].[AutoOffsiteBackups] ADD  CONSTRAINT [DF_AutoOffsiteBackups_BackupDate]  DEFAULT ('01/01/1900 00:00:00') FOR [BackupDate]" & _
           "ALTER TABLE [dbo].[AutoOffsiteBackups] ADD  CONSTRAINT [DF_AutoOffsiteBackups_UploadedDate]  DEFAULT ('01/01/1900 00:00:00') FOR [UploadedDate]" & _
           "ALTER TABLE [dbo].[AutoOffsiteBackups] ADD  CONSTRAINT [DF_AutoOffsiteBackups_BackupStatus]  DEFAULT ((0)) FOR [BackupStatus]" & _
           "ALTER TABLE [dbo].[AutoOffsiteBackups] ADD  CONSTRAINT [DF_AutoOffsiteBackups_UploadFailures]  DEFAULT ((0)) FOR [UploadFailures]" & _
           "end"
    Database.SQLNonQuery(sSQL)
  End Sub

  Private Sub UpgradeVersion658DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.5.7 to 6.5.8
    Dim sSQL As String = String.Empty

    ' The three vending tables are created separately, each with its own existence check. No
    ' foreign keys are declared between them, so the links between machines, locations and
    ' location details exist only in the ID columns.
    sSQL = "IF NOT EXISTS (SELECT * FROM sys.Tables WHERE Name = N'VendingMachines')
                BEGIN
	                CREATE TABLE VendingMachines (
		                VendingMachineID int NOT NULL IDENTITY (1, 1),
		                MachineName varchar(50) NOT NULL,
		                GUIDReference varchar(50) NOT NULL,
		                IsActive bit NOT NULL,
		                InventoryID int NOT NULL,
		                PricelistID int NOT NULL,
		                CustomerID int NOT NULL,
		                VendingLocationID int NOT NULL,
		                CONSTRAINT PK_VendingMachines PRIMARY KEY CLUSTERED (
			                VendingMachineID
		                ) WITH (STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON)
	                )  ON [PRIMARY]
                END"
    Database.SQLNonQuery(sSQL)

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.Tables WHERE Name = N'VendingLocations')
                BEGIN
	                CREATE TABLE VendingLocations (
		                VendingLocationID int NOT NULL IDENTITY (1, 1),
		                LocationName varchar(50) NOT NULL,
		                IsActive bit NOT NULL,
		                LastEditedBy int NOT NULL,
		                LastEditDate datetime2(0) NOT NULL
		                CONSTRAINT PK_VendingLocations PRIMARY KEY CLUSTERED (
			                VendingLocationID
		                ) WITH (STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON)
	                )  ON [PRIMARY]
                END"
    Database.SQLNonQuery(sSQL)

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.Tables WHERE Name = N'VendingLocationDetails')
                BEGIN
	                CREATE TABLE VendingLocationDetails (
		                VendingLocationDetailID int NOT NULL IDENTITY (1, 1),
		                VendingLocationID int NOT NULL,
		                ProductID int NOT NULL,
		                VendingRow varchar(10) NOT NULL,
		                VendingColumn varchar(10) NOT NULL
		                CONSTRAINT PK_VendingLocationDetails PRIMARY KEY CLUSTERED (
			                VendingLocationDetailID
		                ) WITH (STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON)
	                )  ON [PRIMARY]
                END"
    Database.SQLNonQuery(sSQL)

    ' Existing CustomerDetails rows are filled with -1 for VendingLocationID, while existing
    ' Preorders rows below get 0 for VendingMachineID, so code reading these two columns sees
    ' different fill values.
    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'VendingLocationID' AND Object_ID = Object_ID(N'CustomerDetails'))
                BEGIN
	                ALTER TABLE CustomerDetails ADD VendingLocationID int NOT NULL DEFAULT -1
                END"
    Database.SQLNonQuery(sSQL)

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'VendingMachineID' AND Object_ID = Object_ID(N'Preorders'))
                BEGIN
	                ALTER TABLE Preorders ADD VendingMachineID int NOT NULL DEFAULT 0
                END"
    Database.SQLNonQuery(sSQL)
  End Sub

  Private Sub UpgradeVersion659DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.5.8 to 6.5.9
    Dim sSQL As String = String.Empty

    ' A NOT NULL column needs a default so the ALTER can succeed on a VendingLocations table that
    ' already has rows.
    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'GUIDReference' AND Object_ID = Object_ID(N'VendingLocations'))
                BEGIN
	                ALTER TABLE VendingLocations ADD GUIDReference varchar(50) NOT NULL DEFAULT ''
                END"
    Database.SQLNonQuery(sSQL)
  End Sub

  Private Sub UpgradeVersion660DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.6.0 to 6.6.0
    Dim sSQL As String = String.Empty

    ' IsVending and IsVendOrder are nullable with no default, so rows written before this step
    ' hold NULL rather than 0.
    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'IsVending' AND Object_ID = Object_ID(N'Invoices'))
                BEGIN
	                ALTER TABLE Invoices ADD IsVending bit NULL
                END"
    Database.SQLNonQuery(sSQL)

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'IsVendOrder' AND Object_ID = Object_ID(N'InvoiceDetails'))
                BEGIN
	                ALTER TABLE InvoiceDetails ADD IsVendOrder bit NULL
                END"
    Database.SQLNonQuery(sSQL)

    ' IsOnsite is added to both VendingMachines and VendingLocations, which the 6.5.8 step
    ' creates. If a table is missing, Object_ID returns NULL, the NOT EXISTS test passes, and the
    ' ALTER then fails.
    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'IsOnsite' AND Object_ID = Object_ID(N'VendingMachines'))
                BEGIN
	                ALTER TABLE VendingMachines ADD IsOnsite bit NOT NULL DEFAULT 0
                END"
    Database.SQLNonQuery(sSQL)

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'IsOnsite' AND Object_ID = Object_ID(N'VendingLocations'))
                BEGIN
	                ALTER TABLE VendingLocations ADD IsOnsite bit NOT NULL DEFAULT 0
                END"
    Database.SQLNonQuery(sSQL)
  End Sub

  ''' <summary>
  ''' Grants the two vending-editing permissions to each user or group whose IsPersonalAllowed check
  ''' reports admin or manager. Each matching record is written back with DBUpdate as soon as it is
  ''' visited, so a failure partway through leaves the earlier records already saved.
  ''' </summary>
  Private Sub UpgradeVersion661Data(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.6.0 to 6.6.0
    Dim uUsersAndGroups As New UserList

    uUsersAndGroups.DBFind(UserList.DBFindEnum.AllUsersAndGroups, 0)
    For Each uOneUser As User In uUsersAndGroups
      If uOneUser.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) OrElse uOneUser.IsPersonalAllowed(User.UserAccessFlag.IsManager) Then
        uOneUser.SetSecurity(User.UserAccessFlag.EditVendingLocations, True)
        uOneUser.SetSecurity(User.UserAccessFlag.EditVendingMachines, True)
        uOneUser.DBUpdate()
      End If
    Next
  End Sub

  ''' <summary>
  ''' Adds nullable VendingMachineID columns to InvoiceDetails and InventoryDetails and a nullable
  ''' IsVending flag to TransactionDetails. Rows written before this step hold NULL in all three.
  ''' </summary>
  Private Sub UpgradeVersion662DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.6.1 to 6.6.2
    Dim sSQL As String = String.Empty

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'VendingMachineID' AND Object_ID = Object_ID(N'InvoiceDetails'))
                BEGIN
	                ALTER TABLE InvoiceDetails ADD VendingMachineID int NULL
                END"
    Database.SQLNonQuery(sSQL)

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'VendingMachineID' AND Object_ID = Object_ID(N'InventoryDetails'))
                BEGIN
	                ALTER TABLE InventoryDetails ADD VendingMachineID int NULL
                END"
    Database.SQLNonQuery(sSQL)

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'IsVending' AND Object_ID = Object_ID(N'TransactionDetails'))
                BEGIN
	                ALTER TABLE TransactionDetails ADD IsVending bit NULL
                END"
    Database.SQLNonQuery(sSQL)
  End Sub

  ''' <summary>
  ''' Folds the separate web and vending pricing options into combined web/vend options. If either
  ''' old site-price option is on, the combined option is turned on; this method never turns it off.
  ''' The auto-calculation method is chosen in priority order: Markup first, then Markon, and Manual
  ''' when neither side used either.
  ''' </summary>
  Private Sub UpgradeVersion663Data(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.6.0 to 6.6.0
    If Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebEnabledPricing("") OrElse Globals.GlobalSettings.UserOptions.AllowSitePriceOnVendEnabledPricing("") Then
      Globals.GlobalSettings.UserOptions.AllowSitePriceOnWebVendPricelists("") = True
    End If
    ' Example: web uses markon and vend uses markup. The result is Markup, because the markup test
    ' runs first and the ElseIf is never reached.
    If Globals.GlobalSettings.UserOptions.WebEnabledUsesMarkup("") OrElse Globals.GlobalSettings.UserOptions.VendEnabledUsesMarkup("") Then
      Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod("") = ProductPrice.CalculateMethod.Markup
    ElseIf Globals.GlobalSettings.UserOptions.WebEnabledUsesMarkon("") OrElse Globals.GlobalSettings.UserOptions.VendEnabledUsesMarkon("") Then
      Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod("") = ProductPrice.CalculateMethod.Markon
    Else
      Globals.GlobalSettings.UserOptions.WebVendPricelistAutoCalculationMethod("") = ProductPrice.CalculateMethod.Manual
    End If
  End Sub

  ''' <summary>
  ''' WarehousePricelistID is filled with 0 for price lists that already exist.
  ''' </summary>
  Private Sub UpgradeVersion664DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.6.3 to 6.6.4
    Dim sSQL As String = String.Empty

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'WarehousePricelistID' AND Object_ID = Object_ID(N'Pricelists'))
                BEGIN
	                ALTER TABLE Pricelists ADD WarehousePricelistID int NOT NULL DEFAULT 0
                END"
    Database.SQLNonQuery(sSQL)
  End Sub

  ''' <summary>
  ''' Creates a bare TransactionDetail row for each gift-card deposit bill transaction returned by
  ''' the without-detail searches, fetching up to iChuckSize (10000) transactions per query. With
  ''' more than one active facility, the search covers each facility's gift-card entity; otherwise
  ''' it uses the global gift-card entity. Each loop ends after the first batch that comes back with
  ''' fewer than 10000 rows. For example, exactly 10000 remaining transactions cost one full batch
  ''' plus one final query that returns 0.
  ''' </summary>
  Private Sub UpgradeVersion665Data(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.6.5
    Dim sSQL As String = String.Empty
    Dim iChuckSize As Integer = 10000
    Dim bMoreRecords As Boolean = True
    Dim aryProcessedTrans As New ArrayList
    Dim tlGiftCardTrans As New TransactionList
    Dim flActiveFacs As New FacilityList
    Dim sFacEntIDs As String
    Dim tdTransDtl As TransactionDetail

    ' The active facility count picks the search mode. Zero or one active facility takes the Else
    ' branch and uses the global gift-card entity.
    flActiveFacs.DBFind(FacilityList.DBFindEnum.AllActive)

    If flActiveFacs.Count > 1 Then
      sFacEntIDs = "(-1"  ' Putting -1 since to not make the IN statement fail if 0 is ever returned.
      ' Example: two facilities with gift-card entity IDs 12 and 40 give the text (-1,12,40),
      ' which is passed as one argument to the multi-facility search.
      For Each oneFac In flActiveFacs
        sFacEntIDs &= "," & oneFac.UserOptions.GiftCardEntityID("")
      Next
      sFacEntIDs &= ")"

      bMoreRecords = True
      While bMoreRecords
        ' No offset or page number is passed. Each pass asks again for up to iChuckSize matching
        ' transactions, and the detail rows created below are what move the next pass past them.
        tlGiftCardTrans.DBFindV2(True, TransactionList.DBFindEnum.TransactionsWithoutDetailMultiFacTop,
                                 sFacEntIDs, Transaction.BillTypeEnum.GiftCardDeposit, Transaction.TransactionType.Bill,
                                 iChuckSize)
        ' A count below the chunk size marks the final batch. That batch is still processed before
        ' the While condition is checked again.
        If tlGiftCardTrans.Count < iChuckSize Then
          bMoreRecords = False
        End If

        For Each oneTrans In tlGiftCardTrans
          ' Only transactions with no loaded Detail get a new row. The new TransactionDetail is
          ' given only the transaction ID, and its other fields keep their defaults.
          If oneTrans.Detail Is Nothing Then
            tdTransDtl = New TransactionDetail
            ' Option Strict On requires the explicit CInt conversion when assigning to
            ' TransactionDetail.TransactionID.
            tdTransDtl.TransactionID = CInt(oneTrans.TransactionID)
            tdTransDtl.DBNew()
          End If
        Next
      End While
    Else
      ' Single-facility path: the same batching, but the search takes the global gift-card entity
      ' ID directly instead of a parenthesised list. bMoreRecords is already True from its
      ' declaration.
      While bMoreRecords
        tlGiftCardTrans.DBFindV2(True, TransactionList.DBFindEnum.TransactionsWithoutDetailTop, Globals.GlobalSettings.UserOptions.GiftCardEntityID(""),
                                 Transaction.BillTypeEnum.GiftCardDeposit, Transaction.TransactionType.Bill, iChuckSize)
        If tlGiftCardTrans.Count < iChuckSize Then
          bMoreRecords = False
        End If

        For Each oneTrans In tlGiftCardTrans
          If oneTrans.Detail Is Nothing Then
            tdTransDtl = New TransactionDetail
            tdTransDtl.TransactionID = CInt(oneTrans.TransactionID)
            tdTransDtl.DBNew()
          End If
        Next
      End While
    End If
  End Sub

  Private Sub UpgradeVersion666DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 6.6.6 to 6.6.6x
    Dim sSQL As String = String.Empty

    ' The three CashDrawers columns are added in one batch, each with its own existence check, so
    ' a database that already has some of them gets only the missing ones without failing on a
    ' duplicate column.
    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'AltFeesFeeEnabled' AND Object_ID = Object_ID(N'CashDrawers'))
                BEGIN
	                ALTER TABLE CashDrawers ADD AltFeesFeeEnabled bit NOT NULL DEFAULT 0
                END
            IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'AltFeesFee' AND Object_ID = Object_ID(N'CashDrawers'))
                BEGIN
	                ALTER TABLE CashDrawers ADD AltFeesFee int NOT NULL DEFAULT 0
                END
            IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'FeesFeeFundID' AND Object_ID = Object_ID(N'CashDrawers'))
                BEGIN
	                ALTER TABLE CashDrawers ADD FeesFeeFundID int NOT NULL DEFAULT 0
                END"
    Database.SQLNonQuery(sSQL)

  End Sub

  Private Sub UpgradeVersion767DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables to version 7.6.7

    ' ProxyName is NOT NULL with a default, so existing DebitReleases rows are filled during the
    ' ALTER and inserts may omit the column.
    Dim sSQL As String = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'ProxyName' AND Object_ID = Object_ID(N'DebitReleases'))
                BEGIN
	                ALTER TABLE DebitReleases ADD ProxyName VARCHAR(30) NOT NULL DEFAULT ''
                END"

    Database.SQLNonQuery(sSQL)
  End Sub

  Private Sub UpgradeVersion768DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables to version 7.6.8

    ' One check on AccountType guards both columns: if AccountType already exists, the whole ALTER
    ' is skipped, Web2FA included. The named defaults give existing users AccountType 0 and Web2FA
    ' 0.
    Dim sSQL As String = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'AccountType' AND Object_ID = Object_ID(N'Users'))
                BEGIN
	                ALTER TABLE dbo.Users ADD
						AccountType int NOT NULL CONSTRAINT DF_Users_AccountType DEFAULT 0,
						Web2FA bit NOT NULL CONSTRAINT DF_Users_Web2FA DEFAULT 0
                END"
    Database.SQLNonQuery(sSQL)

    ' UserID is the only nullable column, so an auth row can exist without a user link, while
    ' Username, the 2FA identifiers, all three timestamps, StationID and both response codes are
    ' required. No foreign keys are declared.
    sSQL = "IF NOT EXISTS (SELECT * FROM sys.Tables WHERE Name = N'UserAuths')
                BEGIN
					CREATE TABLE dbo.UserAuths
						(
						UserAuthID int NOT NULL IDENTITY (1, 1),
						UserID int NULL,
						Username varchar(20) NOT NULL,
						User2FA uniqueidentifier NOT NULL,
						Username2FA varchar(50) NOT NULL,
						AccessStart datetime NOT NULL,
						AccessHeartbeat datetime NOT NULL,
						AccessEnd datetime NOT NULL,
						StationID int NOT NULL,
						AuthResponseLocal int NOT NULL,
						AuthResponseWeb int NOT NULL
						CONSTRAINT PK_UserAuths PRIMARY KEY CLUSTERED (
							UserAuthID
						) WITH (STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON)
					)  ON [PRIMARY]
                END"
    Database.SQLNonQuery(sSQL)
  End Sub
  ''' <summary>
  ''' Makes two passes over the users. Among active users of the Facility account type, it grants
  ''' ViewUserAccessReports to admins and managers and remembers a user named ADMIN ACCOUNT. If that
  ''' user also passes the admin check, it becomes a TFAdmin account with web two-factor turned on.
  ''' A second pass over active groups grants the same report permission to admin and manager
  ''' groups.
  ''' </summary>
  Private Sub UpgradeVersion768Data(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 7.6.8
    'Set appropriate user account types
    Dim uListUnGrpUsers As New UserList

    Dim userTdadmin As User = Nothing

    uListUnGrpUsers.DBFind(UserList.DBFindEnum.ActiveUsersByAccountType, User.AccountTypeEnum.Facility)
    For Each oneUser In uListUnGrpUsers
      ' ToUpper makes the name test ignore case. With several matches, the last one in the list
      ' wins. A Nothing FirstName or LastName would throw a NullReferenceException here.
      If oneUser.FirstName.ToUpper = "ADMIN" AndAlso oneUser.LastName.ToUpper = "ACCOUNT" Then userTdadmin = oneUser
      If oneUser.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) OrElse oneUser.IsPersonalAllowed(User.UserAccessFlag.IsManager) Then
        oneUser.SetSecurity(User.UserAccessFlag.ViewUserAccessReports, True)
        oneUser.DBUpdate()
      End If
    Next
    'Set tdadmin to 2fa TFAdmin if found and user is admin
    If Not IsNothing(userTdadmin) AndAlso userTdadmin.IsAllowed(User.UserAccessFlag.IsAdmin) Then
      ' Reached only when an ADMIN ACCOUNT user was found and passes the IsAllowed admin test.
      ' AccountType and Web2FA are the Users columns added by UpgradeVersion768DataStructure.
      userTdadmin.AccountType = User.AccountTypeEnum.TFAdmin
      userTdadmin.Web2FA = True
      userTdadmin.DBUpdate()
    End If
    ' The same list object is reused for the group pass. The group search is passed 0 where the
    ' first search passed an account type.
    uListUnGrpUsers.DBFind(UserList.DBFindEnum.AllActiveGroups, 0)
    For Each oneUser In uListUnGrpUsers
      If oneUser.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) OrElse oneUser.IsPersonalAllowed(User.UserAccessFlag.IsManager) Then
        oneUser.SetSecurity(User.UserAccessFlag.ViewUserAccessReports, True)
        oneUser.DBUpdate()
      End If
    Next
  End Sub

  ''' <summary>
  ''' Grants ViewClosedAccounts to every user and group with no condition and saves each record as
  ''' it is visited.
  ''' </summary>
  Private Sub UpgradeVersion769Data(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 7.6.8
    Dim uListUnGrpUsers As New UserList

    uListUnGrpUsers.DBFind(UserList.DBFindEnum.AllUsersAndGroups, 0)
    For Each oneUser In uListUnGrpUsers
      oneUser.SetSecurity(User.UserAccessFlag.ViewClosedAccounts, True)
      oneUser.DBUpdate()
    Next
  End Sub

  Private Sub UpgradeVersion770DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 7.7.0
    ' HideChargeFee is filled with 0 for cash drawers that already exist.
    Dim sSQL As String = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'HideChargeFee' AND Object_ID = Object_ID(N'CashDrawers'))
                                BEGIN
                                    ALTER TABLE CashDrawers ADD HideChargeFee bit NOT NULL DEFAULT 0
                                END"
    Database.SQLNonQuery(sSQL)
  End Sub

  ''' <summary>
  ''' Adds IsImported to Users, then replaces the four-column index with a five-column index that
  ''' also covers AccountType. The drop runs before the create, and each is guarded, so a rerun
  ''' neither fails on a missing index nor creates a duplicate. AccountType must already exist from
  ''' the 7.6.8 step.
  ''' </summary>
  Private Sub UpgradeVersion771DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables from version 7.7.1
    Dim sSQL As String = String.Empty

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'IsImported' AND Object_ID = Object_ID(N'Users'))
                BEGIN
	                ALTER TABLE Users ADD IsImported bit NOT NULL DEFAULT 0
                END"
    Database.SQLNonQuery(sSQL)

    ' This guard is IF EXISTS rather than NOT EXISTS, so the old index is dropped only when it is
    ' present.
    sSQL = "IF  EXISTS (SELECT * FROM sys.indexes WHERE name='IX_IsGroupTemplate_IsInternal_IsActive_IsImported' AND object_id = OBJECT_ID('Users'))
                BEGIN
                    DROP INDEX [IX_IsGroupTemplate_IsInternal_IsActive_IsImported] ON [dbo].[Users]
                END"
    Database.SQLNonQuery(sSQL)

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.indexes WHERE name='IX_IsGroupTemplate_IsInternal_IsActive_IsImported_AccountType' AND object_id = OBJECT_ID('Users'))
                BEGIN
                    CREATE INDEX [IX_IsGroupTemplate_IsInternal_IsActive_IsImported_AccountType] ON [dbo].[Users](IsGroupTemplate,IsInternal,IsActive,IsImported,AccountType) ON [PRIMARY]
                END"
    Database.SQLNonQuery(sSQL)
  End Sub

  Private Sub UpgradeVersion772DataStructure(ByRef Database As clDatabase.Database) 'Upgrade the required SQL tables to 7.7.2
    Dim sSQL As String = String.Empty

    ' The guard matches on the index name, so an index on UserID under a different name does not
    ' prevent this one from being created.
    sSQL = "IF NOT EXISTS (SELECT * FROM sys.indexes WHERE name='IX_UserID' AND object_id = OBJECT_ID('UserGroupAssignments'))
                BEGIN
                     CREATE INDEX [IX_UserID] ON [dbo].[UserGroupAssignments](UserID) ON [PRIMARY]
                END"
    Database.SQLNonQuery(sSQL)
  End Sub


  ''' <summary>
  ''' The guards look for the identity column in sys.columns rather than for the table in
  ''' sys.tables, which has the same effect as long as the table exists with that column.
  ''' PendingExportsDetails has a foreign key to PendingExports, so the two statements must run in
  ''' this order.
  ''' </summary>
  Private Sub UpgradeVersion773DataStructure(ByRef Database As clDatabase.Database) 'Upgrade required SQL tables to 7.7.3
    Dim sSQL As String = String.Empty

    sSQL = "If Not Exists( Select * from sys.Columns where Name = N'PendingExportID' and Object_ID = Object_ID(N'PendingExports')) 
                 Begin
        Create Table PendingExports ([PendingExportID] int IDENTITY (1, 1) PRIMARY KEY, 
							 [ExportType] Int Not Null,
                             [ExportDate] DateTime Not Null,
                             [IsExported] [bit] Not NULL,
                             [ExportData] VarChar(Max) Not NULL)
                End"
    Database.SQLNonQuery(sSQL)

    ' The foreign key is added in the same batch as its table, so it exists only where this step
    ' created the table.
    sSQL = "If Not Exists( Select * from sys.Columns where Name = N'PendingExportDetailID' and Object_ID = Object_ID(N'PendingExportsDetails')) 
                Begin
                    Create Table PendingExportsDetails ([PendingExportDetailID] int IDENTITY (1, 1) PRIMARY KEY ,
                                                        [PendingExportID] Int Not Null,
                                                        [PendingExportAttemptDate] DateTime Not Null,
                                                        [Response] varchar(2500) Not null,
                                                        [Success] bit Not null)

                    ALTER TABLE PendingExportsDetails WITH CHECK ADD CONSTRAINT fk_PendingExportID FOREIGN KEY (PendingExportID) REFERENCES PendingExports(PendingExportID)
                End"
    Database.SQLNonQuery(sSQL)
  End Sub

  Private Sub UpgradeVersion774DataStructure(ByRef Database As clDatabase.Database) 'Upgrade required SQL tables to 7.7.4.
    Dim sSQL As String = String.Empty

    ' SharedDocuments requires each CreatedBy to be an existing Users.UserID and rejects a second
    ' document with the same DocumentName and FileType pair.
    sSQL = "If Not Exists( Select * from sys.Columns where Name = N'DocumentID' and Object_ID = Object_ID(N'SharedDocuments')) 
                Begin
                    Create Table SharedDocuments (
                         [DocumentID] int IDENTITY (1, 1) PRIMARY KEY, 
						 [FileType] Int Not Null,
                         [ExpirationDate] DateTime Not Null,
                         [CreatedBy] Int Not Null,
                         [DocumentName] VarChar(500) Not NULL,
                         [Data] varbinary(Max) Not Null,
                         [LastUpdated] DateTime Not Null,
						 CONSTRAINT FK_SharedDocuments_CreatedBy FOREIGN KEY (CreatedBy) REFERENCES Users(UserID),
						 CONSTRAINT UQ_SharedDocuemnts_NameAndType UNIQUE(DocumentName, FileType)
                    )
                End"
    Database.SQLNonQuery(sSQL)
  End Sub

  Private Sub UpgradeVersion775Data(ByRef Database As clDatabase.Database) 'Upgrade required data for 7.7.5.
    ' AndAlso binds tighter than OrElse, so the condition reads A OrElse (B AndAlso C). A stored
    ' Level4Passcode always returns early; Level4SecurePasscode returns early only when
    ' RequireSecurePasscode is also on.
    If Globals.GlobalSettings.UserOptions.MinimumPasscode("") = RestrictionUserOptions.PasscodeReference.Level4Passcode OrElse Globals.GlobalSettings.UserOptions.MinimumPasscode("") = RestrictionUserOptions.PasscodeReference.Level4SecurePasscode AndAlso Globals.GlobalSettings.UserOptions.RequireSecurePasscode("") Then Return
    ' These start at the four-digit level; the test below may raise them to six.
    Dim PasscodeLength = 4
    Dim MinPasscode = RestrictionUserOptions.PasscodeReference.Level4Passcode
    ' Or evaluates both Calbemex settings before testing. Six-digit secure passcodes apply when
    ' neither the interface nor the web debit service is enabled, or when the debit interface is
    ' on without SCP phone order ID appending. Otherwise the four-digit Level4Passcode is kept.
    If Not (Globals.GlobalSettings.UserOptions.CalbemexInterfaceEnabled("") Or Globals.GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled("")) OrElse (Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled("") AndAlso Not Globals.GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID("")) Then
      ' Example: interface on, web debit service off and debit interface off make both clauses
      ' False, so the four-digit values are kept.
      PasscodeLength = 6
      MinPasscode = RestrictionUserOptions.PasscodeReference.Level6SecurePasscode
    End If
    ' Both options are written even when the four-digit values are kept. A database that reached
    ' here with Level4SecurePasscode but without the secure requirement therefore ends up at
    ' Level4Passcode with length 4.
    Globals.GlobalSettings.UserOptions.MinimumPasscode("") = MinPasscode
    Globals.GlobalSettings.UserOptions.PasscodeLength("") = PasscodeLength
  End Sub

  ''' <summary>
  ''' Adds fund groups: creates FundGroups, adds nullable FundGroupID columns to Entities and
  ''' FundSweepDetails, then links each column to FundGroups with a foreign key. Each key needs both
  ''' its column and FundGroups to exist, so this order matters. The keys are unnamed, so their
  ''' guards search sys.foreign_key_columns by table, column and referenced table instead of by
  ''' constraint name.
  ''' </summary>
  Private Sub UpgradeVersion776DataStructure(ByRef Database As clDatabase.Database)
    Dim sSQL As String = String.Empty

    ' All columns except the key are nullable and have no defaults.
    sSQL = "if not exists(select * from sys.tables where name = 'FundGroups')
                begin 
	                create table FundGroups(
	                FundGroupID int IDENTITY(1,1) NOT NULL Primary Key,
	                [Name] varchar(255),
	                IsActive bit,
	                PreventSweep bit
	                );
                end"
    Database.SQLNonQuery(sSQL)

    ' Existing Entities rows get NULL, which the foreign key added later accepts, so adding the
    ' key does not fail on existing data.
    sSQL = "If Not Exists( Select * from sys.Columns where Name = N'FundGroupID' and Object_ID = Object_ID(N'Entities'))
                begin
	                alter table Entities add FundGroupID integer null default null
                end"
    Database.SQLNonQuery(sSQL)

    ' FundSweepDetails is created in UpgradeVersion653DataStructure. If that table is absent,
    ' Object_ID returns NULL, the guard passes, and the ALTER fails.
    sSQL = "If Not Exists( Select * from sys.Columns where Name = N'FundGroupID' and Object_ID = Object_ID(N'FundSweepDetails'))
                begin
	                alter table FundSweepDetails add FundGroupID integer null default null
                end"

    Database.SQLNonQuery(sSQL)

    ' COLUMNPROPERTY converts the column name into its column_id, which is how
    ' sys.foreign_key_columns identifies the parent column.
    sSQL = "IF NOT EXISTS (SELECT * FROM sys.foreign_key_columns WHERE parent_object_id = OBJECT_ID(N'Entities') AND parent_column_id = COLUMNPROPERTY(OBJECT_ID(N'Entities'), 'FundGroupID', 'ColumnId') AND referenced_object_id = OBJECT_ID(N'FundGroups'))
                begin
	                alter table entities add foreign key (FundGroupID) References FundGroups(FundGroupID)
                end"

    Database.SQLNonQuery(sSQL)

    sSQL = "IF NOT EXISTS (SELECT * FROM sys.foreign_key_columns WHERE parent_object_id = OBJECT_ID(N'FundSweepDetails') AND parent_column_id = COLUMNPROPERTY(OBJECT_ID(N'FundSweepDetails'), 'FundGroupID', 'ColumnId') AND referenced_object_id = OBJECT_ID(N'FundGroups'))
                begin
	                alter table FundSweepDetails add foreign key (FundGroupID) References FundGroups(FundGroupID)
                end"

    Database.SQLNonQuery(sSQL)
  End Sub

End Class
