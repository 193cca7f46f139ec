Namespace dsDeductionRulesTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class DeductionRulesTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim adapterValue As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If (adapterValue.SelectCommand Is Nothing) Then
                    adapterValue.SelectCommand = Me.CommandCollection(0)
                End If
                Return adapterValue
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "DeductionRules"
            tableMapping.ColumnMappings.Add("DeductionRuleID", "DeductionRuleID")
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("GUIDReference", "GUIDReference")
            tableMapping.ColumnMappings.Add("IsActive", "IsActive")
            tableMapping.ColumnMappings.Add("IsRequired", "IsRequired")
            tableMapping.ColumnMappings.Add("IsOverrideable", "IsOverrideable")
            tableMapping.ColumnMappings.Add("IsDeleted", "IsDeleted")
            tableMapping.ColumnMappings.Add("FundID", "FundID")
            tableMapping.ColumnMappings.Add("DBCalculateType", "DBCalculateType")
            tableMapping.ColumnMappings.Add("DBOverageHandlingType", "DBOverageHandlingType")
            tableMapping.ColumnMappings.Add("DBDeductionRuleType", "DBDeductionRuleType")
            tableMapping.ColumnMappings.Add("DefaultComment", "DefaultComment")
            tableMapping.ColumnMappings.Add("RuleAmount", "RuleAmount")
            tableMapping.ColumnMappings.Add("RuleMinimum", "RuleMinimum")
            tableMapping.ColumnMappings.Add("IntervalLength", "IntervalLength")
            tableMapping.ColumnMappings.Add("DBIntervalType", "DBIntervalType")
            tableMapping.ColumnMappings.Add("PriorityIndex", "PriorityIndex")
            tableMapping.ColumnMappings.Add("FacilityID", "FacilityID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[DeductionRules] WHERE (([DeductionRuleID] = @Original_Deductio"& _ 
                "nRuleID) AND ([Name] = @Original_Name) AND ([GUIDReference] = @Original_GUIDRef"& _ 
                "erence) AND ([IsActive] = @Original_IsActive) AND ([IsRequired] = @Original_IsRe"& _ 
                "quired) AND ([IsOverrideable] = @Original_IsOverrideable) AND ([IsDeleted] = @Or"& _ 
                "iginal_IsDeleted) AND ([FundID] = @Original_FundID) AND ([DBCalculateType] = @Or"& _ 
                "iginal_DBCalculateType) AND ([DBOverageHandlingType] = @Original_DBOverageHandli"& _ 
                "ngType) AND ([DBDeductionRuleType] = @Original_DBDeductionRuleType) AND ([Defaul"& _ 
                "tComment] = @Original_DefaultComment) AND ([RuleAmount] = @Original_RuleAmount) "& _ 
                "AND ([RuleMinimum] = @Original_RuleMinimum) AND ([IntervalLength] = @Original_In"& _ 
                "tervalLength) AND ([DBIntervalType] = @Original_DBIntervalType) AND ((@IsNull_Pri"& _ 
                "orityIndex = 1 AND [PriorityIndex] IS NULL) OR ([PriorityIndex] = @Original_Prio"& _ 
                "rityIndex)) AND ([FacilityID] = @Original_FacilityID))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DeductionRuleID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DeductionRuleID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Name", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GUIDReference", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDReference", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsRequired", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsRequired", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsOverrideable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsOverrideable", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsDeleted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsDeleted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FundID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DBCalculateType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBCalculateType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DBOverageHandlingType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBOverageHandlingType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DBDeductionRuleType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBDeductionRuleType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DefaultComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DefaultComment", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RuleAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RuleAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RuleMinimum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RuleMinimum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IntervalLength", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IntervalLength", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DBIntervalType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBIntervalType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PriorityIndex", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriorityIndex", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PriorityIndex", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriorityIndex", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[DeductionRules] ([Name], [GUIDReference], [IsActive], [IsRequir"& _ 
                "ed], [IsOverrideable], [IsDeleted], [FundID], [DBCalculateType], [DBOverageHandl"& _ 
                "ingType], [DBDeductionRuleType], [DefaultComment], [RuleAmount], [RuleMinimum], "& _ 
                "[IntervalLength], [DBIntervalType], [PriorityIndex], [FacilityID]) VALUES (@Name"& _ 
                ", @GUIDReference, @IsActive, @IsRequired, @IsOverrideable, @IsDeleted, @FundID, "& _ 
                "@DBCalculateType, @DBOverageHandlingType, @DBDeductionRuleType, @DefaultComment,"& _ 
                " @RuleAmount, @RuleMinimum, @IntervalLength, @DBIntervalType, @PriorityIndex, @F"& _ 
                "acilityID);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT DeductionRuleID, Name, GUIDReference, IsActive, IsRequired, IsOve"& _ 
                "rrideable, IsDeleted, FundID, DBCalculateType, DBOverageHandlingType, DBDeductio"& _ 
                "nRuleType, DefaultComment, RuleAmount, RuleMinimum, IntervalLength, DBIntervalTy"& _ 
                "pe, PriorityIndex, FacilityID FROM DeductionRules WHERE (DeductionRuleID = SCOPE"& _ 
                "_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUIDReference", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDReference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsRequired", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsRequired", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsOverrideable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsOverrideable", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsDeleted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsDeleted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DBCalculateType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBCalculateType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DBOverageHandlingType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBOverageHandlingType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DBDeductionRuleType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBDeductionRuleType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DefaultComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DefaultComment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RuleAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RuleAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RuleMinimum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RuleMinimum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IntervalLength", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IntervalLength", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DBIntervalType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBIntervalType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PriorityIndex", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriorityIndex", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[DeductionRules] SET [Name] = @Name, [GUIDReference] = @GUIDReferenc"& _ 
                "e, [IsActive] = @IsActive, [IsRequired] = @IsRequired, [IsOverrideable] = @IsOve"& _ 
                "rrideable, [IsDeleted] = @IsDeleted, [FundID] = @FundID, [DBCalculateType] = @DB"& _ 
                "CalculateType, [DBOverageHandlingType] = @DBOverageHandlingType, [DBDeductionRul"& _ 
                "eType] = @DBDeductionRuleType, [DefaultComment] = @DefaultComment, [RuleAmount] "& _ 
                "= @RuleAmount, [RuleMinimum] = @RuleMinimum, [IntervalLength] = @IntervalLength,"& _ 
                " [DBIntervalType] = @DBIntervalType, [PriorityIndex] = @PriorityIndex, [Facility"& _ 
                "ID] = @FacilityID WHERE (([DeductionRuleID] = @Original_DeductionRuleID) AND ([N"& _ 
                "ame] = @Original_Name) AND ([GUIDReference] = @Original_GUIDReference) AND ([IsA"& _ 
                "ctive] = @Original_IsActive) AND ([IsRequired] = @Original_IsRequired) AND ([IsO"& _ 
                "verrideable] = @Original_IsOverrideable) AND ([IsDeleted] = @Original_IsDeleted)"& _ 
                " AND ([FundID] = @Original_FundID) AND ([DBCalculateType] = @Original_DBCalculate"& _ 
                "Type) AND ([DBOverageHandlingType] = @Original_DBOverageHandlingType) AND ([DBDe"& _ 
                "ductionRuleType] = @Original_DBDeductionRuleType) AND ([DefaultComment] = @Origi"& _ 
                "nal_DefaultComment) AND ([RuleAmount] = @Original_RuleAmount) AND ([RuleMinimum]"& _ 
                " = @Original_RuleMinimum) AND ([IntervalLength] = @Original_IntervalLength) AND "& _ 
                "([DBIntervalType] = @Original_DBIntervalType) AND ((@IsNull_PriorityIndex = 1 AN"& _ 
                "D [PriorityIndex] IS NULL) OR ([PriorityIndex] = @Original_PriorityIndex)) AND (["& _ 
                "FacilityID] = @Original_FacilityID));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT DeductionRuleID, Name, GUIDRefer"& _ 
                "ence, IsActive, IsRequired, IsOverrideable, IsDeleted, FundID, DBCalculateType, "& _ 
                "DBOverageHandlingType, DBDeductionRuleType, DefaultComment, RuleAmount, RuleMini"& _ 
                "mum, IntervalLength, DBIntervalType, PriorityIndex, FacilityID FROM DeductionRul"& _ 
                "es WHERE (DeductionRuleID = @DeductionRuleID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUIDReference", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDReference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsRequired", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsRequired", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsOverrideable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsOverrideable", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsDeleted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsDeleted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DBCalculateType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBCalculateType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DBOverageHandlingType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBOverageHandlingType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DBDeductionRuleType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBDeductionRuleType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DefaultComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DefaultComment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RuleAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RuleAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RuleMinimum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RuleMinimum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IntervalLength", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IntervalLength", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DBIntervalType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBIntervalType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PriorityIndex", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriorityIndex", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DeductionRuleID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DeductionRuleID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Name", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GUIDReference", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDReference", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsRequired", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsRequired", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsOverrideable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsOverrideable", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsDeleted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsDeleted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FundID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DBCalculateType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBCalculateType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DBOverageHandlingType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBOverageHandlingType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DBDeductionRuleType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBDeductionRuleType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DefaultComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DefaultComment", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RuleAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RuleAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RuleMinimum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RuleMinimum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IntervalLength", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IntervalLength", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DBIntervalType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBIntervalType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PriorityIndex", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriorityIndex", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PriorityIndex", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriorityIndex", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DeductionRuleID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "DeductionRuleID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.Settings.PelnoLioDB1ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT DeductionRuleID, Name, GUIDReference, IsActive, IsRequired, IsOverrideable"& _ 
                ", IsDeleted, FundID, DBCalculateType, DBOverageHandlingType, DBDeductionRuleType"& _ 
                ", DefaultComment, RuleAmount, RuleMinimum, IntervalLength, DBIntervalType, Prior"& _ 
                "ityIndex, FacilityID FROM dbo.DeductionRules"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsDeductionRules.DeductionRulesDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsDeductionRules.DeductionRulesDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsDeductionRules.DeductionRulesDataTable = New dsDeductionRules.DeductionRulesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsDeductionRules.DeductionRulesDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsDeductionRules) As Integer
            Return Me.Adapter.Update(dataSet, "DeductionRules")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_DeductionRuleID As Integer, ByVal Original_Name As String, ByVal Original_GUIDReference As String, ByVal Original_IsActive As Boolean, ByVal Original_IsRequired As Boolean, ByVal Original_IsOverrideable As Boolean, ByVal Original_IsDeleted As Boolean, ByVal Original_FundID As Integer, ByVal Original_DBCalculateType As Integer, ByVal Original_DBOverageHandlingType As Integer, ByVal Original_DBDeductionRuleType As Integer, ByVal Original_DefaultComment As String, ByVal Original_RuleAmount As Integer, ByVal Original_RuleMinimum As Integer, ByVal Original_IntervalLength As Integer, ByVal Original_DBIntervalType As Integer, ByVal Original_PriorityIndex As Global.System.Nullable(Of Integer), ByVal Original_FacilityID As Integer) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_DeductionRuleID,Integer)
            If (Original_Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Name")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Name,String)
            End If
            If (Original_GUIDReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GUIDReference")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_GUIDReference,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_IsRequired,Boolean)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_IsOverrideable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_IsDeleted,Boolean)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_FundID,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_DBCalculateType,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_DBOverageHandlingType,Integer)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_DBDeductionRuleType,Integer)
            If (Original_DefaultComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DefaultComment")
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_DefaultComment,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_RuleAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_RuleMinimum,Integer)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_IntervalLength,Integer)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_DBIntervalType,Integer)
            If (Original_PriorityIndex.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_PriorityIndex.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_FacilityID,Integer)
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal Name As String, ByVal GUIDReference As String, ByVal IsActive As Boolean, ByVal IsRequired As Boolean, ByVal IsOverrideable As Boolean, ByVal IsDeleted As Boolean, ByVal FundID As Integer, ByVal DBCalculateType As Integer, ByVal DBOverageHandlingType As Integer, ByVal DBDeductionRuleType As Integer, ByVal DefaultComment As String, ByVal RuleAmount As Integer, ByVal RuleMinimum As Integer, ByVal IntervalLength As Integer, ByVal DBIntervalType As Integer, ByVal PriorityIndex As Global.System.Nullable(Of Integer), ByVal FacilityID As Integer) As Integer
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Name,String)
            End If
            If (GUIDReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUIDReference")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(GUIDReference,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(IsActive,Boolean)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(IsRequired,Boolean)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(IsOverrideable,Boolean)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(IsDeleted,Boolean)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(FundID,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(DBCalculateType,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(DBOverageHandlingType,Integer)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(DBDeductionRuleType,Integer)
            If (DefaultComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DefaultComment")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(DefaultComment,String)
            End If
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(RuleAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(RuleMinimum,Integer)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(IntervalLength,Integer)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(DBIntervalType,Integer)
            If (PriorityIndex.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(PriorityIndex.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(FacilityID,Integer)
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Name As String, ByVal GUIDReference As String, ByVal IsActive As Boolean, ByVal IsRequired As Boolean, ByVal IsOverrideable As Boolean, ByVal IsDeleted As Boolean, ByVal FundID As Integer, ByVal DBCalculateType As Integer, ByVal DBOverageHandlingType As Integer, ByVal DBDeductionRuleType As Integer, ByVal DefaultComment As String, ByVal RuleAmount As Integer, ByVal RuleMinimum As Integer, ByVal IntervalLength As Integer, ByVal DBIntervalType As Integer, ByVal PriorityIndex As Global.System.Nullable(Of Integer), ByVal FacilityID As Integer, ByVal Original_DeductionRuleID As Integer, ByVal Original_Name As String, ByVal Original_GUIDReference As String, ByVal Original_IsActive As Boolean, ByVal Original_IsRequired As Boolean, ByVal Original_IsOverrideable As Boolean, ByVal Original_IsDeleted As Boolean, ByVal Original_FundID As Integer, ByVal Original_DBCalculateType As Integer, ByVal Original_DBOverageHandlingType As Integer, ByVal Original_DBDeductionRuleType As Integer, ByVal Original_DefaultComment As String, ByVal Original_RuleAmount As Integer, ByVal Original_RuleMinimum As Integer, ByVal Original_IntervalLength As Integer, ByVal Original_DBIntervalType As Integer, ByVal Original_PriorityIndex As Global.System.Nullable(Of Integer), ByVal Original_FacilityID As Integer, ByVal DeductionRuleID As Integer) As Integer
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Name,String)
            End If
            If (GUIDReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUIDReference")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(GUIDReference,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(IsRequired,Boolean)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(IsOverrideable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(IsDeleted,Boolean)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(FundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(DBCalculateType,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(DBOverageHandlingType,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(DBDeductionRuleType,Integer)
            If (DefaultComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DefaultComment")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(DefaultComment,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(RuleAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(RuleMinimum,Integer)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(IntervalLength,Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(DBIntervalType,Integer)
            If (PriorityIndex.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(PriorityIndex.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(FacilityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_DeductionRuleID,Integer)
            If (Original_Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Name")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_Name,String)
            End If
            If (Original_GUIDReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GUIDReference")
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_GUIDReference,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_IsRequired,Boolean)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_IsOverrideable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_IsDeleted,Boolean)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_FundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_DBCalculateType,Integer)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_DBOverageHandlingType,Integer)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_DBDeductionRuleType,Integer)
            If (Original_DefaultComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DefaultComment")
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_DefaultComment,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_RuleAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_RuleMinimum,Integer)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_IntervalLength,Integer)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_DBIntervalType,Integer)
            If (Original_PriorityIndex.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_PriorityIndex.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_FacilityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(DeductionRuleID,Integer)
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Name As String, ByVal GUIDReference As String, ByVal IsActive As Boolean, ByVal IsRequired As Boolean, ByVal IsOverrideable As Boolean, ByVal IsDeleted As Boolean, ByVal FundID As Integer, ByVal DBCalculateType As Integer, ByVal DBOverageHandlingType As Integer, ByVal DBDeductionRuleType As Integer, ByVal DefaultComment As String, ByVal RuleAmount As Integer, ByVal RuleMinimum As Integer, ByVal IntervalLength As Integer, ByVal DBIntervalType As Integer, ByVal PriorityIndex As Global.System.Nullable(Of Integer), ByVal FacilityID As Integer, ByVal Original_DeductionRuleID As Integer, ByVal Original_Name As String, ByVal Original_GUIDReference As String, ByVal Original_IsActive As Boolean, ByVal Original_IsRequired As Boolean, ByVal Original_IsOverrideable As Boolean, ByVal Original_IsDeleted As Boolean, ByVal Original_FundID As Integer, ByVal Original_DBCalculateType As Integer, ByVal Original_DBOverageHandlingType As Integer, ByVal Original_DBDeductionRuleType As Integer, ByVal Original_DefaultComment As String, ByVal Original_RuleAmount As Integer, ByVal Original_RuleMinimum As Integer, ByVal Original_IntervalLength As Integer, ByVal Original_DBIntervalType As Integer, ByVal Original_PriorityIndex As Global.System.Nullable(Of Integer), ByVal Original_FacilityID As Integer) As Integer
            Return Me.Update(Name, GUIDReference, IsActive, IsRequired, IsOverrideable, IsDeleted, FundID, DBCalculateType, DBOverageHandlingType, DBDeductionRuleType, DefaultComment, RuleAmount, RuleMinimum, IntervalLength, DBIntervalType, PriorityIndex, FacilityID, Original_DeductionRuleID, Original_Name, Original_GUIDReference, Original_IsActive, Original_IsRequired, Original_IsOverrideable, Original_IsDeleted, Original_FundID, Original_DBCalculateType, Original_DBOverageHandlingType, Original_DBDeductionRuleType, Original_DefaultComment, Original_RuleAmount, Original_RuleMinimum, Original_IntervalLength, Original_DBIntervalType, Original_PriorityIndex, Original_FacilityID, Original_DeductionRuleID)
        End Function
    End Class
    
End Namespace
