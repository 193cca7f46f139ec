' Brings an existing SQL Server schema up through numbered versions 19 to 65, with one method per
' step. Each method sends fixed statements through the passed Database's SQLNonQuery, one at a
' time in the order written. Most steps add NOT NULL columns with a DEFAULT, which lets them
' succeed on tables that already hold rows. Steps that change or drop an indexed column first drop
' the index, then rebuild it. UpgradeVersion23Data and UpgradeVersion62Data instead load business
' objects and rewrite values; the 62 data step reads IsKit and writes PiecesSold, so the structure
' steps that add those columns must already have run.
Partial Public Class DatabaseUpgrade

    ''' <summary>
    ''' Creates InventoryDetails and CustomerEntities with their indexes, then adds Qty to
    ''' Transactions. Each primary key is declared NONCLUSTERED because SQL Server allows only one
    ''' clustered index per table, and that slot goes to the clustered TransactionID index created
    ''' afterwards. Each CREATE TABLE must come before its indexes, since an index statement on a
    ''' missing table fails.
    ''' </summary>
    Private Function UpgradeVersion19DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' Quantities use Decimal(9,2), which holds at most seven digits before the point and two
        ' after, so 1234567.89 is the largest value. Amount, price and rate columns are whole int
        ' values. Every non-identity column is NOT NULL with no default, so each insert must
        ' supply all of them.
        strSQL = "CREATE TABLE [dbo].[InventoryDetails] (" & _
                    "[InventoryDetailID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & _
                    "[CustomerSiteID] [int] NOT NULL ," & _
                    "[TransactionID] [int] NOT NULL ," & _
                    "[CustomerEntityID] [int] NOT NULL ," & _
                    "[VendorProductID] [int] NOT NULL ," & _
                    "[ProductID] [int] NOT NULL ," & _
                    "[Type] [int] NOT NULL ," & _
                    "[UnitsReceived] Decimal(9,2) NOT NULL, " & _
                    "[UnitsOrdered] Decimal(9,2) NOT NULL, " & _
                    "[UnitRcvTotalAmount] [int] NOT NULL ," & _
                    "[UnitOrderTotalAmount] [int] NOT NULL ," & _
                    "[QtyReceived] [int] NOT NULL ," & _
                    "[QtyOrdered] [int] NOT NULL ," & _
                    "[ResidentPrice] [int] NOT NULL ," & _
                    "[VendorPrice] [int] NOT NULL ," & _
                    "[UnitPrice] [int] NOT NULL ," & _
                    "[SubTotalAmount] [int] NOT NULL ," & _
                    "[TaxAmount] [int] NOT NULL ," & _
                    "[TotalAmount] [int] NOT NULL ," & _
                    "[LineMessage] [varchar] (500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[ProductOrderCode] [int] NOT NULL ," & _
                    "[PurchaseName] [varchar] (500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[SKU] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[PurchaseUnit] [int] NOT NULL ," & _
                    "[SalePiecesPerUnit] [int] NOT NULL ," & _
                    "[TaxRate] [int] NOT NULL ," & _
                    "[DateOrdered] [datetime] NOT NULL ," & _
                    "[DateReceived] [datetime] NOT NULL " & _
                    ") ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        ' Clustering on TransactionID stores rows in TransactionID order, so the lines of one
        ' transaction sit together. The name IX_TransactionID is reused on other tables, which SQL
        ' Server permits because index names only need to be unique within a table.
        strSQL = "CREATE  CLUSTERED  INDEX [IX_TransactionID] ON [dbo].[InventoryDetails]([TransactionID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_CustomerSiteID] ON [dbo].[InventoryDetails]([CustomerSiteID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_ProductID] ON [dbo].[InventoryDetails]([ProductID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_VendorProductID] ON [dbo].[InventoryDetails]([VendorProductID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_DateReceived] ON [dbo].[InventoryDetails]([DateReceived]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_CustomerEntityID] ON [dbo].[InventoryDetails]([CustomerEntityID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        ' SSN and BookingID are each kept twice, as bigint and as char(20); char pads shorter text
        ' with trailing spaces up to 20 characters. Each form gets its own index below, so lookups
        ' on either column can use an index.
        strSQL = "CREATE TABLE [dbo].[CustomerEntities] (" & _
                    "[CustomerEntityID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & _
                    "[CustomerSiteID] [int] NOT NULL, " & _
                    "[TransactionID] [int] NOT NULL, " & _
                    "[SSN] [bigint] NOT NULL ," & _
                    "[SSNString] [char] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[BookingID] [bigint] NOT NULL ," & _
                    "[BookingIDString] [char] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[FirstName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[MiddleName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[LastName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[SurName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[Location1] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[Location2] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[Location3] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[Location4] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & _
                    "[BalanceAfter] [int] NOT NULL," & _
                    "[SoundexLastName] [char] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL " & _
                    ") ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_SSN] ON [dbo].[CustomerEntities]([SSN]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_SSNString] ON [dbo].[CustomerEntities]([SSNString]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_BookingID] ON [dbo].[CustomerEntities]([BookingID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_BookingIDString] ON [dbo].[CustomerEntities]([BookingIDString]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_SoundexLastName] ON [dbo].[CustomerEntities]([SoundexLastName]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        ' This is the table's single clustered index, allowed because the primary key above was
        ' declared NONCLUSTERED.
        strSQL = "CREATE  CLUSTERED  INDEX [IX_TransactionID] ON [dbo].[CustomerEntities]([TransactionID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        ' A NOT NULL column can be added to a table that already has rows only when it has a
        ' DEFAULT. SQL Server fills the existing rows with that default, so every earlier
        ' transaction gets Qty 0. The same pattern recurs in most later steps.
        strSQL = "ALTER TABLE Transactions ADD Qty [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion20DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE CustomerDetails ADD TaxRate [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        ' Existing pricing rows start with IsTaxable 0, and existing CustomerDetails rows start
        ' with TaxRate 0.
        strSQL = "ALTER TABLE ProductPricing ADD IsTaxable [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion21DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Products ADD ReorderMethod [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        ' ReorderWeeks defaults to 2 rather than 0, so products that existed before this step
        ' start at 2.00, while ReorderMethod starts at 0.
        strSQL = "ALTER TABLE Products ADD ReorderWeeks Decimal(9,2) NOT NULL DEFAULT 2"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion22DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE CustomerDetails ADD IsTaxRemit [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    ''' <summary>
    ''' Loads every user through the AllUsers search and sets each new Fund flag to match the user's
    ''' existing flag of the same area. For example, a user allowed Billing becomes allowed
    ''' FundBilling, and a user without Checks gets FundChecks switched off. Each user is saved with
    ''' its own DBUpdate inside the loop.
    ''' </summary>
    Private Function UpgradeVersion23Data(ByRef Database As clDatabase.Database)

        Dim objUsers As UserList

        objUsers = New UserList
        objUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)

        For Each objUser As User In objUsers
            With objUser
                .SetSecurity(User.UserAccessFlag.FundBilling, .IsAllowed(User.UserAccessFlag.Billing))
                .SetSecurity(User.UserAccessFlag.FundCashDisburse, .IsAllowed(User.UserAccessFlag.CashDisburse))
                .SetSecurity(User.UserAccessFlag.FundChecks, .IsAllowed(User.UserAccessFlag.Checks))
                .SetSecurity(User.UserAccessFlag.FundReceiveMoney, .IsAllowed(User.UserAccessFlag.ReceiveMoney))
                .DBUpdate()
            End With
        Next

    End Function

    Private Function UpgradeVersion24DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' DEFAULT 1 switches this flag on for every existing CustomerDetails row, unlike most
        ' flags in these steps, which start at 0.
        strSQL = "ALTER TABLE CustomerDetails ADD IsBalanceOnResReceipt [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion25DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE ProductPricing ADD PickList [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion26DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE CustomerDetails ADD CommissionRate [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        ' CommissionRate and CommissionableAmount go to different tables, CustomerDetails and
        ' ProductPricing, and both start at 0 for existing rows.
        strSQL = "ALTER TABLE ProductPricing ADD CommissionableAmount [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion27DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Entities ADD SavingsEnabled [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion28DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE ProductPricing ADD ExemptAmount [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE ProductPricing ADD IsAutoPrice [bit] NOT NULL DEFAULT 1"
        ' IsAutoPrice starts at 1 for existing pricing rows, while ExemptAmount above starts at 0.
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion29DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE PriceLists ADD TaxRateDefault [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion30DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' PerDiemCustomerID is added to both Entities and EntityHistory, while IsPerDiemChange
        ' exists only in the history table.
        strSQL = "ALTER TABLE Entities ADD PerDiemCustomerID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE EntityHistory ADD PerDiemCustomerID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE EntityHistory ADD IsPerDiemChange [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion31DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' KioskFolder's empty-string default gives existing drawers a blank value instead of
        ' breaking the NOT NULL rule; IsKiosk starts at 0 for them.
        strSQL = "ALTER TABLE CashDrawers ADD KioskFolder [varchar] (1000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE CashDrawers ADD KioskLastTransaction [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE CashDrawers ADD IsKiosk [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion32DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE CashDrawers ADD BankingFee [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion33DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE CashDrawers ADD BankingFeeFundID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion34DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' Every column, including UserIDClose, IsClosed and DateClosed, is NOT NULL with no
        ' default. An insert for a record that is not yet closed must therefore still supply
        ' values for the closing columns.
        strSQL = "CREATE TABLE [dbo].[PerDiem] (" & _
                    "[PerDiemID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & _
                    "[EntityID] [int] NOT NULL ," & _
                    "[PerDiemEntityID] [int] NOT NULL ," & _
                    "[UserIDOpen] [int] NOT NULL ," & _
                    "[UserIDClose] [int] NOT NULL ," & _
                    "[IsClosed] [bit] NOT NULL," & _
                    "[DateStart] [datetime] NOT NULL ," & _
                    "[DateEnd] [datetime] NOT NULL ," & _
                    "[DateOpened] [datetime] NOT NULL ," & _
                    "[DateClosed] [datetime] NOT NULL " & _
                    ") ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        ' The clustered index goes on DateStart, so rows are stored in DateStart order; DateEnd,
        ' EntityID and PerDiemEntityID get ordinary indexes.
        strSQL = "CREATE  CLUSTERED  INDEX [IX_DateStart] ON [dbo].[PerDiem]([DateStart]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_DateEnd] ON [dbo].[PerDiem]([DateEnd]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_EntityID] ON [dbo].[PerDiem]([EntityID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_PerDiemEntityID] ON [dbo].[PerDiem]([PerDiemEntityID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion35DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Transactions ADD ThirdEntityID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        ' The column must exist before an index can be created on it, so these two statements
        ' cannot be swapped.
        strSQL = "CREATE  INDEX [IX_ThirdEntityID] ON [dbo].[Transactions]([ThirdEntityID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion36DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE CustomerDetails ADD PerDiemRate [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion37DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' Holds one set of Qty columns per row, tied to Transactions through TransactionID and
        ' clustered on it below. None of the Qty columns has a default, so every insert must give
        ' all seven.
        strSQL = "CREATE TABLE [dbo].[TransactionDetails] (" & _
                    "[TransactionDetailID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & _
                    "[TransactionID] [int] NOT NULL ," & _
                    "[Qty1] [int] NOT NULL ," & _
                    "[Qty2] [int] NOT NULL ," & _
                    "[Qty5] [int] NOT NULL ," & _
                    "[Qty10] [int] NOT NULL ," & _
                    "[Qty20] [int] NOT NULL ," & _
                    "[Qty50] [int] NOT NULL ," & _
                    "[Qty100] [int] NOT NULL " & _
                    ") ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  CLUSTERED  INDEX [IX_TransactionID] ON [dbo].[TransactionDetails]([TransactionID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion38DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' The literal '1/1/1800' reads the same whether the server takes the month or the day
        ' first, so every existing entity receives the same BookInDate.
        strSQL = "ALTER TABLE Entities ADD BookInDate [datetime] NOT NULL DEFAULT '1/1/1800'"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion39DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Entities ADD PIN [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion40DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Invoices ADD IsOnsite [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion41DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' SaleLocation1 is varchar(10), the same width as the Location columns of
        ' CustomerEntities, and existing invoice lines get an empty string.
        strSQL = "ALTER TABLE InvoiceDetails ADD SaleLocation1 [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL  DEFAULT ''"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion42DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Products ADD ShortDescSpanish [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQuery(strSQL)

        ' UPC is the clustered primary key, so each UPC string maps to exactly one product, and
        ' inserting a UPC that already exists fails. One product may still own many UPCs, which
        ' are found through the IX_ProductID index added next.
        strSQL = "CREATE TABLE [dbo].[ProductUPCs] (" & _
                         "[UPC] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS PRIMARY KEY  CLUSTERED NOT NULL ," & _
                         "[ProductID] [int] NOT NULL " & _
                         ") ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_ProductID] ON [dbo].[ProductUPCs]([ProductID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion43DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Products ADD TinyDescription [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion44DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' char(20) pads values to 20 characters, so the empty default is stored as 20 spaces. SQL
        ' Server ignores trailing spaces when comparing, so the value still equals ''.
        strSQL = "ALTER TABLE InventoryDetails ADD PurchaseGroupName [char] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE InventoryDetails ADD PurchaseGroupCode [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion45DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE InventoryDetails ADD PurchaseNameSpanish [varchar] (500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion46DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' Existing inventory lines get ResidentQtyRequested 0, alongside the PurchaseGroup and
        ' Spanish name columns added by the two steps before.
        strSQL = "ALTER TABLE InventoryDetails ADD ResidentQtyRequested [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion47DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Preorders ADD QtyOrdered [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion48DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Preorders ADD LineMessage [varchar] (500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQuery(strSQL)

    End Function

    ''' <summary>
    ''' Changes EntityHistory.SSN to char(20) and adds several columns and the HandheldTransactions
    ''' table. SQL Server refuses to alter a column that an index depends on, so IX_SSN is dropped
    ''' first and rebuilt on the new type afterwards; reversing these steps makes the ALTER fail.
    ''' Existing values are converted in place, and any value longer than 20 characters after
    ''' conversion makes the ALTER fail.
    ''' </summary>
    Private Function UpgradeVersion49DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "DROP INDEX [dbo].[EntityHistory].[IX_SSN]"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE EntityHistory ALTER COLUMN SSN [char] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_SSN] ON [dbo].[EntityHistory]([SSN]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        ' SSNPrefix is added to both Entities and CustomerEntities with the same type and empty
        ' default, so the two tables hold it the same way.
        strSQL = "ALTER TABLE Entities ADD SSNPrefix [varchar] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE CustomerEntities ADD SSNPrefix [varchar] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE CustomerDetails ADD IsWholesaleOnInvoice [bit]  NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

        ' Existing users receive empty HandheldUserName and HandheldPassword values and
        ' HandheldIsAdmin 0.
        strSQL = "ALTER TABLE Users ADD HandheldUserName [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Users ADD HandheldPassword [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Users ADD HandheldIsAdmin [bit]  NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        ' HandheldLineID is the identity key but NONCLUSTERED, which leaves the clustered slot for
        ' the five-column unique constraint added next.
        strSQL = "CREATE TABLE [dbo].[HandheldTransactions] (" & _
                    "[HandheldLineID] [int] IDENTITY (1, 1) PRIMARY KEY NONCLUSTERED NOT NULL ," & _
                    "[HandheldCode] [int] NOT NULL ," & _
                    "[ProductID] [int] NOT NULL ," & _
                    "[EntityID] [int] NOT NULL ," & _
                    "[UserID] [int] NOT NULL ," & _
                    "[QtySold] [int] NOT NULL ," & _
                    "[QtyPaidFor] [int] NOT NULL ," & _
                    "[ResidentPrice] [int] NOT NULL ," & _
                    "[TaxRate] [int] NOT NULL ," & _
                    "[DateSold] [datetime] NOT NULL ," & _
                    "[ReceiptNumber] [int] NOT NULL ," & _
                    "[IsPosted] [bit] NOT NULL ," & _
                    "[HHTransactionID] [int] NOT NULL" & _
                    ") ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        ' The UNIQUE CLUSTERED constraint rejects a second row with the same HandheldCode,
        ' ProductID, EntityID, DateSold and HHTransactionID, so inserting that combination twice
        ' fails with a key violation. The vbTab only adds whitespace inside the statement.
        strSQL = "ALTER TABLE [dbo].[HandheldTransactions] WITH CHECK ADD " & _
            "CONSTRAINT [PK_HandheldTransactions] UNIQUE  CLUSTERED" & vbTab & _
            "(" & _
            "[HandheldCode]," & _
            "[ProductID]," & _
            "[EntityID]," & _
            "[DateSold]," & _
            "[HHTransactionID]" & _
            ")  ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        ' These three foreign keys require every ProductID, EntityID and UserID stored here to
        ' exist in Products, Entities and Users. SQL Server then refuses to delete a referenced
        ' row while a handheld line points at it. WITH CHECK validates existing rows, and that
        ' check has nothing to fail on this newly created, empty table.
        strSQL = "ALTER TABLE HandheldTransactions " & _
             "WITH CHECK ADD CONSTRAINT fk_ProductID FOREIGN KEY (ProductID) " & _
             " REFERENCES Products(ProductID)"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE HandheldTransactions " & _
             "WITH CHECK ADD CONSTRAINT fk_EntityID FOREIGN KEY (EntityID) " & _
             " REFERENCES Entities(EntityID)"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE HandheldTransactions " & _
             "WITH CHECK ADD CONSTRAINT fk_UserID FOREIGN KEY (UserID) " & _
             " REFERENCES Users(UserID)"
        Database.SQLNonQuery(strSQL)

        ' Preorders gets HandheldLineID 0 for existing rows. This column has no foreign key, so 0
        ' does not need a matching handheld line.
        strSQL = "ALTER TABLE Preorders ADD HandheldLineID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion50DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE CustomerDetails ADD IsTaxColumnOnInvoice [bit]  NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion51DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' KitProductLineID is a NONCLUSTERED identity key, so the pair constraint below can take
        ' the clustered slot.
        strSQL = "CREATE TABLE [dbo].[KitProducts] ( " & _
                    "[KitProductLineID] [int] IDENTITY(1,1) PRIMARY KEY NONCLUSTERED NOT NULL ," & _
                    "[KitProductID] [int] NOT NULL ," & _
                    "[PartProductID] [int] NOT NULL ," & _
                    "[Qty] [int] NOT NULL " & _
                    ") ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        ' The unique clustered pair (KitProductID, PartProductID) allows each part at most once
        ' per kit. A kit with one KitProducts row therefore has exactly one distinct part, which
        ' is the case UpgradeVersion62Data acts on.
        strSQL = "ALTER TABLE [dbo].[KitProducts] WITH CHECK ADD " & _
            "CONSTRAINT [PK_KitProducts] UNIQUE CLUSTERED " & _
            "(" & _
            "[KitProductID], " & _
            "[PartProductID]" & _
            ") ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Products ADD IsKit [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion52DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Products ADD SalesUnit [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion53DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' DEFAULT 1 keeps every existing vendor product active after the column appears.
        strSQL = "ALTER TABLE VendorProducts ADD IsActive [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion54DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' All seven day flags default to 1, so every existing restriction stays active on every
        ' day after the upgrade.
        strSQL = "ALTER TABLE Restrictions ADD IsActiveMonday [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Restrictions ADD IsActiveTuesday [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Restrictions ADD IsActiveWednesday [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Restrictions ADD IsActiveThursday [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Restrictions ADD IsActiveFriday [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Restrictions ADD IsActiveSaturday [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Restrictions ADD IsActiveSunday [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion55DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' [decimal] (9,2) with default 0.0 gives existing rows 0.00; ForeignReceiptNumber below
        ' holds up to 15 characters and starts empty.
        strSQL = "ALTER TABLE CustomerEntities ADD ForeignTaxAmount [decimal] (9,2) NOT NULL DEFAULT 0.0"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE CustomerEntities ADD ForeignReceiptNumber [varchar] (15) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE CustomerDetails ADD UseForeignReceiptData [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Entities ADD CollectSalesTax [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        ' [integer] is SQL Server's synonym for int, so SalesTaxPercent has the same type as the
        ' [int] columns in earlier steps.
        strSQL = "ALTER TABLE Entities ADD SalesTaxPercent [integer] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Entities ADD SalesTaxInPrice [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion56DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Products ADD ExemptAmount [integer] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion57DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' IsIndigent is added to both ProductPricing and Products, each starting at 0; the next
        ' steps add the same flag to Invoices and TransactionDetails.
        strSQL = "ALTER TABLE ProductPricing ADD IsIndigent [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Products ADD IsIndigent [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion58DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' TaxAmount and TaxClrAmount start at 0 for existing TransactionDetails rows, as
        ' TaxCreditAmount does in the step after next.
        strSQL = "ALTER TABLE TransactionDetails ADD TaxAmount [integer] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE TransactionDetails ADD TaxClrAmount [integer] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion59DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Invoices ADD IsIndigent [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE TransactionDetails ADD IsIndigent [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion60DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE TransactionDetails ADD TaxCreditAmount [integer] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion61DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        strSQL = "ALTER TABLE Invoices ADD IsHandheld [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Private Function UpgradeVersion62DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' PiecesSold defaults to 1 for all existing products; UpgradeVersion62Data then overwrites
        ' it for some kit products.
        strSQL = "ALTER TABLE Products ADD PiecesSold [integer] NOT NULL DEFAULT 1"
        Database.SQLNonQuery(strSQL)

    End Function

    ''' <summary>
    ''' Sets PiecesSold, for each kit product built from a single KitProducts row, to that row's
    ''' Qty. For example, a kit whose only part row has Qty 12 gets PiecesSold 12. A kit with two
    ''' part rows, and every product that is not a kit, keeps the PiecesSold value it was loaded
    ''' with.
    ''' </summary>
    Public Function UpgradeVersion62Data(ByRef Database As clDatabase.Database)

        Dim objProducts As ProductList
        Dim objKitProductsList As KitProductsList

        objProducts = New ProductList
        objKitProductsList = New KitProductsList

        ' The whole product list is loaded once and changed in memory; only products with IsKit
        ' set go on to the kit search.
        objProducts.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
        For Each objProduct As Product In objProducts
            If objProduct.IsKit Then
                objKitProductsList.DBFind(KitProductsList.DBFindEnum.ByKitID, objProduct.ProductID)
                ' Kits with zero part rows, or with more than one, are skipped, because there is
                ' no single Qty to copy.
                If objKitProductsList.Count = 1 Then
                    objProduct.PiecesSold = objKitProductsList.Item(0).Qty
                End If
            End If
        Next

        ' Changes are written back with one DBUpdate on the whole list after the loop, not once
        ' per object as in UpgradeVersion23Data.
        objProducts.DBUpdate()


    End Function

    ''' <summary>
    ''' Drops BookingIDString and changes BookingID to varchar(20). Each index is dropped before its
    ''' column is dropped or altered, since SQL Server refuses either while an index depends on the
    ''' column; IX_BookingID is then rebuilt on the new type. Existing BookingID values are
    ''' converted to text, and the ALTER fails if any converted value exceeds 20 characters.
    ''' </summary>
    Public Function UpgradeVersion63DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' DROP INDEX table.index is the older SQL Server form, which names the table before the
        ' index; UpgradeVersion49DataStructure uses it too.
        strSQL = "DROP INDEX [dbo].[Entities].[IX_BookingIDString]"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Entities DROP COLUMN BookingIDString"
        Database.SQLNonQuery(strSQL)

        strSQL = "DROP INDEX [dbo].[Entities].[IX_BookingID]"
        Database.SQLNonQuery(strSQL)

        strSQL = "ALTER TABLE Entities ALTER COLUMN BookingID [varchar] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL"
        Database.SQLNonQuery(strSQL)

        strSQL = "CREATE  INDEX [IX_BookingID] ON [dbo].[Entities]([BookingID]) ON [PRIMARY]"
        Database.SQLNonQuery(strSQL)

    End Function

    Public Function UpgradeVersion64DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' Existing invoice lines get HHReceiptNumber 0.
        strSQL = "ALTER TABLE InvoiceDetails ADD HHReceiptNumber [integer] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(strSQL)

    End Function

    Public Function UpgradeVersion65DataStructure(ByRef Database As clDatabase.Database)

        Dim strSQL As String

        ' CollectPercentInit defaults to 100 rather than 0, so every existing entity starts at
        ' 100.
        strSQL = "ALTER TABLE Entities ADD CollectPercentInit [integer] NOT NULL DEFAULT 100"
        Database.SQLNonQuery(strSQL)

    End Function

End Class
