' Upgrades the database schema and stored data one version step at a time, for versions 65 through
' 107, as part of the DatabaseUpgrade partial class. Each DataStructure method sends fixed DDL
' through Database.SQLNonQuery or SQLNonQueryNoTimeout, mostly adding NOT NULL columns with
' defaults so existing rows get a value, and sometimes creating tables or changing column types.
' Each Data method loads records through the business list classes and rewrites them, mostly
' setting user permission flags from rights the user already holds. Later steps build on earlier
' ones: IVRCalls is created in 75 and extended in 76, FileTransfers in 102 then 103 and 104, and
' the Transactions approval columns from 101 are renamed in 107, so the steps only work in
' ascending version order. Some data steps read and change shared state in GlobalSettings.
Imports clDatabase
Imports libDebitCards

Partial Public Class DatabaseUpgrade

    ''' <summary>
    ''' Seeds the initial collect percent of every site-fund entity from its current collect
    ''' percent, saving each entity one at a time.
    ''' </summary>
    Public Function UpgradeVersion65Data(ByRef Database As Database)
        ' part of settlement funds, set the initial percent collected=percent collected
        Dim Entities As New FinancialEntityList
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)

        For Each Entity As FinancialEntity In Entities
            Entity.CollectPercentInitial = Entity.CollectPercent
            Entity.DBUpdate()
        Next

        ' Reloads the site funds held in GlobalSettings after all entities are saved, so later
        ' code reading them sees the copied percent.
        GlobalSettings.LoadSiteFunds()
    End Function

    Public Function UpgradeVersion66DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Adding a NOT NULL column with a DEFAULT makes SQL Server fill every existing
        ' CustomerEntities row, so current records start with UserID 0 and IsVerified false.
        SQL = "ALTER TABLE CustomerEntities ADD UserID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)

        SQL = "ALTER TABLE CustomerEntities ADD IsVerified [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)

    End Function

    Public Function UpgradeVersion67DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Every existing entity gets MergeEntityID 0 through the default.
        SQL = "ALTER TABLE Entities ADD MergeEntityID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)

    End Function

    Public Sub UpgradeVersion68DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Both out-of-stock flags start false for existing pricing and product rows.
        SQL = "ALTER TABLE ProductPricing ADD OutOfStock [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)
        SQL = "ALTER TABLE Products ADD WarehouseOutOfStock [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)

    End Sub
    Public Sub UpgradeVersion69DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "ALTER TABLE CustomerDetails ADD BulkPriceListID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)
        ' The empty default gives existing products a blank phonetic description, and the explicit
        ' collation makes comparisons on this column case-insensitive and accent-sensitive
        ' whatever the database default is.
        SQL = "ALTER TABLE Products ADD PhoneticDescription [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL Default ''"
        Database.SQLNonQuery(SQL)

    End Sub

    Public Sub UpgradeVersion70Data(ByRef Database As Database)
        Dim User As User
        Dim Users As New UserList

        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)

        For Each User In Users
            ' Only users who already hold Inventory access are changed and saved; each of them
            ' gets the twelve finer inventory and customer flags below, while other users keep
            ' their rights and are not written back.
            If User.IsAllowed(User.UserAccessFlag.Inventory) Then
                User.SetSecurity(User.UserAccessFlag.ProductEditing, True)
                User.SetSecurity(User.UserAccessFlag.PurchaseOrders, True)
                User.SetSecurity(User.UserAccessFlag.InventoryAdjustments, True)
                User.SetSecurity(User.UserAccessFlag.InventoryReports, True)
                User.SetSecurity(User.UserAccessFlag.InvTransactionReports, True)
                User.SetSecurity(User.UserAccessFlag.InvSalesReports, True)
                User.SetSecurity(User.UserAccessFlag.CustomerSiteEditing, True)
                User.SetSecurity(User.UserAccessFlag.CustomerOrders, True)
                User.SetSecurity(User.UserAccessFlag.CustomerPrices, True)
                User.SetSecurity(User.UserAccessFlag.CustomerInvoiceReports, True)
                User.SetSecurity(User.UserAccessFlag.InventoryVendors, True)
                User.SetSecurity(User.UserAccessFlag.PriceListImport, True)
                User.DBUpdate()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Ensures each bill with tax has at least one detail row: a bill with no details gets one new
    ''' detail that carries only its TransactionID, and a bill with, say, three details is left
    ''' alone.
    ''' </summary>
    Public Sub UpgradeVersion71Data(ByRef Database As Database)
        Dim Transaction As Transaction
        Dim Transactions As New TransactionList
        Dim TransactionDetail As TransactionDetail
        Dim TransactionDetails As New TransactionDetailList

        Transactions.DBFind(True, TransactionList.DBFindEnum.AllBillsWithTax, 0)
        For Each Transaction In Transactions
            TransactionDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Transaction.TransactionID)
            If TransactionDetails.Count = 0 Then
                TransactionDetail = TransactionDetails.NewTransactionDetail
                TransactionDetail.TransactionID = Transaction.TransactionID
                TransactionDetail.DBNew()
            End If
        Next
    End Sub

    Public Sub UpgradeVersion72DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "CREATE TABLE EntitySets(" &
            "EntitySetID [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL, " &
            "Name varchar(50))"
        Database.SQLNonQuery(SQL)

        ' EntitySetAssignments pairs an EntityID with an EntitySetID; both columns are nullable
        ' and no foreign keys are declared, so nothing in the schema checks that the IDs exist.
        SQL = "CREATE TABLE EntitySetAssignments(" &
            "EntitySetAssignmentID [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL, " &
            "EntityID int," &
            "EntitySetID int)"
        Database.SQLNonQuery(SQL)

    End Sub

    Public Sub UpgradeVersion73DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing cash drawers become non-petty-cash drawers through the 0 default.
        SQL = "ALTER TABLE CashDrawers ADD PettyCashDrawer [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)
    End Sub

    Public Sub UpgradeVersion74DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing vendor products start with the import quantity override off.
        SQL = "ALTER TABLE VendorProducts ADD OverrideImportQty [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)
    End Sub

    Public Sub UpgradeVersion74Data(ByRef Database As Database)
        Dim User As User
        Dim Users As New UserList

        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)

        For Each User In Users
            ' Runs after version 70, which gave ProductEditing to inventory users; anyone with
            ' ProductEditing now also gets reorder-point access, and only those users are saved.
            If User.IsAllowed(User.UserAccessFlag.ProductEditing) Then
                User.SetSecurity(User.UserAccessFlag.InventoryReorderPoints, True)
                User.DBUpdate()
            End If
        Next

    End Sub

    Private Function UpgradeVersion75DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' DateCallStart and DateCallEnd are required and have no default, so every insert must
        ' supply both; version 76 adds further columns to this table.
        SQL = "CREATE TABLE [dbo].[IVRCalls] ( " &
            "[IVRCallID] [int] IDENTITY(1,1) PRIMARY KEY NONCLUSTERED NOT NULL ," &
            "[DateCallStart] [datetime] NOT NULL ," &
            "[DateCallEnd] [datetime] NOT NULL ," &
            "[CallSeconds] [integer] NOT NULL DEFAULT 0" &
            ") ON [PRIMARY]"
        Database.SQLNonQuery(SQL)

    End Function

    Public Sub UpgradeVersion76DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Needs the IVRCalls table from version 75; existing calls get CallHour 0 and EntityID 0.
        SQL = "ALTER TABLE IVRCalls ADD CallHour [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)
        SQL = "ALTER TABLE IVRCalls ADD EntityID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)
    End Sub

    Public Sub UpgradeVersion77DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing detail rows get a blank case number and are not cancelled, and existing
        ' entities are not bond funds.
        SQL = "ALTER TABLE TransactionDetails ADD CaseNumber varchar(63) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(SQL)
        SQL = "ALTER TABLE TransactionDetails ADD IsCancelled [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)
        SQL = "ALTER TABLE Entities ADD IsBondFund [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SQL)

    End Sub

    Public Sub UpgradeVersion78DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Each column is added separately with a NOT NULL default, so existing TransactionDetails
        ' rows end up with all three condition flags off, a blank custom condition and court
        ' contact 0.
        SQL = "ALTER TABLE TransactionDetails ADD Condition1 [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE TransactionDetails ADD Condition2 [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE TransactionDetails ADD Condition3 [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE TransactionDetails add CustomCondition varchar(255) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)

        ' The fixed date default is written into every existing row, so code reading CourtDate
        ' gets that date rather than NULL.
        SQL = "ALTER TABLE TransactionDetails ADD CourtDate [datetime] NOT NULL DEFAULT '1/1/1800'"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE TransactionDetails ADD CourtContactID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Public Sub UpgradeVersion79DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "ALTER TABLE Transactions ADD PaymentID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        ' The index can only be built after the column above exists, so these two statements must
        ' stay in this order; it lets lookups of transactions by PaymentID use an index.
        SQL = "CREATE  INDEX [IX_PaymentID] ON [dbo].[Transactions]([PaymentID]) ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Public Sub UpgradeVersion80DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' NoBilling and BillWarning are NOT NULL with no default, so every insert into
        ' RestrictionFunds must set both flags.
        SQL = "CREATE TABLE RestrictionFunds(" &
            "RestrictionFundID int Identity(1,1) NOT NULL PRIMARY KEY NONCLUSTERED, FundID int NOT NULL, RestrictionID int NOT NULL, NoBilling bit NOT NULL, BillWarning bit NOT NULL" &
            ")"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Public Sub UpgradeVersion81DataStructure(ByRef Database As Database)
        Database.SQLNonQueryNoTimeout("ALTER TABLE Restrictions ADD PriceListID [int] NOT NULL DEFAULT 0")
    End Sub

    Private Function UpgradeVersion82DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' The current receipt authorization statement from user options becomes the column
        ' default, so every existing customer detail row starts with it; single quotes are doubled
        ' to keep the text inside the SQL literal, for example it's becomes it''s.
        SQL = "ALTER TABLE CustomerDetails ADD RcptAuthorizeStatement varchar(255) NOT NULL DEFAULT '" & Replace(GlobalSettings.UserOptions.ReceiptAuthorizeStatement, "'", "''") & "'"
        Database.SQLNonQueryNoTimeout(SQL)

        ' The six report flags from here through ReportResidentReceipts default on for existing
        ' rows, and the six after ReportResRcptCopies default off.
        SQL = "ALTER TABLE CustomerDetails ADD ReportInvoice [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE CustomerDetails ADD ReportResidentList [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE CustomerDetails ADD ReportResidentHousingList [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE CustomerDetails ADD ReportProductList [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE CustomerDetails ADD ReportGroupSales [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE CustomerDetails ADD ReportResidentReceipts [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(SQL)

        ' This is a copy count, not a flag, and existing rows start at one copy.
        SQL = "ALTER TABLE CustomerDetails ADD ReportResRcptCopies [int] NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE CustomerDetails ADD ReportResidentDetails [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE CustomerDetails ADD ReportBillofLading [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE CustomerDetails ADD ReportGroupSalesProducts [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE CustomerDetails ADD ReportPullSheet [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE CustomerDetails ADD ReportOrderVerification [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE CustomerDetails ADD ReportPrintSepPullRcpts [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Function


    Public Function UpgradeVersion83DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing customer entities get a blank box code, with the same fixed collation used
        ' elsewhere for text columns.
        SQL = "ALTER TABLE CustomerEntities ADD [BoxCode] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)

    End Function

    Private Sub UpgradeVersion84DataStructure(ByVal Database As Database)
        Dim SQL As String

        ' Existing invoice detail rows get UserID 0.
        SQL = "ALTER TABLE InvoiceDetails ADD UserID int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion85DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing entities start with 0 write-off days and tax collection fund 0.
        SQL = "ALTER TABLE Entities ADD DebtWriteOffDays int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE Entities ADD TaxCollectionFundID int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion86DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing inventory detail rows start with a requested quantity of 0.
        SQL = "ALTER TABLE InventoryDetails ADD RequestQty int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion87Data(ByRef Database As Database)
        Dim Users As New UserList
        Dim User As User

        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)

        For Each User In Users
            ' VB's And evaluates both checks; ReleaseChecks is granted only when the user has both
            ' Release and Checks, otherwise it is cleared, and every user is saved so the flag
            ' follows this rule for everyone. For example, Release without Checks gives false.
            If User.IsAllowed(User.UserAccessFlag.Release) And
               User.IsAllowed(User.UserAccessFlag.Checks) Then
                User.SetSecurity(User.UserAccessFlag.ReleaseChecks, True)
            Else
                User.SetSecurity(User.UserAccessFlag.ReleaseChecks, False)
            End If
            User.DBUpdate()
        Next
    End Sub

    Private Sub UpgradeVersion88Data()
        Dim Users As New UserList
        Dim User As User

        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)

        For Each User In Users
            ' Every user gets ChangeOwnPassword and is saved, whatever other rights they hold; the
            ' method takes no Database because it works only through the list classes.
            User.SetSecurity(User.UserAccessFlag.ChangeOwnPassword, True)
            User.DBUpdate()
        Next
    End Sub

    Private Sub UpgradeVersion89DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing entities start with BankAccountID 0.
        SQL = "ALTER TABLE Entities ADD BankAccountID int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion90DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing cash drawers start with BankAccountID 0.
        SQL = "ALTER TABLE CashDrawers ADD BankAccountID int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion91DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing customer details start with a blank import folder.
        SQL = "Alter Table CustomerDetails ADD ImportFolder varchar(255) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

    Private Sub UpgradeVersion92DataStructure(ByRef Database As Database)
        Dim SQL As String
        Dim DefaultValueConstraintName As String

        ' SQL Server will not alter a column while a default constraint is bound to it, and that
        ' constraint's name is system-generated, so it is looked up from sysconstraints by table,
        ' column and the IsDefaultCnst property before it is dropped.
        DefaultValueConstraintName = Database.SQLScalar("SELECT OBJECT_NAME(constid) FROM sysconstraints WHERE OBJECT_NAME(id) = 'invoicedetails' AND COL_NAME(id, colid) = 'HHReceiptNumber' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1")

        SQL = "ALTER TABLE InvoiceDetails DROP CONSTRAINT " & DefaultValueConstraintName
        Database.SQLNonQueryNoTimeout(SQL)

        ' Changes HHReceiptNumber to bigint while no default is attached to it.
        SQL = "ALTER TABLE [dbo].[InvoiceDetails] Alter Column HHReceiptNumber bigint NOT NULL "
        Database.SQLNonQueryNoTimeout(SQL)

        ' Puts a 0 default back after the type change; SQL Server names this new constraint
        ' itself, so any later change to the column needs the same name lookup.
        SQL = "ALTER TABLE [dbo].[InvoiceDetails] ADD  DEFAULT ((0)) FOR [HHReceiptNumber]"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion93DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing restriction rules start with IndigentStatus 0.
        SQL = "ALTER TABLE RestrictionRules ADD IndigentStatus int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Public Sub UpgradeVersion94DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing entities start with a minimum discretionary balance of 0.
        SQL = "ALTER TABLE Entities ADD MinDiscretionaryBalance integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Public Sub UpgradeVersion95DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' UserGroupAssignments pairs a UserID with a GroupID; the other three statements give
        ' existing users IsGroupTemplate false, entities AllowedUserID 0 and transaction details a
        ' blank AddItemNumber.
        SQL = "CREATE TABLE UserGroupAssignments (" &
            "GroupAssignmentID integer PRIMARY KEY IDENTITY(1,1), " &
            "UserID integer NOT NULL DEFAULT 0, " &
            "GroupID integer NOT NULL DEFAULT 0" &
            ")"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE Users ADD IsGroupTemplate bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE Entities ADD AllowedUserID integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE TransactionDetails ADD AddItemNumber varchar(50) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' For non-warehouse installs, makes sure the main site exists as a customer-site entity with a
    ''' customer detail record and a price list, then stores its entity ID in user options; the work
    ''' runs with an admin user placed in GlobalSettings.CurrentUser, which is cleared at the end.
    ''' </summary>
    Private Sub UpgradeVersion96Data()
        Dim SiteEntity As FinancialEntity
        Dim Entity As FinancialEntity
        Dim Entities As New FinancialEntityList
        Dim SiteDetail As CustomerDetail
        Dim SiteDetails As New CustomerDetailList
        Dim PriceLists As New PriceListList
        Dim PriceList As PriceList
        Dim Prices As New ProductPriceList
        Dim Price As ProductPrice
        Dim Product As Product
        Dim User As User
        Dim Users As New UserList
        Dim MainUserID As Long
        Dim MainSiteTaxRate As Long
        Dim MainUser As User


        ' main site in list
        If Not GlobalSettings.UserOptions.IsWarehouse Then
            ' find an admin/full level user
            Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
            ' Stops at the first user holding IsAdmin, and that user is then set as the current
            ' user while records are created.
            For Each MainUser In Users
                If MainUser.IsAllowed(User.UserAccessFlag.IsAdmin) Then Exit For
            Next

            ' assign main site users
            GlobalSettings.CurrentUser = MainUser

            ' find main site default entity record
            Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)
            ' Finds the site by comparing each customer-site entity's detail code with the site
            ' code; SiteDetail is reset to Nothing on each mismatch, so after the loop it is set
            ' only when a match was found.
            For Each Entity In Entities
                SiteDetail = Entity.GetCustomerDetail
                If SiteDetail.Code = GlobalSettings.Site.Code Then
                    SiteEntity = Entity
                    Exit For
                Else
                    SiteDetail = Nothing
                End If
            Next

            ' add site entity record
            If SiteEntity Is Nothing Then
                ' When no entity matches, a new active Main Site customer-site entity is created
                ' and opened through OpenEntity on the global database with the cash add type.
                SiteEntity = Entities.NewEntity
                SiteEntity.EntityGroup = FinancialEntity.EntityGroupEnum.CustomerSite
                SiteEntity.Name = "Main Site"
                SiteEntity.IsActive = True
                SiteEntity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")

                ' find site tax rate
                GlobalSettings.LoadSiteProducts()
                ' Takes the tax rate of the first loaded product with a positive rate, or 0 if
                ' there is none; for example, rates 0, 0, 7, 5 give 7.
                MainSiteTaxRate = 0
                For Each Product In GlobalSettings.AllProducts
                    If Product.TaxRate > 0 Then
                        MainSiteTaxRate = Product.TaxRate
                        Exit For
                    End If
                Next

                ' add site customer details record
                If SiteDetail Is Nothing Then
                    ' This branch is reached only when no entity matched, so a new detail record
                    ' is built with the site code, the new entity's ID and the found tax rate;
                    ' IsNew then chooses between insert and update.
                    SiteDetail = SiteDetails.NewCustomerDetail
                    SiteDetail.Code = GlobalSettings.Site.Code
                    SiteDetail.EntityID = SiteEntity.EntityID
                    SiteDetail.TaxRate = MainSiteTaxRate
                    If SiteDetail.IsNew Then
                        SiteDetail.DBNew()
                    Else
                        SiteDetail.DBUpdate()
                    End If
                End If
            End If

            ' assign default pricelist
            PriceList = SiteEntity.GetPricelist()
            ' When the site has no price list, a manual-markup Default Pricing list is saved first
            ' so it has an ID, and that ID is then linked through the site detail.
            If PriceList Is Nothing Then
                PriceList = PriceLists.NewPriceList
                PriceList.Name = "Default Pricing"
                PriceList.DateLastUpdated = Date.Today
                PriceList.MarkupMethod = PriceList.MarkupMethodEnum.Manual
                PriceList.ClonePriceListID = -1
                PriceList.DBNew()

                SiteDetail.PriceListID = PriceList.PriceListID
                SiteDetail.DBUpdate()
            End If

            ' Records the site entity's ID as the onsite customer ID in user options.
            GlobalSettings.UserOptions.OnsiteCustomerID = SiteEntity.EntityID

            ' clear global settings
            GlobalSettings.CurrentUser = Nothing
        End If

    End Sub

    Public Sub UpgradeVersion97DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing restrictions start with CustomerSiteID 0.
        SQL = "ALTER TABLE Restrictions ADD CustomerSiteID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Public Sub UpgradeVersion98DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing preorders and invoice details start with customer site ID 0.
        SQL = "ALTER TABLE Preorders ADD CustomerSiteID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE InvoiceDetails ADD CustomerSIteID [int] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Public Sub UpgradeVersion99DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Converts the three amount columns to MONEY, which keeps four decimal places; the version
        ' 99 data step then divides these columns.
        SQL = "ALTER TABLE [dbo].[Journal] Alter Column CRAmount MONEY NOT NULL "
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE [dbo].[Journal] Alter Column DBAmount MONEY NOT NULL "
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE [dbo].[Accounts] Alter Column Balance MONEY NOT NULL "
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion99Data(ByRef Database As Database)
        Dim SQL As String

        ' Each update divides the amount on every row by 100, so 1234 becomes 12.34; running it
        ' again divides again, so it must run exactly once per database and after the MONEY
        ' conversion.
        SQL = "UPDATE Journal SET CRAmount = (CRAmount/100)"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "UPDATE Journal SET DBAmount = (DBAmount/100)"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "UPDATE Accounts SET Balance = (Balance/100)"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion100DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Locations start with a blank name and Type 0 unless an insert sets them.
        SQL = "CREATE TABLE Locations (" &
            "LocationID integer PRIMARY KEY IDENTITY(1,1), " &
            "Name varchar(25) NOT NULL DEFAULT '', " &
            "Type integer NOT NULL DEFAULT 0" &
            ")"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion101DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "ALTER TABLE Transactions ADD ApprovalUserID integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        ' DateToday() is joined into the literal when the upgrade runs, so existing transactions,
        ' and later inserts that leave out ApprovalDate, get the upgrade day rather than the
        ' insert day.
        SQL = "ALTER TABLE Transactions ADD ApprovalDate [datetime] NOT NULL DEFAULT '" & DateToday() & "'"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion102DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' TransferTime and Type have no default, so every insert into FileTransfers must supply
        ' them.
        SQL = "CREATE TABLE FileTransfers(" &
            "FileTransferID integer PRIMARY KEY IDENTITY(1,1), " &
            "FileName varchar(260) NOT NULL DEFAULT '', " &
            "SiteCode varchar(20) NOT NULL DEFAULT '', " &
            "TransferTime datetime NOT NULL, " &
            "Type integer NOT NULL" &
            ")"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion103DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Needs the FileTransfers table from version 102; existing transfers start with 0 retries.
        SQL = "ALTER TABLE FileTransfers ADD Retries integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion104DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' The four added columns give existing transfer rows a blank station, Windows user and
        ' message, and UserID 0.
        SQL = "ALTER TABLE FileTransfers ADD StationName varchar(25) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE FileTransfers ADD UserID integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE FileTransfers ADD WindowsUser varchar(50) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE FileTransfers ADD Message varchar(255) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion105Data(ByRef Database As Database)
        Dim Users As New UserList
        Dim User As User

        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)

        For Each User In Users
            ' Bond rights follow Release: users who have it get edit, payments and view, and
            ' everyone else has all three cleared.
            If User.IsAllowed(User.UserAccessFlag.Release) Then
                User.SetSecurity(User.UserAccessFlag.BondEdit, True)
                User.SetSecurity(User.UserAccessFlag.BondPayments, True)
                User.SetSecurity(User.UserAccessFlag.BondView, True)
            Else
                User.SetSecurity(User.UserAccessFlag.BondEdit, False)
                User.SetSecurity(User.UserAccessFlag.BondPayments, False)
                User.SetSecurity(User.UserAccessFlag.BondView, False)
            End If

            ' BondAgencyEdit follows SiteFundEdit the same way, and every user is saved
            ' afterwards.
            If User.IsAllowed(User.UserAccessFlag.SiteFundEdit) Then
                User.SetSecurity(User.UserAccessFlag.BondAgencyEdit, True)
            Else
                User.SetSecurity(User.UserAccessFlag.BondAgencyEdit, False)
            End If

            User.DBUpdate()
        Next
    End Sub

    Private Sub UpgradeVersion106DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing entities get blank identity number, DOC number and driver's license values.
        SQL = "ALTER TABLE Entities ADD SocialSecurityID varchar(20) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE Entities ADD DOCNumber varchar(25) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE Entities ADD DriversLicense varchar(25) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion107DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' sp_rename keeps the data and defaults of the version 101 columns, so existing rows keep
        ' their user and date under the new names, but any SQL still naming ApprovalUserID or
        ' ApprovalDate fails after this step; the Status column added next starts at 0.
        SQL = "sp_rename 'Transactions.ApprovalUserID', 'StatusUserID', 'COLUMN'"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "sp_rename 'Transactions.ApprovalDate', 'StatusDate', 'COLUMN'"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE Transactions ADD Status integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

End Class
