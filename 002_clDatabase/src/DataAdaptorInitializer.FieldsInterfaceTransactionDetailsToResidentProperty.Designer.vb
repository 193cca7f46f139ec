Option Strict Off
Option Explicit On 

Imports System.Data.SqlClient

Partial Public Class DataAdaptorInitializer
	Inherits System.ComponentModel.Component
	
    Friend WithEvents SqlInsertCommand51 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand51 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand51 As System.Data.SqlClient.SqlCommand
    Public WithEvents daInterfaceTransactionDetails As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand47 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand47 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand47 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand47 As System.Data.SqlClient.SqlCommand
	Public WithEvents daResidentWorkerJob As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand58 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand58 As System.Data.SqlClient.SqlCommand
    Public WithEvents daPRITANIXTransactions As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand59 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand59 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand58 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand58 As System.Data.SqlClient.SqlCommand
    Public WithEvents daTransactionTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand60 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand60 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand59 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand59 As System.Data.SqlClient.SqlCommand
    Public WithEvents daEntityMessages As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand61 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand61 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand60 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand60 As System.Data.SqlClient.SqlCommand
    Public WithEvents daCommunicationLinks As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand45 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand45 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand45 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand45 As System.Data.SqlClient.SqlCommand
    Public WithEvents daPendingCashloads As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand64 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand64 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand63 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand63 As System.Data.SqlClient.SqlCommand
    Public WithEvents daFinancialInterfaceDetails As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsRestrictions1 As clDatabase.dsRestrictions
	Friend WithEvents SqlSelectCommand19 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand19 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand19 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand19 As System.Data.SqlClient.SqlCommand
    Public WithEvents daEntityHistory As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand48 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand48 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand48 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand48 As System.Data.SqlClient.SqlCommand
    Public WithEvents daJobPayGrades As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand62 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand62 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand61 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand61 As System.Data.SqlClient.SqlCommand
    Public WithEvents daTags As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand63 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand63 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand62 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand62 As System.Data.SqlClient.SqlCommand
    Public WithEvents daFinancialInterfaces As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents daRestrictionLimits As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand4 As System.Data.SqlClient.SqlCommand
    Public WithEvents daPropertyGroup As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand43 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand43 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand43 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand43 As System.Data.SqlClient.SqlCommand
    Public WithEvents daResidentProperty As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand44 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand44 As System.Data.SqlClient.SqlCommand
End Class
