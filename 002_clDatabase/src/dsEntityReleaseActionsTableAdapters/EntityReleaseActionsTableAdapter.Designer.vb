Option Strict Off
Option Explicit On

Namespace dsEntityReleaseActionsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class EntityReleaseActionsTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter

        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter

        Private _connection As Global.System.Data.SqlClient.SqlConnection

        Private _transaction As Global.System.Data.SqlClient.SqlTransaction

        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand

        Private _clearBeforeFill As Boolean

        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim sqlAdapter As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If (sqlAdapter.SelectCommand Is Nothing) Then
                    sqlAdapter.SelectCommand = Me.CommandCollection(0)
                End If
                Return sqlAdapter
            End Get
        End Property

        Private Property ITableAdapter_Connection() As Global.System.Data.SqlClient.SqlConnection Implements ITableAdapter.Connection
            Get
                Return Me.Connection
            End Get
            Set(value As Global.System.Data.SqlClient.SqlConnection)
                Me.Connection = value
            End Set
        End Property

        Private Property ITableAdapter_Transaction() As Global.System.Data.SqlClient.SqlTransaction Implements ITableAdapter.Transaction
            Get
                Return Me.Transaction
            End Get
            Set(value As Global.System.Data.SqlClient.SqlTransaction)
                Me.Transaction = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.ClearBeforeFill = True
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection()
                End If
                Return Me._connection
            End Get
            Set(value As Global.System.Data.SqlClient.SqlConnection)
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i), Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set(value As Global.System.Data.SqlClient.SqlTransaction)
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection()
                End If
                Return Me._commandCollection
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "EntityReleaseActions"
            tableMapping.ColumnMappings.Add("EntityReleaseActionID", "EntityReleaseActionID")
            tableMapping.ColumnMappings.Add("EntityReleaseID", "EntityReleaseID")
            tableMapping.ColumnMappings.Add("ActionType", "ActionType")
            tableMapping.ColumnMappings.Add("IsProcessed", "IsProcessed")
            tableMapping.ColumnMappings.Add("ActionName", "ActionName")
            tableMapping.ColumnMappings.Add("DataType", "DataType")
            tableMapping.ColumnMappings.Add("DataValue1", "DataValue1")
            tableMapping.ColumnMappings.Add("DataValue2", "DataValue2")
            tableMapping.ColumnMappings.Add("ProcessType", "ProcessType")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[EntityReleaseActions] WHERE (([EntityReleaseActionID] = @Orig"& _ 
                "inal_EntityReleaseActionID) AND ([EntityReleaseID] = @Original_EntityReleaseID) "& _ 
                "AND ([ActionType] = @Original_ActionType) AND ([IsProcessed] = @Original_IsProce"& _ 
                "ssed) AND ([ActionName] = @Original_ActionName) AND ([DataType] = @Original_Data"& _ 
                "Type) AND ([DataValue1] = @Original_DataValue1) AND ([DataValue2] = @Original_Da"& _ 
                "taValue2) AND ([ProcessType] = @Original_ProcessType))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityReleaseActionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityReleaseActionID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityReleaseID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityReleaseID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ActionType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ActionType", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsProcessed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsProcessed", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ActionName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ActionName", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DataType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataType", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DataValue1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataValue1", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DataValue2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataValue2", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProcessType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProcessType", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[EntityReleaseActions] ([EntityReleaseID], [ActionType], [IsPr"& _ 
                "ocessed], [ActionName], [DataType], [DataValue1], [DataValue2], [ProcessType]) V"& _ 
                "ALUES (@EntityReleaseID, @ActionType, @IsProcessed, @ActionName, @DataType, @Dat"& _ 
                "aValue1, @DataValue2, @ProcessType);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT EntityRele"& _ 
                "aseActionID, EntityReleaseID, ActionType, IsProcessed, ActionName, DataType, Dat"& _ 
                "aValue1, DataValue2, ProcessType FROM EntityReleaseActions WHERE (EntityReleaseA"& _ 
                "ctionID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityReleaseID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityReleaseID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ActionType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ActionType", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsProcessed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsProcessed", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ActionName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ActionName", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataType", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataValue1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataValue1", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataValue2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataValue2", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProcessType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProcessType", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[EntityReleaseActions] SET [EntityReleaseID] = @EntityReleaseID, [A"& _ 
                "ctionType] = @ActionType, [IsProcessed] = @IsProcessed, [ActionName] = @ActionNa"& _ 
                "me, [DataType] = @DataType, [DataValue1] = @DataValue1, [DataValue2] = @DataValu"& _ 
                "e2, [ProcessType] = @ProcessType WHERE (([EntityReleaseActionID] = @Original_Ent"& _ 
                "ityReleaseActionID) AND ([EntityReleaseID] = @Original_EntityReleaseID) AND ([Ac"& _ 
                "tionType] = @Original_ActionType) AND ([IsProcessed] = @Original_IsProcessed) AN"& _ 
                "D ([ActionName] = @Original_ActionName) AND ([DataType] = @Original_DataType) AN"& _ 
                "D ([DataValue1] = @Original_DataValue1) AND ([DataValue2] = @Original_DataValue2"& _ 
                ") AND ([ProcessType] = @Original_ProcessType));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT "& _ 
                "EntityReleaseActionID, EntityReleaseID, ActionType, IsProcessed, ActionName, Dat"& _ 
                "aType, DataValue1, DataValue2, ProcessType FROM EntityReleaseActions WHERE (Enti"& _ 
                "tyReleaseActionID = @EntityReleaseActionID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityReleaseID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityReleaseID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ActionType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ActionType", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsProcessed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsProcessed", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ActionName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ActionName", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataType", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataValue1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataValue1", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataValue2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataValue2", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProcessType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProcessType", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityReleaseActionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityReleaseActionID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityReleaseID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityReleaseID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ActionType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ActionType", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsProcessed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsProcessed", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ActionName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ActionName", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DataType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataType", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DataValue1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataValue1", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DataValue2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataValue2", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProcessType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProcessType", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityReleaseActionID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityReleaseActionID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.PelnoLioDB48ConnectionString
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT EntityReleaseActionID, EntityReleaseID, ActionType, IsProcessed, ActionNam"& _ 
                "e, DataType, DataValue1, DataValue2, ProcessType FROM dbo.EntityReleaseActions"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)> _
        Public Overloads Overridable Function Fill(dataTable As dsEntityReleaseActions.EntityReleaseActionsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True)> _
        Public Overloads Overridable Function GetData() As dsEntityReleaseActions.EntityReleaseActionsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsEntityReleaseActions.EntityReleaseActionsDataTable = New dsEntityReleaseActions.EntityReleaseActionsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataTable As dsEntityReleaseActions.EntityReleaseActionsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataSet As dsEntityReleaseActions) As Integer
            Return Me.Adapter.Update(dataSet, "EntityReleaseActions")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, True)> _
        Public Overloads Overridable Function Delete(Original_EntityReleaseActionID As Integer, Original_EntityReleaseID As Integer, Original_ActionType As String, Original_IsProcessed As Boolean, Original_ActionName As String, Original_DataType As String, Original_DataValue1 As String, Original_DataValue2 As String, Original_ProcessType As Byte) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_EntityReleaseActionID, Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_EntityReleaseID, Integer)
            If (Original_ActionType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ActionType")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_ActionType, String)
            End If
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_IsProcessed, Boolean)
            If (Original_ActionName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ActionName")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_ActionName, String)
            End If
            If (Original_DataType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DataType")
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_DataType, String)
            End If
            If (Original_DataValue1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DataValue1")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_DataValue1, String)
            End If
            If (Original_DataValue2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DataValue2")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_DataValue2, String)
            End If
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_ProcessType, Byte)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, True)> _
        Public Overloads Overridable Function Insert(EntityReleaseID As Integer, ActionType As String, IsProcessed As Boolean, ActionName As String, DataType As String, DataValue1 As String, DataValue2 As String, ProcessType As Byte) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(EntityReleaseID, Integer)
            If (ActionType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ActionType")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(ActionType, String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(IsProcessed, Boolean)
            If (ActionName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ActionName")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(ActionName, String)
            End If
            If (DataType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DataType")
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(DataType, String)
            End If
            If (DataValue1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DataValue1")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(DataValue1, String)
            End If
            If (DataValue2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DataValue2")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(DataValue2, String)
            End If
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(ProcessType, Byte)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(EntityReleaseID As Integer, ActionType As String, IsProcessed As Boolean, ActionName As String, DataType As String, DataValue1 As String, DataValue2 As String, ProcessType As Byte, Original_EntityReleaseActionID As Integer, Original_EntityReleaseID As Integer, Original_ActionType As String, Original_IsProcessed As Boolean, Original_ActionName As String, Original_DataType As String, Original_DataValue1 As String, Original_DataValue2 As String, Original_ProcessType As Byte, EntityReleaseActionID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(EntityReleaseID, Integer)
            If (ActionType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ActionType")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ActionType, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(IsProcessed, Boolean)
            If (ActionName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ActionName")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(ActionName, String)
            End If
            If (DataType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DataType")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(DataType, String)
            End If
            If (DataValue1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DataValue1")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(DataValue1, String)
            End If
            If (DataValue2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DataValue2")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(DataValue2, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(ProcessType, Byte)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_EntityReleaseActionID, Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_EntityReleaseID, Integer)
            If (Original_ActionType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ActionType")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_ActionType, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_IsProcessed, Boolean)
            If (Original_ActionName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ActionName")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_ActionName, String)
            End If
            If (Original_DataType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DataType")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_DataType, String)
            End If
            If (Original_DataValue1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DataValue1")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_DataValue1, String)
            End If
            If (Original_DataValue2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DataValue2")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_DataValue2, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_ProcessType, Byte)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(EntityReleaseActionID, Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(EntityReleaseID As Integer, ActionType As String, IsProcessed As Boolean, ActionName As String, DataType As String, DataValue1 As String, DataValue2 As String, ProcessType As Byte, Original_EntityReleaseActionID As Integer, Original_EntityReleaseID As Integer, Original_ActionType As String, Original_IsProcessed As Boolean, Original_ActionName As String, Original_DataType As String, Original_DataValue1 As String, Original_DataValue2 As String, Original_ProcessType As Byte) As Integer
            Return Me.Update(EntityReleaseID, ActionType, IsProcessed, ActionName, DataType, DataValue1, DataValue2, ProcessType, Original_EntityReleaseActionID, Original_EntityReleaseID, Original_ActionType, Original_IsProcessed, Original_ActionName, Original_DataType, Original_DataValue1, Original_DataValue2, Original_ProcessType, Original_EntityReleaseActionID)
        End Function
    End Class

End Namespace
