' Reads and writes rows of the dbo.PriceLists SQL Server table for a typed PriceLists data table.
' It does this through one SqlDataAdapter, one shared SqlConnection and an optional
' SqlTransaction. The adapter, the connection and the command array are each created the first
' time their property getter is read, and InitAdapter reads Connection, so the commands built
' there share one connection object. Fill and GetData run the single SELECT in the command array,
' while the table, dataset and row Update overloads let the adapter choose INSERT, UPDATE or
' DELETE for each row. The Insert, Delete and value-list Update methods fill positional parameters
' and execute one command directly, with UPDATE and DELETE matching on the original value of every
' column.
Namespace dsPriceListsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.ToolboxItem(True), _
     Global.System.ComponentModel.DataObjectAttribute(True), _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner" & _
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
    Public Class PriceListsTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter

        ''' <summary>
        ''' Holds the insert, update and delete commands and the table mapping once InitAdapter has
        ''' run. It is Nothing until then, so members read it through the Adapter property, which
        ''' builds it on first use.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter

        ''' <summary>
        ''' The connection used by the commands built in this class; Nothing until the Connection
        ''' getter builds one from the application settings or a caller assigns one.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection

        ''' <summary>
        ''' Stays Nothing unless a caller assigns a transaction. Only the Transaction setter copies
        ''' the value onto the commands, so writing this field directly leaves the commands running
        ''' without it.
        ''' </summary>
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction

        ''' <summary>
        ''' Query commands indexed by position. Only index 0, the full-table SELECT, is created, and
        ''' Fill, GetData and DataAdapter all use that index.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand

        ''' <summary>
        ''' When True, Fill empties the target table before loading; the constructor sets it to
        ''' True.
        ''' </summary>
        Private _clearBeforeFill As Boolean

        ''' <summary>
        ''' Exposes the adapter through the interface and makes sure a SelectCommand is present, so
        ''' a caller can fill through the returned adapter without first calling Fill or GetData.
        ''' </summary>
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                ' Reading Adapter here runs InitAdapter on first use, so the write commands exist
                ' as well as the select command.
                Dim currentAdapter As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                ' The select command is attached only when none is set yet, so a SelectCommand the
                ' caller assigned earlier is kept.
                If (currentAdapter.SelectCommand Is Nothing) Then
                    currentAdapter.SelectCommand = Me.CommandCollection(0)
                End If
                Return currentAdapter
            End Get
        End Property

        ''' <summary>
        ''' Interface implementation that forwards to the Friend Connection property. Code outside
        ''' the assembly can reach the connection through the interface, and assigning through it
        ''' still repoints every command.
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
        ''' Forwards to the Friend Transaction property, so a transaction set through the interface
        ''' is also copied onto every command.
        ''' </summary>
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
            ' With this default, Fill clears the table before loading; a caller must set
            ' ClearBeforeFill to False to keep existing rows.
            Me.ClearBeforeFill = True
        End Sub

        ''' <summary>
        ''' Lazily built adapter that every other member goes through. Because the getter builds the
        ''' adapter when the field is Nothing, the write commands exist before any method sets their
        ''' parameter values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' The first read triggers InitAdapter, which in turn reads Connection and may
                ' create the connection as well.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        ''' <summary>
        ''' Returns the connection, creating it from the settings connection string when none exists
        ''' yet. The getter only creates the object and does not open it; the adapter and the
        ''' methods below open it when needed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' Lazy creation means the connection string is read only on first use, not when
                ' the class is constructed.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection()
                End If
                Return Me._connection
            End Get
            Set(value As Global.System.Data.SqlClient.SqlConnection)
                ' The field is set before Adapter is read, because a first read of Adapter runs
                ' InitAdapter, which reads Connection. In this order the freshly built commands
                ' are created directly on the new value.
                Me._connection = value
                ' Each write command is repointed so that later saves run on the new connection,
                ' not the previous one.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' The query commands are repointed too. Reading CommandCollection creates them if
                ' needed, and they also pick up the field value that was just set.
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i), Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the stored value only. While it is Nothing, the commands run outside
        ''' any transaction.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set(value As Global.System.Data.SqlClient.SqlTransaction)
                ' Copies the transaction onto the select command and each write command. SqlClient
                ' requires a command's transaction to belong to the command's connection, so
                ' assign Connection to the connection that started the transaction before setting
                ' this property.
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                ' Reading Adapter builds the adapter if needed, so each write command exists when
                ' its transaction is assigned.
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

        ''' <summary>
        ''' Builds the query commands on first access and afterwards returns the same array, so
        ''' values set on them, such as Connection and Transaction, persist.
        ''' </summary>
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

        ''' <summary>
        ''' Affects Fill only. GetData always loads into a new table, so this flag does not matter
        ''' there.
        ''' </summary>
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

        ''' <summary>
        ''' Creates the adapter, its table mapping and the three write commands with their
        ''' parameters. The parameter order added here is what Insert, Delete and the value-list
        ''' Update index by number, so inserting, removing or reordering a parameter means changing
        ''' those indexes too.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' "Table" is the name a data adapter gives the first result set of a query. Mapping it
            ' to PriceLists lets Fill load into that typed table, and each column is mapped to the
            ' same name.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "PriceLists"
            tableMapping.ColumnMappings.Add("PriceListID", "PriceListID")
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("DateLastUpdated", "DateLastUpdated")
            tableMapping.ColumnMappings.Add("LastUpdateUserID", "LastUpdateUserID")
            tableMapping.ColumnMappings.Add("MarkupMethod", "MarkupMethod")
            tableMapping.ColumnMappings.Add("IsActive", "IsActive")
            tableMapping.ColumnMappings.Add("TaxRateDefault", "TaxRateDefault")
            tableMapping.ColumnMappings.Add("AllowedUserID", "AllowedUserID")
            tableMapping.ColumnMappings.Add("WarehousePricelistID", "WarehousePricelistID")
            tableMapping.ColumnMappings.Add("SeparateExemptions", "SeparateExemptions")
            Me._adapter.TableMappings.Add(tableMapping)
            ' The DELETE matches every column's original value, not only the key. It removes
            ' nothing if any column changed in the database since the row was loaded, and a save
            ' through the adapter then raises a concurrency exception for that row.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[PriceLists] WHERE (([PriceListID] = @Original_PriceListID) AN" & _
                "D ([Name] = @Original_Name) AND ([DateLastUpdated] = @Original_DateLastUpdated)" & _
                " AND ([LastUpdateUserID] = @Original_LastUpdateUserID) AND ([MarkupMethod] = @Or" & _
                "iginal_MarkupMethod) AND ([IsActive] = @Original_IsActive) AND ([TaxRateDefault]" & _
                " = @Original_TaxRateDefault) AND ([AllowedUserID] = @Original_AllowedUserID) AND" & _
                " ([WarehousePricelistID] = @Original_WarehousePricelistID) AND ([SeparateExempti" & _
                "ons] = @Original_SeparateExemptions))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Delete parameters bind to DataRowVersion.Original, so the values sent are those the
            ' row had when loaded or last accepted, not the edited ones. A size of 0 lets the size
            ' follow the value supplied.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PriceListID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceListID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Name", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateLastUpdated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateLastUpdated", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LastUpdateUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastUpdateUserID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MarkupMethod", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarkupMethod", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRateDefault", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRateDefault", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WarehousePricelistID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarehousePricelistID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SeparateExemptions", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SeparateExemptions", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' The INSERT omits PriceListID, and a second statement selects the new row by
            ' SCOPE_IDENTITY(), the identity value created in the current scope. When run through
            ' the adapter, that returned row refreshes the DataRow so it receives its
            ' database-assigned PriceListID.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[PriceLists] ([Name], [DateLastUpdated], [LastUpdateUserID], [M" & _
                "arkupMethod], [IsActive], [TaxRateDefault], [AllowedUserID], [WarehousePricelist" & _
                "ID], [SeparateExemptions]) VALUES (@Name, @DateLastUpdated, @LastUpdateUserID, @" & _
                "MarkupMethod, @IsActive, @TaxRateDefault, @AllowedUserID, @WarehousePricelistID," & _
                " @SeparateExemptions);" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT PriceListID, Name, DateLastUpdated, LastUpdateUserID, Markup" & _
                "Method, IsActive, TaxRateDefault, AllowedUserID, WarehousePricelistID, SeparateE" & _
                "xemptions FROM PriceLists WHERE (PriceListID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert parameters bind to DataRowVersion.Current, the values as edited in the row.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateLastUpdated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateLastUpdated", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastUpdateUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastUpdateUserID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MarkupMethod", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarkupMethod", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRateDefault", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRateDefault", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WarehousePricelistID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarehousePricelistID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SeparateExemptions", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SeparateExemptions", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' The UPDATE sets every non-key column and, like DELETE, is guarded by every original
            ' value. The trailing SELECT reloads the row by @PriceListID, so the DataRow picks up
            ' the stored values after the write.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[PriceLists] SET [Name] = @Name, [DateLastUpdated] = @DateLastUpdate" & _
                "d, [LastUpdateUserID] = @LastUpdateUserID, [MarkupMethod] = @MarkupMethod, [IsAc" & _
                "tive] = @IsActive, [TaxRateDefault] = @TaxRateDefault, [AllowedUserID] = @Allowe" & _
                "dUserID, [WarehousePricelistID] = @WarehousePricelistID, [SeparateExemptions] = @" & _
                "SeparateExemptions WHERE (([PriceListID] = @Original_PriceListID) AND ([Name] = " & _
                "@Original_Name) AND ([DateLastUpdated] = @Original_DateLastUpdated) AND ([LastUp" & _
                "dateUserID] = @Original_LastUpdateUserID) AND ([MarkupMethod] = @Original_Markup" & _
                "Method) AND ([IsActive] = @Original_IsActive) AND ([TaxRateDefault] = @Original_" & _
                "TaxRateDefault) AND ([AllowedUserID] = @Original_AllowedUserID) AND ([WarehouseP" & _
                "ricelistID] = @Original_WarehousePricelistID) AND ([SeparateExemptions] = @Origin" & _
                "al_SeparateExemptions));" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT PriceListID, Name, Date" & _
                "LastUpdated, LastUpdateUserID, MarkupMethod, IsActive, TaxRateDefault, AllowedUse" & _
                "rID, WarehousePricelistID, SeparateExemptions FROM PriceLists WHERE (PriceListID" & _
                " = @PriceListID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Positions 0 to 8 carry the new values from the Current row version, in the order the
            ' value-list Update fills them.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateLastUpdated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateLastUpdated", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastUpdateUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastUpdateUserID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MarkupMethod", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarkupMethod", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRateDefault", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRateDefault", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WarehousePricelistID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarehousePricelistID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SeparateExemptions", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SeparateExemptions", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            ' Positions 9 to 18 carry the Original row version for the WHERE clause; they and
            ' position 19 must keep this order for the value-list Update.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PriceListID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceListID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Name", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateLastUpdated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateLastUpdated", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LastUpdateUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastUpdateUserID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MarkupMethod", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarkupMethod", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRateDefault", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRateDefault", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WarehousePricelistID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarehousePricelistID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SeparateExemptions", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SeparateExemptions", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            ' Position 19 feeds the trailing SELECT from the current PriceListID. For a row whose
            ' key was not edited, this equals the original key.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PriceListID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceListID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        End Sub

        ''' <summary>
        ''' Creates the connection with the connection string from the application's default
        ''' settings; it is not opened here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.PelnoLioDB15169ConnectionString
        End Sub

        ''' <summary>
        ''' Builds the query commands, which here is the single full-table SELECT.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitCommandCollection()
            ' In Visual Basic the array bound is the upper index, so (0) gives exactly one slot.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            ' Reads Connection, creating it if needed, so this command shares the connection with
            ' the write commands.
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT PriceListID, Name, DateLastUpdated, LastUpdateUserID, MarkupMethod, IsActi" & _
                "ve, TaxRateDefault, AllowedUserID, WarehousePricelistID, SeparateExemptions FROM" & _
                " dbo.PriceLists"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub

        ''' <summary>
        ''' Loads every PriceLists row into the given table and returns the number of rows the
        ''' adapter added or refreshed. The adapter opens a closed connection for the read and
        ''' closes it again afterwards. For example, with ClearBeforeFill True and 3 existing rows,
        ''' the table is emptied and then holds exactly the database rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)> _
        Public Overloads Overridable Function Fill(dataTable As dsPricelists.PriceListsDataTable) As Integer
            ' SelectCommand is reset on each call, so a different SelectCommand assigned through
            ' DataAdapter is not used by Fill.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' When ClearBeforeFill is False, loaded rows are merged into the table. If the table
            ' defines a primary key, rows with a matching key are refreshed; otherwise the loaded
            ' rows are appended alongside the existing ones.
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            ' The count reflects only rows loaded by this call, not the table's total after a
            ' merge.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        ''' <summary>
        ''' Returns a new table holding every row. Unlike Fill, it returns the table rather than a
        ''' row count and never needs clearing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True)> _
        Public Overloads Overridable Function GetData() As dsPricelists.PriceListsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsPricelists.PriceListsDataTable = New dsPricelists.PriceListsDataTable()
            ' The row count returned by the adapter is discarded here; callers count the rows of
            ' the returned table instead.
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        ''' <summary>
        ''' Saves all pending changes in the table and returns the number of rows affected. The
        ''' adapter runs INSERT, UPDATE or DELETE for each row according to its RowState and skips
        ''' unchanged rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataTable As dsPricelists.PriceListsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        ''' <summary>
        ''' Same as the table overload, but works on the PriceLists table inside the given dataset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataSet As dsPricelists) As Integer
            ' The table name passed here selects which table of the dataset is saved.
            Return Me.Adapter.Update(dataSet, "PriceLists")
        End Function

        ''' <summary>
        ''' Saves a single row by wrapping it in a one-element array. It returns 1 when the row's
        ''' command affects one row and 0 for an unchanged row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataRow As Global.System.Data.DataRow) As Integer
            ' The array wrapper reuses the adapter's row-array save, so a single row gets the same
            ' command selection and concurrency handling as a batch.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        ''' <summary>
        ''' Saves only the given rows; each is handled according to its own RowState, and rows not
        ''' in the array are left pending.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

        ''' <summary>
        ''' Deletes the row whose ten columns all equal the given original values and returns the
        ''' number deleted: 1 on a match, or 0 if the row is gone or any column has changed. It
        ''' executes DeleteCommand directly, without involving any DataRow, so no exception is
        ''' raised on 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, True)> _
        Public Overloads Overridable Function Delete(Original_PriceListID As Integer, Original_Name As String, Original_DateLastUpdated As Date, Original_LastUpdateUserID As Integer, Original_MarkupMethod As Integer, Original_IsActive As Boolean, Original_TaxRateDefault As Integer, Original_AllowedUserID As Integer, Original_WarehousePricelistID As Integer, Original_SeparateExemptions As Boolean) As Integer
            ' Parameter indexes follow the order in which InitAdapter added them: 0 is the key, 1
            ' is Name, and so on through 9.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_PriceListID, Integer)
            ' Original_Name is the only reference-type argument, so it is the only one checked;
            ' the others are value types and cannot be Nothing.
            If (Original_Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Name")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Name, String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_DateLastUpdated, Date)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_LastUpdateUserID, Integer)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_MarkupMethod, Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_IsActive, Boolean)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_TaxRateDefault, Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_AllowedUserID, Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_WarehousePricelistID, Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_SeparateExemptions, Boolean)
            ' The state is recorded before opening so that the Finally block can restore it.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' ConnectionState is a flag set, so the Open bit is tested with And. A connection
            ' whose state lacks that bit is opened here.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closes only a connection this method opened, and it does so even when
                ' ExecuteNonQuery throws. A connection the caller had already opened, for example
                ' to run inside a Transaction, stays open: its state was Open, so it was neither
                ' opened nor closed here.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function

        ''' <summary>
        ''' Adds one row and returns the rows affected by the INSERT, normally 1. ExecuteNonQuery
        ''' discards the result of the read-back SELECT, so this method does not give the caller the
        ''' new PriceListID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, True)> _
        Public Overloads Overridable Function Insert(Name As String, DateLastUpdated As Date, LastUpdateUserID As Integer, MarkupMethod As Integer, IsActive As Boolean, TaxRateDefault As Integer, AllowedUserID As Integer, WarehousePricelistID As Integer, SeparateExemptions As Boolean) As Integer
            ' A Nothing Name raises ArgumentNullException before the connection is touched or the
            ' command runs.
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Name, String)
            End If
            ' Indexes 1 to 8 follow the INSERT parameter order set in InitAdapter.
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(DateLastUpdated, Date)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(LastUpdateUserID, Integer)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(MarkupMethod, Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(IsActive, Boolean)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(TaxRateDefault, Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(AllowedUserID, Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(WarehousePricelistID, Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(SeparateExemptions, Boolean)
            ' The connection is opened and restored in the same way as in Delete, leaving a
            ' caller-opened connection open.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open()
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

        ''' <summary>
        ''' Updates by explicit values: the nine new column values, the ten original values that
        ''' locate the row, and PriceListID for the reload SELECT. It returns the rows affected by
        ''' the UPDATE, 1 on a match or 0 when the original values no longer match the database, in
        ''' which case nothing changes and no exception is raised.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(Name As String, DateLastUpdated As Date, LastUpdateUserID As Integer, MarkupMethod As Integer, IsActive As Boolean, TaxRateDefault As Integer, AllowedUserID As Integer, WarehousePricelistID As Integer, SeparateExemptions As Boolean, Original_PriceListID As Integer, Original_Name As String, Original_DateLastUpdated As Date, Original_LastUpdateUserID As Integer, Original_MarkupMethod As Integer, Original_IsActive As Boolean, Original_TaxRateDefault As Integer, Original_AllowedUserID As Integer, Original_WarehousePricelistID As Integer, Original_SeparateExemptions As Boolean, PriceListID As Integer) As Integer
            ' Name and Original_Name are the only string arguments, and each is checked before its
            ' parameter is set.
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Name, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(DateLastUpdated, Date)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(LastUpdateUserID, Integer)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(MarkupMethod, Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(IsActive, Boolean)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(TaxRateDefault, Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(AllowedUserID, Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(WarehousePricelistID, Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(SeparateExemptions, Boolean)
            ' The original values start at index 9, in the order of the WHERE clause built in
            ' InitAdapter.
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_PriceListID, Integer)
            If (Original_Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Name")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_Name, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_DateLastUpdated, Date)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_LastUpdateUserID, Integer)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_MarkupMethod, Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_IsActive, Boolean)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_TaxRateDefault, Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_AllowedUserID, Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_WarehousePricelistID, Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_SeparateExemptions, Boolean)
            ' Index 19 drives the trailing SELECT, whose result ExecuteNonQuery discards, so its
            ' value does not affect what gets updated.
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(PriceListID, Integer)
            ' The connection is opened and restored in the same way as in Insert and Delete.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open()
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
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(Name As String, DateLastUpdated As Date, LastUpdateUserID As Integer, MarkupMethod As Integer, IsActive As Boolean, TaxRateDefault As Integer, AllowedUserID As Integer, WarehousePricelistID As Integer, SeparateExemptions As Boolean, Original_PriceListID As Integer, Original_Name As String, Original_DateLastUpdated As Date, Original_LastUpdateUserID As Integer, Original_MarkupMethod As Integer, Original_IsActive As Boolean, Original_TaxRateDefault As Integer, Original_AllowedUserID As Integer, Original_WarehousePricelistID As Integer, Original_SeparateExemptions As Boolean) As Integer
            Return Me.Update(Name, DateLastUpdated, LastUpdateUserID, MarkupMethod, IsActive, TaxRateDefault, AllowedUserID, WarehousePricelistID, SeparateExemptions, Original_PriceListID, Original_Name, Original_DateLastUpdated, Original_LastUpdateUserID, Original_MarkupMethod, Original_IsActive, Original_TaxRateDefault, Original_AllowedUserID, Original_WarehousePricelistID, Original_SeparateExemptions, Original_PriceListID)
        End Function
    End Class

End Namespace
