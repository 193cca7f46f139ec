' Declares twelve public SqlDataAdapter fields for the partial DataAdaptorInitializer component.
' Each field is Nothing until it is assigned. Because they are WithEvents, any Handles clause on
' one of them takes effect when the field is set.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports clUtility.clUtil

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' These fields are public, so any holder of the component can swap an adapter. Assigning a new
    ''' one unhooks handlers from the old adapter and hooks them to the new one.
    ''' </summary>
    Public WithEvents daCashDrawers As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daProductPricing As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daInvoiceDetails As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daPreOrders As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daResidentInvoiceDetails As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daJobAssignments As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daTransactionGroups As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daCustomerDetails As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daDeductionRules As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daDebitReleases As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daTransactionDetails As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daKioskTransactions As System.Data.SqlClient.SqlDataAdapter


#End Region

End Class
