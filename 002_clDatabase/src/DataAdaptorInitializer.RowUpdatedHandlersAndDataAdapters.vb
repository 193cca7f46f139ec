' Keeps a name-keyed registry of SQL data adapters so that a caller can point all of them at one
' connection, and then at one transaction, in a single pass. The registry is built on
' DictionaryBase and holds adapters added through Add or the default property. UpdateConnections
' and EnrollTransaction walk only those entries and never the public fields. Set the connection
' first and then enroll the transaction begun on it, because SqlClient rejects a command whose
' transaction belongs to another connection.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Collections

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' The Handles clause wires this handler, but it does nothing, so row updates on this adapter
    ''' get no per-row handling.
    ''' </summary>
    Private Sub daRegistry_RowUpdated(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs) Handles daRegistry.RowUpdated

    End Sub

    Private Sub daRestrictions_RowUpdated(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatedEventArgs)

    End Sub

    Private Sub SqlConnection2_InfoMessage(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlInfoMessageEventArgs)

    End Sub

End Class

'Helper class to safely store Data adapters in and look them up on the fly
Public Class DataAdapters
    Inherits DictionaryBase

    ''' <summary>
    ''' These public fields are separate from the dictionary, so an adapter stored only here is not
    ''' reached by UpdateConnections or EnrollTransaction unless it is also added by name.
    ''' </summary>
    Public Accounts, Contacts, CustomerDetails, Journal, Transactions As SqlDataAdapter
    Public Entities, EntityHistory, BankAccounts, CashDrawers, CommunicationLinks, ResidentBalanceTypes, Users As SqlDataAdapter
    Public Products, Preorders, PriceLists, Invoices, InvoiceDetails, ProductGroups, ProductPricing, Sites, Stations As SqlDataAdapter
    Public Reconciles As SqlDataAdapter
    Public Restrictions As SqlDataAdapter
    Public RestrictionRules, RestrictionLimits, RestrictionAssignments As SqlDataAdapter
    Public VendorDetails, VendorProducts As SqlDataAdapter
    Public AutoTransactions, SavedTransactions As SqlDataAdapter
    Public InventoryDetails, CustomerEntities, CustomerProducts, CustomerProductGroups, PerDiem, TransactionDetails, ProductUPCs As SqlDataAdapter
    Public HandheldTransactions As SqlDataAdapter
    Public KitProducts As SqlDataAdapter
    Public EntityMessages As SqlDataAdapter
    Public EntitySets, EntitySetAssignments As SqlDataAdapter
    Public IVRCalls As SqlDataAdapter
    Public RestrictionFunds As SqlDataAdapter
    Public UserGroupAssignments As SqlDataAdapter
    Public Locations As SqlDataAdapter
    Public FileTransfers As SqlDataAdapter
    Public KioskTransactions As SqlDataAdapter
    Public ResidentProperty As SqlDataAdapter
    Public PropertyGroup As SqlDataAdapter
    Public PendingCashLoads As SqlDataAdapter
    Public WorkSignouts As SqlDataAdapter
    Public ResidentWorkerJob As SqlDataAdapter
    Public JobPayGrades As SqlDataAdapter
    Public JobPayrollDetails As SqlDataAdapter
    Public JobAssignments As SqlDataAdapter
    Public InterfaceTransactionDetails As SqlDataAdapter
    Public InventoryProducts As SqlDataAdapter
    Public Facilities As SqlDataAdapter
    Public FacilityEntityDetails As SqlDataAdapter
    Public CheckGroups As SqlDataAdapter
    Public PayrollDetails As SqlDataAdapter
    Public DebitReleases As SqlDataAdapter
    Public PRITANIXTransactions As SqlDataAdapter
    Public TransactionTypes As SqlDataAdapter
    Public Tags As SqlDataAdapter
    Public FinancialInterfaces, FinancialInterfaceDetails As SqlDataAdapter
    Public PaymentPlan As SqlDataAdapter
    Public ResidentEvents As SqlDataAdapter
    Public PropertyKits, PropertyKitItems, Postings As SqlDataAdapter
    Public CreditReasons, ResidentInvoiceDetails, TransactionGroups, DeductionRules As SqlDataAdapter
    Public IndigentEmailChoices As SqlDataAdapter
    Public RestrictionOverrides As SqlDataAdapter
    Public EntityReleases As SqlDataAdapter

    Public Sub Add(ByVal Name As String, ByVal Adapter As IDbDataAdapter)
        ' The underlying Hashtable throws on a name that is already present or on a null name, so
        ' use the default property to replace an entry.
        [Dictionary].Add(Name, Adapter)
    End Sub

    Public Sub Remove(ByVal Name As String)
        ' Removing a name that is not present is silently ignored.
        [Dictionary].Remove(Name)
    End Sub

    Default Public Property Item1(ByVal Name As String) As IDbDataAdapter
        Get
            ' A missing name returns Nothing rather than throwing, so callers should check the
            ' result.
            Return CType([Dictionary](Name), IDbDataAdapter)
        End Get
        Set(ByVal Value As IDbDataAdapter)
            ' Adds the entry if the name is new, otherwise replaces the existing one.
            [Dictionary](Name) = Value
        End Set
    End Property

    Public Sub UpdateConnections(ByVal cn As IDbConnection)
        'Update all connections to the specified IDbConnection object
        Dim da As SqlDataAdapter
        Dim x As IDictionaryEnumerator = Me.GetEnumerator
        x.Reset()
        Do While x.MoveNext
            ' Every stored value must be a SqlDataAdapter with a select command: the cast fails
            ' for other IDbDataAdapter types, and a missing select command fails on the next line,
            ' while the other three commands are optional.
            da = CType(x.Value, SqlDataAdapter)
            da.SelectCommand.Connection = cn
            If Not da.InsertCommand Is Nothing Then da.InsertCommand.Connection = cn
            If Not da.UpdateCommand Is Nothing Then da.UpdateCommand.Connection = cn
            If Not da.DeleteCommand Is Nothing Then da.DeleteCommand.Connection = cn
        Loop
    End Sub

    Public Sub EnrollTransaction(ByVal txn As IDbTransaction)
        Dim da As SqlDataAdapter
        Dim x As IDictionaryEnumerator = Me.GetEnumerator
        x.Reset()
        Do While x.MoveNext
            da = CType(x.Value, SqlDataAdapter)
            ' Passing Nothing detaches every command from any transaction, and a transaction from
            ' a different connection is only rejected later, when a command executes.
            da.SelectCommand.Transaction = txn
            If Not da.InsertCommand Is Nothing Then da.InsertCommand.Transaction = txn
            If Not da.UpdateCommand Is Nothing Then da.UpdateCommand.Transaction = txn
            If Not da.DeleteCommand Is Nothing Then da.DeleteCommand.Transaction = txn
        Loop
    End Sub


End Class
