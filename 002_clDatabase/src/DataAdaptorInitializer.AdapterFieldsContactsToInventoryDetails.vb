' Declares fourteen public SqlDataAdapter fields on a designer-style Component, one per table-like
' name, so that other code can assign, share and handle events from each adapter.
Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

	''' <summary>
	''' WithEvents lets methods attach to this adapter's events through Handles clauses, and
	''' assigning a new adapter moves those handlers to it.
	''' </summary>
	Public WithEvents daContacts As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daRestrictionAssignments As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daPaymentPlans As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daPropertyKitItems As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daPropertyKits As System.Data.SqlClient.SqlDataAdapter
	Public WithEvents daInventoryProducts As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daResidentEvents As System.Data.SqlClient.SqlDataAdapter
	Public WithEvents daPostings As System.Data.SqlClient.SqlDataAdapter
	Public WithEvents daInvoices As System.Data.SqlClient.SqlDataAdapter
	Public WithEvents daEntities As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daTransactions As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daCustomerEntities As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daCreditReasons As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Like the other adapters, this field is Nothing until it is assigned.
    ''' </summary>
    Public WithEvents daInventoryDetails As System.Data.SqlClient.SqlDataAdapter
#End Region


End Class
