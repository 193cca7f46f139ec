''' <summary>
''' Holds a set of data table adapters so that one database connection or one transaction can be
''' handed to all of them in a single call. The class keeps two separate stores. One is a list of
''' strongly typed auto-properties, one for each table. The other is a name-keyed dictionary
''' inherited from DictionaryBase, filled through Add or the default indexer. UpdateConnections and
''' EnrollTransaction walk only the dictionary, so an adapter is reached by them only if it was
''' registered under a name. Callers therefore register adapters first and then push the connection,
''' and the transaction if one is used, to every registered entry.
''' </summary>
Public Class TableAdapters : Inherits System.Collections.DictionaryBase
    ''' <summary>
    ''' Each of these auto-properties has its own backing field and is not an entry in the inherited
    ''' dictionary. Assigning an adapter here does not register it, so UpdateConnections and
    ''' EnrollTransaction will not touch it unless the same instance is also added by name.
    ''' </summary>
    Public Property Accounts As dsAccountsTableAdapters.AccountsTableAdapter
    Public Property Contacts As dsContactsTableAdapters.ContactsTableAdapter
    Public Property CustomerDetails As dsCustomerDetailsTableAdapters.CustomerDetailsTableAdapter
    Public Property Journal As dsJournalTableAdapters.JournalTableAdapter
    Public Property Transactions As dsTransactionsTableAdapters.TransactionsTableAdapter
    Public Property Entities As dsEntitiesTableAdapters.EntitiesTableAdapter
    Public Property EntityHistory As dsEntityHistoryTableAdapters.EntityHistoryTableAdapter
    Public Property BankAccounts As dsBankAccountsTableAdapters.BankAccountsTableAdapter
    Public Property CashDrawers As dsCashDrawersTableAdapters.CashDrawersTableAdapter
    Public Property CommunicationLinks As dsCommunicationLinksTableAdapters.CommunicationLinksTableAdapter
    Public Property ResidentBalanceTypes As dsResidentBalanceTypesTableAdapters.ResidentBalanceTypesTableAdapter
    Public Property Users As dsUsersTableAdapters.UsersTableAdapter
    Public Property Products As dsProductsTableAdapters.ProductsTableAdapter
    Public Property Preorders As dsPreordersTableAdapters.PreordersTableAdapter
    Public Property PriceLists As dsPriceListsTableAdapters.PriceListsTableAdapter
    Public Property Invoices As dsInvoicesTableAdapters.InvoicesTableAdapter
    Public Property InvoiceDetails As dsInvoiceDetailsTableAdapters.InvoiceDetailsTableAdapter
    Public Property ProductGroups As dsProductGroupsTableAdapters.ProductGroupsTableAdapter
    Public Property ProductPricing As dsProductPricingTableAdapters.ProductPricingTableAdapter
    Public Property Sites As dsSitesTableAdapters.SitesTableAdapter
    Public Property Stations As dsStationsTableAdapters.StationsTableAdapter
    Public Property Reconciles As dsReconcilesTableAdapters.ReconcilesTableAdapter
    Public Property Restrictions As dsRestrictionsTableAdapters.RestrictionsTableAdapter
    Public Property RestrictionRules As dsRestrictionRulesTableAdapters.RestrictionRulesTableAdapter
    Public Property RestrictionLimits As dsRestrictionLimitsTableAdapters.RestrictionLimitsTableAdapter
    Public Property RestrictionAssignments As dsRestrictionAssignmentsTableAdapters.RestrictionAssignmentsTableAdapter
    Public Property VendorDetails As dsVendorDetailsTableAdapters.VendorDetailsTableAdapter
    Public Property VendorProducts As dsVendorProductsTableAdapters.VendorProductsTableAdapter
    Public Property AutoTransactions As dsAutoTransactionsTableAdapters.AutoTransactionsTableAdapter
    Public Property SavedTransactions As dsSavedTransactionsTableAdapters.SavedTransactionsTableAdapter
    Public Property InventoryDetails As dsInventoryDetailsTableAdapters.InventoryDetailsTableAdapter
    Public Property CustomerEntities As dsCustomerEntitiesTableAdapters.CustomerEntitiesTableAdapter
    Public Property PerDiem As dsPerDiemTableAdapters.PerDiemTableAdapter
    Public Property TransactionDetails As dsTransactionDetailsTableAdapters.TransactionDetailsTableAdapter
    Public Property ProductUPCs As dsProductUPCsTableAdapters.ProductUPCsTableAdapter
    Public Property HandheldTransactions As dsHandheldTransactionsTableAdapters.HandheldTransactionsTableAdapter
    Public Property KitProducts As dsKitProductsTableAdapters.KitProductsTableAdapter
    Public Property EntityMessages As dsEntityMessagesTableAdapters.EntityMessagesTableAdapter
    Public Property EntitySets As dsEntitySetsTableAdapters.EntitySetsTableAdapter
    Public Property EntitySetAssignments As dsEntitySetAssignmentsTableAdapters.EntitySetAssignmentsTableAdapter
    Public Property IVRCalls As dsIVRCallsTableAdapters.IVRCallsTableAdapter
    Public Property RestrictionFunds As dsRestrictionFundsTableAdapters.RestrictionFundsTableAdapter
    Public Property UserGroupAssignments As dsUserGroupAssignmentsTableAdapters.UserGroupAssignmentsTableAdapter
    Public Property Locations As dsLocationsTableAdapters.LocationsTableAdapter
    Public Property FileTransfers As dsFileTransfersTableAdapters.FileTransfersTableAdapter
    Public Property KioskTransactions As dsKioskTransactionsTableAdapters.KioskTransactionsTableAdapter
    Public Property ResidentProperty As dsResidentPropertyTableAdapters.ResidentPropertyTableAdapter
    Public Property PropertyGroup As dsPropertyGroupTableAdapters.PropertyGroupTableAdapter
    Public Property PendingCashLoads As dsPendingCashLoadsTableAdapters.PendingCashLoadsTableAdapter
    Public Property WorkSignouts As dsWorkSignoutsTableAdapters.WorkSignoutsTableAdapter
    Public Property ResidentWorkerJob As dsResidentWorkerJobTableAdapters.ResidentWorkerJobTableAdapter
    Public Property JobPayGrades As dsJobPayGradesTableAdapters.JobPayGradesTableAdapter
    Public Property JobPayrollDetails As dsJobPayrollDetailsTableAdapters.JobPayrollDetailsTableAdapter
    Public Property JobAssignments As dsJobAssignmentsTableAdapters.JobAssignmentsTableAdapter
    Public Property InterfaceTransactionDetails As dsInterfaceTransactionDetailsTableAdapters.InterfaceTransactionDetailsTableAdapter
    Public Property InventoryProducts As dsInventoryProductsTableAdapters.InventoryProductsTableAdapter
    Public Property Facilities As dsFacilitiesTableAdapters.FacilitiesTableAdapter
    Public Property FacilityEntityDetails As dsFacilityEntityDetailsTableAdapters.FacilityEntityDetailsTableAdapter
    Public Property CheckGroups As dsCheckGroupsTableAdapters.CheckGroupsTableAdapter
    Public Property PayrollDetails As dsPayrollDetailsTableAdapters.PayrollDetailsTableAdapter
    Public Property DebitReleases As dsDebitReleasesTableAdapters.DebitReleasesTableAdapter
    Public Property TransactionTypes As dsTransactionTypesTableAdapters.TransactionTypesTableAdapter
    Public Property Tags As dsTagsTableAdapters.TagsTableAdapter
    Public Property FinancialInterfaces As dsFinancialInterfacesTableAdapters.FinancialInterfacesTableAdapter
    Public Property FinancialInterfaceDetails As dsFinancialInterfaceDetailsTableAdapters.FinancialInterfaceDetailsTableAdapter
    Public Property PaymentPlan As dsPaymentPlansTableAdapters.PaymentPlansTableAdapter
    Public Property ResidentEvents As dsResidentEventsTableAdapters.ResidentEventsTableAdapter
    Public Property PropertyKits As dsPropertyKitsTableAdapters.PropertyKitsTableAdapter
    Public Property PropertyKitItems As dsPropertyKitItemsTableAdapters.PropertyKitItemsTableAdapter
    Public Property Postings As dsPostingsTableAdapters.PostingsTableAdapter
    Public Property CreditReasons As dsCreditReasonsTableAdapters.CreditReasonsTableAdapter
    Public Property ResidentInvoiceDetails As dsResidentInvoiceDetailsTableAdapters.ResidentInvoiceDetailsTableAdapter
    Public Property TransactionGroups As dsTransactionGroupsTableAdapters.TransactionGroupsTableAdapter
    Public Property DeductionRules As dsDeductionRulesTableAdapters.DeductionRulesTableAdapter
    Public Property IndigentEmailChoices As dsIndigentEmailChoicesTableAdapters.IndigentEmailChoicesTableAdapter
    Public Property RestrictionOverrides As dsRestrictionOverridesTableAdapters.RestrictionOverridesTableAdapter
    Public Property EntityReleases As dsEntityReleasesTableAdapters.EntityReleasesTableAdapter
    Public Property EntityReleaseActions As dsEntityReleaseActionsTableAdapters.EntityReleaseActionsTableAdapter
    Public Property ReleaseActionConditions As dsReleaseActionConditionsTableAdapters.ReleaseActionConditionsTableAdapter
    Public Property InterfaceMappings As dsInterfaceMappingsTableAdapters.InterfaceMappingsTableAdapter
    Public Property PreBookings As dsPreBookingsTableAdapters.PreBookingsTableAdapter
    Public Property PreBookingDetails As dsPreBookingDetailsTableAdapters.PreBookingDetailsTableAdapter
    Public Property TransactionDupeProtections As dsTransactionDupeProtectionsTableAdapters.TransactionDupeProtectionsTableAdapter
    Public Property FundSweepDetails As dsFundSweepDetailsTableAdapters.FundSweepDetailsTableAdapter
    Public Property FundGroups As dsFundGroupsTableAdapters.FundGroupsTableAdapter
    Public Property WebResidents As dsWebResidentsTableAdapters.WebResidentsTableAdapter
    Public Property AutoOffsiteBackups As dsAutoOffsiteBackupsTableAdapters.AutoOffsiteBackupsTableAdapter
    Public Property KioskTransactionBondRelationships As dsKioskTransactionBondRelationshipsTableAdapters.KioskTransactionBondRelationshipsTableAdapter
    Public Property VendingMachines As dsVendingMachinesTableAdapters.VendingMachinesTableAdapter
    Public Property VendingLocations As dsVendingLocationsTableAdapters.VendingLocationsTableAdapter
    Public Property VendingLocationDetails As dsVendingLocationDetailsTableAdapters.VendingLocationDetailsTableAdapter
    Public Property UserAuths As dsUserAuthsTableAdapters.UserAuthsTableAdapter
    Public Property SharedDocuments As dsSharedDocumentsTableAdapters.SharedDocumentsTableAdapter
    Public Property PendingExportDetails As dsPendingExportDetailsTableAdapters.PendingExportsDetailsTableAdapter
    Public Property PendingExports As dsPendingExportsTableAdapters.PendingExportsTableAdapter
    Public Property PhoneTimeRefundRetries As dsPhoneTimeRefundRetriesTableAdapters.PhoneTimeRefundRetriesTableAdapter
    Public Property Forfeitures As dsForfeituresTableAdapters.ForfeituresTableAdapter
    Public Property PasswordHistories As dsPasswordHistoryTableAdapters.PasswordHistoryTableAdapter
    Public Property InventoryProductFundAssignments As dsInventoryProductFundAssignmentsTableAdapters.InventoryProductFundAssignmentsTableAdapter
    ''' <summary>
    ''' Registers an adapter under a name in the inherited hashtable-backed dictionary. A name that
    ''' is already present throws ArgumentException, for example calling Add("Accounts", a) and then
    ''' Add("Accounts", b). A Nothing name throws ArgumentNullException. Use the indexer setter to
    ''' replace an existing entry.
    ''' </summary>
    Public Sub Add(ByVal Name As String, ByVal Adapter As ITableAdapter)
        Dictionary.Add(Name, Adapter)
    End Sub
    ''' <summary>
    ''' Removing a name that was never added does nothing. Once removed, the adapter no longer
    ''' receives connections or transactions from the broadcast methods below.
    ''' </summary>
    Public Sub Remove(ByVal Name As String)
        Dictionary.Remove(Name)
    End Sub
    ''' <summary>
    ''' Default indexer, so code can write adapters("Accounts") to read or replace an entry by name.
    ''' It works on the same dictionary that Add fills and that the broadcast methods enumerate.
    ''' </summary>
    Default Public Property Item1(ByVal Name As String) As ITableAdapter
        Get
            ' For a name that is not present, the hashtable lookup yields Nothing and the cast
            ' passes Nothing through, so callers get Nothing rather than an exception. A stored
            ' value that does not implement ITableAdapter would throw InvalidCastException here.
            Return CType(Dictionary(Name), ITableAdapter)
        End Get
        Set(ByVal Value As ITableAdapter)
            ' Unlike Add, this setter inserts a new name or overwrites an existing one without
            ' throwing. So Item("Accounts") = b after Add("Accounts", a) leaves only b registered.
            Dictionary(Name) = Value
        End Set
    End Property
    ''' <summary>
    ''' Points every registered adapter at the given connection. Although the parameter is typed as
    ''' IDbConnection, each assignment casts it to SqlConnection, so only a SQL Server connection
    ''' works. Any other provider's connection throws InvalidCastException on the first entry,
    ''' leaving no adapter changed. Passing Nothing sets every adapter's Connection to Nothing.
    ''' </summary>
    Public Sub UpdateConnections(ByVal cn As System.Data.IDbConnection)
        Dim ab As ITableAdapter

        ' The enumeration order of the underlying hashtable is unspecified, so no adapter can
        ' count on being updated before another. Adding or removing entries while this loop runs
        ' would invalidate the enumerator.
        Dim i As IDictionaryEnumerator = Me.GetEnumerator
        ' Reset places the enumerator before the first entry, so the first MoveNext lands on the
        ' first item. With an empty dictionary MoveNext returns False at once and the method does
        ' nothing.
        i.Reset()
        Do While i.MoveNext
            ab = CType(i.Value, ITableAdapter)
            ' The cast is repeated on each pass but always yields the same connection object.
            ' Every adapter ends up sharing one connection rather than each getting its own.
            ab.Connection = CType(cn, SqlClient.SqlConnection)
        Loop
    End Sub
    ''' <summary>
    ''' Attaches the given transaction to every registered adapter so that their commands take part
    ''' in it. The same SqlTransaction cast applies as for the connection. Passing Nothing sets each
    ''' adapter's Transaction to Nothing.
    ''' </summary>
    Public Sub EnrollTransaction(ByVal txn As System.Data.IDbTransaction)
        Dim ab As ITableAdapter
        Dim i As IDictionaryEnumerator = Me.GetEnumerator
        i.Reset()
        Do While i.MoveNext
            ab = CType(i.Value, ITableAdapter)
            ' Only entries in the dictionary are enrolled. An adapter reachable only through one
            ' of the typed properties above keeps whatever Transaction it had before.
            ab.Transaction = CType(txn, SqlClient.SqlTransaction)
        Loop

    End Sub
End Class
