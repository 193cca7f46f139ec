Namespace dsPropertyGroupTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class PropertyGroupTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim currentAdapter As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If (currentAdapter.SelectCommand Is Nothing) Then
                    currentAdapter.SelectCommand = Me.CommandCollection(0)
                End If
                Return currentAdapter
            End Get
        End Property
        
        Private Property ITableAdapter_Connection() As Global.System.Data.SqlClient.SqlConnection Implements ITableAdapter.Connection
            Get
                Return Me.Connection
            End Get
            Set
                Me.Connection = value
            End Set
        End Property
        
        Private Property ITableAdapter_Transaction() As Global.System.Data.SqlClient.SqlTransaction Implements ITableAdapter.Transaction
            Get
                Return Me.Transaction
            End Get
            Set
                Me.Transaction = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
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
            Set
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
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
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
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "PropertyGroup"
            tableMapping.ColumnMappings.Add("PropertyGroupID", "PropertyGroupID")
            tableMapping.ColumnMappings.Add("GroupName", "GroupName")
            tableMapping.ColumnMappings.Add("IsActive", "IsActive")
            tableMapping.ColumnMappings.Add("AllowDuplicates", "AllowDuplicates")
            tableMapping.ColumnMappings.Add("PreBuiltLocations", "PreBuiltLocations")
            tableMapping.ColumnMappings.Add("IsZeroValueUponAssign", "IsZeroValueUponAssign")
            tableMapping.ColumnMappings.Add("IsGivenResidentOnRelease", "IsGivenResidentOnRelease")
            tableMapping.ColumnMappings.Add("ReplacementDays", "ReplacementDays")
            tableMapping.ColumnMappings.Add("IsFacilityProvided", "IsFacilityProvided")
            tableMapping.ColumnMappings.Add("IsInventoryTracked", "IsInventoryTracked")
            tableMapping.ColumnMappings.Add("ReturnPropertyGroupID", "ReturnPropertyGroupID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[PropertyGroup] WHERE (([PropertyGroupID] = @Original_Property"& _ 
                "GroupID) AND ([GroupName] = @Original_GroupName) AND ([IsActive] = @Original_Is"& _ 
                "Active) AND ([AllowDuplicates] = @Original_AllowDuplicates) AND ([PreBuiltLocati"& _ 
                "ons] = @Original_PreBuiltLocations) AND ([IsZeroValueUponAssign] = @Original_IsZ"& _ 
                "eroValueUponAssign) AND ([IsGivenResidentOnRelease] = @Original_IsGivenResidentO"& _ 
                "nRelease) AND ([ReplacementDays] = @Original_ReplacementDays) AND ([IsFacilityPr"& _ 
                "ovided] = @Original_IsFacilityProvided) AND ([IsInventoryTracked] = @Original_Is"& _ 
                "InventoryTracked) AND ([ReturnPropertyGroupID] = @Original_ReturnPropertyGroupID"& _ 
                "))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PropertyGroupID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GroupName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GroupName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AllowDuplicates", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowDuplicates", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PreBuiltLocations", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreBuiltLocations", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsZeroValueUponAssign", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsZeroValueUponAssign", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsGivenResidentOnRelease", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsGivenResidentOnRelease", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReplacementDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReplacementDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsFacilityProvided", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsFacilityProvided", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsInventoryTracked", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInventoryTracked", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReturnPropertyGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReturnPropertyGroupID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[PropertyGroup] ([GroupName], [IsActive], [AllowDuplicates], [P"& _ 
                "reBuiltLocations], [IsZeroValueUponAssign], [IsGivenResidentOnRelease], [Replace"& _ 
                "mentDays], [IsFacilityProvided], [IsInventoryTracked], [ReturnPropertyGroupID]) "& _ 
                "VALUES (@GroupName, @IsActive, @AllowDuplicates, @PreBuiltLocations, @IsZeroValu"& _ 
                "eUponAssign, @IsGivenResidentOnRelease, @ReplacementDays, @IsFacilityProvided, @"& _ 
                "IsInventoryTracked, @ReturnPropertyGroupID);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT PropertyGroupID, "& _ 
                "GroupName, IsActive, AllowDuplicates, PreBuiltLocations, IsZeroValueUponAssign, "& _ 
                "IsGivenResidentOnRelease, ReplacementDays, IsFacilityProvided, IsInventoryTracke"& _ 
                "d, ReturnPropertyGroupID FROM PropertyGroup WHERE (PropertyGroupID = SCOPE_IDENT"& _ 
                "ITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GroupName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GroupName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowDuplicates", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowDuplicates", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreBuiltLocations", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreBuiltLocations", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsZeroValueUponAssign", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsZeroValueUponAssign", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsGivenResidentOnRelease", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsGivenResidentOnRelease", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReplacementDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReplacementDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsFacilityProvided", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsFacilityProvided", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsInventoryTracked", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInventoryTracked", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReturnPropertyGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReturnPropertyGroupID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[PropertyGroup] SET [GroupName] = @GroupName, [IsActive] = @IsActive"& _ 
                ", [AllowDuplicates] = @AllowDuplicates, [PreBuiltLocations] = @PreBuiltLocations"& _ 
                ", [IsZeroValueUponAssign] = @IsZeroValueUponAssign, [IsGivenResidentOnRelease] = "& _ 
                "@IsGivenResidentOnRelease, [ReplacementDays] = @ReplacementDays, [IsFacilityProv"& _ 
                "ided] = @IsFacilityProvided, [IsInventoryTracked] = @IsInventoryTracked, [Return"& _ 
                "PropertyGroupID] = @ReturnPropertyGroupID WHERE (([PropertyGroupID] = @Original_"& _ 
                "PropertyGroupID) AND ([GroupName] = @Original_GroupName) AND ([IsActive] = @Orig"& _ 
                "inal_IsActive) AND ([AllowDuplicates] = @Original_AllowDuplicates) AND ([PreBuil"& _ 
                "tLocations] = @Original_PreBuiltLocations) AND ([IsZeroValueUponAssign] = @Origin"& _ 
                "al_IsZeroValueUponAssign) AND ([IsGivenResidentOnRelease] = @Original_IsGivenRes"& _ 
                "identOnRelease) AND ([ReplacementDays] = @Original_ReplacementDays) AND ([IsFaci"& _ 
                "lityProvided] = @Original_IsFacilityProvided) AND ([IsInventoryTracked] = @Origi"& _ 
                "nal_IsInventoryTracked) AND ([ReturnPropertyGroupID] = @Original_ReturnPropertyG"& _ 
                "roupID));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT PropertyGroupID, GroupName, IsActive, Allow"& _ 
                "Duplicates, PreBuiltLocations, IsZeroValueUponAssign, IsGivenResidentOnRelease, "& _ 
                "ReplacementDays, IsFacilityProvided, IsInventoryTracked, ReturnPropertyGroupID F"& _ 
                "ROM PropertyGroup WHERE (PropertyGroupID = @PropertyGroupID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GroupName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GroupName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowDuplicates", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowDuplicates", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreBuiltLocations", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreBuiltLocations", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsZeroValueUponAssign", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsZeroValueUponAssign", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsGivenResidentOnRelease", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsGivenResidentOnRelease", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReplacementDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReplacementDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsFacilityProvided", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsFacilityProvided", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsInventoryTracked", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInventoryTracked", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReturnPropertyGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReturnPropertyGroupID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PropertyGroupID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GroupName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GroupName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AllowDuplicates", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowDuplicates", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PreBuiltLocations", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreBuiltLocations", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsZeroValueUponAssign", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsZeroValueUponAssign", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsGivenResidentOnRelease", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsGivenResidentOnRelease", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReplacementDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReplacementDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsFacilityProvided", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsFacilityProvided", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsInventoryTracked", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInventoryTracked", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReturnPropertyGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReturnPropertyGroupID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PropertyGroupID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "PropertyGroupID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT PropertyGroupID, GroupName, IsActive, AllowDuplicates, PreBuiltLocations, "& _ 
                "IsZeroValueUponAssign, IsGivenResidentOnRelease, ReplacementDays, IsFacilityProvi"& _ 
                "ded, IsInventoryTracked, ReturnPropertyGroupID FROM dbo.PropertyGroup"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)> _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsPropertyGroup.PropertyGroupDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsPropertyGroup.PropertyGroupDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsPropertyGroup.PropertyGroupDataTable = New dsPropertyGroup.PropertyGroupDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(ByVal dataTable As dsPropertyGroup.PropertyGroupDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(ByVal dataSet As dsPropertyGroup) As Integer
            Return Me.Adapter.Update(dataSet, "PropertyGroup")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)> _
        Public Overloads Overridable Function Delete(ByVal Original_PropertyGroupID As Integer, ByVal Original_GroupName As String, ByVal Original_IsActive As Boolean, ByVal Original_AllowDuplicates As Boolean, ByVal Original_PreBuiltLocations As Boolean, ByVal Original_IsZeroValueUponAssign As Boolean, ByVal Original_IsGivenResidentOnRelease As Boolean, ByVal Original_ReplacementDays As Integer, ByVal Original_IsFacilityProvided As Boolean, ByVal Original_IsInventoryTracked As Boolean, ByVal Original_ReturnPropertyGroupID As Integer) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_PropertyGroupID,Integer)
            If (Original_GroupName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GroupName")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_GroupName,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_AllowDuplicates,Boolean)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_PreBuiltLocations,Boolean)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_IsZeroValueUponAssign,Boolean)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_IsGivenResidentOnRelease,Boolean)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_ReplacementDays,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_IsFacilityProvided,Boolean)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_IsInventoryTracked,Boolean)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_ReturnPropertyGroupID,Integer)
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
        Public Overloads Overridable Function Insert(ByVal GroupName As String, ByVal IsActive As Boolean, ByVal AllowDuplicates As Boolean, ByVal PreBuiltLocations As Boolean, ByVal IsZeroValueUponAssign As Boolean, ByVal IsGivenResidentOnRelease As Boolean, ByVal ReplacementDays As Integer, ByVal IsFacilityProvided As Boolean, ByVal IsInventoryTracked As Boolean, ByVal ReturnPropertyGroupID As Integer) As Integer
            If (GroupName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GroupName")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(GroupName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(IsActive,Boolean)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(AllowDuplicates,Boolean)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(PreBuiltLocations,Boolean)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(IsZeroValueUponAssign,Boolean)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(IsGivenResidentOnRelease,Boolean)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(ReplacementDays,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(IsFacilityProvided,Boolean)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(IsInventoryTracked,Boolean)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(ReturnPropertyGroupID,Integer)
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
        Public Overloads Overridable Function Update(ByVal GroupName As String, ByVal IsActive As Boolean, ByVal AllowDuplicates As Boolean, ByVal PreBuiltLocations As Boolean, ByVal IsZeroValueUponAssign As Boolean, ByVal IsGivenResidentOnRelease As Boolean, ByVal ReplacementDays As Integer, ByVal IsFacilityProvided As Boolean, ByVal IsInventoryTracked As Boolean, ByVal ReturnPropertyGroupID As Integer, ByVal Original_PropertyGroupID As Integer, ByVal Original_GroupName As String, ByVal Original_IsActive As Boolean, ByVal Original_AllowDuplicates As Boolean, ByVal Original_PreBuiltLocations As Boolean, ByVal Original_IsZeroValueUponAssign As Boolean, ByVal Original_IsGivenResidentOnRelease As Boolean, ByVal Original_ReplacementDays As Integer, ByVal Original_IsFacilityProvided As Boolean, ByVal Original_IsInventoryTracked As Boolean, ByVal Original_ReturnPropertyGroupID As Integer, ByVal PropertyGroupID As Integer) As Integer
            If (GroupName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GroupName")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(GroupName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(AllowDuplicates,Boolean)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(PreBuiltLocations,Boolean)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(IsZeroValueUponAssign,Boolean)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(IsGivenResidentOnRelease,Boolean)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(ReplacementDays,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(IsFacilityProvided,Boolean)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(IsInventoryTracked,Boolean)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(ReturnPropertyGroupID,Integer)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_PropertyGroupID,Integer)
            If (Original_GroupName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GroupName")
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_GroupName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_AllowDuplicates,Boolean)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_PreBuiltLocations,Boolean)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_IsZeroValueUponAssign,Boolean)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_IsGivenResidentOnRelease,Boolean)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_ReplacementDays,Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_IsFacilityProvided,Boolean)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_IsInventoryTracked,Boolean)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_ReturnPropertyGroupID,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(PropertyGroupID,Integer)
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
        Public Overloads Overridable Function Update(ByVal GroupName As String, ByVal IsActive As Boolean, ByVal AllowDuplicates As Boolean, ByVal PreBuiltLocations As Boolean, ByVal IsZeroValueUponAssign As Boolean, ByVal IsGivenResidentOnRelease As Boolean, ByVal ReplacementDays As Integer, ByVal IsFacilityProvided As Boolean, ByVal IsInventoryTracked As Boolean, ByVal ReturnPropertyGroupID As Integer, ByVal Original_PropertyGroupID As Integer, ByVal Original_GroupName As String, ByVal Original_IsActive As Boolean, ByVal Original_AllowDuplicates As Boolean, ByVal Original_PreBuiltLocations As Boolean, ByVal Original_IsZeroValueUponAssign As Boolean, ByVal Original_IsGivenResidentOnRelease As Boolean, ByVal Original_ReplacementDays As Integer, ByVal Original_IsFacilityProvided As Boolean, ByVal Original_IsInventoryTracked As Boolean, ByVal Original_ReturnPropertyGroupID As Integer) As Integer
            Return Me.Update(GroupName, IsActive, AllowDuplicates, PreBuiltLocations, IsZeroValueUponAssign, IsGivenResidentOnRelease, ReplacementDays, IsFacilityProvided, IsInventoryTracked, ReturnPropertyGroupID, Original_PropertyGroupID, Original_GroupName, Original_IsActive, Original_AllowDuplicates, Original_PreBuiltLocations, Original_IsZeroValueUponAssign, Original_IsGivenResidentOnRelease, Original_ReplacementDays, Original_IsFacilityProvided, Original_IsInventoryTracked, Original_ReturnPropertyGroupID, Original_PropertyGroupID)
        End Function
    End Class
    
End Namespace
