' Reads and writes rows of the dbo.FinancialInterfaces SQL Server table for a typed DataTable,
' using one SqlDataAdapter. The adapter's insert, update and delete commands, and a single select
' command, are built lazily on first use. Reading Adapter, Connection or CommandCollection creates
' that object on demand. The Connection and Transaction setters push their value into each command
' already built, so all commands share one connection and one transaction. Fill and GetData load
' rows through the select command; the Update overloads taking tables, datasets or rows let the
' adapter choose insert, update or delete per row, while Delete, Insert and the scalar Update
' overloads fill command parameters by position and run one command directly.
Namespace dsFinancialInterfacesTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class FinancialInterfacesTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        ''' <summary>
        ''' Adapter holding the table mapping and the insert, update and delete commands; assigned
        ''' only in InitAdapter, which runs on the first read of Adapter.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Shared connection; stays Nothing until the Connection getter runs InitConnection or a
        ''' caller assigns one through the setter.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Transaction pushed into every command by the Transaction setter; while it is Nothing the
        ''' commands run without an explicit transaction.
        ''' </summary>
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        ''' <summary>
        ''' Holds the select query at index 0, its only element; built on the first read of
        ''' CommandCollection.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' When True, Fill empties the target table before loading; the constructor starts it at
        ''' True.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' Exposes the adapter with SelectCommand guaranteed set, so code working through
        ''' ITableAdapter can fill from the raw adapter without first calling Fill or GetData, which
        ''' otherwise attach the select command.
        ''' </summary>
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim currentAdapter As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If (currentAdapter.SelectCommand Is Nothing) Then
                    ' Reading CommandCollection here may build it, bound to whatever Connection
                    ' currently returns.
                    currentAdapter.SelectCommand = Me.CommandCollection(0)
                End If
                Return currentAdapter
            End Get
        End Property
        
        ''' <summary>
        ''' Forwards to the Friend property so that assigning a connection through ITableAdapter
        ''' also re-points every command, exactly as a direct assignment does.
        ''' </summary>
        Private Property ITableAdapter_Connection() As Global.System.Data.SqlClient.SqlConnection Implements ITableAdapter.Connection
            Get
                Return Me.Connection
            End Get
            Set(value As Global.System.Data.SqlClient.SqlConnection)
                Me.Connection = value
            End Set
        End Property
        
        ''' <summary>
        ''' Forwards to the Friend property so a transaction assigned through ITableAdapter also
        ''' reaches the select query and all three data-modifying commands.
        ''' </summary>
        Private Property ITableAdapter_Transaction() As Global.System.Data.SqlClient.SqlTransaction Implements ITableAdapter.Transaction
            Get
                Return Me.Transaction
            End Get
            Set(value As Global.System.Data.SqlClient.SqlTransaction)
                Me.Transaction = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' With this default, calling Fill again replaces the table contents instead of adding
            ' to them.
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' First access builds all three data-modifying commands; InitAdapter itself reads
                ' Connection, so this may also create the connection from settings.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' Creates an unopened connection from application settings on first access;
                ' assigning a connection through the setter beforehand skips this.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' Stored before touching Adapter because reading Adapter may run InitAdapter,
                ' which reads Connection; with the field already set, freshly built commands pick
                ' up this value instead of a new settings-based connection. The previous
                ' connection is neither closed nor disposed here.
                Me._connection = value
                ' Each data-modifying command is re-pointed so none keeps using the previous
                ' connection.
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
                ' Reading CommandCollection may build the select command, which then already uses
                ' the new connection; the loop also covers it when it was built earlier.
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        ''' <summary>
        ''' Only stores and propagates the transaction; it neither begins, commits nor rolls one
        ''' back, and the caller owns its lifetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                ' SqlClient rejects running a command whose Transaction belongs to another
                ' connection, so Connection must be set to the transaction's connection before
                ' this. Assigning Nothing detaches every command from the transaction.
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    ' Includes the select query, so Fill and GetData also read inside the
                    ' transaction.
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                ' Reading Adapter builds it if needed, so the three data-modifying commands exist
                ' by this point and all receive the transaction.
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                ' The array is created once and reused; its command keeps whatever connection and
                ' transaction were last pushed in.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        ''' <summary>
        ''' Builds the table mapping and the three data-modifying commands; SelectCommand is not set
        ''' here but is attached from CommandCollection by Fill, GetData or DataAdapter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' Fill results arrive under the default source table name "Table"; this mapping routes
            ' them into the FinancialInterfaces DataTable, and each column maps to the same-named
            ' column.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "FinancialInterfaces"
            tableMapping.ColumnMappings.Add("FinancialInterfacesID", "FinancialInterfacesID")
            tableMapping.ColumnMappings.Add("Guid", "Guid")
            tableMapping.ColumnMappings.Add("Type", "Type")
            tableMapping.ColumnMappings.Add("DateCreated", "DateCreated")
            tableMapping.ColumnMappings.Add("IsComplete", "IsComplete")
            tableMapping.ColumnMappings.Add("TransactionID", "TransactionID")
            tableMapping.ColumnMappings.Add("EntityID", "EntityID")
            tableMapping.ColumnMappings.Add("FacilityID", "FacilityID")
            tableMapping.ColumnMappings.Add("Attempts", "Attempts")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' The WHERE clause requires every column to still equal the value the row had when
            ' read, so a row changed or removed elsewhere since then matches nothing and is left
            ' in place. Because Attempts is nullable, its test accepts either both values being
            ' NULL or the values being equal.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[FinancialInterfaces] WHERE (([FinancialInterfacesID] = @Origin"& _ 
                "al_FinancialInterfacesID) AND ([Guid] = @Original_Guid) AND ([Type] = @Original_"& _ 
                "Type) AND ([DateCreated] = @Original_DateCreated) AND ([IsComplete] = @Original_"& _ 
                "IsComplete) AND ([TransactionID] = @Original_TransactionID) AND ([EntityID] = @Or"& _ 
                "iginal_EntityID) AND ([FacilityID] = @Original_FacilityID) AND ((@IsNull_Attempts"& _ 
                " = 1 AND [Attempts] IS NULL) OR ([Attempts] = @Original_Attempts)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Parameters are added in the order Delete fills them, indices 0 to 9; each binds the
            ' Original version of its column, so adapter-driven deletes compare against values as
            ' loaded rather than as edited.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FinancialInterfacesID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FinancialInterfacesID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Guid", Global.System.Data.SqlDbType.UniqueIdentifier, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Guid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateCreated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCreated", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsComplete", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsComplete", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' With source-column null mapping set to True, the adapter supplies 1 here when the
            ' original Attempts is null and 0 otherwise, feeding the IsNull branch of the WHERE
            ' clause.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Attempts", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Attempts", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Attempts", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Attempts", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' The identity key is left out of the column list so the server assigns it. The
            ' trailing SELECT reads the inserted row back by SCOPE_IDENTITY(), which lets an
            ' adapter-driven insert copy the new FinancialInterfacesID into the DataRow.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[FinancialInterfaces] ([Guid], [Type], [DateCreated], [IsComple"& _ 
                "te], [TransactionID], [EntityID], [FacilityID], [Attempts]) VALUES (@Guid, @Type"& _ 
                ", @DateCreated, @IsComplete, @TransactionID, @EntityID, @FacilityID, @Attempts);"& _ 
                vbCrLf & "SELECT FinancialInterfacesID, Guid, Type, DateCreated, IsComplete, Tr"& _ 
                "ansactionID, EntityID, FacilityID, Attempts FROM FinancialInterfaces WHERE (Fina"& _ 
                "ncialInterfacesID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert parameters bind Current row values, in the order Insert fills them, indices 0
            ' to 7.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Guid", Global.System.Data.SqlDbType.UniqueIdentifier, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Guid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateCreated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCreated", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsComplete", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsComplete", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Attempts", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Attempts", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' SET writes all eight non-key columns; the WHERE is the same all-columns concurrency
            ' test as DELETE. The trailing SELECT re-reads the row by @FinancialInterfacesID so an
            ' adapter-driven update refreshes the DataRow with the stored values.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[FinancialInterfaces] SET [Guid] = @Guid, [Type] = @Type, [DateCreat"& _ 
                "ed] = @DateCreated, [IsComplete] = @IsComplete, [TransactionID] = @TransactionID"& _ 
                ", [EntityID] = @EntityID, [FacilityID] = @FacilityID, [Attempts] = @Attempts WHER"& _ 
                "E (([FinancialInterfacesID] = @Original_FinancialInterfacesID) AND ([Guid] = @Or"& _ 
                "iginal_Guid) AND ([Type] = @Original_Type) AND ([DateCreated] = @Original_DateCr"& _ 
                "eated) AND ([IsComplete] = @Original_IsComplete) AND ([TransactionID] = @Original"& _ 
                "_TransactionID) AND ([EntityID] = @Original_EntityID) AND ([FacilityID] = @Origin"& _ 
                "al_FacilityID) AND ((@IsNull_Attempts = 1 AND [Attempts] IS NULL) OR ([Attempts] "& _ 
                "= @Original_Attempts)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT FinancialInterfacesID, Guid, Type, DateCreated, "& _ 
                "IsComplete, TransactionID, EntityID, FacilityID, Attempts FROM FinancialInterface"& _ 
                "s WHERE (FinancialInterfacesID = @FinancialInterfacesID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Indices 0 to 7 carry new Current values, 8 to 17 the Original values for the WHERE,
            ' and 18 the key for the re-reading SELECT; the scalar Update overload writes to
            ' exactly these positions.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Guid", Global.System.Data.SqlDbType.UniqueIdentifier, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Guid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateCreated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCreated", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsComplete", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsComplete", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Attempts", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Attempts", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FinancialInterfacesID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FinancialInterfacesID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Guid", Global.System.Data.SqlDbType.UniqueIdentifier, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Guid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateCreated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCreated", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsComplete", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsComplete", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Same null-flag parameter as in DELETE: 1 when the original Attempts was null, 0
            ' otherwise.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Attempts", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Attempts", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Attempts", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Attempts", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Binds the Current key value, which is the one the SELECT uses to find the updated
            ' row.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FinancialInterfacesID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "FinancialInterfacesID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitConnection()
            ' Connection string comes from application settings; the connection is created closed
            ' and is opened only by the adapter or by the methods that run a command.
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.PelnoLioDB5ConnectionString1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' The VB array bound (0) gives one element, so CommandCollection.Length is 1 and index
            ' 0 is the only query.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' Selects every row with no filter, so Fill and GetData always load the whole table.
            Me._commandCollection(0).CommandText = "SELECT FinancialInterfacesID, Guid, Type, DateCreated, IsComplete, TransactionID,"& _ 
                " EntityID, FacilityID, Attempts FROM dbo.FinancialInterfaces"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsFinancialInterfaces.FinancialInterfacesDataTable) As Integer
            ' Attached on every call, so any SelectCommand that other code placed on the adapter
            ' is replaced here.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' When ClearBeforeFill is False, existing rows stay; fetched rows are added, or merged
            ' into matching rows where the table defines a primary key.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' The adapter opens the connection itself if it is closed and closes it again
            ' afterward; the result counts rows added or refreshed.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsFinancialInterfaces.FinancialInterfacesDataTable
            ' ClearBeforeFill is not consulted because a brand-new table is always filled.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsFinancialInterfaces.FinancialInterfacesDataTable = New dsFinancialInterfaces.FinancialInterfacesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsFinancialInterfaces.FinancialInterfacesDataTable) As Integer
            ' The adapter runs InsertCommand, UpdateCommand or DeleteCommand per row according to
            ' its RowState and skips unchanged rows. When an update or delete affects zero rows
            ' because the concurrency WHERE failed, it throws DBConcurrencyException. Returns the
            ' number of rows saved.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsFinancialInterfaces) As Integer
            ' Saves only the dataset's FinancialInterfaces table, with the same per-row rules as
            ' the table overload.
            Return Me.Adapter.Update(dataSet, "FinancialInterfaces")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' Wraps the single row in a one-element array so the array overload's per-row rules
            ' apply.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' Saves only the given rows, leaving other changed rows in their tables pending; the
            ' adapter accepts changes on each row it saves.
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_FinancialInterfacesID As Integer, ByVal Original_Guid As System.Guid, ByVal Original_Type As Integer, ByVal Original_DateCreated As Date, ByVal Original_IsComplete As Boolean, ByVal Original_TransactionID As Integer, ByVal Original_EntityID As Integer, ByVal Original_FacilityID As Integer, ByVal Original_Attempts As Global.System.Nullable(Of Integer)) As Integer
            ' Values go in by position, matching the parameter order built in InitAdapter;
            ' reordering the parameters there would send values to the wrong columns without any
            ' error.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_FinancialInterfacesID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Guid,System.Guid)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Type,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_DateCreated,Date)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_IsComplete,Boolean)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_EntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_FacilityID,Integer)
            ' For example, Original_Attempts = 3 sets the flag to 0 and the value to 3, so only a
            ' row with Attempts = 3 matches. Nothing sets the flag to 1 and the value to DBNull;
            ' because comparing with NULL does not yield true under default ANSI_NULLS, only the
            ' IS NULL branch can match.
            If (Original_Attempts.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Attempts.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            ' Remembers the state so the Finally block closes only a connection this method
            ' opened; a connection the caller opened, for example to share a transaction, stays
            ' open.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' Bitwise test of the Open flag; any state lacking it, such as Closed, triggers Open.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                ' Returns rows affected: 1 when the row matched and 0 when it was already changed
                ' or deleted. No exception is raised for 0, so callers must check the value.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Runs even when ExecuteNonQuery throws, so a failed command does not leave open a
                ' connection this method opened.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal Guid As System.Guid, ByVal Type As Integer, ByVal DateCreated As Date, ByVal IsComplete As Boolean, ByVal TransactionID As Integer, ByVal EntityID As Integer, ByVal FacilityID As Integer, ByVal Attempts As Global.System.Nullable(Of Integer)) As Integer
            ' FinancialInterfacesID is not a parameter because the server assigns it; this method
            ' returns only the affected-row count, so the new key does not reach the caller.
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(Guid,System.Guid)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(Type,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(DateCreated,Date)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(IsComplete,Boolean)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(TransactionID,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(EntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(FacilityID,Integer)
            ' Nothing becomes DBNull, which stores NULL in Attempts; no null flag is needed
            ' because INSERT has no WHERE clause.
            If (Attempts.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Attempts.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery discards the row returned by the trailing SELECT; the return
                ' value is the INSERT's count, 1 on success.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Guid As System.Guid, ByVal Type As Integer, ByVal DateCreated As Date, ByVal IsComplete As Boolean, ByVal TransactionID As Integer, ByVal EntityID As Integer, ByVal FacilityID As Integer, ByVal Attempts As Global.System.Nullable(Of Integer), ByVal Original_FinancialInterfacesID As Integer, ByVal Original_Guid As System.Guid, ByVal Original_Type As Integer, ByVal Original_DateCreated As Date, ByVal Original_IsComplete As Boolean, ByVal Original_TransactionID As Integer, ByVal Original_EntityID As Integer, ByVal Original_FacilityID As Integer, ByVal Original_Attempts As Global.System.Nullable(Of Integer), ByVal FinancialInterfacesID As Integer) As Integer
            ' Positions 0 to 7 take the new values, mirroring the SET clause order.
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Guid,System.Guid)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Type,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(DateCreated,Date)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(IsComplete,Boolean)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(TransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(EntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(FacilityID,Integer)
            ' Nothing writes NULL into Attempts.
            If (Attempts.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Attempts.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            ' Positions 8 to 17 take the values the caller last read; any mismatch with the stored
            ' row makes the UPDATE touch nothing.
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_FinancialInterfacesID,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_Guid,System.Guid)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_Type,Integer)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_DateCreated,Date)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_IsComplete,Boolean)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_EntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_FacilityID,Integer)
            ' Same flag-and-value pairing as in Delete, here at indices 16 and 17.
            If (Original_Attempts.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_Attempts.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            ' Used only by the trailing SELECT, whose rows ExecuteNonQuery discards; the SET
            ' clause never changes the key.
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(FinancialInterfacesID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' 1 when the original values still matched, 0 when the concurrency test failed; no
                ' exception is raised for 0.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Guid As System.Guid, ByVal Type As Integer, ByVal DateCreated As Date, ByVal IsComplete As Boolean, ByVal TransactionID As Integer, ByVal EntityID As Integer, ByVal FacilityID As Integer, ByVal Attempts As Global.System.Nullable(Of Integer), ByVal Original_FinancialInterfacesID As Integer, ByVal Original_Guid As System.Guid, ByVal Original_Type As Integer, ByVal Original_DateCreated As Date, ByVal Original_IsComplete As Boolean, ByVal Original_TransactionID As Integer, ByVal Original_EntityID As Integer, ByVal Original_FacilityID As Integer, ByVal Original_Attempts As Global.System.Nullable(Of Integer)) As Integer
            ' Passes Original_FinancialInterfacesID again as the final argument because the SET
            ' clause cannot change the key, so the re-reading SELECT targets the same row.
            ' Updating row 42, for example, sends 42 both to the WHERE test and to the SELECT.
            Return Me.Update(Guid, Type, DateCreated, IsComplete, TransactionID, EntityID, FacilityID, Attempts, Original_FinancialInterfacesID, Original_Guid, Original_Type, Original_DateCreated, Original_IsComplete, Original_TransactionID, Original_EntityID, Original_FacilityID, Original_Attempts, Original_FinancialInterfacesID)
        End Function
    End Class
    
End Namespace
