Imports System.ComponentModel
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Data.SqlClient

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    Friend WithEvents SqlDeleteCommand13 As System.Data.SqlClient.SqlCommand
    Public WithEvents daRestrictionRules As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand74 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand74 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand73 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand73 As System.Data.SqlClient.SqlCommand
    Public WithEvents daIndigentEmailChoices As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand26 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand26 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand26 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand26 As System.Data.SqlClient.SqlCommand
    Public WithEvents daAutoTransactions As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand16 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand16 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand16 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand16 As System.Data.SqlClient.SqlCommand
    Public WithEvents daRestrictions As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand75 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand75 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand74 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand74 As System.Data.SqlClient.SqlCommand
    Public WithEvents daRestrictionOverrides As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlUpdateCommand65 As System.Data.SqlClient.SqlCommand
    Public WithEvents daEntityReleases As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand76 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand76 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand75 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand75 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Public WithEvents daBankAccounts As System.Data.SqlClient.SqlDataAdapter

End Class
