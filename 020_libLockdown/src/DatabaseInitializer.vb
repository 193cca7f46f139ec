' Bootstraps the database connections and the login for a station. InitializeForLogin reads the
' station configuration, connects to the site catalogue database, adds any missing Stations
' columns and seeds two sites when none exist. LoadSite chooses a site. InitializeSite then opens
' that site's own database, registers its table adapters, builds the registry, may apply an
' application update, runs the schema version check and, for the Lockdown process type, creates
' the UserAuth row. One of the LoginUser variants then resolves the user, sets the current user,
' facility and registry, and records the outcome on that UserAuth row. All of these results live
' in GlobalSettings, not in this class. The login methods read GlobalSettings.Database, Site and
' Station, so InitializeSite has to run first.
Imports clDatabase
Imports libLockdown.Globals
Imports System.Security.Principal
Imports System.Windows.Forms
''' <summary>
''' Keeps only the generated system key and the DatabaseUpgrade reference. Every connection, site,
''' user and registry it builds goes into GlobalSettings, so later parts of the program see the
''' result of whichever call ran last.
''' </summary>
Public Class DatabaseInitializer

    ''' <summary>
    ''' Exit codes for the process. Only Upgrade (1) is used here, passed to Environment.Exit after
    ''' an application update has been applied.
    ''' </summary>
    Public Enum ExitCodes
        Normal = 0
        Upgrade = 1
        Reload = 2
    End Enum

    ''' <summary>
    ''' Declared WithEvents so that its UpgradeMessage and UpgradeRestart events reach the handlers
    ''' at the end of the class, which raise them again to this class's listeners. A new instance is
    ''' made on every InitializeSite call.
    ''' </summary>
    Private WithEvents oDatabaseUpgrade As DatabaseUpgrade
    ''' <summary>
    ''' Holds the last key returned by RequestSystemKey, and stays empty until that method is
    ''' called.
    ''' </summary>
    Private _SystemKey As String = ""

    ''' <summary>
    ''' Must run before LoadSite and InitializeSite. It sets GlobalSettings.SiteDatabase and makes
    ''' sure at least one site row exists. The station configuration is loaded first because every
    ''' later step takes its connection string from it.
    ''' </summary>
    Public Sub InitializeForLogin()

        'Load site database settings from file
        'This is done so the python database updater can use the settings file.
        'If they are stored in the database, the next time we upgrade
        'the structure, it'll be offline when our DBA tries to update the database.
        GlobalSettings.DBLoadStationConfig()

        ' The MissingStationConfig event is raised before the exception so that a UI listener can
        ' react, such as by offering a setup screen. The exception then stops the rest of the
        ' method, so no database connection is attempted.
        If Not GlobalSettings.StationConfig.ValidConfig Then
            RaiseEvent MissingStationConfig()
            Throw New MissingConfigurationException
        End If

        Dim oLoginAdaptors As New SiteDataAdaptors

        ' The catalogue connection string is looked up under the fixed key "TFSites". Unlike the
        ' per-site connection in InitializeSite, no SQL timeout argument is passed here.
        GlobalSettings.SiteDatabase = New Database(DataProviderType.SQLSERVER, GlobalSettings.StationConfig.DBConnectString("TFSites")) 'apply the tempfund connectionstring
        ' Adapters are first registered under a string key and then read back by that same key to
        ' fill the typed properties. The key given to Add must match the one given to Item1.
        GlobalSettings.SiteDatabase.TableAdapters.Add("Sites", New dsSitesTableAdapters.SitesTableAdapter)
        GlobalSettings.SiteDatabase.TableAdapters.Add("Stations", New dsStationsTableAdapters.StationsTableAdapter)
        ' The typed Sites and Stations properties are the ones code such as SiteList and
        ' DBUpgrade's Stations queries can reach through this Database object.
        GlobalSettings.SiteDatabase.TableAdapters.Sites = DirectCast(GlobalSettings.SiteDatabase.TableAdapters.Item1("Sites"), dsSitesTableAdapters.SitesTableAdapter)
        GlobalSettings.SiteDatabase.TableAdapters.Stations = DirectCast(GlobalSettings.SiteDatabase.TableAdapters.Item1("Stations"), dsStationsTableAdapters.StationsTableAdapter)

        'Run any special upgrade procedures that need to take place before an upgrade of database structure
        DBUpgrade()


        ' Passes 0 in the site, facility, station and user positions, which InitializeSite and the
        ' login methods later fill with real IDs when they build GlobalSettings.Registry. This
        ' registry is tied to the catalogue database, not to a site database.
        GlobalSettings.SiteRegistry = New Registry(GlobalSettings.SiteDatabase, 0, 0, 0, 0) 'Zero's are passed here because the polymorphic constructor was calling the one with the siteDB param in GetbyVal'd context and not re-creating it properly.


        'Load & empty check site databases
        Dim oSites As New SiteList
        ' Reads every site row, active or not, so only a truly empty table leads to the seeding
        ' below.
        oSites.DBFind(SiteList.DBFindEnum.All, 0)
        ' On a first run with an empty Sites table, two sites are created: "Main Database", which
        ' becomes the default, and "Training Database", marked IsTraining. Training sites change
        ' the login rules in the LoginUser methods.
        If oSites.Count < 1 Then
            'Make a new one!
            Dim oSite As Site = oSites.NewSite
            oSite.Name = "Main Database"
            oSite.IsActive = True
            oSite.IsTraining = False
            ' The SiteID is read only after DBNew has written the row, so DefaultSiteID gets the
            ' stored ID of the main site. LoadSite relies on that ID to choose a default.
            oSite.DBNew(GlobalSettings.SiteDatabase)
            GlobalSettings.SiteOptions.DefaultSiteID = oSite.SiteID

            ' The same variable is reused for the second row. The training site is not made the
            ' default.
            oSite = oSites.NewSite
            oSite.Name = "Training Database"
            oSite.IsActive = True
            oSite.IsTraining = True
            oSite.DBNew(GlobalSettings.SiteDatabase)
        End If

    End Sub

    ''' <summary>
    ''' Run any special upgrade procedures that need to take place before an upgrade of database structure
    ''' </summary>
    Private Sub DBUpgrade()
        ' Each block below asks information_schema whether a Stations column exists and adds it
        ' only when the count is 0. That makes the method safe to run on every start. It runs
        ' before any site rows are read through the adapters.
        Dim iResult As Integer = 0

        ' CInt on the scalar count. A result of 0 means the column is missing. Note that
        ' table_name is matched without a schema name.
        iResult = CInt(GlobalSettings.SiteDatabase.SQLScalar("select count(*) from information_schema.columns where table_name = 'Stations' and column_name = 'Version'"))
        If iResult < 1 Then
            Dim sSQL As String = "ALTER TABLE Stations ADD Version varchar(20) not null DEFAULT '0.0.0.0'"
            ' Runs without a command timeout, so an ALTER on a large table is not cut off part way
            ' through.
            GlobalSettings.SiteDatabase.SQLNonQueryNoTimeout(sSQL)
        End If

        ' Same existence check for LastError. The column is added only on databases that lack it.
        iResult = CInt(GlobalSettings.SiteDatabase.SQLScalar("select count(*) from information_schema.columns where table_name = 'Stations' and column_name = 'LastError'"))
        If iResult < 1 Then
            ' varchar(max) with an empty-string default, so existing rows get '' and never NULL.
            Dim sSQL As String = "ALTER TABLE Stations ADD LastError varchar(max) not null Default ''"
            GlobalSettings.SiteDatabase.SQLNonQueryNoTimeout(sSQL)
        End If

        ' Same existence check for MachineIsServer.
        iResult = CInt(GlobalSettings.SiteDatabase.SQLScalar("select count(*) from information_schema.columns where table_name = 'Stations' and column_name = 'MachineIsServer'"))
        If iResult < 1 Then
            ' A BIT column defaulting to 0, so every existing station starts as not a server.
            Dim sSQL As String = "ALTER TABLE Stations ADD MachineIsServer BIT NOT NULL DEFAULT 0"
            GlobalSettings.SiteDatabase.SQLNonQueryNoTimeout(sSQL)
        End If

    End Sub

    ''' <summary>
    ''' Shortcut that uses an empty Username. With the Lockdown process type, the UserAuth row is
    ''' then created with an empty name.
    ''' </summary>
    Public Sub InitializeSite(Site As Site, ProcessType As Update.ProcessTypes)
        InitializeSite(Site, ProcessType, String.Empty)
    End Sub

    ''' <summary>
    ''' Shortcut with doDBLoad set to True, so GlobalSettings.DBLoadStartup runs after the schema
    ''' check.
    ''' </summary>
    Public Sub InitializeSite(Site As Site, ProcessType As Update.ProcessTypes, Username As String)
        InitializeSite(Site, ProcessType, Username, True)
    End Sub

    ''' <summary>
    ''' Opens the chosen site's database and prepares everything the login methods need. Any failure
    ''' while connecting or registering adapters surfaces as a DatabaseConnectionException. A
    ''' required application update ends the process here. Failures during the update check are only
    ''' logged. Everything after the update check runs with no try block of its own.
    ''' </summary>
    Public Sub InitializeSite(Site As Site, ProcessType As Update.ProcessTypes, Username As String, doDBLoad As Boolean)
        'Create database connection object
        Try
            ' The connection string is chosen by the site's DBName and uses the station's
            ' configured SQL timeout. This replaces whatever GlobalSettings.Database held before.
            GlobalSettings.Database = New Database(DataProviderType.SQLSERVER, GlobalSettings.StationConfig.DBConnectString(Site.DBName), GlobalSettings.StationConfig.SQLTimeout) 'apply the tempfund connectionstring
            ' Loads the site and station before the adapters are registered. GlobalSettings.Site
            ' is needed for the registry built just after the try block, and the login methods
            ' need GlobalSettings.Station.
            GlobalSettings.LoadSite(Site.SiteID)
            GlobalSettings.LoadStation()

            ' Each entry pairs a string key with a new adapter instance. The typed-property block
            ' below reads every one of them back by the same key, so adding a table means adding a
            ' line in both blocks.
            GlobalSettings.Database.TableAdapters.Add("Accounts", New dsAccountsTableAdapters.AccountsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Contacts", New dsContactsTableAdapters.ContactsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("CustomerDetails", New dsCustomerDetailsTableAdapters.CustomerDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Journal", New dsJournalTableAdapters.JournalTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Transactions", New dsTransactionsTableAdapters.TransactionsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Entities", New dsEntitiesTableAdapters.EntitiesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("EntityHistory", New dsEntityHistoryTableAdapters.EntityHistoryTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("BankAccounts", New dsBankAccountsTableAdapters.BankAccountsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("CashDrawers", New dsCashDrawersTableAdapters.CashDrawersTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("CommunicationLinks", New dsCommunicationLinksTableAdapters.CommunicationLinksTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("ResidentBalanceTypes", New dsResidentBalanceTypesTableAdapters.ResidentBalanceTypesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Users", New dsUsersTableAdapters.UsersTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Products", New dsProductsTableAdapters.ProductsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Preorders", New dsPreordersTableAdapters.PreordersTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PriceLists", New dsPriceListsTableAdapters.PriceListsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Invoices", New dsInvoicesTableAdapters.InvoicesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("InvoiceDetails", New dsInvoiceDetailsTableAdapters.InvoiceDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("ProductGroups", New dsProductGroupsTableAdapters.ProductGroupsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("ProductPricing", New dsProductPricingTableAdapters.ProductPricingTableAdapter)
            ' Sites and Stations are registered again on the site database, separately from the
            ' copies on GlobalSettings.SiteDatabase.
            GlobalSettings.Database.TableAdapters.Add("Sites", New dsSitesTableAdapters.SitesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Stations", New dsStationsTableAdapters.StationsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Reconciles", New dsReconcilesTableAdapters.ReconcilesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Restrictions", New dsRestrictionsTableAdapters.RestrictionsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("RestrictionRules", New dsRestrictionRulesTableAdapters.RestrictionRulesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("RestrictionLimits", New dsRestrictionLimitsTableAdapters.RestrictionLimitsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("RestrictionAssignments", New dsRestrictionAssignmentsTableAdapters.RestrictionAssignmentsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("VendorDetails", New dsVendorDetailsTableAdapters.VendorDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("VendorProducts", New dsVendorProductsTableAdapters.VendorProductsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("AutoTransactions", New dsAutoTransactionsTableAdapters.AutoTransactionsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("SavedTransactions", New dsSavedTransactionsTableAdapters.SavedTransactionsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("InventoryDetails", New dsInventoryDetailsTableAdapters.InventoryDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("CustomerEntities", New dsCustomerEntitiesTableAdapters.CustomerEntitiesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PerDiem", New dsPerDiemTableAdapters.PerDiemTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("TransactionDetails", New dsTransactionDetailsTableAdapters.TransactionDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("ProductUPCs", New dsProductUPCsTableAdapters.ProductUPCsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("HandheldTransactions", New dsHandheldTransactionsTableAdapters.HandheldTransactionsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("KitProducts", New dsKitProductsTableAdapters.KitProductsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("EntityMessages", New dsEntityMessagesTableAdapters.EntityMessagesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("EntitySets", New dsEntitySetsTableAdapters.EntitySetsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("EntitySetAssignments", New dsEntitySetAssignmentsTableAdapters.EntitySetAssignmentsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("IVRCalls", New dsIVRCallsTableAdapters.IVRCallsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("RestrictionFunds", New dsRestrictionFundsTableAdapters.RestrictionFundsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("UserGroupAssignments", New dsUserGroupAssignmentsTableAdapters.UserGroupAssignmentsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Locations", New dsLocationsTableAdapters.LocationsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("FileTransfers", New dsFileTransfersTableAdapters.FileTransfersTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("KioskTransactions", New dsKioskTransactionsTableAdapters.KioskTransactionsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("ResidentProperty", New dsResidentPropertyTableAdapters.ResidentPropertyTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PropertyGroup", New dsPropertyGroupTableAdapters.PropertyGroupTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PendingCashLoads", New dsPendingCashLoadsTableAdapters.PendingCashLoadsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("WorkSignouts", New dsWorkSignoutsTableAdapters.WorkSignoutsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("ResidentWorkerJob", New dsResidentWorkerJobTableAdapters.ResidentWorkerJobTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("JobPayGrades", New dsJobPayGradesTableAdapters.JobPayGradesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("JobPayrollDetails", New dsJobPayrollDetailsTableAdapters.JobPayrollDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("JobAssignments", New dsJobAssignmentsTableAdapters.JobAssignmentsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("InterfaceTransactionDetails", New dsInterfaceTransactionDetailsTableAdapters.InterfaceTransactionDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("InventoryProducts", New dsInventoryProductsTableAdapters.InventoryProductsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Facilities", New dsFacilitiesTableAdapters.FacilitiesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("FacilityEntityDetails", New dsFacilityEntityDetailsTableAdapters.FacilityEntityDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("CheckGroups", New dsCheckGroupsTableAdapters.CheckGroupsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PayrollDetails", New dsPayrollDetailsTableAdapters.PayrollDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("DebitReleases", New dsDebitReleasesTableAdapters.DebitReleasesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("TransactionTypes", New dsTransactionTypesTableAdapters.TransactionTypesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Tags", New dsTagsTableAdapters.TagsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("FinancialInterfaces", New dsFinancialInterfacesTableAdapters.FinancialInterfacesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("FinancialInterfaceDetails", New dsFinancialInterfaceDetailsTableAdapters.FinancialInterfaceDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PaymentPlans", New dsPaymentPlansTableAdapters.PaymentPlansTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("ResidentEvents", New dsResidentEventsTableAdapters.ResidentEventsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PropertyKits", New dsPropertyKitsTableAdapters.PropertyKitsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PropertyKitItems", New dsPropertyKitItemsTableAdapters.PropertyKitItemsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Postings", New dsPostingsTableAdapters.PostingsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("CreditReasons", New dsCreditReasonsTableAdapters.CreditReasonsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("ResidentInvoiceDetails", New dsResidentInvoiceDetailsTableAdapters.ResidentInvoiceDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("TransactionGroups", New dsTransactionGroupsTableAdapters.TransactionGroupsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("DeductionRules", New dsDeductionRulesTableAdapters.DeductionRulesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("IndigentEmailChoices", New dsIndigentEmailChoicesTableAdapters.IndigentEmailChoicesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("RestrictionOverrides", New dsRestrictionOverridesTableAdapters.RestrictionOverridesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("EntityReleases", New dsEntityReleasesTableAdapters.EntityReleasesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("EntityReleaseActions", New dsEntityReleaseActionsTableAdapters.EntityReleaseActionsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("ReleaseActionConditions", New dsReleaseActionConditionsTableAdapters.ReleaseActionConditionsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("InterfaceMappings", New dsInterfaceMappingsTableAdapters.InterfaceMappingsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PreBookings", New dsPreBookingsTableAdapters.PreBookingsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PreBookingDetails", New dsPreBookingDetailsTableAdapters.PreBookingDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("TransactionDupeProtections", New dsTransactionDupeProtectionsTableAdapters.TransactionDupeProtectionsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("FundSweepDetails", New dsFundSweepDetailsTableAdapters.FundSweepDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("FundGroups", New dsFundGroupsTableAdapters.FundGroupsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("WebResidents", New dsWebResidentsTableAdapters.WebResidentsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("AutoOffsiteBackups", New dsAutoOffsiteBackupsTableAdapters.AutoOffsiteBackupsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("KioskTransactionBondRelationships", New dsKioskTransactionBondRelationshipsTableAdapters.KioskTransactionBondRelationshipsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("VendingMachines", New dsVendingMachinesTableAdapters.VendingMachinesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("VendingLocations", New dsVendingLocationsTableAdapters.VendingLocationsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("VendingLocationDetails", New dsVendingLocationDetailsTableAdapters.VendingLocationDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("UserAuths", New dsUserAuthsTableAdapters.UserAuthsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PendingExports", New dsPendingExportsTableAdapters.PendingExportsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("SharedDocuments", New dsSharedDocumentsTableAdapters.SharedDocumentsTableAdapter)
            ' The key is "PendingExportsDetails" while the typed property below is
            ' PendingExportDetails. The lookup further down uses this exact key, so the two must
            ' stay in step.
            GlobalSettings.Database.TableAdapters.Add("PendingExportsDetails", New dsPendingExportDetailsTableAdapters.PendingExportsDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("PhoneTimeRefundRetries", New dsPhoneTimeRefundRetriesTableAdapters.PhoneTimeRefundRetriesTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("Forfeitures", New dsForfeituresTableAdapters.ForfeituresTableAdapter)
            ' The key "PasswordHistories" pairs with the PasswordHistory adapter type. The lookup
            ' below uses the same plural key.
            GlobalSettings.Database.TableAdapters.Add("PasswordHistories", New dsPasswordHistoryTableAdapters.PasswordHistoryTableAdapter)
            GlobalSettings.Database.TableAdapters.Add("InventoryProductFundAssignments", New dsInventoryProductFundAssignmentsTableAdapters.InventoryProductFundAssignmentsTableAdapter)


            ' Second pass: every adapter is fetched by its key and cast to its concrete type, so
            ' callers can use typed members. The DirectCast succeeds only if the object stored
            ' under that key is the named adapter type.
            GlobalSettings.Database.TableAdapters.Accounts = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Accounts"), dsAccountsTableAdapters.AccountsTableAdapter)
            GlobalSettings.Database.TableAdapters.Contacts = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Contacts"), dsContactsTableAdapters.ContactsTableAdapter)
            GlobalSettings.Database.TableAdapters.CustomerDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("CustomerDetails"), dsCustomerDetailsTableAdapters.CustomerDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.Journal = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Journal"), dsJournalTableAdapters.JournalTableAdapter)
            GlobalSettings.Database.TableAdapters.Transactions = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Transactions"), dsTransactionsTableAdapters.TransactionsTableAdapter)
            GlobalSettings.Database.TableAdapters.Entities = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Entities"), dsEntitiesTableAdapters.EntitiesTableAdapter)
            GlobalSettings.Database.TableAdapters.EntityHistory = DirectCast(GlobalSettings.Database.TableAdapters.Item1("EntityHistory"), dsEntityHistoryTableAdapters.EntityHistoryTableAdapter)
            GlobalSettings.Database.TableAdapters.BankAccounts = DirectCast(GlobalSettings.Database.TableAdapters.Item1("BankAccounts"), dsBankAccountsTableAdapters.BankAccountsTableAdapter)
            GlobalSettings.Database.TableAdapters.CashDrawers = DirectCast(GlobalSettings.Database.TableAdapters.Item1("CashDrawers"), dsCashDrawersTableAdapters.CashDrawersTableAdapter)
            GlobalSettings.Database.TableAdapters.CommunicationLinks = DirectCast(GlobalSettings.Database.TableAdapters.Item1("CommunicationLinks"), dsCommunicationLinksTableAdapters.CommunicationLinksTableAdapter)
            GlobalSettings.Database.TableAdapters.ResidentBalanceTypes = DirectCast(GlobalSettings.Database.TableAdapters.Item1("ResidentBalanceTypes"), dsResidentBalanceTypesTableAdapters.ResidentBalanceTypesTableAdapter)
            GlobalSettings.Database.TableAdapters.Users = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Users"), dsUsersTableAdapters.UsersTableAdapter)
            GlobalSettings.Database.TableAdapters.Products = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Products"), dsProductsTableAdapters.ProductsTableAdapter)
            GlobalSettings.Database.TableAdapters.Preorders = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Preorders"), dsPreordersTableAdapters.PreordersTableAdapter)
            GlobalSettings.Database.TableAdapters.PriceLists = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PriceLists"), dsPriceListsTableAdapters.PriceListsTableAdapter)
            GlobalSettings.Database.TableAdapters.Invoices = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Invoices"), dsInvoicesTableAdapters.InvoicesTableAdapter)
            GlobalSettings.Database.TableAdapters.InvoiceDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("InvoiceDetails"), dsInvoiceDetailsTableAdapters.InvoiceDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.ProductGroups = DirectCast(GlobalSettings.Database.TableAdapters.Item1("ProductGroups"), dsProductGroupsTableAdapters.ProductGroupsTableAdapter)
            GlobalSettings.Database.TableAdapters.ProductPricing = DirectCast(GlobalSettings.Database.TableAdapters.Item1("ProductPricing"), dsProductPricingTableAdapters.ProductPricingTableAdapter)
            GlobalSettings.Database.TableAdapters.Sites = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Sites"), dsSitesTableAdapters.SitesTableAdapter)
            GlobalSettings.Database.TableAdapters.Stations = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Stations"), dsStationsTableAdapters.StationsTableAdapter)
            GlobalSettings.Database.TableAdapters.Reconciles = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Reconciles"), dsReconcilesTableAdapters.ReconcilesTableAdapter)
            GlobalSettings.Database.TableAdapters.Restrictions = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Restrictions"), dsRestrictionsTableAdapters.RestrictionsTableAdapter)
            GlobalSettings.Database.TableAdapters.RestrictionRules = DirectCast(GlobalSettings.Database.TableAdapters.Item1("RestrictionRules"), dsRestrictionRulesTableAdapters.RestrictionRulesTableAdapter)
            GlobalSettings.Database.TableAdapters.RestrictionLimits = DirectCast(GlobalSettings.Database.TableAdapters.Item1("RestrictionLimits"), dsRestrictionLimitsTableAdapters.RestrictionLimitsTableAdapter)
            GlobalSettings.Database.TableAdapters.RestrictionAssignments = DirectCast(GlobalSettings.Database.TableAdapters.Item1("RestrictionAssignments"), dsRestrictionAssignmentsTableAdapters.RestrictionAssignmentsTableAdapter)
            GlobalSettings.Database.TableAdapters.VendorDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("VendorDetails"), dsVendorDetailsTableAdapters.VendorDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.VendorProducts = DirectCast(GlobalSettings.Database.TableAdapters.Item1("VendorProducts"), dsVendorProductsTableAdapters.VendorProductsTableAdapter)
            GlobalSettings.Database.TableAdapters.AutoTransactions = DirectCast(GlobalSettings.Database.TableAdapters.Item1("AutoTransactions"), dsAutoTransactionsTableAdapters.AutoTransactionsTableAdapter)
            GlobalSettings.Database.TableAdapters.SavedTransactions = DirectCast(GlobalSettings.Database.TableAdapters.Item1("SavedTransactions"), dsSavedTransactionsTableAdapters.SavedTransactionsTableAdapter)
            GlobalSettings.Database.TableAdapters.InventoryDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("InventoryDetails"), dsInventoryDetailsTableAdapters.InventoryDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.CustomerEntities = DirectCast(GlobalSettings.Database.TableAdapters.Item1("CustomerEntities"), dsCustomerEntitiesTableAdapters.CustomerEntitiesTableAdapter)
            GlobalSettings.Database.TableAdapters.PerDiem = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PerDiem"), dsPerDiemTableAdapters.PerDiemTableAdapter)
            GlobalSettings.Database.TableAdapters.TransactionDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("TransactionDetails"), dsTransactionDetailsTableAdapters.TransactionDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.ProductUPCs = DirectCast(GlobalSettings.Database.TableAdapters.Item1("ProductUPCs"), dsProductUPCsTableAdapters.ProductUPCsTableAdapter)
            GlobalSettings.Database.TableAdapters.HandheldTransactions = DirectCast(GlobalSettings.Database.TableAdapters.Item1("HandheldTransactions"), dsHandheldTransactionsTableAdapters.HandheldTransactionsTableAdapter)
            GlobalSettings.Database.TableAdapters.KitProducts = DirectCast(GlobalSettings.Database.TableAdapters.Item1("KitProducts"), dsKitProductsTableAdapters.KitProductsTableAdapter)
            GlobalSettings.Database.TableAdapters.EntityMessages = DirectCast(GlobalSettings.Database.TableAdapters.Item1("EntityMessages"), dsEntityMessagesTableAdapters.EntityMessagesTableAdapter)
            GlobalSettings.Database.TableAdapters.EntitySets = DirectCast(GlobalSettings.Database.TableAdapters.Item1("EntitySets"), dsEntitySetsTableAdapters.EntitySetsTableAdapter)
            GlobalSettings.Database.TableAdapters.EntitySetAssignments = DirectCast(GlobalSettings.Database.TableAdapters.Item1("EntitySetAssignments"), dsEntitySetAssignmentsTableAdapters.EntitySetAssignmentsTableAdapter)
            GlobalSettings.Database.TableAdapters.IVRCalls = DirectCast(GlobalSettings.Database.TableAdapters.Item1("IVRCalls"), dsIVRCallsTableAdapters.IVRCallsTableAdapter)
            GlobalSettings.Database.TableAdapters.RestrictionFunds = DirectCast(GlobalSettings.Database.TableAdapters.Item1("RestrictionFunds"), dsRestrictionFundsTableAdapters.RestrictionFundsTableAdapter)
            GlobalSettings.Database.TableAdapters.UserGroupAssignments = DirectCast(GlobalSettings.Database.TableAdapters.Item1("UserGroupAssignments"), dsUserGroupAssignmentsTableAdapters.UserGroupAssignmentsTableAdapter)
            GlobalSettings.Database.TableAdapters.Locations = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Locations"), dsLocationsTableAdapters.LocationsTableAdapter)
            GlobalSettings.Database.TableAdapters.FileTransfers = DirectCast(GlobalSettings.Database.TableAdapters.Item1("FileTransfers"), dsFileTransfersTableAdapters.FileTransfersTableAdapter)
            GlobalSettings.Database.TableAdapters.KioskTransactions = DirectCast(GlobalSettings.Database.TableAdapters.Item1("KioskTransactions"), dsKioskTransactionsTableAdapters.KioskTransactionsTableAdapter)
            GlobalSettings.Database.TableAdapters.ResidentProperty = DirectCast(GlobalSettings.Database.TableAdapters.Item1("ResidentProperty"), dsResidentPropertyTableAdapters.ResidentPropertyTableAdapter)
            GlobalSettings.Database.TableAdapters.PropertyGroup = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PropertyGroup"), dsPropertyGroupTableAdapters.PropertyGroupTableAdapter)
            GlobalSettings.Database.TableAdapters.PendingCashLoads = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PendingCashLoads"), dsPendingCashLoadsTableAdapters.PendingCashLoadsTableAdapter)
            GlobalSettings.Database.TableAdapters.WorkSignouts = DirectCast(GlobalSettings.Database.TableAdapters.Item1("WorkSignouts"), dsWorkSignoutsTableAdapters.WorkSignoutsTableAdapter)
            GlobalSettings.Database.TableAdapters.ResidentWorkerJob = DirectCast(GlobalSettings.Database.TableAdapters.Item1("ResidentWorkerJob"), dsResidentWorkerJobTableAdapters.ResidentWorkerJobTableAdapter)
            GlobalSettings.Database.TableAdapters.JobPayGrades = DirectCast(GlobalSettings.Database.TableAdapters.Item1("JobPayGrades"), dsJobPayGradesTableAdapters.JobPayGradesTableAdapter)
            GlobalSettings.Database.TableAdapters.JobPayrollDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("JobPayrollDetails"), dsJobPayrollDetailsTableAdapters.JobPayrollDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.JobAssignments = DirectCast(GlobalSettings.Database.TableAdapters.Item1("JobAssignments"), dsJobAssignmentsTableAdapters.JobAssignmentsTableAdapter)
            GlobalSettings.Database.TableAdapters.InterfaceTransactionDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("InterfaceTransactionDetails"), dsInterfaceTransactionDetailsTableAdapters.InterfaceTransactionDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.InventoryProducts = DirectCast(GlobalSettings.Database.TableAdapters.Item1("InventoryProducts"), dsInventoryProductsTableAdapters.InventoryProductsTableAdapter)
            GlobalSettings.Database.TableAdapters.Facilities = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Facilities"), dsFacilitiesTableAdapters.FacilitiesTableAdapter)
            GlobalSettings.Database.TableAdapters.FacilityEntityDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("FacilityEntityDetails"), dsFacilityEntityDetailsTableAdapters.FacilityEntityDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.CheckGroups = DirectCast(GlobalSettings.Database.TableAdapters.Item1("CheckGroups"), dsCheckGroupsTableAdapters.CheckGroupsTableAdapter)
            GlobalSettings.Database.TableAdapters.PayrollDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PayrollDetails"), dsPayrollDetailsTableAdapters.PayrollDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.DebitReleases = DirectCast(GlobalSettings.Database.TableAdapters.Item1("DebitReleases"), dsDebitReleasesTableAdapters.DebitReleasesTableAdapter)
            GlobalSettings.Database.TableAdapters.TransactionTypes = DirectCast(GlobalSettings.Database.TableAdapters.Item1("TransactionTypes"), dsTransactionTypesTableAdapters.TransactionTypesTableAdapter)
            GlobalSettings.Database.TableAdapters.Tags = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Tags"), dsTagsTableAdapters.TagsTableAdapter)
            GlobalSettings.Database.TableAdapters.FinancialInterfaces = DirectCast(GlobalSettings.Database.TableAdapters.Item1("FinancialInterfaces"), dsFinancialInterfacesTableAdapters.FinancialInterfacesTableAdapter)
            GlobalSettings.Database.TableAdapters.FinancialInterfaceDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("FinancialInterfaceDetails"), dsFinancialInterfaceDetailsTableAdapters.FinancialInterfaceDetailsTableAdapter)
            ' The property is named PaymentPlan but is read from the "PaymentPlans" key registered
            ' above.
            GlobalSettings.Database.TableAdapters.PaymentPlan = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PaymentPlans"), dsPaymentPlansTableAdapters.PaymentPlansTableAdapter)
            GlobalSettings.Database.TableAdapters.ResidentEvents = DirectCast(GlobalSettings.Database.TableAdapters.Item1("ResidentEvents"), dsResidentEventsTableAdapters.ResidentEventsTableAdapter)
            GlobalSettings.Database.TableAdapters.PropertyKits = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PropertyKits"), dsPropertyKitsTableAdapters.PropertyKitsTableAdapter)
            GlobalSettings.Database.TableAdapters.PropertyKitItems = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PropertyKitItems"), dsPropertyKitItemsTableAdapters.PropertyKitItemsTableAdapter)
            GlobalSettings.Database.TableAdapters.Postings = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Postings"), dsPostingsTableAdapters.PostingsTableAdapter)
            GlobalSettings.Database.TableAdapters.CreditReasons = DirectCast(GlobalSettings.Database.TableAdapters.Item1("CreditReasons"), dsCreditReasonsTableAdapters.CreditReasonsTableAdapter)
            GlobalSettings.Database.TableAdapters.ResidentInvoiceDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("ResidentInvoiceDetails"), dsResidentInvoiceDetailsTableAdapters.ResidentInvoiceDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.TransactionGroups = DirectCast(GlobalSettings.Database.TableAdapters.Item1("TransactionGroups"), dsTransactionGroupsTableAdapters.TransactionGroupsTableAdapter)
            GlobalSettings.Database.TableAdapters.DeductionRules = DirectCast(GlobalSettings.Database.TableAdapters.Item1("DeductionRules"), dsDeductionRulesTableAdapters.DeductionRulesTableAdapter)
            GlobalSettings.Database.TableAdapters.IndigentEmailChoices = DirectCast(GlobalSettings.Database.TableAdapters.Item1("IndigentEmailChoices"), dsIndigentEmailChoicesTableAdapters.IndigentEmailChoicesTableAdapter)
            GlobalSettings.Database.TableAdapters.RestrictionOverrides = DirectCast(GlobalSettings.Database.TableAdapters.Item1("RestrictionOverrides"), dsRestrictionOverridesTableAdapters.RestrictionOverridesTableAdapter)
            GlobalSettings.Database.TableAdapters.EntityReleases = DirectCast(GlobalSettings.Database.TableAdapters.Item1("EntityReleases"), dsEntityReleasesTableAdapters.EntityReleasesTableAdapter)
            GlobalSettings.Database.TableAdapters.EntityReleaseActions = DirectCast(GlobalSettings.Database.TableAdapters.Item1("EntityReleaseActions"), dsEntityReleaseActionsTableAdapters.EntityReleaseActionsTableAdapter)
            GlobalSettings.Database.TableAdapters.ReleaseActionConditions = DirectCast(GlobalSettings.Database.TableAdapters.Item1("ReleaseActionConditions"), dsReleaseActionConditionsTableAdapters.ReleaseActionConditionsTableAdapter)
            GlobalSettings.Database.TableAdapters.InterfaceMappings = DirectCast(GlobalSettings.Database.TableAdapters.Item1("InterfaceMappings"), dsInterfaceMappingsTableAdapters.InterfaceMappingsTableAdapter)
            GlobalSettings.Database.TableAdapters.PreBookings = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PreBookings"), dsPreBookingsTableAdapters.PreBookingsTableAdapter)
            GlobalSettings.Database.TableAdapters.PreBookingDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PreBookingDetails"), dsPreBookingDetailsTableAdapters.PreBookingDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.TransactionDupeProtections = DirectCast(GlobalSettings.Database.TableAdapters.Item1("TransactionDupeProtections"), dsTransactionDupeProtectionsTableAdapters.TransactionDupeProtectionsTableAdapter)
            GlobalSettings.Database.TableAdapters.FundSweepDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("FundSweepDetails"), dsFundSweepDetailsTableAdapters.FundSweepDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.FundGroups = DirectCast(GlobalSettings.Database.TableAdapters.Item1("FundGroups"), dsFundGroupsTableAdapters.FundGroupsTableAdapter)
            GlobalSettings.Database.TableAdapters.WebResidents = DirectCast(GlobalSettings.Database.TableAdapters.Item1("WebResidents"), dsWebResidentsTableAdapters.WebResidentsTableAdapter)
            GlobalSettings.Database.TableAdapters.AutoOffsiteBackups = DirectCast(GlobalSettings.Database.TableAdapters.Item1("AutoOffsiteBackups"), dsAutoOffsiteBackupsTableAdapters.AutoOffsiteBackupsTableAdapter)
            GlobalSettings.Database.TableAdapters.KioskTransactionBondRelationships = DirectCast(GlobalSettings.Database.TableAdapters.Item1("KioskTransactionBondRelationships"), dsKioskTransactionBondRelationshipsTableAdapters.KioskTransactionBondRelationshipsTableAdapter)
            GlobalSettings.Database.TableAdapters.VendingMachines = DirectCast(GlobalSettings.Database.TableAdapters.Item1("VendingMachines"), dsVendingMachinesTableAdapters.VendingMachinesTableAdapter)
            GlobalSettings.Database.TableAdapters.VendingLocations = DirectCast(GlobalSettings.Database.TableAdapters.Item1("VendingLocations"), dsVendingLocationsTableAdapters.VendingLocationsTableAdapter)
            GlobalSettings.Database.TableAdapters.VendingLocationDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("VendingLocationDetails"), dsVendingLocationDetailsTableAdapters.VendingLocationDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.UserAuths = DirectCast(GlobalSettings.Database.TableAdapters.Item1("UserAuths"), dsUserAuthsTableAdapters.UserAuthsTableAdapter)
            GlobalSettings.Database.TableAdapters.PendingExports = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PendingExports"), dsPendingExportsTableAdapters.PendingExportsTableAdapter)
            GlobalSettings.Database.TableAdapters.SharedDocuments = DirectCast(GlobalSettings.Database.TableAdapters.Item1("SharedDocuments"), dsSharedDocumentsTableAdapters.SharedDocumentsTableAdapter)
            ' Uses the "PendingExportsDetails" key from the registration block, not the property's
            ' own spelling.
            GlobalSettings.Database.TableAdapters.PendingExportDetails = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PendingExportsDetails"), dsPendingExportDetailsTableAdapters.PendingExportsDetailsTableAdapter)
            GlobalSettings.Database.TableAdapters.PhoneTimeRefundRetries = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PhoneTimeRefundRetries"), dsPhoneTimeRefundRetriesTableAdapters.PhoneTimeRefundRetriesTableAdapter)
            GlobalSettings.Database.TableAdapters.Forfeitures = DirectCast(GlobalSettings.Database.TableAdapters.Item1("Forfeitures"), dsForfeituresTableAdapters.ForfeituresTableAdapter)
            GlobalSettings.Database.TableAdapters.PasswordHistories = DirectCast(GlobalSettings.Database.TableAdapters.Item1("PasswordHistories"), dsPasswordHistoryTableAdapters.PasswordHistoryTableAdapter)
            GlobalSettings.Database.TableAdapters.InventoryProductFundAssignments = DirectCast(GlobalSettings.Database.TableAdapters.Item1("InventoryProductFundAssignments"), dsInventoryProductFundAssignmentsTableAdapters.InventoryProductFundAssignmentsTableAdapter)

            ' Tests the connection after all setup, so a server that can't be reached is reported
            ' through the catch below, like any error in the registration steps.
            GlobalSettings.Database.TestConnection()
        Catch ex As Exception
            ' Logged at Debug level with a fixed header before the exception is rethrown.
            modMisc.LogToLog4Net("Lockdown Error" & vbNewLine & "DATABASE CONNECTION ERROR" & vbNewLine & ex.Message, EventLogType.Debug, New LogWrapper(Me.GetType()))
            ' Only the message text is carried into the new exception. The original exception is
            ' not passed along with it.
            Throw New DatabaseConnectionException(ex.Message)
        End Try

        'Build out the initial registry object
        GlobalSettings.Registry = New Registry(GlobalSettings.Database, GlobalSettings.Site.SiteID, 0, 0, GlobalSettings.CurrentUser.UserID) 'Zero's are passed here because the polymorphic constructor was calling the one with the siteDB param in GetbyVal'd context and not re-creating it properly.

        'Check for updates if the user wants to check
        Try

            ' The update check runs only when the user option allows it. An Unspecified process
            ' type skips it entirely. Any exception from this block is written to the event log
            ' and startup goes on with the running version.
            If GlobalSettings.UserOptions.LockdownAutoUpdatingEnabled("") Then
                Select Case ProcessType
                    Case Update.ProcessTypes.Unspecified
                    Case Else
                        ' Gets the updater that matches the process type, such as Lockdown.
                        Dim oUpdate As Update = Update.GetUpdater(ProcessType)
                        If oUpdate.UpdateRequired Then
                            RaiseEvent UpgradeMessage("Updating Lockdown...")
                            oUpdate.DoUpdate()
                            ' Ends the process right after the update with exit code 1. Nothing
                            ' later in this method runs, including the schema check, the data load
                            ' and the UserAuth creation.
                            Environment.Exit(CInt(ExitCodes.Upgrade))
                        Else
                            ' When no update is needed, installs of earlier versions are cleaned
                            ' up instead.
                            oUpdate.CleanupOldVersions()
                        End If
                End Select

            End If

        Catch ex As Exception
            'Trap in release mode.  If it's a problem, the user will end up running an old version.
            EventLogEntry(Me.GetType(), ex.ToString, EventLogType.Error)
        End Try

        'Run database upgrade script
        oDatabaseUpgrade = New DatabaseUpgrade
        ' The schema version check runs after the registry is built because the registry is passed
        ' to it. Its messages and restart notice are relayed through the handlers at the end of
        ' the class.
        oDatabaseUpgrade.CheckDatabaseVersion(GlobalSettings.Database, GlobalSettings.Registry, ProcessType)
        ' Callers that pass False get a connected database and a checked schema without the
        ' startup data load.
        If doDBLoad = True Then
            GlobalSettings.DBLoadStartup()
        End If


        'Populate debit url
        Dim debitURL As String = GlobalSettings.UserOptions.DebitCardEndpoint("")
        ' Copied into a shared setting in libDebitCards, so every InitializeSite call overwrites
        ' the endpoint used by that library.
        libDebitCards.ModGeneral.DebitCardURL = debitURL


        'Do the super audit check
        'Note that this is a message that could potentially interrupt a payroll processing batch
        If (GlobalSettings.StationConfig.SiteFolderPresent = False) Then
            ' A modal message box that blocks until it is dismissed. It only warns, and
            ' initialization goes on with the folder still missing.
            MsgBox("The shared folder for this site does not exist at " & GlobalSettings.StationConfig.SiteFolder &
                   ".  This could indicate a network problem or an improper station configuration.  Contact your network administrator to verify you have read/write permissions to the folder.  If the problem persists, contact technical support.", vbCritical)
        End If

        'Take care of the UserAuth if the ProcessType is Lockdown
        If ProcessType = Update.ProcessTypes.Lockdown Then
            ' Creates the UserAuth row before any login attempt and keeps it as CurrentUserAuth.
            ' UpdateUserAuthPostLogin later fills in the outcome on this row. For other process
            ' types no new row is made, so logging of the outcome depends on CurrentUserAuth
            ' already being set.
            Dim UserAuth As UserAuth = New UserAuth
            UserAuth.Username = Username
            UserAuth.DBNew(Nothing)
            GlobalSettings.CurrentUserAuth = UserAuth
        End If

    End Sub

    ''' <summary>
    ''' Builds a new 128-bit key from cryptographic random bytes each time it is called. The key
    ''' replaces the one stored before and is returned as a GUID string of 36 characters.
    ''' </summary>
    Public Function RequestSystemKey() As String
        'Generate a 128 bit number
        Dim bits(15) As Byte ' 16 * 8 = 128
        Dim RNG As System.Security.Cryptography.RNGCryptoServiceProvider = New System.Security.Cryptography.RNGCryptoServiceProvider
        RNG.GetBytes(bits) 'Cryptographically strong random number

        ' The 16 random bytes become the GUID exactly as given. Only the formatting comes from
        ' Guid.
        Dim RandomID As Guid = New Guid(bits)
        ' The key is kept in _SystemKey and also returned, so a later call overwrites the stored
        ' value.
        _SystemKey = RandomID.ToString

        Return _SystemKey
    End Function

    Protected Function LoginSystem(Site As Site, LoginKey() As Byte) As Boolean
        Dim fLoginValid As Boolean
        Dim fLoginResult As Boolean = False

        Return fLoginValid
    End Function

    ''' <summary>
    ''' Password login with no login key. The resolved user is not returned to the caller.
    ''' </summary>
    Public Function LoginUser(Site As Site, UserName As String, Password As String) As Boolean
        Return LoginUser(Site, UserName, Password, Nothing)
    End Function

    ''' <summary>
    ''' Passes a local variable holding Nothing, so a failed lookup in the full overload leads to
    ''' the InvalidUser outcome.
    ''' </summary>
    Public Function LoginUser(Site As Site, UserName As String, Password As String, LoginKey() As Byte) As Boolean
        Dim oUser As User = Nothing
        Return LoginUser(Site, UserName, Password, LoginKey, oUser)
    End Function

    ''' <summary>
    ''' Resolves a login against the current site database and returns whether a user was accepted.
    ''' On a training site any active non-template user is accepted and the password is not checked.
    ''' Elsewhere the user must be active, not a group template, and match the password. Success
    ''' sets the current user, facility and registry. Failure records a reason and may lock the
    ''' account after repeated password mismatches.
    ''' </summary>
    Public Function LoginUser(Site As Site, UserName As String, Password As String, LoginKey() As Byte, ByRef oUser As User) As Boolean
        Dim oUsers As New UserList
        Dim fFoundUser As Boolean = False
        Dim fValidLogin As Boolean = False

        If Site.IsTraining Then
            ' Training sites load every active user and choose among them below, ignoring the name
            ' filter.
            oUsers.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)
        Else
            ' Normal sites look up only the trimmed user name.
            oUsers.DBFind(UserList.DBFindEnum.ByUserName, UserName.Trim)
        End If

        ' With no rows, oUser keeps whatever the caller passed ByRef. Through the shorter
        ' overloads that is Nothing, which leads to InvalidUser below.
        If oUsers.Count < 1 Then
            fFoundUser = False
        Else
            ' Starts with the first row. On a normal site this is the only candidate checked.
            oUser = oUsers.Item(0)

            ' First tries an exact match, ignoring case and surrounding spaces. Failing that, it
            ' still accepts the login and takes the first non-template user. For example, with [a
            ' template, "JSMITH"] and the name "bob", JSMITH is logged in.
            If Site.IsTraining Then
                For Each oUser In oUsers
                    If oUser.UserName.Trim.ToUpper = UserName.Trim.ToUpper Then
                        fFoundUser = True
                        Exit For
                    End If
                Next

                If fFoundUser = False Then
                    fFoundUser = True

                    For Each oUser In oUsers
                        If oUser.IsGroupTemplate = False Then
                            Exit For
                        End If
                    Next
                End If
            Else
                ' The password is trimmed and upper-cased before being compared. Group templates
                ' can never log in directly.
                If oUser.IsActive AndAlso oUser.IsPasswordMatch(Password.Trim.ToUpper) AndAlso oUser.IsGroupTemplate = False Then
                    fFoundUser = True
                    fValidLogin = True
                End If
            End If
        End If

        ' CurrentUser is assigned before the facility check, so it stays set even when the
        ' exception below is thrown.
        If fFoundUser Then
            GlobalSettings.CurrentUser = oUser

            If oUser.DefaultFacilityID = 0 Then
                ' A user with no default facility is stopped here, after CurrentUser was set but
                ' before the facility, registry and post-login data are loaded.
                Throw New Exception("This user does not have a default facility assigned.  An administrator will need to add one before the user can log in.")
            End If

            ' The facility has to be loaded before the registry is rebuilt with that facility's
            ' ID.
            GlobalSettings.LoadFacilityByID(oUser.DefaultFacilityID)

            ' Replaces the registry built in InitializeSite with one scoped to the site, facility,
            ' station and user.
            GlobalSettings.Registry = New Registry(GlobalSettings.Database, GlobalSettings.Site.SiteID, oUser.DefaultFacilityID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)

            ' Runs after the registry swap, so the data it loads sees the logged-in user's scope.
            GlobalSettings.DBLoadAfterUser()

            ' Password ageing applies only when a password history row exists and the reset option
            ' is on. For example, with 90 reset days and 10 notice days, a password created 85
            ' days ago gives a warning with 5 days remaining, and one created 90 or more days ago
            ' forces a reset.
            Dim lastPass As PasswordHistory = PasswordHistory.LastActivePasswordForUser(oUser)
            If lastPass IsNot Nothing AndAlso GlobalSettings.UserOptions.PasswordRequireReset("") Then

                Dim tmpDt As DateTime

                ' The creation date plus the reset days, compared with today's date, decides
                ' whether the password has expired.
                If lastPass.DateCreated.AddDays(GlobalSettings.UserOptions.PasswordRequireResetDays("")) <= DateNow.Date Then
                    'Forcing the user to change password
                    oUser.ForcePasswordReset = True
                    ' The forced-reset flag is saved at once. Acting on it is left to the code
                    ' that calls the login.
                    oUser.DBUpdate(Nothing)
                Else
                    tmpDt = lastPass.DateCreated
                    ' The notice window starts at creation date + reset days − notice days. Any
                    ' day from then until expiry sets the warning.
                    If tmpDt.AddDays(GlobalSettings.UserOptions.PasswordRequireResetDays("")).AddDays(-GlobalSettings.UserOptions.PasswordRequireResetDaysNotice("")) <= DateNow.Date Then
                        oUser.PasswordResetWarning = True
                        tmpDt = lastPass.DateCreated
                        ' Days left = expiry date minus today. For example, created 85 days ago
                        ' with 90 reset days gives 5.
                        oUser.PasswordDaysRemaining = tmpDt.AddDays(GlobalSettings.UserOptions.PasswordRequireResetDays("")).Subtract(DateNow.Date).Days
                        oUser.DBUpdate(Nothing)
                    End If
                End If
            End If

            ' Records Success on the UserAuth row only after all the post-login loading above has
            ' finished.
            UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.Success)

        Else
            ' Failure reasons: no user or a template gives InvalidUser, and an inactive user gives
            ' UserInactive. An active non-template user that was not accepted takes the
            ' password-mismatch branch, which can also start a lockout.
            If IsNothing(oUser) = False AndAlso oUser.IsGroupTemplate = False Then
                If oUser.IsActive = False Then
                    UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.UserInactive)
                Else
                    If fValidLogin Then
                        UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.Failure)
                    Else
                        ' This attempt is written as PasswordMismatch before the lockout query
                        ' below, so the attempt just made counts toward the limit.
                        UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.PasswordMismatch)

                        ' Lockout needs the option on and a threshold above 0. A threshold of 0
                        ' disables it even when the option is on.
                        If GlobalSettings.UserOptions.PasswordLockoutAfterFailedAttempts("") AndAlso GlobalSettings.UserOptions.PasswordLockoutAfterFailedAttemptsAmount("") > 0 Then
                            'Get last login attempts for user based on defined fail amount
                            Dim oAttempts As New UserAuthList
                            ' Loads the most recent N attempts for this name, where N is the
                            ' lockout threshold.
                            oAttempts.DBFind(True, UserAuthList.DBFindEnum.LastAttemptsForUsername, UserName, GlobalSettings.UserOptions.PasswordLockoutAfterFailedAttemptsAmount(""))
                            ' Keeps only mismatches among those N rows. With a threshold of 3 and
                            ' the last three attempts all mismatches, the count is 3, which is
                            ' enough to lock. A success in between lowers the count.
                            oAttempts.ActivateFilter($"AuthResponseLocal = {CInt(UserAuth.LocalAuthResponseEnum.PasswordMismatch)}", "", DataViewRowState.CurrentRows)

                            If oAttempts.Count >= GlobalSettings.UserOptions.PasswordLockoutAfterFailedAttemptsAmount("") Then
                                'Lockout user and force password reset
                                Dim oLockUsers As New UserList
                                ' Reads the user again by name for the update, separately from the
                                ' candidate used for the password check.
                                oLockUsers.DBFind(True, UserList.DBFindEnum.ByUserName, UserName)
                                If oLockUsers.Count > 0 Then
                                    Dim locoUser As User = oLockUsers.Item(0)
                                    ' Users with Web2FA or IsInternal set are never locked by this
                                    ' rule.
                                    If locoUser.Web2FA = False AndAlso locoUser.IsInternal = False Then
                                        locoUser.Lockout = True
                                        locoUser.ForcePasswordReset = True
                                        locoUser.DBUpdate(Nothing)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' Covers both an unknown name and a match on a group template.
                UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.InvalidUser)
            End If
        End If

        ' The result is whether a user was accepted, which on training sites is true without any
        ' password check.
        Return fFoundUser
    End Function

    ''' <summary>
    ''' Logs in as the current Windows account, with no password. An unknown account gets a user row
    ''' on first use. On every call the user's group assignments are synced with the Windows groups
    ''' it belongs to, before the accept-or-reject decision. The training-site rules are the same as
    ''' in LoginUser, and neither password ageing nor lockout applies.
    ''' </summary>
    Public Function LoginUser_SSO(Site As Site) As Boolean
        Dim oUsers As New UserList
        Dim oUser As User
        Dim fFoundUser As Boolean = False
        Dim fValidLogin As Boolean = False

        ' The principal is built from the same identity so group membership can be tested with
        ' IsInRole below.
        Dim windowsIdentity As WindowsIdentity = WindowsIdentity.GetCurrent()
        Dim windowsPrincipal As WindowsPrincipal = New WindowsPrincipal(windowsIdentity)

        ' Expects the name in DOMAIN\account form. A name with no backslash makes index 1 throw.
        Dim SSOUsername As String = windowsIdentity.Name.Split("\")(1)
        ' The configured Active Directory domain is used to qualify group names, not the domain
        ' part of the Windows name.
        Dim Domain As String = GlobalSettings.SiteOptions.ActiveDirectoryDomain

        ' Training sites consider all active users. Normal sites look up the account name alone.
        If Site.IsTraining Then
            oUsers.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)
        Else
            oUsers.DBFind(UserList.DBFindEnum.ByUserName, SSOUsername)
        End If

        ' An empty result creates the user. On a training site that happens only when there are no
        ' active users at all. FirstName gets the domain part and LastName the account part of the
        ' Windows name.
        If oUsers.Count < 1 Then
            'User doesn't exist in the database yet, so create them and reload their list
            oUser = New User()
            oUser.UserName = SSOUsername
            oUser.FirstName = windowsIdentity.Name.Split("\")(0)
            oUser.LastName = windowsIdentity.Name.Split("\")(1)
            oUser.Password = Guid.NewGuid.ToString 'Can't use an empty password, since that'll insert a NULL which is hashed eventually.  Set a random Guid so the SSO user (who can't have a password) can never login as the non-SSO user.

            Dim facilities As New FacilityList
            facilities.DBFind(FacilityList.DBFindEnum.All, 0)
            ' A new user needs a default facility, so an empty Facilities table stops SSO sign-up.
            If facilities.Count = 0 Then Throw New Exception("No facilities specified in the database")

            'Have SSO Users start at the 0th element of the list, if the user wants 
            'them to start at a different facility, they can adjust their default facility.
            oUser.DefaultFacilityID = facilities.Item(0).FacilityID
            ' Saves the new user before the group sync below changes its assignments.
            oUser.DBNew(Nothing)
        Else
            ' An existing row is taken as found. On a training site the loop below may pick
            ' another user.
            oUser = oUsers.Item(0)
        End If

        ' Same selection as in LoginUser. When the user was just created, oUsers is empty, so the
        ' loops leave the new user in oUser and it is accepted.
        If Site.IsTraining Then
            For Each oUser In oUsers
                If oUser.UserName.Trim.ToUpper = SSOUsername.ToUpper Then
                    fFoundUser = True
                    Exit For
                End If
            Next

            If fFoundUser = False Then
                fFoundUser = True

                For Each oUser In oUsers
                    If oUser.IsGroupTemplate = False Then
                        Exit For
                    End If
                Next
            End If
        Else
            ' Acceptance needs an active, non-template user and a Windows identity that reports
            ' itself as authenticated.
            If oUser.IsActive AndAlso WindowsIdentity.GetCurrent().IsAuthenticated AndAlso oUser.IsGroupTemplate = False Then
                fFoundUser = True
                fValidLogin = True
            End If

        End If

        'Do the group setup here
        Dim oGroups As UserList = New UserList()
        ' Groups are synced on every call, whether or not the user is then accepted.
        oGroups.DBFind(UserList.DBFindEnum.AllActiveGroups, 0)

        ' A group whose name equals a built-in Windows role name plus "s", ignoring case, is
        ' checked under BUILTIN. For example, a group "Administrators" matches Administrator + "s"
        ' and is tested as BUILTIN\Administrators. Other groups are tested as Domain\name.
        For Each oGroup In oGroups
            Dim groupDomain As String = Domain
            For Each elt As WindowsBuiltInRole In System.Enum.GetValues(GetType(WindowsBuiltInRole))
                If String.Compare(elt.ToString("G") & "s", oGroup.UserName, True) = 0 Then
                    groupDomain = "BUILTIN"
                    Exit For
                End If
            Next
            ' Membership makes sure an assignment exists, and non-membership removes one, so the
            ' user's assignments track the Windows groups for every active group.
            If windowsPrincipal.IsInRole(String.Concat(groupDomain, "\", oGroup.UserName)) = True Then
                'Add them to the group because they're a member according to the system.
                If oUser.UserGroupAssignments.Find(UserGroupAssignmentList.FindEnum.ByGroupID, oGroup.UserID) Is Nothing Then oUser.AddGroupAssignment(oGroup.UserID)
            Else
                'Remove them from the group since they're not a member according to the system.
                If oUser.UserGroupAssignments.Find(UserGroupAssignmentList.FindEnum.ByGroupID, oGroup.UserID) IsNot Nothing Then oUser.RemoveGroupAssignment(oGroup.UserID)
            End If
        Next

        ' Success follows the same order as LoginUser: current user, facility check and load,
        ' scoped registry, post-login load, then logging.
        If fFoundUser Then
            GlobalSettings.CurrentUser = oUser

            If oUser.DefaultFacilityID = 0 Then
                Throw New Exception("This user does not have a default facility assigned.  An administrator will need to add one before the user can log in.")
            End If

            GlobalSettings.LoadFacilityByID(oUser.DefaultFacilityID)

            GlobalSettings.Registry = New Registry(GlobalSettings.Database, GlobalSettings.Site.SiteID, oUser.DefaultFacilityID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)

            GlobalSettings.DBLoadAfterUser()
            UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.Success)
        Else
            ' Failure reasons as in LoginUser, but without the lockout step.
            If IsNothing(oUser) = False AndAlso oUser.IsGroupTemplate = False Then
                If oUser.IsActive = False Then
                    UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.UserInactive)
                Else
                    If fValidLogin Then
                        UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.Failure)
                    Else
                        UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.PasswordMismatch)

                    End If
                End If
            Else
                UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.InvalidUser)
            End If
        End If

        ' Returns whether a user was accepted. Training sites accept any login that reaches this
        ' point.
        Return fFoundUser



    End Function

    ''' <summary>
    ''' Checks the name and password against Active Directory first. If that fails, it returns False
    ''' with no database work and no UserAuth update. On success it finds or creates the user,
    ''' copies names from the directory, syncs group assignments, and accepts only an active,
    ''' non-template user.
    ''' </summary>
    Public Function LoginUser_LdapAuth(Site As Site, UserName As String, Password As String) As Boolean
        Dim oUsers As New UserList
        Dim oUser As User
        Dim fFoundUser As Boolean = False
        Dim Domain As String = GlobalSettings.SiteOptions.ActiveDirectoryDomain
        ' The directory's answer decides whether anything else happens.
        fFoundUser = ActiveDirectory.Authenticate(UserName, Password, Domain)
        ' Keeps the directory result, because fFoundUser is overwritten further down with the
        ' active and template check.
        Dim initial_result As Boolean = fFoundUser

        If fFoundUser Then

            ' Both site kinds look up by name, so the training-site fallback to any active user
            ' does not apply here.
            If Site.IsTraining Then
                oUsers.DBFind(UserList.DBFindEnum.ByUserName, UserName)
            Else
                oUsers.DBFind(UserList.DBFindEnum.ByUserName, UserName)
            End If

            ' An unknown name gets a new row with a random password and the first facility, like
            ' the SSO path.
            If oUsers.Count < 1 Then
                'User doesn't exist in the database yet, so create them and reload their list
                oUser = New User()
                oUser.UserName = UserName

                oUser.Password = Guid.NewGuid.ToString 'Can't use an empty password, since that'll insert a NULL which is hashed eventually.  Set a random Guid so the SSO user (who can't have a password) can never login as the non-SSO user.

                Dim facilities As New FacilityList
                facilities.DBFind(FacilityList.DBFindEnum.All, 0)
                If facilities.Count = 0 Then Throw New Exception("No facilities specified in the database")

                'Have SSO Users start at the 0th element of the list, if the user wants 
                'them to start at a different facility, they can adjust their default facility.
                oUser.DefaultFacilityID = facilities.Item(0).FacilityID
                'LDAP, so they could literally be anyone
                oUser.FirstName = "No First Name"
                ' Placeholder names that the directory lookup below replaces when it returns
                ' values.
                oUser.LastName = "No Last Name"

                ' Saves the row so it has an ID before the update and the group sync below.
                oUser.DBNew(Nothing)
            Else
                oUser = oUsers.Item(0)
            End If

            'Update the user name if it does wind up being set by Active Directory
            Dim firstName As String = ActiveDirectory.GetFirstName(UserName, Domain)
            ' A name is overwritten only when the directory returns a non-empty value. Otherwise
            ' the stored or placeholder value stays.
            Dim lastName As String = ActiveDirectory.GetLastName(UserName, Domain)
            If firstName.Length > 0 Then
                oUser.FirstName = firstName
            End If
            If lastName.Length > 0 Then
                oUser.LastName = lastName
            End If

            ' Saved on every login, so directory name changes reach the database.
            oUser.DBUpdate(Nothing)

            'Do the group setup here
            Dim oGroups As UserList = New UserList()
            ' All active groups are compared against the directory groups returned for this user.
            oGroups.DBFind(UserList.DBFindEnum.AllActiveGroups, 0)

            ' The directory groups come back as an ArrayList, compared by value in the loop below.
            Dim aGroups As ArrayList = ActiveDirectory.GetGroups(UserName, Domain, True)

            ' Upper-cased in place because ArrayList.Contains compares exactly. For example, a
            ' directory "Cashiers" and a group "CASHIERS" then match.
            For i As Integer = 0 To aGroups.Count - 1
                aGroups(i) = CStr(aGroups(i)).ToUpper
            Next

            ' Adds an assignment for each matching group and removes one for each group the user
            ' has left. The same sync as the SSO path, but keyed by group name alone with no
            ' domain.
            For Each oGroup In oGroups
                If aGroups.Contains(oGroup.UserName.ToUpper) Then
                    'Add them to the group because they're a member according to the system.
                    If oUser.UserGroupAssignments.Find(UserGroupAssignmentList.FindEnum.ByGroupID, oGroup.UserID) Is Nothing Then oUser.AddGroupAssignment(oGroup.UserID)
                Else
                    'Remove them from the group since they're not a member according to the system.
                    If oUser.UserGroupAssignments.Find(UserGroupAssignmentList.FindEnum.ByGroupID, oGroup.UserID) IsNot Nothing Then oUser.RemoveGroupAssignment(oGroup.UserID)
                End If
            Next


            Dim GroupAssgs As String = ""

            For Each groupa As UserGroupAssignment In oUser.UserGroupAssignments
                GroupAssgs = GroupAssgs & groupa.GroupAssignmentID & vbNewLine
            Next

            ' After the directory accepts the user, the final result depends only on the database
            ' flags: the user must be active and not a group template.
            fFoundUser = oUser.IsActive AndAlso oUser.IsGroupTemplate = False

            ' Success follows the same order as LoginUser: current user, facility check and load,
            ' scoped registry, post-login load, then logging.
            If fFoundUser Then
                GlobalSettings.CurrentUser = oUser

                If oUser.DefaultFacilityID = 0 Then
                    Throw New Exception("This user does not have a default facility assigned.  An administrator will need to add one before the user can log in.")
                End If

                GlobalSettings.LoadFacilityByID(oUser.DefaultFacilityID)

                GlobalSettings.Registry = New Registry(GlobalSettings.Database, GlobalSettings.Site.SiteID, oUser.DefaultFacilityID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)

                GlobalSettings.DBLoadAfterUser()
                UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.Success)
            Else
                ' An inactive user is recorded as UserInactive, and a template as InvalidUser.
                If IsNothing(oUser) = False AndAlso oUser.IsGroupTemplate = False Then
                    If oUser.IsActive = False Then
                        UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.UserInactive)
                    Else
                        If initial_result Then
                            UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.Failure)
                        Else
                            UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.PasswordMismatch)
                        End If
                    End If
                Else
                    UpdateUserAuthPostLogin(UserAuth.LocalAuthResponseEnum.InvalidUser)
                End If
            End If
        End If

        ' False when the directory rejects the login or the user row is inactive or a template.
        Return fFoundUser
    End Function


    ''' <summary>
    ''' Returns the site to open, or Nothing when no rows match. A non-empty name limits the
    ''' candidates to that name. Otherwise all active sites are candidates. The stored DefaultSiteID
    ''' is preferred, and failing that the first active candidate. For example, with sites 2 and 5
    ''' and a default of 5, site 5 is returned. With a default of 9, site 2 is returned if it is
    ''' active.
    ''' </summary>
    Public Function LoadSite(Optional SiteName As String = "") As Site
        Dim oSites As New SiteList
        If SiteName.Trim.Length > 0 Then
            oSites.DBFind(SiteList.DBFindEnum.ByName, SiteName)
        Else
            oSites.DBFind(SiteList.DBFindEnum.AllActive, SiteName)
        End If

        Dim CurrentSite As Site
        If oSites.Count > 0 Then
            'Loop through the sites to find our default one
            For Each CurrentSite In oSites
                ' When the loop finds no match it ends holding the last site, which is why the
                ' next line checks the ID again.
                If CurrentSite.SiteID = GlobalSettings.SiteOptions.DefaultSiteID Then Exit For
            Next
            ' Clears a leftover from the loop when it was not actually the default site.
            If CurrentSite IsNot Nothing AndAlso CurrentSite.SiteID <> GlobalSettings.SiteOptions.DefaultSiteID Then CurrentSite = Nothing
            If CurrentSite Is Nothing Then
                ' Falls back to the first active candidate. If none is active, the loop ends
                ' holding the last site, which is then returned.
                For Each CurrentSite In oSites
                    If CurrentSite.IsActive Then Exit For
                Next
            End If
        End If

        Return CurrentSite
    End Function

    ''' <summary>
    ''' Writes the login outcome onto the current UserAuth row, and does nothing when none exists.
    ''' It is only set up here by InitializeSite for the Lockdown process type.
    ''' </summary>
    Private Sub UpdateUserAuthPostLogin(AuthResponse As UserAuth.LocalAuthResponseEnum)
        'Log the authentication in the database
        If Not IsNothing(GlobalSettings.CurrentUserAuth) Then
            ' Works on the instance from GetCurrentUserAuthDBSafe rather than on CurrentUserAuth
            ' itself, then stores that instance back below.
            Dim UserAuth As UserAuth = GlobalSettings.GetCurrentUserAuthDBSafe
            UserAuth.AuthResponseLocal = AuthResponse

            If Not IsNothing(GlobalSettings.CurrentUser) Then
                ' Records whichever user CurrentUser holds at the time. A failed login does not
                ' assign CurrentUser, so the ID is left at whatever it was before.
                UserAuth.UserID = GlobalSettings.CurrentUser.UserID
            End If

            ' Saved right away, so the lockout query in LoginUser sees this attempt.
            UserAuth.DBUpdate(Nothing)

            ' Stores the updated instance back as the current UserAuth.
            GlobalSettings.CurrentUserAuth = UserAuth
        End If
    End Sub

    ''' <summary>
    ''' Raised directly before an application update and also relayed from DatabaseUpgrade's
    ''' messages.
    ''' </summary>
    Public Event UpgradeMessage(Message As String)
    ''' <summary>
    ''' Raised with a fixed text when DatabaseUpgrade reports that the program must restart.
    ''' </summary>
    Public Event UpgradeRestart(Message As String)
    ''' <summary>
    ''' Raised by InitializeForLogin just before it throws MissingConfigurationException.
    ''' </summary>
    Public Event MissingStationConfig()
    Public Event UpgradeStarted()

    ''' <summary>
    ''' Passes DatabaseUpgrade's progress text straight on to this class's listeners.
    ''' </summary>
    Private Sub oDatabaseUpgrade_UpgradeMessage(Message As String) Handles oDatabaseUpgrade.UpgradeMessage
        RaiseEvent UpgradeMessage(Message)
    End Sub

    ''' <summary>
    ''' DatabaseUpgrade's restart event carries no text, so a fixed restart notice is supplied here.
    ''' </summary>
    Private Sub oDatabaseUpgrade_UpgradeRestart() Handles oDatabaseUpgrade.UpgradeRestart
        RaiseEvent UpgradeRestart("The software has finished an upgrade that requires a restart of the program.  After the program closes, you can restart it and begin work.")
    End Sub
End Class
