' Moves the database schema and data forward from version 147 to version 194, one region per
' version. Each DataStructure method sends DDL or bulk UPDATE text through the Database object it
' is given. Most of them add NOT NULL columns with defaults, so existing rows get a value without
' a separate backfill. Some versions also have a Data method that loads business objects and
' rewrites rows once the new columns and tables exist, so a version's structure step must run
' before its data step. The data steps for 190 and 192 set GlobalSettings.CurrentUser to the first
' internal user while they save objects, then clear it.
Imports Microsoft.VisualBasic.DateAndTime
Imports clDatabase
Imports libDebitCards
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports System.ServiceModel
Imports System.Windows.Forms
Imports System.Net.Http
Imports Transactions = libLockdown.Transactions
Imports libLockdown.Reports.Reports

Partial Public Class DatabaseUpgrade

#Region "Version 147"

    ''' <summary>
    ''' Adds seven per-weekday AutoPost flags and a master AutoPostEnabled flag to Restrictions.
    ''' DEFAULT 0 leaves every existing restriction with all eight flags off.
    ''' </summary>
    Private Function UpgradeVersion147DataStructure(ByRef Database As clDatabase.Database)
        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE Restrictions ADD AutoPostMonday [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE Restrictions ADD AutoPostTuesday [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE Restrictions ADD AutoPostWednesday [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE Restrictions ADD AutoPostThursday [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE Restrictions ADD AutoPostFriday [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE Restrictions ADD AutoPostSaturday [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE Restrictions ADD AutoPostSunday [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE Restrictions ADD AutoPostEnabled [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

    End Function

#End Region

#Region "Version 148"

    ''' <summary>
    ''' Existing entities get an empty string rather than NULL, so PhotoFile is never NULL after
    ''' this step.
    ''' </summary>
    Private Function UpgradeVersion148DataStructure(ByRef Database As clDatabase.Database)
        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE Entities ADD PhotoFile varchar(255) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SqlQuery)

    End Function

#End Region

#Region "Version 149"

    Private Function UpgradeVersion149DataStructure(ByRef Database As clDatabase.Database)
        Dim SqlQuery As String

        ' Existing CustomerDetails rows get -1 here, unlike the 0 default that most int columns in
        ' this file use.
        SqlQuery = "ALTER TABLE CustomerDetails ADD RemitContactID int NOT NULL DEFAULT -1"
        Database.SQLNonQueryNoTimeout(SqlQuery)

    End Function

#End Region

#Region "Version 150"

    Private Function UpgradeVersion150DataStructure(ByRef Database As clDatabase.Database)
        Dim SqlQuery As String

        ' Every existing entity starts with AllowNegativeBalance off (0).
        SqlQuery = "ALTER TABLE Entities ADD AllowNegativeBalance [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SqlQuery)

    End Function

#End Region

#Region "Version 151"

    Private Function UpgradeVersion151DataStructure(ByRef Database As clDatabase.Database)
        Dim SqlQuery As String

        ' Existing entities start with a MinimumShippingBalance of 0.
        SqlQuery = "ALTER TABLE Entities ADD MinimumShippingBalance integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SqlQuery)

    End Function

#End Region

#Region "Version 152"

    ''' <summary>
    ''' VendorDetails gets SubAccount, BlanketAward and ExpiryDate. InventoryDetails gets those
    ''' three plus AccountNumber. The text columns default to '' and the dates to a fixed
    ''' placeholder.
    ''' </summary>
    Private Function UpgradeVersion152DataStructure(ByRef Database As clDatabase.Database)
        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE VendorDetails ADD SubAccount varchar(30) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SqlQuery)

        SqlQuery = "ALTER TABLE VendorDetails ADD BlanketAward varchar(30) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SqlQuery)

        ' '1-1-1800' reads as January 1 whichever day/month order the server uses, because both
        ' parts are 1. It is also inside the datetime range, which starts in 1753.
        SqlQuery = "ALTER TABLE VendorDetails ADD ExpiryDate datetime NOT NULL DEFAULT '1-1-1800'"
        Database.SQLNonQueryNoTimeout(SqlQuery)

        SqlQuery = "ALTER TABLE InventoryDetails ADD AccountNumber varchar(30) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SqlQuery)

        SqlQuery = "ALTER TABLE InventoryDetails ADD SubAccount varchar(30) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SqlQuery)

        SqlQuery = "ALTER TABLE InventoryDetails ADD BlanketAward varchar(30) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SqlQuery)

        SqlQuery = "ALTER TABLE InventoryDetails ADD ExpiryDate datetime NOT NULL DEFAULT '1-1-1800'"
        Database.SQLNonQueryNoTimeout(SqlQuery)

    End Function

#End Region

#Region "Version 153"

    ''' <summary>
    ''' Existing transaction details read as 0 for both bond fee columns after this step.
    ''' </summary>
    Private Sub UpgradeVersion153DataStructure(ByVal Database As Database)
        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE TransactionDetails ADD BondFeeAmount int NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE TransactionDetails ADD BondFeeCollected int NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

    End Sub

#End Region

#Region "Version 154"

    Private Sub UpgradeVersion154DataStructure(ByVal Database As Database)
        Dim SqlQuery As String

        ' The primary key is declared NONCLUSTERED because a table can hold only one clustered
        ' index, and that slot goes to DateOut below. If the key were clustered, the next CREATE
        ' CLUSTERED INDEX would fail.
        SqlQuery = "CREATE TABLE [dbo].[WorkSignouts] (" & _
                      "[WorkSignoutID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & _
                      "[EntityID] [int] NOT NULL ," & _
                      "[EmployerEntityID] [int] NOT NULL ," & _
                      "[UserID] [int] NOT NULL ," & _
                      "[BillTransactionID] [int] NOT NULL ," & _
                      "[DateOut] [datetime] NOT NULL ," & _
                      "[DateIn] [datetime] NOT NULL ," & _
                      "[Hours] Decimal(9,2) NOT NULL " & _
                     ") ON [PRIMARY]"
        Database.SQLNonQuery(SqlQuery)

        ' Stores WorkSignouts rows physically in DateOut order. This must run after the CREATE
        ' TABLE above.
        SqlQuery = "CREATE  CLUSTERED  INDEX [IX_DateOut] ON [dbo].[WorkSignouts]([DateOut]) ON [PRIMARY]"
        Database.SQLNonQuery(SqlQuery)

        ' Non-clustered lookup indexes on EntityID and BillTransactionID. Neither one is unique,
        ' so one entity or bill can have many sign-outs.
        SqlQuery = "CREATE  INDEX [IX_EntityID] ON [dbo].[WorkSignouts]([EntityID]) ON [PRIMARY]"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "CREATE  INDEX [IX_BillTransactionID] ON [dbo].[WorkSignouts]([BillTransactionID]) ON [PRIMARY]"
        Database.SQLNonQuery(SqlQuery)

    End Sub

#End Region

#Region "Version 155"

    Private Sub UpgradeVersion155DataStructure(ByVal Database As Database)
        Dim SqlQuery As String

        ' The old IX_StatementDate constraint must be dropped first because the unique index
        ' created next reuses that name. SQL Server raises an error here if no constraint of that
        ' name exists.
        SqlQuery = "ALTER TABLE Reconciles DROP CONSTRAINT IX_StatementDate"
        Database.SQLNonQuery(SqlQuery)

        ' Uniqueness now covers the pair (BankAccountID, StatementDate). For example, accounts 1
        ' and 2 can both have a statement dated the same day, but account 1 cannot have two.
        SqlQuery = "CREATE UNIQUE INDEX IX_StatementDate ON Reconciles (BankAccountID, StatementDate)"
        Database.SQLNonQuery(SqlQuery)

    End Sub

#End Region

#Region "Version 156"

    Private Sub UpgradeVersion156DataStructure(ByVal Database As Database)
        Dim SqlQuery As String

        ' Existing customers start with ReportProductInvoice off.
        SqlQuery = "ALTER TABLE CustomerDetails ADD ReportProductInvoice [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SqlQuery)

    End Sub

#End Region

#Region "Version 157"

    ''' <summary>
    ''' A data-only step that runs no SQL. It sets ICSEnforcerEnabled to True when an export path is
    ''' already set. With an empty path, the flag is left unchanged.
    ''' </summary>
    Private Sub UpgradeVersion157Data(ByVal Database As Database)

        If GlobalSettings.UserOptions.ICSEnforcerExportPath.Length > 0 Then
            GlobalSettings.UserOptions.ICSEnforcerEnabled = True
        End If

    End Sub

#End Region

#Region "Version 158"

    ''' <summary>
    ''' Creates the job table and its pay-grade table. JobPaygrades.JobID has no foreign key, so the
    ''' link to ResidentWorkerJob is kept only by the code that writes it. IsActive and
    ''' IsAutoPromote have no defaults, so every insert must supply them.
    ''' </summary>
    Private Sub Upgrade158DataStructure(ByVal Database As Database)

        Dim ResidentWorkerJob, JobPaygrades As String

        ResidentWorkerJob = "CREATE TABLE [dbo].[ResidentWorkerJob](" _
                            & "[JobID] [int] PRIMARY KEY IDENTITY(1,1) NOT NULL," _
                            & "[Name] [varchar](50) NOT NULL," _
                            & "[IsActive] [bit] NOT NULL," _
                            & ")"

        Database.SQLNonQueryNoTimeout(ResidentWorkerJob)

        JobPaygrades = "CREATE TABLE [dbo].[JobPaygrades](" _
                        & "[PayGradeID] [int] PRIMARY KEY IDENTITY(1,1) NOT NULL," _
                        & "[JobID] [int] NOT NULL," _
                        & "[Name] [varchar](50) NOT NULL," _
                        & "[GradeLevel] [int] NOT NULL," _
                        & "[DaysUntilPromotion] [int] NOT NULL," _
                        & "[IsAutoPromote] [bit] NOT NULL," _
                        & ")"

        Database.SQLNonQueryNoTimeout(JobPaygrades)

    End Sub

#End Region

#Region "Version 159"

    Private Sub Upgrade159DataStructure(ByVal Database As Database)

        Dim JobAssignments As String

        ' DateRemoved is NOT NULL with no default, so every insert must supply a date, even for an
        ' assignment that has not yet been removed.
        JobAssignments = "CREATE TABLE JobAssignments (JobAssignmentID int PRIMARY KEY IDENTITY(1,1), EntityID int NOT NULL, JobID int NOT NULL, UserID int NOT NULL, DateAssigned datetime NOT NULL, DateRemoved datetime NOT NULL)"

        Database.SQLNonQueryNoTimeout(JobAssignments)

    End Sub

#End Region

#Region "Version 160"
    Private Sub Upgrade160DataStructure(ByVal Database As Database)

        Dim AlterBankAccounts As String

        ' SQL Server refuses this ALTER, rather than truncating, if any stored name is longer than
        ' 50 characters or any value is NULL.
        AlterBankAccounts = "ALTER TABLE BankAccounts ALTER COLUMN BankAccountName varchar(50) NOT NULL"

        Database.SQLNonQueryNoTimeout(AlterBankAccounts)
    End Sub
#End Region

#Region "Version 161"

    Private Sub Upgrade161DataStructure(ByVal Database As Database)

        Dim AlterJobPayGrades As String

        ' Existing pay grades get a PayRate of 0.
        AlterJobPayGrades = "ALTER TABLE JobPayGrades ADD PayRate [int] NOT NULL DEFAULT 0"

        Database.SQLNonQueryNoTimeout(AlterJobPayGrades)

    End Sub

#End Region

#Region "Version 162"

    ''' <summary>
    ''' IsPaid and JobPayGradeID default to 0. The seven weekday status columns default to 1, so
    ''' every existing assignment gets status 1 on all seven days.
    ''' </summary>
    Private Sub Upgrade162DataStructure(ByVal Database As Database)

        Dim AlterJobAssignments As String

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD IsPaid bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD JobPayGradeID int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD SundayStatus int NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD MondayStatus int NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD TuesdayStatus int NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD WednesdayStatus int NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD ThursdayStatus int NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD FridayStatus int NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD SaturdayStatus int NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

    End Sub

#End Region

#Region "Version 163"

    ''' <summary>
    ''' Existing assignments get 0 for both PayTransID and NumDays.
    ''' </summary>
    Private Sub Upgrade163DataStructure(ByVal Database As Database)

        Dim AlterJobAssignments As String

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD PayTransID int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD NumDays int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

    End Sub

#End Region

#Region "Version 164"

    ''' <summary>
    ''' Existing assignments get DaysAssigned = 0.
    ''' </summary>
    Private Sub Upgrade164DataStructure(ByVal Database As Database)

        Dim AlterJobAssignments As String

        AlterJobAssignments = "ALTER TABLE JobAssignments ADD DaysAssigned int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(AlterJobAssignments)

    End Sub

#End Region

#Region "Version 165"

    ''' <summary>
    ''' Existing customers get an empty InvoiceComment of up to 1000 characters.
    ''' </summary>
    Private Sub Upgrade165DataStructure(ByVal Database As Database)

        Dim AlterCustomerDetails As String

        AlterCustomerDetails = "ALTER TABLE CustomerDetails ADD InvoiceComment varchar(1000) NOT NULL DEFAULT ''"

        Database.SQLNonQueryNoTimeout(AlterCustomerDetails)

    End Sub

#End Region

#Region "Version 166"

    ''' <summary>
    ''' Existing jobs get DefaultDays = 0.
    ''' </summary>
    Private Sub Upgrade166DataStructure(ByVal Database As Database)

        Dim AlterResidentWorkerJob As String

        AlterResidentWorkerJob = "ALTER TABLE ResidentWorkerJob ADD DefaultDays int NOT NULL DEFAULT 0"

        Database.SQLNonQueryNoTimeout(AlterResidentWorkerJob)

    End Sub

#End Region

#Region "Version 167"

    ''' <summary>
    ''' Because the default is 0, every pay grade that exists at upgrade time comes out with
    ''' IsActive = 0.
    ''' </summary>
    Private Sub Upgrade167DataStructure(ByVal Database As Database)

        Dim AlterPayGrades As String

        AlterPayGrades = "ALTER TABLE JobPayGrades ADD IsActive bit NOT NULL DEFAULT 0"

        Database.SQLNonQueryNoTimeout(AlterPayGrades)


    End Sub

#End Region

#Region "Version 168"

    ''' <summary>
    ''' CauseNumber holds up to 63 characters and defaults to '' on existing rows.
    ''' </summary>
    Private Sub Upgrade168DataStructure(ByVal Database As Database)

        Dim AlterTransactionDetails As String

        AlterTransactionDetails = "ALTER TABLE TransactionDetails ADD CauseNumber varchar(63) NOT NULL DEFAULT ''"

        Database.SQLNonQueryNoTimeout(AlterTransactionDetails)

    End Sub

#End Region

#Region "Version 169"
    ''' <summary>
    ''' Overwrites BookingID with 'NonResident' for every entity outside group 4, and for group-4
    ''' entities whose subgroup is not 0. For example, group 2/subgroup 0 and group 4/subgroup 3 are
    ''' changed, while group 4/subgroup 0 keeps its value. A row with a NULL entitygroup matches
    ''' neither test and is left unchanged.
    ''' </summary>
    Private Sub Upgrade169DataStructure(ByVal Database As Database)

        Dim Update As String

        Update = "UPDATE Entities SET BookingID = 'NonResident' WHERE entitygroup <> 4 Or (entitygroup = 4 and entitysubgroup <> 0)"

        Database.SQLNonQueryNoTimeout(Update)

    End Sub
#End Region

#Region "Version 170"
    ''' <summary>
    ''' Unlike JobAssignments, this table has no UserID or DateRemoved column. IsActive has no
    ''' default, so every insert must set it.
    ''' </summary>
    Private Sub Upgrade170DataStructure(ByVal Database As Database)

        Dim createRecurringJobAssignmentsTable As String

        createRecurringJobAssignmentsTable = "CREATE TABLE RecurringJobAssignments (RecurringAssignmentID int PRIMARY KEY IDENTITY(1,1), " &
                                             "EntityID int NOT NULL, " &
                                             "JobID int NOT NULL, " &
                                             "DateAssigned datetime NOT NULL, " &
                                             "IsActive bit NOT NULL)"

        Database.SQLNonQueryNoTimeout(createRecurringJobAssignmentsTable)
    End Sub
#End Region

#Region "Version 171"
    ''' <summary>
    ''' Existing recurring assignments get JobPayGradeID = 0.
    ''' </summary>
    Private Sub Upgrade171DataStructure(ByVal Database As Database)

        Dim columns As String

        columns = "ALTER TABLE RecurringJobAssignments ADD JobPayGradeID int NOT NULL DEFAULT 0"

        Database.SQLNonQueryNoTimeout(columns)

    End Sub
#End Region

#Region "Version 172"
    ''' <summary>
    ''' TransactionID is both the primary key and a foreign key to Transactions, so each transaction
    ''' has at most one interface ID. The UNIQUE on InterfaceTransactionID makes the mapping
    ''' one-to-one.
    ''' </summary>
    Private Sub UpgradeVersion172DataStructure(ByVal Database As Database)

        Dim InterfaceTransactionIDTable As String

        InterfaceTransactionIDTable = "CREATE TABLE InterfaceTransactionDetails (TransactionID int PRIMARY KEY, InterfaceTransactionID int UNIQUE NOT NULL)"
        Database.SQLNonQueryNoTimeout(InterfaceTransactionIDTable)

        ' The table must exist before this constraint is added. WITH CHECK validates existing
        ' rows, and the table is still empty at this point.
        InterfaceTransactionIDTable = "ALTER TABLE InterfaceTransactionDetails WITH CHECK ADD CONSTRAINT fk_TransactionID FOREIGN KEY (TransactionID)  REFERENCES Transactions(TransactionID)"
        Database.SQLNonQueryNoTimeout(InterfaceTransactionIDTable)

    End Sub
#End Region

#Region "Version 173"
    ''' <summary>
    ''' Adds five text columns to TransactionDetails. Each defaults to '' so existing rows stay NOT
    ''' NULL.
    ''' </summary>
    Private Sub UpgradeVersion173DataStructure(ByVal Database As Database)

        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE TransactionDetails ADD BusAddress varchar(50) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE TransactionDetails ADD BusCity varchar(50) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE TransactionDetails ADD BusState varchar(20) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE TransactionDetails ADD BusZipCode varchar(15) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE TransactionDetails ADD VendorID varchar(10) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(SqlQuery)

    End Sub
#End Region

#Region "Version 174"
    ''' <summary>
    ''' Courtroom defaults to '' on existing transaction details.
    ''' </summary>
    Private Sub UpgradeVersion174DataStructure(ByVal Database As Database)
        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE TransactionDetails ADD Courtroom varchar(50) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SqlQuery)
    End Sub
#End Region

#Region "Version 175"
    ''' <summary>
    ''' Existing transaction details get BankingFee = 0.
    ''' </summary>
    Private Sub UpgradeVersion175DataStructure(ByVal Database As Database)
        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE TransactionDetails ADD BankingFee int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SqlQuery)
    End Sub
#End Region

#Region "Version 176"
    ''' <summary>
    ''' Both columns are varchar(50) and default to '' for existing rows.
    ''' </summary>
    Private Sub UpgradeVersion176DataStructure(ByVal Database As Database)

        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE TransactionDetails ADD StateID varchar(50) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(SqlQuery)

        SqlQuery = "ALTER TABLE TransactionDetails ADD SocialSecurityNumber varchar(50) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(SqlQuery)

    End Sub
#End Region

#Region "Version 177"
    ''' <summary>
    ''' Existing customers get ReceiptSort = 0.
    ''' </summary>
    Private Sub UpgradeVersion177DataStructure(ByVal Database As Database)

        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE CustomerDetails ADD ReceiptSort integer NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

    End Sub

#End Region

#Region "Version 178"
    ''' <summary>
    ''' InstitutionName defaults to '' for existing transaction details.
    ''' </summary>
    Private Sub UpgradeVersion178DataStructure(ByVal Database As Database)

        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE TransactionDetails ADD InstitutionName varchar(50) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(SqlQuery)

    End Sub
#End Region

#Region "Version 179"
    ''' <summary>
    ''' This is an integer column, not a bit, and defaults to 1, so every existing customer gets 1.
    ''' </summary>
    Private Sub UpgradeVersion179DataStructure(ByVal Database As Database)

        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE CustomerDetails ADD PrintZeroItemReceipts integer NOT NULL DEFAULT 1"
        Database.SQLNonQuery(SqlQuery)

    End Sub
#End Region

#Region "Version 180"
    ''' <summary>
    ''' Every transaction detail that exists at upgrade time reads as not exported (0).
    ''' </summary>
    Private Sub UpgradeVersion180DataStructure(ByVal Database As Database)

        Dim SqlQuery As String

        SqlQuery = "ALTER TABLE TransactionDetails ADD IsExported bit NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlQuery)

    End Sub
#End Region

#Region "Version 190"
    ''' <summary>
    ''' Creates InventoryProducts with a clustered primary key on InventoryProductID. Its foreign
    ''' keys to Products and Entities can only be added after the table exists. The step then adds
    ''' the InventoryID and CustomerID columns that UpgradeVersion190Data fills.
    ''' </summary>
    Private Sub UpgradeVersion190DataStructure(ByVal Databsae As Database)
        Dim SqlQuery As String

        SqlQuery = "CREATE TABLE [dbo].[InventoryProducts](" & _
                        "[InventoryProductID] [int] IDENTITY(1,1) NOT NULL," & _
                        "[ProductID] [int] NOT NULL," & _
                        "[InventoryID] [int] NOT NULL," & _
                        "[IsStocked] [bit] NOT NULL," & _
                        "[StockLocation] [int] NOT NULL," & _
                        "[QtyReorder] [int] NOT NULL," & _
                        "[ReorderMethod] [int] NOT NULL," & _
                        "[ReorderWeeks] [decimal](9, 2) NOT NULL," & _
                        "[IsOnsiteItem] [bit] NOT NULL," & _
                        "[QtyOutOfStock] [int] NOT NULL," & _
                        "[IsQtyTracked] [bit] NOT NULL," & _
                        "[Vendor1ID] [int] NOT NULL," & _
                        "[Vendor2ID] [int] NOT NULL," & _
                        "[Vendor3ID] [int] NOT NULL," & _
                        "[Vendor4ID] [int] NOT NULL," & _
                        "[Vendor5ID] [int] NOT NULL," & _
                     " CONSTRAINT [PK_InventoryProducts] PRIMARY KEY CLUSTERED " & _
                    "(" & _
                        "[InventoryProductID] ASC" & _
                    ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                    ") ON [PRIMARY]"

        GlobalSettings.Database.SQLNonQueryNoTimeout(SqlQuery)

        ' From here on, each InventoryProducts row must point at an existing product and an
        ' existing entity. The data step meets this by creating the inventory entity before
        ' writing any rows.
        SqlQuery = "ALTER TABLE InventoryProducts WITH CHECK ADD CONSTRAINT fk_Products_InventoryProducts FOREIGN KEY (ProductID)  REFERENCES Products(ProductID)"
        GlobalSettings.Database.SQLNonQueryNoTimeout(SqlQuery)

        SqlQuery = "ALTER TABLE InventoryProducts WITH CHECK ADD CONSTRAINT fk_Entities_InventoryProducts FOREIGN KEY (InventoryID)  REFERENCES Entities(EntityID)"
        GlobalSettings.Database.SQLNonQueryNoTimeout(SqlQuery)

        ' The new columns default to 0 until UpgradeVersion190Data sets real IDs on the sale
        ' entities and on every transaction.
        SqlQuery = "ALTER TABLE Entities ADD InventoryID int NOT NULL DEFAULT 0"
        GlobalSettings.Database.SQLNonQueryNoTimeout(SqlQuery)

        SqlQuery = "ALTER TABLE Entities ADD CustomerID int NOT NULL DEFAULT 0"
        GlobalSettings.Database.SQLNonQueryNoTimeout(SqlQuery)

        SqlQuery = "ALTER TABLE Transactions Add InventoryID int NOT NULL DEFAULT 0"
        GlobalSettings.Database.SQLNonQueryNoTimeout(SqlQuery)
    End Sub

    ''' <summary>
    ''' Creates one inventory entity and copies each product's stock settings into an
    ''' InventoryProduct row for it. It then links the default and indigent sale entities to a
    ''' customer and that inventory, and stamps every transaction with the inventory's ID.
    ''' </summary>
    Private Sub UpgradeVersion190Data(ByVal database As Database)
        Dim Products As ProductList
        Dim Product As Product
        Dim InventoryProducts As InventoryProductList
        Dim InventoryProduct As InventoryProduct
        Dim Inventory As FinancialEntity
        Dim SaleEntities As FinancialEntityList
        Dim Users As UserList
        Dim Customer As FinancialEntity
        Dim SqlQuery As String

        ' The first internal user becomes CurrentUser while the objects below are saved, and is
        ' cleared at the end. The step assumes at least one internal user exists.
        Users = New UserList
        Users.DBFind(UserList.DBFindEnum.InternalUsers, 0)
        GlobalSettings.CurrentUser = Users(0)

        ' DBNew has to run before the loop, because the EntityID it produces is used as
        ' InventoryID for every InventoryProduct, the sale entities and the Transactions update.
        Inventory = New FinancialEntity
        With Inventory
            .EntityGroup = FinancialEntity.EntityGroupEnum.Inventory
            .Name = "Main Inventory"
            .IsActive = True
            .DBNew()
        End With

        Products = New ProductList
        Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)

        InventoryProducts = New InventoryProductList()
        ' Loads any rows already held for this inventory, so a product that has a row is updated
        ' in place rather than duplicated.
        InventoryProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, Inventory.EntityID)

        For Each Product In Products
            With Product
                InventoryProduct = InventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, Product.ProductID)
                ' Find returns Nothing when no row exists for the product. A new record is then
                ' made with its ProductID and InventoryID set.
                If InventoryProduct Is Nothing Then
                    InventoryProduct = New InventoryProduct()
                    InventoryProduct.ProductID = Product.ProductID
                    InventoryProduct.InventoryID = Inventory.EntityID
                End If

                ' A product's active flag becomes its stocked flag in the new inventory.
                InventoryProduct.IsStocked = Product.IsActive
                ' The old stock settings are read by column name from the product's own row. If a
                ' value cannot be converted by CInt, CBool, CDbl or CType, the cast throws and the
                ' upgrade stops at that product.
                InventoryProduct.StockLocation = CInt(Product.GetFieldByName("StockLocation"))
                InventoryProduct.QtyReorder = CInt(Product.GetFieldByName("QtyReorder"))
                InventoryProduct.ReorderMethod = CType(Product.GetFieldByName("ReorderMethod"), InventoryProduct.ReorderMethodEnum)
                InventoryProduct.ReorderWeeks = CDbl(Product.GetFieldByName("ReorderWeeks"))
                InventoryProduct.IsOnsiteItem = CBool(Product.GetFieldByName("IsOnsiteItem"))
                InventoryProduct.QtyOutofStock = CInt(Product.GetFieldByName("QtyOutofStock"))
                InventoryProduct.IsQtyTracked = CBool(Product.GetFieldByName("IsQtyTracked"))
                InventoryProduct.Vendor1ID = CInt(Product.GetFieldByName("Vendor1ID"))
                InventoryProduct.Vendor2ID = CInt(Product.GetFieldByName("Vendor2ID"))
                InventoryProduct.Vendor3ID = CInt(Product.GetFieldByName("Vendor3ID"))
                InventoryProduct.Vendor4ID = CInt(Product.GetFieldByName("Vendor4ID"))
                InventoryProduct.Vendor5ID = CInt(Product.GetFieldByName("Vendor5ID"))
                ' The same DBUpdate call saves both newly created and found records.
                InventoryProduct.DBUpdate()
            End With
        Next

        SaleEntities = New FinancialEntityList()
        SaleEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DefaultSaleEntityID)

        ' Customer sites must be loaded before OnsiteCustomer and CustomerSites are read on the
        ' next line.
        GlobalSettings.LoadCustomerSites()

        ' Uses the onsite customer when one is set. Otherwise it falls back to the first customer
        ' site.
        If GlobalSettings.OnsiteCustomer Is Nothing Then Customer = GlobalSettings.CustomerSites(0) Else Customer = GlobalSettings.OnsiteCustomer


        ' The default sale entity is used without a count check, unlike the indigent entity below.
        SaleEntities(0).CustomerID = Customer.EntityID
        SaleEntities(0).InventoryID = Inventory.EntityID
        SaleEntities(0).DBUpdate()

        ' Reloads the same list by the indigent sales entity's ID. The Count check skips the link
        ' when no such entity is found.
        SaleEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.IndigentSalesEntityID)
        If SaleEntities.Count > 0 Then
            SaleEntities(0).CustomerID = Customer.EntityID
            SaleEntities(0).InventoryID = Inventory.EntityID
            SaleEntities(0).DBUpdate()
        End If

        ' No WHERE clause, so every transaction row gets the new ID. For example, if the inventory
        ' received EntityID 57, this becomes UPDATE Transactions SET InventoryID = 57.
        SqlQuery = "UPDATE Transactions SET InventoryID = " & Inventory.EntityID
        database.SQLNonQueryNoTimeout(SqlQuery)

        GlobalSettings.CurrentUser = Nothing
    End Sub
#End Region

#Region "Version 191"
    ''' <summary>
    ''' Both tables get AllowedUserID = 0 on existing rows.
    ''' </summary>
    Public Sub UpgradeVersion191DataStructure(ByVal Database As Database)
        Dim SqlQuery As String

        SqlQuery = ""
        SqlQuery = "ALTER TABLE CashDrawers ADD AllowedUserID integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SqlQuery)


        SqlQuery = "ALTER TABLE BankAccounts ADD AllowedUserID integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SqlQuery)


    End Sub
#End Region

#Region "Version 192"
    ''' <summary>
    ''' Assigns every inventory-related account (asset, receipts income, COGS, kit expense, the
    ''' quantity accounts and both average-cost accounts) to the first loaded inventory location's
    ''' entity.
    ''' </summary>
    Public Sub UpgradeVersion192Data(ByVal Database As Database)
        Dim Account As Account
        Dim AccountList As AccountList
        Dim Users As UserList

        AccountList = New AccountList()
        Users = New UserList
        Users.DBFind(UserList.DBFindEnum.InternalUsers, 0)
        GlobalSettings.CurrentUser = Users(0)

        AccountList.DBFind(True, AccountList.DBFindEnum.All, 0)
        ' Inventory locations must be loaded before InventoryLocations(0) is read in the loop.
        GlobalSettings.LoadInventoryLocations()

        For Each Account In AccountList
            ' Twelve account types are checked. An account whose number matches none of them keeps
            ' its EntityID, and no update is written for it.
            If Account.AccountNumber = AccountList.AccountType.ASSET_INVENTORY _
                Or Account.AccountNumber = AccountList.AccountType.INCOME_INVENTORY_RECEIPTS _
                Or Account.AccountNumber = AccountList.AccountType.EXPENSE_COGS _
                Or Account.AccountNumber = AccountList.AccountType.EXPENSE_KIT _
                Or Account.AccountNumber = AccountList.AccountType.INVENTORY_QTY_ONHAND _
                Or Account.AccountNumber = AccountList.AccountType.INVENTORY_QTY_ONORDER _
                Or Account.AccountNumber = AccountList.AccountType.INVENTORY_QTY_BACKORDER _
                Or Account.AccountNumber = AccountList.AccountType.INVENTORY_QTY_PURCHASES _
                Or Account.AccountNumber = AccountList.AccountType.INVENTORY_QTY_ADJUSTMENTS _
                Or Account.AccountNumber = AccountList.AccountType.INVENTORY_QTY_SHRINKAGE _
                Or Account.AccountNumber = AccountList.AccountType.INVENTORY_AVERAGE_COST _
                Or Account.AccountNumber = AccountList.AccountType.INVENTORY_AVERAGE_COST_CONTRA Then
                Account.EntityID = GlobalSettings.InventoryLocations(0).EntityID
                Account.DBUpdate()
            End If
        Next

        ' Clears the user that was set for the DBUpdate calls above.
        GlobalSettings.CurrentUser = Nothing

    End Sub
#End Region
    ''' <summary>
    ''' Creates Facilities with an identity primary key and no defaults, so every insert must supply
    ''' Name and IsActive.
    ''' </summary>
    Public Sub UpgradeVersion193DataStructure(ByVal Database As Database)
        Dim SqlQuery As String
        SqlQuery = "CREATE TABLE [dbo].[Facilities](" & "[FacilityID] [int] IDENTITY(1,1) PRIMARY KEY NOT NULL, " & "[Name] [varchar](50) NOT NULL, " & "[IsActive] [bit] NOT NULL) "
        Database.SQLNonQueryNoTimeout(SqlQuery)
    End Sub

    ''' <summary>
    ''' Inserts one active facility. The Facilities table from UpgradeVersion193DataStructure must
    ''' already exist.
    ''' </summary>
    Public Sub UpgradeVersion193Data(ByVal Database As Database)
        Dim Facility As Facility

        Facility = New Facility()
        Facility.Name = "Default Facility"
        Facility.IsActive = True
        Facility.DBNew()

    End Sub
    ''' <summary>
    ''' Existing users get DefaultFacilityID = 0 until UpgradeVersion194Data assigns a facility.
    ''' </summary>
    Public Sub UpgradeVersion194DataStructure(ByVal Database As Database)
        Dim SqlQuery As String
        SqlQuery = "ALTER TABLE Users ADD DefaultFacilityID Integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SqlQuery)
    End Sub

    ''' <summary>
    ''' Gives every non-template user the lowest-numbered facility as their default facility.
    ''' </summary>
    Public Sub UpgradeVersion194Data(ByVal Database As Database)
        Dim Facilities As FacilityList
        Dim Users As UserList

        Facilities = New FacilityList
        Facilities.DBFind(FacilityList.DBFindEnum.All, 0)
        ' Sorts by FacilityID ascending before Facilities(0) is read, so the facility with the
        ' smallest ID is chosen.
        Facilities.ActivateFilter("", "FacilityID ASC", DataViewRowState.CurrentRows)

        Users = New UserList
        ' AllPlusInternal also loads internal users, so they get a default facility too.
        Users.DBFind(UserList.DBFindEnum.AllPlusInternal, 0)
        For Each User As User In Users
            ' Group templates are skipped and keep DefaultFacilityID = 0.
            If Not User.IsGroupTemplate Then
                User.DefaultFacilityID = Facilities(0).FacilityID
                User.DBUpdate()
            End If

        Next

    End Sub
End Class
