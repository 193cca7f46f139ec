Namespace dsDebitReleasesTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class DebitReleasesTableAdapter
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
            tableMapping.DataSetTable = "DebitReleases"
            tableMapping.ColumnMappings.Add("DebitReleaseID", "DebitReleaseID")
            tableMapping.ColumnMappings.Add("TransactionID", "TransactionID")
            tableMapping.ColumnMappings.Add("EntityID", "EntityID")
            tableMapping.ColumnMappings.Add("CardNumber", "CardNumber")
            tableMapping.ColumnMappings.Add("IsLoaded", "IsLoaded")
            tableMapping.ColumnMappings.Add("ACHTransID", "ACHTransID")
            tableMapping.ColumnMappings.Add("ErrorMessage", "ErrorMessage")
            tableMapping.ColumnMappings.Add("VoidACHTransID", "VoidACHTransID")
            tableMapping.ColumnMappings.Add("CardHash", "CardHash")
            tableMapping.ColumnMappings.Add("LoadTransactionGUID", "LoadTransactionGUID")
            tableMapping.ColumnMappings.Add("ReleaseToContactID", "ReleaseToContactID")
            tableMapping.ColumnMappings.Add("ProxyName", "ProxyName")
            tableMapping.ColumnMappings.Add("ReleaseType", "ReleaseType")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[DebitReleases] WHERE (([DebitReleaseID] = @Original_DebitRelea"& _ 
                "seID) AND ([TransactionID] = @Original_TransactionID) AND ([EntityID] = @Origina"& _ 
                "l_EntityID) AND ([CardNumber] = @Original_CardNumber) AND ([IsLoaded] = @Origina"& _ 
                "l_IsLoaded) AND ([ACHTransID] = @Original_ACHTransID) AND ([ErrorMessage] = @Ori"& _ 
                "ginal_ErrorMessage) AND ([VoidACHTransID] = @Original_VoidACHTransID) AND ([Card"& _ 
                "Hash] = @Original_CardHash) AND ([LoadTransactionGUID] = @Original_LoadTransacti"& _ 
                "onGUID) AND ([ReleaseToContactID] = @Original_ReleaseToContactID) AND ([ProxyNam"& _ 
                "e] = @Original_ProxyName) AND ([ReleaseType] = @Original_ReleaseType))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DebitReleaseID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebitReleaseID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CardNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CardNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsLoaded", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsLoaded", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ACHTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ACHTransID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ErrorMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErrorMessage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VoidACHTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VoidACHTransID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CardHash", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CardHash", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LoadTransactionGUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LoadTransactionGUID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReleaseToContactID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseToContactID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProxyName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProxyName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReleaseType", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[DebitReleases] ([TransactionID], [EntityID], [CardNumber], [Is"& _ 
                "Loaded], [ACHTransID], [ErrorMessage], [VoidACHTransID], [CardHash], [LoadTransa"& _ 
                "ctionGUID], [ReleaseToContactID], [ProxyName], [ReleaseType]) VALUES (@Transacti"& _ 
                "onID, @EntityID, @CardNumber, @IsLoaded, @ACHTransID, @ErrorMessage, @VoidACHTra"& _ 
                "nsID, @CardHash, @LoadTransactionGUID, @ReleaseToContactID, @ProxyName, @Release"& _ 
                "Type);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT DebitReleaseID, TransactionID, EntityID, Ca"& _ 
                "rdNumber, IsLoaded, ACHTransID, ErrorMessage, VoidACHTransID, CardHash, LoadTran"& _ 
                "sactionGUID, ReleaseToContactID, ProxyName, ReleaseType FROM DebitReleases WHERE"& _ 
                " (DebitReleaseID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CardNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CardNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsLoaded", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsLoaded", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ACHTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ACHTransID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ErrorMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErrorMessage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VoidACHTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VoidACHTransID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CardHash", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CardHash", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LoadTransactionGUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LoadTransactionGUID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReleaseToContactID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseToContactID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProxyName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProxyName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReleaseType", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[DebitReleases] SET [TransactionID] = @TransactionID, [EntityID] = @"& _ 
                "EntityID, [CardNumber] = @CardNumber, [IsLoaded] = @IsLoaded, [ACHTransID] = @AC"& _ 
                "HTransID, [ErrorMessage] = @ErrorMessage, [VoidACHTransID] = @VoidACHTransID, [C"& _ 
                "ardHash] = @CardHash, [LoadTransactionGUID] = @LoadTransactionGUID, [ReleaseToCo"& _ 
                "ntactID] = @ReleaseToContactID, [ProxyName] = @ProxyName, [ReleaseType] = @Relea"& _ 
                "seType WHERE (([DebitReleaseID] = @Original_DebitReleaseID) AND ([TransactionID]"& _ 
                " = @Original_TransactionID) AND ([EntityID] = @Original_EntityID) AND ([CardNumbe"& _ 
                "r] = @Original_CardNumber) AND ([IsLoaded] = @Original_IsLoaded) AND ([ACHTransI"& _ 
                "D] = @Original_ACHTransID) AND ([ErrorMessage] = @Original_ErrorMessage) AND ([V"& _ 
                "oidACHTransID] = @Original_VoidACHTransID) AND ([CardHash] = @Original_CardHash)"& _ 
                " AND ([LoadTransactionGUID] = @Original_LoadTransactionGUID) AND ([ReleaseToCont"& _ 
                "actID] = @Original_ReleaseToContactID) AND ([ProxyName] = @Original_ProxyName) A"& _ 
                "ND ([ReleaseType] = @Original_ReleaseType));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Debit"& _ 
                "ReleaseID, TransactionID, EntityID, CardNumber, IsLoaded, ACHTransID, ErrorMessag"& _ 
                "e, VoidACHTransID, CardHash, LoadTransactionGUID, ReleaseToContactID, ProxyName,"& _ 
                " ReleaseType FROM DebitReleases WHERE (DebitReleaseID = @DebitReleaseID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CardNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CardNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsLoaded", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsLoaded", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ACHTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ACHTransID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ErrorMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErrorMessage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VoidACHTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VoidACHTransID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CardHash", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CardHash", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LoadTransactionGUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LoadTransactionGUID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReleaseToContactID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseToContactID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProxyName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProxyName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReleaseType", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DebitReleaseID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebitReleaseID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CardNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CardNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsLoaded", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsLoaded", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ACHTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ACHTransID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ErrorMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErrorMessage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VoidACHTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VoidACHTransID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CardHash", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CardHash", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LoadTransactionGUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LoadTransactionGUID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReleaseToContactID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseToContactID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProxyName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProxyName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReleaseType", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DebitReleaseID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "DebitReleaseID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = "&lt;Not In Settings>"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT DebitReleaseID, TransactionID, EntityID, CardNumber, IsLoaded, ACHTransID,"& _ 
                " ErrorMessage, VoidACHTransID, CardHash, LoadTransactionGUID, ReleaseToContactID"& _ 
                ", ProxyName, ReleaseType FROM dbo.DebitReleases"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overridable Overloads Function Fill(ByVal dataTable As dsDebitReleases.DebitReleasesDataTable) As Integer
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
        Public Overridable Overloads Function GetData() As dsDebitReleases.DebitReleasesDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsDebitReleases.DebitReleasesDataTable = New dsDebitReleases.DebitReleasesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overridable Overloads Function Update(ByVal dataTable As dsDebitReleases.DebitReleasesDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overridable Overloads Function Update(ByVal dataSet As dsDebitReleases) As Integer
            Return Me.Adapter.Update(dataSet, "DebitReleases")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overridable Overloads Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overridable Overloads Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overridable Overloads Function Delete(ByVal Original_DebitReleaseID As Integer, ByVal Original_TransactionID As Integer, ByVal Original_EntityID As Integer, ByVal Original_CardNumber As String, ByVal Original_IsLoaded As Boolean, ByVal Original_ACHTransID As Integer, ByVal Original_ErrorMessage As String, ByVal Original_VoidACHTransID As Integer, ByVal Original_CardHash As String, ByVal Original_LoadTransactionGUID As String, ByVal Original_ReleaseToContactID As Integer, ByVal Original_ProxyName As String, ByVal Original_ReleaseType As Short) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_DebitReleaseID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_EntityID,Integer)
            If (Original_CardNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CardNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_CardNumber,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_IsLoaded,Boolean)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_ACHTransID,Integer)
            If (Original_ErrorMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ErrorMessage")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_ErrorMessage,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_VoidACHTransID,Integer)
            If (Original_CardHash Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CardHash")
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_CardHash,String)
            End If
            If (Original_LoadTransactionGUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LoadTransactionGUID")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_LoadTransactionGUID,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_ReleaseToContactID,Integer)
            If (Original_ProxyName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_ProxyName,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_ReleaseType,Short)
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
        Public Overridable Overloads Function Insert(ByVal TransactionID As Integer, ByVal EntityID As Integer, ByVal CardNumber As String, ByVal IsLoaded As Boolean, ByVal ACHTransID As Integer, ByVal ErrorMessage As String, ByVal VoidACHTransID As Integer, ByVal CardHash As String, ByVal LoadTransactionGUID As String, ByVal ReleaseToContactID As Integer, ByVal ProxyName As String, ByVal ReleaseType As Short) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(TransactionID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(EntityID,Integer)
            If (CardNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CardNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(CardNumber,String)
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(IsLoaded,Boolean)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(ACHTransID,Integer)
            If (ErrorMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ErrorMessage")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(ErrorMessage,String)
            End If
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(VoidACHTransID,Integer)
            If (CardHash Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CardHash")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(CardHash,String)
            End If
            If (LoadTransactionGUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LoadTransactionGUID")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(LoadTransactionGUID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(ReleaseToContactID,Integer)
            If (ProxyName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(ProxyName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(ReleaseType,Short)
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
        Public Overridable Overloads Function Update(ByVal TransactionID As Integer, ByVal EntityID As Integer, ByVal CardNumber As String, ByVal IsLoaded As Boolean, ByVal ACHTransID As Integer, ByVal ErrorMessage As String, ByVal VoidACHTransID As Integer, ByVal CardHash As String, ByVal LoadTransactionGUID As String, ByVal ReleaseToContactID As Integer, ByVal ProxyName As String, ByVal ReleaseType As Short, ByVal Original_DebitReleaseID As Integer, ByVal Original_TransactionID As Integer, ByVal Original_EntityID As Integer, ByVal Original_CardNumber As String, ByVal Original_IsLoaded As Boolean, ByVal Original_ACHTransID As Integer, ByVal Original_ErrorMessage As String, ByVal Original_VoidACHTransID As Integer, ByVal Original_CardHash As String, ByVal Original_LoadTransactionGUID As String, ByVal Original_ReleaseToContactID As Integer, ByVal Original_ProxyName As String, ByVal Original_ReleaseType As Short, ByVal DebitReleaseID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(TransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(EntityID,Integer)
            If (CardNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CardNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(CardNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(IsLoaded,Boolean)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(ACHTransID,Integer)
            If (ErrorMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ErrorMessage")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(ErrorMessage,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(VoidACHTransID,Integer)
            If (CardHash Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CardHash")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(CardHash,String)
            End If
            If (LoadTransactionGUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LoadTransactionGUID")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(LoadTransactionGUID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(ReleaseToContactID,Integer)
            If (ProxyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(ProxyName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(ReleaseType,Short)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_DebitReleaseID,Integer)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_EntityID,Integer)
            If (Original_CardNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CardNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_CardNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_IsLoaded,Boolean)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_ACHTransID,Integer)
            If (Original_ErrorMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ErrorMessage")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_ErrorMessage,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_VoidACHTransID,Integer)
            If (Original_CardHash Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CardHash")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_CardHash,String)
            End If
            If (Original_LoadTransactionGUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LoadTransactionGUID")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_LoadTransactionGUID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_ReleaseToContactID,Integer)
            If (Original_ProxyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_ProxyName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_ReleaseType,Short)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(DebitReleaseID,Integer)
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
        Public Overridable Overloads Function Update(ByVal TransactionID As Integer, ByVal EntityID As Integer, ByVal CardNumber As String, ByVal IsLoaded As Boolean, ByVal ACHTransID As Integer, ByVal ErrorMessage As String, ByVal VoidACHTransID As Integer, ByVal CardHash As String, ByVal LoadTransactionGUID As String, ByVal ReleaseToContactID As Integer, ByVal ProxyName As String, ByVal ReleaseType As Short, ByVal Original_DebitReleaseID As Integer, ByVal Original_TransactionID As Integer, ByVal Original_EntityID As Integer, ByVal Original_CardNumber As String, ByVal Original_IsLoaded As Boolean, ByVal Original_ACHTransID As Integer, ByVal Original_ErrorMessage As String, ByVal Original_VoidACHTransID As Integer, ByVal Original_CardHash As String, ByVal Original_LoadTransactionGUID As String, ByVal Original_ReleaseToContactID As Integer, ByVal Original_ProxyName As String, ByVal Original_ReleaseType As Short) As Integer
            Return Me.Update(TransactionID, EntityID, CardNumber, IsLoaded, ACHTransID, ErrorMessage, VoidACHTransID, CardHash, LoadTransactionGUID, ReleaseToContactID, ProxyName, ReleaseType, Original_DebitReleaseID, Original_TransactionID, Original_EntityID, Original_CardNumber, Original_IsLoaded, Original_ACHTransID, Original_ErrorMessage, Original_VoidACHTransID, Original_CardHash, Original_LoadTransactionGUID, Original_ReleaseToContactID, Original_ProxyName, Original_ReleaseType, Original_DebitReleaseID)
        End Function
    End Class
    
End Namespace
