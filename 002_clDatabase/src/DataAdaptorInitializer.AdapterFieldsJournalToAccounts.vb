' Declares fifteen public SqlDataAdapter fields on a component class, covering areas such as
' journal entries, users and accounts. None is created here, so each field stays Nothing until
' assigned, and any Fill or Update on it before then throws NullReferenceException.
Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive this adapter's events, such as
    ''' RowUpdated; assigning a new adapter to the field moves those handlers to it.
    ''' </summary>
    Public WithEvents daJournal As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daFileTransfers As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daEntitySetAssignments As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daLocations As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daVendorDetails As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daWorkSignouts As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daPriceLists As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daRestrictionFunds As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daFacilities As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daFacilityEntityDetails As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daJobPayrollDetails As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daCheckGroups As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daPayrollDetails As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daUsers As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daAccounts As System.Data.SqlClient.SqlDataAdapter
End Class
