Namespace dsReleaseActionConditionsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class ReleaseActionConditionsTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter

        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter

        Private _connection As Global.System.Data.SqlClient.SqlConnection

        Private _transaction As Global.System.Data.SqlClient.SqlTransaction

        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand

        Private _clearBeforeFill As Boolean

        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim selectAdapter As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If (selectAdapter.SelectCommand Is Nothing) Then
                    selectAdapter.SelectCommand = Me.CommandCollection(0)
                End If
                Return selectAdapter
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
            tableMapping.DataSetTable = "ReleaseActionConditions"
            tableMapping.ColumnMappings.Add("ReleaseActionConditionID", "ReleaseActionConditionID")
            tableMapping.ColumnMappings.Add("EntityReleaseActionID", "EntityReleaseActionID")
            tableMapping.ColumnMappings.Add("ConditionType", "ConditionType")
            tableMapping.ColumnMappings.Add("MatchValues", "MatchValues")
            tableMapping.ColumnMappings.Add("MultiValueFieldIndex", "MultiValueFieldIndex")
            tableMapping.ColumnMappings.Add("HasMultiValueFieldIndex", "HasMultiValueFieldIndex")
            tableMapping.ColumnMappings.Add("ContinuationType", "ContinuationType")
            tableMapping.ColumnMappings.Add("HasContinuation", "HasContinuation")
            tableMapping.ColumnMappings.Add("InvertResult", "InvertResult")
            tableMapping.ColumnMappings.Add("PropertyName", "PropertyName")
            tableMapping.ColumnMappings.Add("DataType", "DataType")
            tableMapping.ColumnMappings.Add("IgnoreCase", "IgnoreCase")
            tableMapping.ColumnMappings.Add("DateTimeSpan", "DateTimeSpan")
            tableMapping.ColumnMappings.Add("BaseDate", "BaseDate")
            tableMapping.ColumnMappings.Add("DateMatchType", "DateMatchType")
            tableMapping.ColumnMappings.Add("HasDateMatchType", "HasDateMatchType")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[ReleaseActionConditions] WHERE (([ReleaseActionConditionID] "& _ 
                "= @Original_ReleaseActionConditionID) AND ([EntityReleaseActionID] = @Original_"& _ 
                "EntityReleaseActionID) AND ([ConditionType] = @Original_ConditionType) AND ([Ma"& _ 
                "tchValues] = @Original_MatchValues) AND ([MultiValueFieldIndex] = @Original_Mult"& _ 
                "iValueFieldIndex) AND ([HasMultiValueFieldIndex] = @Original_HasMultiValueFieldI"& _ 
                "ndex) AND ([ContinuationType] = @Original_ContinuationType) AND ([HasContinuatio"& _ 
                "n] = @Original_HasContinuation) AND ([InvertResult] = @Original_InvertResult) AN"& _ 
                "D ([PropertyName] = @Original_PropertyName) AND ([DataType] = @Original_DataType"& _ 
                ") AND ([IgnoreCase] = @Original_IgnoreCase) AND ([DateTimeSpan] = @Original_Date"& _ 
                "TimeSpan) AND ([BaseDate] = @Original_BaseDate) AND ([DateMatchType] = @Original"& _ 
                "_DateMatchType) AND ([HasDateMatchType] = @Original_HasDateMatchType))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReleaseActionConditionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseActionConditionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityReleaseActionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityReleaseActionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ConditionType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ConditionType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatchValues", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatchValues", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MultiValueFieldIndex", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MultiValueFieldIndex", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HasMultiValueFieldIndex", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasMultiValueFieldIndex", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ContinuationType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContinuationType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HasContinuation", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasContinuation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvertResult", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvertResult", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PropertyName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PropertyName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DataType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IgnoreCase", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IgnoreCase", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateTimeSpan", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateTimeSpan", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BaseDate", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BaseDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateMatchType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateMatchType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HasDateMatchType", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasDateMatchType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[ReleaseActionConditions] ([EntityReleaseActionID], [ConditionT"& _ 
                "ype], [MatchValues], [MultiValueFieldIndex], [HasMultiValueFieldIndex], [Continu"& _ 
                "ationType], [HasContinuation], [InvertResult], [PropertyName], [DataType], [Igno"& _ 
                "reCase], [DateTimeSpan], [BaseDate], [DateMatchType], [HasDateMatchType]) VALUES"& _ 
                " (@EntityReleaseActionID, @ConditionType, @MatchValues, @MultiValueFieldIndex, @"& _ 
                "HasMultiValueFieldIndex, @ContinuationType, @HasContinuation, @InvertResult, @Pr"& _ 
                "opertyName, @DataType, @IgnoreCase, @DateTimeSpan, @BaseDate, @DateMatchType, @H"& _ 
                "asDateMatchType);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ReleaseActionConditionID, EntityReleaseActio"& _ 
                "nID, ConditionType, MatchValues, MultiValueFieldIndex, HasMultiValueFieldIndex, "& _ 
                "ContinuationType, HasContinuation, InvertResult, PropertyName, DataType, IgnoreC"& _ 
                "ase, DateTimeSpan, BaseDate, DateMatchType, HasDateMatchType FROM ReleaseActionC"& _ 
                "onditions WHERE (ReleaseActionConditionID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityReleaseActionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityReleaseActionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ConditionType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ConditionType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatchValues", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatchValues", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MultiValueFieldIndex", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MultiValueFieldIndex", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HasMultiValueFieldIndex", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasMultiValueFieldIndex", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContinuationType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContinuationType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HasContinuation", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasContinuation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvertResult", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvertResult", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PropertyName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PropertyName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IgnoreCase", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IgnoreCase", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateTimeSpan", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateTimeSpan", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BaseDate", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BaseDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateMatchType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateMatchType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HasDateMatchType", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasDateMatchType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[ReleaseActionConditions] SET [EntityReleaseActionID] = @EntityRelea"& _ 
                "seActionID, [ConditionType] = @ConditionType, [MatchValues] = @MatchValues, [Mul"& _ 
                "tiValueFieldIndex] = @MultiValueFieldIndex, [HasMultiValueFieldIndex] = @HasMult"& _ 
                "iValueFieldIndex, [ContinuationType] = @ContinuationType, [HasContinuation] = @H"& _ 
                "asContinuation, [InvertResult] = @InvertResult, [PropertyName] = @PropertyName, "& _ 
                "[DataType] = @DataType, [IgnoreCase] = @IgnoreCase, [DateTimeSpan] = @DateTimeSp"& _ 
                "an, [BaseDate] = @BaseDate, [DateMatchType] = @DateMatchType, [HasDateMatchType]"& _ 
                " = @HasDateMatchType WHERE (([ReleaseActionConditionID] = @Original_ReleaseActio"& _ 
                "nConditionID) AND ([EntityReleaseActionID] = @Original_EntityReleaseActionID) AN"& _ 
                "D ([ConditionType] = @Original_ConditionType) AND ([MatchValues] = @Original_Mat"& _ 
                "chValues) AND ([MultiValueFieldIndex] = @Original_MultiValueFieldIndex) AND ([Ha"& _ 
                "sMultiValueFieldIndex] = @Original_HasMultiValueFieldIndex) AND ([ContinuationTy"& _ 
                "pe] = @Original_ContinuationType) AND ([HasContinuation] = @Original_HasContinua"& _ 
                "tion) AND ([InvertResult] = @Original_InvertResult) AND ([PropertyName] = @Origi"& _ 
                "nal_PropertyName) AND ([DataType] = @Original_DataType) AND ([IgnoreCase] = @Ori"& _ 
                "ginal_IgnoreCase) AND ([DateTimeSpan] = @Original_DateTimeSpan) AND ([BaseDate] "& _ 
                "= @Original_BaseDate) AND ([DateMatchType] = @Original_DateMatchType) AND ([HasD"& _ 
                "ateMatchType] = @Original_HasDateMatchType));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ReleaseActionConditionID,"& _ 
                " EntityReleaseActionID, ConditionType, MatchValues, MultiValueFieldIndex, HasMul"& _ 
                "tiValueFieldIndex, ContinuationType, HasContinuation, InvertResult, PropertyName"& _ 
                ", DataType, IgnoreCase, DateTimeSpan, BaseDate, DateMatchType, HasDateMatchType "& _ 
                "FROM ReleaseActionConditions WHERE (ReleaseActionConditionID = @ReleaseActionCon"& _ 
                "ditionID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityReleaseActionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityReleaseActionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ConditionType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ConditionType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatchValues", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatchValues", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MultiValueFieldIndex", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MultiValueFieldIndex", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HasMultiValueFieldIndex", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasMultiValueFieldIndex", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContinuationType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContinuationType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HasContinuation", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasContinuation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvertResult", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvertResult", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PropertyName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PropertyName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IgnoreCase", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IgnoreCase", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateTimeSpan", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateTimeSpan", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BaseDate", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BaseDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateMatchType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateMatchType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HasDateMatchType", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasDateMatchType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReleaseActionConditionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseActionConditionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityReleaseActionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityReleaseActionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ConditionType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ConditionType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatchValues", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatchValues", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MultiValueFieldIndex", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MultiValueFieldIndex", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HasMultiValueFieldIndex", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasMultiValueFieldIndex", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ContinuationType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContinuationType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HasContinuation", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasContinuation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvertResult", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvertResult", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PropertyName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PropertyName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DataType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IgnoreCase", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IgnoreCase", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateTimeSpan", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateTimeSpan", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BaseDate", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BaseDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateMatchType", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateMatchType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HasDateMatchType", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HasDateMatchType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReleaseActionConditionID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseActionConditionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.PelnoLioDB1ConnectionString
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ReleaseActionConditionID, EntityReleaseActionID, ConditionType, MatchValue"& _ 
                "s, MultiValueFieldIndex, HasMultiValueFieldIndex, ContinuationType, HasContinuat"& _ 
                "ion, InvertResult, PropertyName, DataType, IgnoreCase, DateTimeSpan, BaseDate, D"& _ 
                "ateMatchType, HasDateMatchType FROM dbo.ReleaseActionConditions"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsReleaseActionConditions.ReleaseActionConditionsDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsReleaseActionConditions.ReleaseActionConditionsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsReleaseActionConditions.ReleaseActionConditionsDataTable = New dsReleaseActionConditions.ReleaseActionConditionsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsReleaseActionConditions.ReleaseActionConditionsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsReleaseActionConditions) As Integer
            Return Me.Adapter.Update(dataSet, "ReleaseActionConditions")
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
        Public Overloads Overridable Function Delete(ByVal Original_ReleaseActionConditionID As Integer, ByVal Original_EntityReleaseActionID As Integer, ByVal Original_ConditionType As String, ByVal Original_MatchValues As String, ByVal Original_MultiValueFieldIndex As Integer, ByVal Original_HasMultiValueFieldIndex As Boolean, ByVal Original_ContinuationType As Byte, ByVal Original_HasContinuation As Boolean, ByVal Original_InvertResult As Boolean, ByVal Original_PropertyName As String, ByVal Original_DataType As String, ByVal Original_IgnoreCase As Boolean, ByVal Original_DateTimeSpan As String, ByVal Original_BaseDate As String, ByVal Original_DateMatchType As Byte, ByVal Original_HasDateMatchType As Boolean) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ReleaseActionConditionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_EntityReleaseActionID,Integer)
            If (Original_ConditionType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ConditionType")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_ConditionType,String)
            End If
            If (Original_MatchValues Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MatchValues")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_MatchValues,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_MultiValueFieldIndex,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_HasMultiValueFieldIndex,Boolean)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_ContinuationType,Byte)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_HasContinuation,Boolean)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_InvertResult,Boolean)
            If (Original_PropertyName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PropertyName")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_PropertyName,String)
            End If
            If (Original_DataType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DataType")
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_DataType,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_IgnoreCase,Boolean)
            If (Original_DateTimeSpan Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DateTimeSpan")
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_DateTimeSpan,String)
            End If
            If (Original_BaseDate Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BaseDate")
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_BaseDate,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_DateMatchType,Byte)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_HasDateMatchType,Boolean)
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
        Public Overloads Overridable Function Insert(ByVal EntityReleaseActionID As Integer, ByVal ConditionType As String, ByVal MatchValues As String, ByVal MultiValueFieldIndex As Integer, ByVal HasMultiValueFieldIndex As Boolean, ByVal ContinuationType As Byte, ByVal HasContinuation As Boolean, ByVal InvertResult As Boolean, ByVal PropertyName As String, ByVal DataType As String, ByVal IgnoreCase As Boolean, ByVal DateTimeSpan As String, ByVal BaseDate As String, ByVal DateMatchType As Byte, ByVal HasDateMatchType As Boolean) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(EntityReleaseActionID,Integer)
            If (ConditionType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ConditionType")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(ConditionType,String)
            End If
            If (MatchValues Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MatchValues")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(MatchValues,String)
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(MultiValueFieldIndex,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(HasMultiValueFieldIndex,Boolean)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(ContinuationType,Byte)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(HasContinuation,Boolean)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(InvertResult,Boolean)
            If (PropertyName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PropertyName")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(PropertyName,String)
            End If
            If (DataType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DataType")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(DataType,String)
            End If
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(IgnoreCase,Boolean)
            If (DateTimeSpan Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DateTimeSpan")
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(DateTimeSpan,String)
            End If
            If (BaseDate Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BaseDate")
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(BaseDate,String)
            End If
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(DateMatchType,Byte)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(HasDateMatchType,Boolean)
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
        Public Overloads Overridable Function Update(ByVal EntityReleaseActionID As Integer, ByVal ConditionType As String, ByVal MatchValues As String, ByVal MultiValueFieldIndex As Integer, ByVal HasMultiValueFieldIndex As Boolean, ByVal ContinuationType As Byte, ByVal HasContinuation As Boolean, ByVal InvertResult As Boolean, ByVal PropertyName As String, ByVal DataType As String, ByVal IgnoreCase As Boolean, ByVal DateTimeSpan As String, ByVal BaseDate As String, ByVal DateMatchType As Byte, ByVal HasDateMatchType As Boolean, ByVal Original_ReleaseActionConditionID As Integer, ByVal Original_EntityReleaseActionID As Integer, ByVal Original_ConditionType As String, ByVal Original_MatchValues As String, ByVal Original_MultiValueFieldIndex As Integer, ByVal Original_HasMultiValueFieldIndex As Boolean, ByVal Original_ContinuationType As Byte, ByVal Original_HasContinuation As Boolean, ByVal Original_InvertResult As Boolean, ByVal Original_PropertyName As String, ByVal Original_DataType As String, ByVal Original_IgnoreCase As Boolean, ByVal Original_DateTimeSpan As String, ByVal Original_BaseDate As String, ByVal Original_DateMatchType As Byte, ByVal Original_HasDateMatchType As Boolean, ByVal ReleaseActionConditionID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(EntityReleaseActionID,Integer)
            If (ConditionType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ConditionType")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ConditionType,String)
            End If
            If (MatchValues Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MatchValues")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(MatchValues,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(MultiValueFieldIndex,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(HasMultiValueFieldIndex,Boolean)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(ContinuationType,Byte)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(HasContinuation,Boolean)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(InvertResult,Boolean)
            If (PropertyName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PropertyName")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(PropertyName,String)
            End If
            If (DataType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DataType")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(DataType,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(IgnoreCase,Boolean)
            If (DateTimeSpan Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DateTimeSpan")
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(DateTimeSpan,String)
            End If
            If (BaseDate Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BaseDate")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(BaseDate,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(DateMatchType,Byte)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(HasDateMatchType,Boolean)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_ReleaseActionConditionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_EntityReleaseActionID,Integer)
            If (Original_ConditionType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ConditionType")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_ConditionType,String)
            End If
            If (Original_MatchValues Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MatchValues")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_MatchValues,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_MultiValueFieldIndex,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_HasMultiValueFieldIndex,Boolean)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_ContinuationType,Byte)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_HasContinuation,Boolean)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_InvertResult,Boolean)
            If (Original_PropertyName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PropertyName")
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_PropertyName,String)
            End If
            If (Original_DataType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DataType")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_DataType,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_IgnoreCase,Boolean)
            If (Original_DateTimeSpan Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DateTimeSpan")
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_DateTimeSpan,String)
            End If
            If (Original_BaseDate Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BaseDate")
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_BaseDate,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_DateMatchType,Byte)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_HasDateMatchType,Boolean)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(ReleaseActionConditionID,Integer)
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
        Public Overloads Overridable Function Update(ByVal EntityReleaseActionID As Integer, ByVal ConditionType As String, ByVal MatchValues As String, ByVal MultiValueFieldIndex As Integer, ByVal HasMultiValueFieldIndex As Boolean, ByVal ContinuationType As Byte, ByVal HasContinuation As Boolean, ByVal InvertResult As Boolean, ByVal PropertyName As String, ByVal DataType As String, ByVal IgnoreCase As Boolean, ByVal DateTimeSpan As String, ByVal BaseDate As String, ByVal DateMatchType As Byte, ByVal HasDateMatchType As Boolean, ByVal Original_ReleaseActionConditionID As Integer, ByVal Original_EntityReleaseActionID As Integer, ByVal Original_ConditionType As String, ByVal Original_MatchValues As String, ByVal Original_MultiValueFieldIndex As Integer, ByVal Original_HasMultiValueFieldIndex As Boolean, ByVal Original_ContinuationType As Byte, ByVal Original_HasContinuation As Boolean, ByVal Original_InvertResult As Boolean, ByVal Original_PropertyName As String, ByVal Original_DataType As String, ByVal Original_IgnoreCase As Boolean, ByVal Original_DateTimeSpan As String, ByVal Original_BaseDate As String, ByVal Original_DateMatchType As Byte, ByVal Original_HasDateMatchType As Boolean) As Integer
            Return Me.Update(EntityReleaseActionID, ConditionType, MatchValues, MultiValueFieldIndex, HasMultiValueFieldIndex, ContinuationType, HasContinuation, InvertResult, PropertyName, DataType, IgnoreCase, DateTimeSpan, BaseDate, DateMatchType, HasDateMatchType, Original_ReleaseActionConditionID, Original_EntityReleaseActionID, Original_ConditionType, Original_MatchValues, Original_MultiValueFieldIndex, Original_HasMultiValueFieldIndex, Original_ContinuationType, Original_HasContinuation, Original_InvertResult, Original_PropertyName, Original_DataType, Original_IgnoreCase, Original_DateTimeSpan, Original_BaseDate, Original_DateMatchType, Original_HasDateMatchType, Original_ReleaseActionConditionID)
        End Function
    End Class
End Namespace
