' Wires two SQL data adapters, one for the Sites table and one for Stations, each with select,
' insert, update and delete commands whose result columns map to same-named DataSet columns.
' Insert and update commands re-select the affected row, so the DataRow picks up values set by the
' server, such as the new identity. Callers fill and save through the two public adapter fields.
Imports System.Data.SqlClient
Public Class SiteDataAdaptors
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Adding to the container makes the container dispose this component along with itself.
	''' </summary>
	Public Sub New(ByVal Container As System.ComponentModel.IContainer)

		' Chaining to the parameterless constructor builds every adapter and command before the
		' container takes ownership.
		Me.New()
		Container.Add(Me)

	End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not disposing is true, so base cleanup happens on both paths.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' These commands carry no connection, so callers must assign one. Update and delete match
    ''' every original column, so a row changed elsewhere affects no rows and the adapter reports a
    ''' concurrency error.
    ''' </summary>
    Public WithEvents daSites As System.Data.SqlClient.SqlDataAdapter
	''' <summary>
	''' Commands suffixed 1 belong to daSites; those suffixed 2 belong to daStations.
	''' </summary>
	Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
	''' <summary>
	''' Works like daSites, but its optimistic check compares only StationID and ComputerName.
	''' </summary>
	Public WithEvents daStations As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.daSites = New System.Data.SqlClient.SqlDataAdapter
		Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
		Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
		Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
		Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
		Me.daStations = New System.Data.SqlClient.SqlDataAdapter
		Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand
		Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand
		Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
		Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand
		'daSites
		Me.daSites.DeleteCommand = Me.SqlDeleteCommand1
		Me.daSites.InsertCommand = Me.SqlInsertCommand1
		Me.daSites.SelectCommand = Me.SqlSelectCommand1
		Me.daSites.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Sites", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("SiteID", "SiteID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Code", "Code"), New System.Data.Common.DataColumnMapping("IsTraining", "IsTraining"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive")})})
		Me.daSites.UpdateCommand = Me.SqlUpdateCommand1
		'SqlDeleteCommand1
		Me.SqlDeleteCommand1.CommandText = "DELETE FROM Sites WHERE (SiteID = @Original_SiteID) AND (Code = @Original_Code) A" & _
		"ND (IsActive = @Original_IsActive) AND (IsTraining = @Original_IsTraining) AND ("& _
		"Name = @Original_Name)"
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SiteID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Code", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Code", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTraining", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTraining", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
		'SqlInsertCommand1
		Me.SqlInsertCommand1.CommandText = "INSERT INTO Sites(Name, Code, IsTraining, IsActive) VALUES (@Name, @Code, @IsTra" & _
		"ining, @IsActive); SELECT SiteID, Name, Code, IsTraining, IsActive FROM Sites WH" & _
		"ERE (SiteID = @@IDENTITY)"
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 30, "Name"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Code", System.Data.SqlDbType.VarChar, 30, "Code"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTraining", System.Data.SqlDbType.Bit, 1, "IsTraining"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
		'SqlSelectCommand1
		Me.SqlSelectCommand1.CommandText = "SELECT SiteID, Name, Code, IsTraining, IsActive FROM Sites"
		'SqlUpdateCommand1
		Me.SqlUpdateCommand1.CommandText = "UPDATE Sites SET Name = @Name, Code = @Code, IsTraining = @IsTraining, IsActive ="& _
		" @IsActive WHERE (SiteID = @Original_SiteID) AND (Code = @Original_Code) AND (Is" & _
		"Active = @Original_IsActive) AND (IsTraining = @Original_IsTraining) AND (Name ="& _
		" @Original_Name); SELECT SiteID, Name, Code, IsTraining, IsActive FROM Sites WHE" & _
		"RE (SiteID = @SiteID)"
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 30, "Name"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Code", System.Data.SqlDbType.VarChar, 30, "Code"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTraining", System.Data.SqlDbType.Bit, 1, "IsTraining"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SiteID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Code", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Code", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTraining", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTraining", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SiteID", System.Data.SqlDbType.Int, 4, "SiteID"))
		'daStations
		Me.daStations.DeleteCommand = Me.SqlDeleteCommand2
		Me.daStations.InsertCommand = Me.SqlInsertCommand2
		Me.daStations.SelectCommand = Me.SqlSelectCommand2
		Me.daStations.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Stations", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("StationID", "StationID"), New System.Data.Common.DataColumnMapping("ComputerName", "ComputerName")})})
		Me.daStations.UpdateCommand = Me.SqlUpdateCommand2
		'SqlDeleteCommand2
		Me.SqlDeleteCommand2.CommandText = "DELETE FROM Stations WHERE (StationID = @Original_StationID) AND (ComputerName =" & _
		" @Original_ComputerName)"
		Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StationID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StationID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ComputerName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ComputerName", System.Data.DataRowVersion.Original, Nothing))
		'SqlInsertCommand2
		Me.SqlInsertCommand2.CommandText = "INSERT INTO Stations(ComputerName) VALUES (@ComputerName); SELECT StationID, Com" & _
		"puterName FROM Stations WHERE (StationID = @@IDENTITY)"
		Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ComputerName", System.Data.SqlDbType.VarChar, 50, "ComputerName"))
		'SqlSelectCommand2
		Me.SqlSelectCommand2.CommandText = "SELECT StationID, ComputerName FROM Stations"
		'SqlUpdateCommand2
		Me.SqlUpdateCommand2.CommandText = "UPDATE Stations SET ComputerName = @ComputerName WHERE (StationID = @Original_Sta" & _
		"tionID) AND (ComputerName = @Original_ComputerName); SELECT StationID, ComputerN" & _
		"ame FROM Stations WHERE (StationID = @StationID)"
		Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ComputerName", System.Data.SqlDbType.VarChar, 50, "ComputerName"))
		Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StationID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StationID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ComputerName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ComputerName", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StationID", System.Data.SqlDbType.Int, 4, "StationID"))

	End Sub

End Class
