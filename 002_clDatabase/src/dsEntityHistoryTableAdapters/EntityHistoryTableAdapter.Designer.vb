Option Strict Off
Option Explicit On

Namespace dsEntityHistoryTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class EntityHistoryTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter

        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter

        Private _connection As Global.System.Data.SqlClient.SqlConnection

        Private _transaction As Global.System.Data.SqlClient.SqlTransaction

        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand

        Private _clearBeforeFill As Boolean

#Region "Properties"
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
            Set(Value As Global.System.Data.SqlClient.SqlConnection)
                Me.Connection = Value
            End Set
        End Property

        Private Property ITableAdapter_Transaction() As Global.System.Data.SqlClient.SqlTransaction Implements ITableAdapter.Transaction
            Get
                Return Me.Transaction
            End Get
            Set(Value As Global.System.Data.SqlClient.SqlTransaction)
                Me.Transaction = Value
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
            Set(Value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property
#End Region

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
            Set(Value As Global.System.Data.SqlClient.SqlConnection)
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
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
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
            Set(Value As Global.System.Data.SqlClient.SqlTransaction)
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "EntityHistory"
            tableMapping.ColumnMappings.Add("HistoryID", "HistoryID")
            tableMapping.ColumnMappings.Add("EntityID", "EntityID")
            tableMapping.ColumnMappings.Add("UserID", "UserID")
            tableMapping.ColumnMappings.Add("IsLocationChange", "IsLocationChange")
            tableMapping.ColumnMappings.Add("IsIDChange", "IsIDChange")
            tableMapping.ColumnMappings.Add("DatePosted", "DatePosted")
            tableMapping.ColumnMappings.Add("SSN", "SSN")
            tableMapping.ColumnMappings.Add("Location1", "Location1")
            tableMapping.ColumnMappings.Add("Location2", "Location2")
            tableMapping.ColumnMappings.Add("Location3", "Location3")
            tableMapping.ColumnMappings.Add("Location4", "Location4")
            tableMapping.ColumnMappings.Add("PerDiemCustomerID", "PerDiemCustomerID")
            tableMapping.ColumnMappings.Add("IsPerDiemChange", "IsPerDiemChange")
            tableMapping.ColumnMappings.Add("IsPinChange", "IsPinChange")
            tableMapping.ColumnMappings.Add("Pin", "Pin")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[EntityHistory] WHERE (([HistoryID] = @Original_HistoryID) AND"& _ 
                " ([EntityID] = @Original_EntityID) AND ([UserID] = @Original_UserID) AND ([IsLoc"& _ 
                "ationChange] = @Original_IsLocationChange) AND ([IsIDChange] = @Original_IsIDCha"& _ 
                "nge) AND ([DatePosted] = @Original_DatePosted) AND ([SSN] = @Original_SSN) AND ("& _ 
                "[Location1] = @Original_Location1) AND ([Location2] = @Original_Location2) AND ("& _ 
                "[Location3] = @Original_Location3) AND ([Location4] = @Original_Location4) AND ("& _ 
                "[PerDiemCustomerID] = @Original_PerDiemCustomerID) AND ([IsPerDiemChange] = @Ori"& _ 
                "ginal_IsPerDiemChange) AND ([IsPinChange] = @Original_IsPinChange) AND ([Pin] = "& _ 
                "@Original_Pin))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HistoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HistoryID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsLocationChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsLocationChange", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsIDChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIDChange", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DatePosted", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePosted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SSN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSN", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PerDiemCustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PerDiemCustomerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPerDiemChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPerDiemChange", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPinChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPinChange", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Pin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[EntityHistory] ([EntityID], [UserID], [IsLocationChange], [IsI"& _ 
                "DChange], [DatePosted], [SSN], [Location1], [Location2], [Location3], [Location4"& _ 
                "], [PerDiemCustomerID], [IsPerDiemChange], [IsPinChange], [Pin]) VALUES (@Entity"& _ 
                "ID, @UserID, @IsLocationChange, @IsIDChange, @DatePosted, @SSN, @Location1, @Loc"& _ 
                "ation2, @Location3, @Location4, @PerDiemCustomerID, @IsPerDiemChange, @IsPinChang"& _ 
                "e, @Pin);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT HistoryID, EntityID, UserID, IsLocationChange, IsIDChange, D"& _ 
                "atePosted, SSN, Location1, Location2, Location3, Location4, PerDiemCustomerID, I"& _ 
                "sPerDiemChange, IsPinChange, Pin FROM EntityHistory WHERE (HistoryID = SCOPE_IDE"& _ 
                "NTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsLocationChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsLocationChange", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsIDChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIDChange", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatePosted", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PerDiemCustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PerDiemCustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPerDiemChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPerDiemChange", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPinChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPinChange", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Pin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[EntityHistory] SET [EntityID] = @EntityID, [UserID] = @UserID, [IsL"& _ 
                "ocationChange] = @IsLocationChange, [IsIDChange] = @IsIDChange, [DatePosted] = @"& _ 
                "DatePosted, [SSN] = @SSN, [Location1] = @Location1, [Location2] = @Location2, [L"& _ 
                "ocation3] = @Location3, [Location4] = @Location4, [PerDiemCustomerID] = @PerDiem"& _ 
                "CustomerID, [IsPerDiemChange] = @IsPerDiemChange, [IsPinChange] = @IsPinChange, "& _ 
                "[Pin] = @Pin WHERE (([HistoryID] = @Original_HistoryID) AND ([EntityID] = @Origi"& _ 
                "nal_EntityID) AND ([UserID] = @Original_UserID) AND ([IsLocationChange] = @Origi"& _ 
                "nal_IsLocationChange) AND ([IsIDChange] = @Original_IsIDChange) AND ([DatePosted"& _ 
                "] = @Original_DatePosted) AND ([SSN] = @Original_SSN) AND ([Location1] = @Origin"& _ 
                "al_Location1) AND ([Location2] = @Original_Location2) AND ([Location3] = @Origin"& _ 
                "al_Location3) AND ([Location4] = @Original_Location4) AND ([PerDiemCustomerID] = "& _ 
                "@Original_PerDiemCustomerID) AND ([IsPerDiemChange] = @Original_IsPerDiemChange)"& _ 
                " AND ([IsPinChange] = @Original_IsPinChange) AND ([Pin] = @Original_Pin));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Hi"& _ 
                "storyID, EntityID, UserID, IsLocationChange, IsIDChange, DatePosted, SSN, Locati"& _ 
                "on1, Location2, Location3, Location4, PerDiemCustomerID, IsPerDiemChange, IsPinC"& _ 
                "hange, Pin FROM EntityHistory WHERE (HistoryID = @HistoryID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsLocationChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsLocationChange", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsIDChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIDChange", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatePosted", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PerDiemCustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PerDiemCustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPerDiemChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPerDiemChange", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPinChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPinChange", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Pin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HistoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HistoryID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsLocationChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsLocationChange", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsIDChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIDChange", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DatePosted", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePosted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SSN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSN", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PerDiemCustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PerDiemCustomerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPerDiemChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPerDiemChange", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPinChange", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPinChange", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Pin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HistoryID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "HistoryID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.PelnoLioDB1ConnectionString
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT HistoryID, EntityID, UserID, IsLocationChange, IsIDChange, DatePosted, SS"& _ 
                "N, Location1, Location2, Location3, Location4, PerDiemCustomerID, IsPerDiemChang"& _ 
                "e, IsPinChange, Pin FROM dbo.EntityHistory"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)> _
        Public Overridable Overloads Function Fill(ByVal dataTable As dsEntityHistory.EntityHistoryDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)> _
        Public Overridable Overloads Function GetData() As dsEntityHistory.EntityHistoryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsEntityHistory.EntityHistoryDataTable = New dsEntityHistory.EntityHistoryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overridable Overloads Function Update(ByVal dataTable As dsEntityHistory.EntityHistoryDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overridable Overloads Function Update(ByVal dataSet As dsEntityHistory) As Integer
            Return Me.Adapter.Update(dataSet, "EntityHistory")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overridable Overloads Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overridable Overloads Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)> _
        Public Overridable Overloads Function Delete(ByVal Original_HistoryID As Integer, ByVal Original_EntityID As Integer, ByVal Original_UserID As Integer, ByVal Original_IsLocationChange As Boolean, ByVal Original_IsIDChange As Boolean, ByVal Original_DatePosted As Date, ByVal Original_SSN As String, ByVal Original_Location1 As String, ByVal Original_Location2 As String, ByVal Original_Location3 As String, ByVal Original_Location4 As String, ByVal Original_PerDiemCustomerID As Integer, ByVal Original_IsPerDiemChange As Boolean, ByVal Original_IsPinChange As Boolean, ByVal Original_Pin As Integer) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_HistoryID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_EntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_UserID,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_IsLocationChange,Boolean)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_IsIDChange,Boolean)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_DatePosted,Date)
            If (Original_SSN Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SSN")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_SSN,String)
            End If
            If (Original_Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location1")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_Location1,String)
            End If
            If (Original_Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location2")
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Location2,String)
            End If
            If (Original_Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location3")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Location3,String)
            End If
            If (Original_Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location4")
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_Location4,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_PerDiemCustomerID,Integer)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_IsPerDiemChange,Boolean)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_IsPinChange,Boolean)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_Pin,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)> _
        Public Overridable Overloads Function Insert(ByVal EntityID As Integer, ByVal UserID As Integer, ByVal IsLocationChange As Boolean, ByVal IsIDChange As Boolean, ByVal DatePosted As Date, ByVal SSN As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal PerDiemCustomerID As Integer, ByVal IsPerDiemChange As Boolean, ByVal IsPinChange As Boolean, ByVal Pin As Integer) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(EntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(UserID,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(IsLocationChange,Boolean)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(IsIDChange,Boolean)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(DatePosted,Date)
            If (SSN Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SSN")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(SSN,String)
            End If
            If (Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location1")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Location1,String)
            End If
            If (Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location2")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Location2,String)
            End If
            If (Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location3")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Location3,String)
            End If
            If (Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location4")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Location4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(PerDiemCustomerID,Integer)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(IsPerDiemChange,Boolean)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(IsPinChange,Boolean)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(Pin,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)> _
        Public Overridable Overloads Function Update(ByVal EntityID As Integer, ByVal UserID As Integer, ByVal IsLocationChange As Boolean, ByVal IsIDChange As Boolean, ByVal DatePosted As Date, ByVal SSN As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal PerDiemCustomerID As Integer, ByVal IsPerDiemChange As Boolean, ByVal IsPinChange As Boolean, ByVal Pin As Integer, ByVal Original_HistoryID As Integer, ByVal Original_EntityID As Integer, ByVal Original_UserID As Integer, ByVal Original_IsLocationChange As Boolean, ByVal Original_IsIDChange As Boolean, ByVal Original_DatePosted As Date, ByVal Original_SSN As String, ByVal Original_Location1 As String, ByVal Original_Location2 As String, ByVal Original_Location3 As String, ByVal Original_Location4 As String, ByVal Original_PerDiemCustomerID As Integer, ByVal Original_IsPerDiemChange As Boolean, ByVal Original_IsPinChange As Boolean, ByVal Original_Pin As Integer, ByVal HistoryID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(EntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(IsLocationChange,Boolean)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(IsIDChange,Boolean)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(DatePosted,Date)
            If (SSN Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SSN")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(SSN,String)
            End If
            If (Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location1")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Location1,String)
            End If
            If (Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location2")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Location2,String)
            End If
            If (Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location3")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Location3,String)
            End If
            If (Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location4")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Location4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(PerDiemCustomerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(IsPerDiemChange,Boolean)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(IsPinChange,Boolean)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Pin,Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_HistoryID,Integer)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_EntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_IsLocationChange,Boolean)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_IsIDChange,Boolean)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_DatePosted,Date)
            If (Original_SSN Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SSN")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_SSN,String)
            End If
            If (Original_Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location1")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_Location1,String)
            End If
            If (Original_Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location2")
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_Location2,String)
            End If
            If (Original_Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location3")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_Location3,String)
            End If
            If (Original_Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location4")
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_Location4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_PerDiemCustomerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_IsPerDiemChange,Boolean)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_IsPinChange,Boolean)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_Pin,Integer)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(HistoryID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)> _
        Public Overridable Overloads Function Update(ByVal EntityID As Integer, ByVal UserID As Integer, ByVal IsLocationChange As Boolean, ByVal IsIDChange As Boolean, ByVal DatePosted As Date, ByVal SSN As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal PerDiemCustomerID As Integer, ByVal IsPerDiemChange As Boolean, ByVal IsPinChange As Boolean, ByVal Pin As Integer, ByVal Original_HistoryID As Integer, ByVal Original_EntityID As Integer, ByVal Original_UserID As Integer, ByVal Original_IsLocationChange As Boolean, ByVal Original_IsIDChange As Boolean, ByVal Original_DatePosted As Date, ByVal Original_SSN As String, ByVal Original_Location1 As String, ByVal Original_Location2 As String, ByVal Original_Location3 As String, ByVal Original_Location4 As String, ByVal Original_PerDiemCustomerID As Integer, ByVal Original_IsPerDiemChange As Boolean, ByVal Original_IsPinChange As Boolean, ByVal Original_Pin As Integer) As Integer
            Return Me.Update(EntityID, UserID, IsLocationChange, IsIDChange, DatePosted, SSN, Location1, Location2, Location3, Location4, PerDiemCustomerID, IsPerDiemChange, IsPinChange, Pin, Original_HistoryID, Original_EntityID, Original_UserID, Original_IsLocationChange, Original_IsIDChange, Original_DatePosted, Original_SSN, Original_Location1, Original_Location2, Original_Location3, Original_Location4, Original_PerDiemCustomerID, Original_IsPerDiemChange, Original_IsPinChange, Original_Pin, Original_HistoryID)
        End Function
    End Class


End Namespace
