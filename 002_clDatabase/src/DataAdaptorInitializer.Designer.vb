Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Partial Public Class DataAdaptorInitializer
	Inherits System.ComponentModel.Component
	
	Public Sub New(ByVal Container As System.ComponentModel.IContainer)
		MyClass.New()
		
		'Required for Windows.Forms Class Composition Designer support
		Container.Add(Me)
		
	End Sub
	
	Public Sub New()
		MyBase.New()
		
		'This call is required by the Component Designer.
		InitializeComponent()
		
	End Sub
	
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			'Required by the Component Designer
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	Friend WithEvents SqlDeleteCommand33 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand33 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlSelectCommand33 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand33 As System.Data.SqlClient.SqlCommand
	Public WithEvents daKitProducts As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlDeleteCommand34 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand34 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand34 As System.Data.SqlClient.SqlCommand
	Public WithEvents daHandheldTransactions As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlDeleteCommand30 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand7 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand7 As System.Data.SqlClient.SqlCommand
	Public WithEvents daPerDiem As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlInsertCommand30 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlSelectCommand30 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand30 As System.Data.SqlClient.SqlCommand
	Public WithEvents daProductUPCs As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlInsertCommand7 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlSelectCommand7 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand8 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand8 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlSelectCommand8 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand8 As System.Data.SqlClient.SqlCommand
	Public WithEvents daReconciles As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlDeleteCommand15 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand15 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlSelectCommand15 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand15 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand14 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand14 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand14 As System.Data.SqlClient.SqlCommand
	Public WithEvents daResidentBalanceTypes As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand14 As System.Data.SqlClient.SqlCommand
	Public WithEvents daProductGroups As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand27 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand27 As System.Data.SqlClient.SqlCommand
	Public WithEvents daSavedTransactions As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlDeleteCommand27 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand27 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlSelectCommand20 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand20 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand20 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand20 As System.Data.SqlClient.SqlCommand
	Public WithEvents daProducts As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand36 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand36 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand36 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand36 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlSelectCommand35 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand35 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand35 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand35 As System.Data.SqlClient.SqlCommand
	Public WithEvents daEntitySets As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand25 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand25 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand25 As System.Data.SqlClient.SqlCommand
	Public WithEvents daVendorProducts As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand37 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand37 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand37 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand37 As System.Data.SqlClient.SqlCommand
	Public WithEvents daIVRCalls As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand39 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand39 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand39 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand39 As System.Data.SqlClient.SqlCommand
	Public WithEvents daUserGroupAssignments As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand3 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand3 As System.Data.SqlClient.SqlCommand
End Class
