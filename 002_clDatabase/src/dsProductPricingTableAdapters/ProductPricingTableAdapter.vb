' Loads, inserts, updates and deletes rows of dbo.ProductPricing through one SqlDataAdapter,
' connection and full-table SELECT, all built on first use. The Connection and Transaction setters
' push their value onto every command, so all statements share one connection and, once assigned,
' one transaction. Fill and GetData install the SELECT and let the adapter load rows, while the
' DataTable, DataSet and DataRow overloads of Update let it pick insert, update or delete from
' each row's state. Delete, Insert and the value-list Update fill those same commands' parameters
' by position and execute them, opening the connection only when they find it closed.
Option Strict Off
Option Explicit On

Namespace dsProductPricingTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class ProductPricingTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        ''' <summary>
        ''' This class owns one adapter, one connection reference, an optional transaction, and a
        ''' one-element query array. All of them are created lazily and reused for the lifetime of
        ''' the instance.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Holds the one SqlConnection that every command of this instance points at. It stays
        ''' Nothing until the Connection getter builds one from settings or the Connection setter
        ''' assigns one. From then on the three write commands and the select command all refer to
        ''' this same object, so opening it once serves all of them.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' The transaction stays Nothing until assigned, and while it is Nothing no command is
        ''' enlisted.
        ''' </summary>
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        ''' <summary>
        ''' Holds the read commands, which here is one full-table SELECT at index 0. Fill and
        ''' GetData install that element as the adapter's SelectCommand, so it and
        ''' Adapter.SelectCommand are the same object, not two copies with separate settings.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' The field starts False; the constructor raises it to True.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' This exposes the shared adapter to code working through ITableAdapter. The select
        ''' command is filled in lazily so that a caller running Fill on the raw adapter gets the
        ''' full-table query. Changes made to the returned adapter or its commands affect every
        ''' later call on this instance.
        ''' </summary>
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                ' Going through Me.Adapter rather than the field makes sure the adapter exists. On
                ' the first call it is built with its write commands and table mapping.
                Dim sqlAdapter As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                ' A brand-new adapter has no SelectCommand, because InitAdapter sets only the
                ' write commands.
                If (sqlAdapter.SelectCommand Is Nothing) Then
                    ' Reading CommandCollection here can also build the select command now, bound
                    ' to Me.Connection as it stands at this moment.
                    sqlAdapter.SelectCommand = Me.CommandCollection(0)
                End If
                ' Every call returns the same adapter object. A caller that stores it therefore
                ' sees any later Connection or Transaction change made through this instance.
                Return sqlAdapter
            End Get
        End Property
        
        ''' <summary>
        ''' This is an explicit interface implementation, so code that holds only an ITableAdapter
        ''' can share one connection across adapters while Connection itself stays Friend. The
        ''' setter goes through Connection, so every command is repointed as well.
        ''' </summary>
        Private Property ITableAdapter_Connection() As Global.System.Data.SqlClient.SqlConnection Implements ITableAdapter.Connection
            Get
                ' Reading through the interface triggers the same lazy creation as the Friend
                ' property, so an interface caller never gets Nothing from this getter.
                Return Me.Connection
            End Get
            Set
                ' Through this setter an outside coordinator can put several adapters on one
                ' shared connection. That shared connection is what makes it possible to give all
                ' of them one transaction.
                Me.Connection = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting the transaction through the interface routes through Transaction, so all four
        ''' commands are enlisted together, as the setter requires.
        ''' </summary>
        Private Property ITableAdapter_Transaction() As Global.System.Data.SqlClient.SqlTransaction Implements ITableAdapter.Transaction
            Get
                ' The stored transaction object is returned as is. The getter does not check
                ' whether that transaction has already been committed or rolled back.
                Return Me.Transaction
            End Get
            Set
                ' The value flows through the class's own Transaction setter, so there is no
                ' separate interface copy. Reading Transaction on the class afterwards returns
                ' this same object.
                Me.Transaction = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing is opened or built here; the adapter, connection and commands are created on
        ''' first use.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            ' Calling the base Component constructor gives the instance the behaviour of a
            ' Component. No connection, adapter or command is touched here, so construction costs
            ' no database work.
            MyBase.New
            ' The default is True, so Fill replaces the table contents unless a caller opts into
            ' merging.
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' The adapter is created on first access. Reading this property can therefore also create
        ''' the connection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' The Nothing test is the only guard, so InitAdapter runs once per instance. Later
                ' reads return the same object, along with any changes callers made to it through
                ' DataAdapter.
                If (Me._adapter Is Nothing) Then
                    ' InitAdapter reads Me.Connection for each write command, so the first read of
                    ' Adapter can also create the connection from settings.
                    Me.InitAdapter
                End If
                ' Fill, GetData and every Update overload call Fill or Update on this one object.
                ' Its SelectCommand, table mapping and write commands are therefore shared across
                ' every operation of the instance.
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' The getter creates but never opens a connection. Opening happens in Fill, in
        ''' Adapter.Update, or in the Delete, Insert and Update methods, each of which closes it
        ''' again only if it opened it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' The test reads the field rather than the property, which avoids recursion.
                ' InitConnection assigns the field directly.
                If (Me._connection Is Nothing) Then
                    ' InitConnection only builds and configures the object. Opening is left to the
                    ' operation that needs it.
                    Me.InitConnection
                End If
                ' Every command built after this point is bound to the object returned here. That
                ' is why the setter must reassign commands that already exist when a different
                ' connection is supplied.
                Return Me._connection
            End Get
            Set
                ' Assigning _connection first matters. If the adapter or the command array has not
                ' been built yet, reading Me.Adapter or Me.CommandCollection below builds them
                ' now, and their setup reads Me.Connection. Because the field already holds the
                ' new value, they bind to it instead of creating a second connection from
                ' settings. Commands that already exist are repointed by the checks and the loop
                ' that follow. The previous connection is neither closed nor disposed here;
                ' whoever created it still owns it.
                Me._connection = value
                ' Me.Adapter is read before each test. On a fresh instance, the first assignment
                ' to Connection therefore builds the adapter here; its commands already hold
                ' value, and these lines assign it a second time.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                ' The delete command is repointed on its own, apart from insert and update. Each
                ' test guards only against a caller having set that command to Nothing on the
                ' adapter exposed through DataAdapter.
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' The index starts at 0 so that the select command at index 0 is included in the
                ' repointing.
                Dim i As Integer = 0
                ' SelectCommand is the same object as CommandCollection(0), so this loop also
                ' repoints the read query.
                Do While (i < Me.CommandCollection.Length)
                    ' The Nothing test on each element means an empty slot is skipped instead of
                    ' raising NullReferenceException.
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        ' The array is already typed SqlCommand, so the CType only restates the
                        ' element type and converts nothing.
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        ''' <summary>
        ''' This returns Nothing until a transaction is assigned, and Nothing means commands run in
        ''' autocommit mode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                ' The getter returns whatever was last assigned and never reads the commands. A
                ' transaction set directly on a command through DataAdapter is therefore not
                ' reflected here.
                Return Me._transaction
            End Get
            Set
                ' SqlClient requires every command run on a connection with a pending local
                ' transaction to carry that transaction in its Transaction property, or execution
                ' throws. So the value goes to the select command and to all three write commands
                ' together. Set Connection to the transaction's own connection first, because a
                ' command whose connection differs from the transaction's also throws when it
                ' runs. Assigning Nothing detaches every command again, and later statements then
                ' run in autocommit mode.
                Me._transaction = value
                ' Reading CommandCollection in the loop condition builds the select command first
                ' if needed. A transaction assigned before any Fill therefore still reaches the
                ' read query.
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    ' Every element gets the field value, which is the value just assigned,
                    ' including Nothing.
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                ' Me.Adapter builds the adapter on first read. After this setter runs, all three
                ' write commands exist and carry the transaction, even if no write has happened
                ' yet.
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    ' Insert, Delete and the value-list Update execute these same command objects.
                    ' They run inside the assigned transaction with no further setup.
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The command array is built on first access, and building it reads Me.Connection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                ' The test is on the field, so InitCommandCollection runs at most once. After
                ' that, the same array and command objects come back on every call.
                If (Me._commandCollection Is Nothing) Then
                    ' InitCommandCollection does not read _transaction. This stays consistent
                    ' because the Transaction setter builds this array before enlisting its
                    ' commands.
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' ClearBeforeFill is consulted only by Fill. GetData always loads into a new table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                ' The getter only returns the field. Fill reads it once per call, just before it
                ' decides whether to clear the table.
                Return Me._clearBeforeFill
            End Get
            Set
                ' A change takes effect on the next Fill call. It does not alter rows already in
                ' any table.
                Me._clearBeforeFill = value
            End Set
        End Property
        
        ''' <summary>
        ''' Builds the adapter once, in a fixed order: first the mapping from the query's result set
        ''' to the typed table, then the delete, insert and update commands with their parameters.
        ''' Each command is bound to Me.Connection as it is created, and none is given a transaction
        ''' here; the Transaction setter supplies that. The select command is not built here either.
        ''' The adapter receives it from CommandCollection when Fill, GetData or DataAdapter runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            ' All three write commands are built once and then reused. The Delete, Insert and
            ' Update methods overwrite their parameter values in place, so two calls running at
            ' the same time on one instance would overwrite each other's values.
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            ' Fill names its first result set "Table", and this mapping directs it into the
            ' ProductPricing DataTable. Each source column maps to a column of the same name. A
            ' column renamed in the SELECT would not land in the typed column of its old name
            ' unless its mapping changes too.
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' The source name must be "Table", because that is the name DbDataAdapter gives the
            ' first result set when no other name is supplied. With any other string, Fill would
            ' not use this mapping.
            tableMapping.SourceTable = "Table"
            ' Update(DataTable) compares this target name with the table's own name. When they
            ' match, the column mappings below are used while rows are sent.
            tableMapping.DataSetTable = "ProductPricing"
            ' PricingID is mapped like every other column even though insert and update never
            ' write it. The refresh SELECTs return it, and this mapping is what lets that value
            ' land in the row's PricingID.
            tableMapping.ColumnMappings.Add("PricingID", "PricingID")
            tableMapping.ColumnMappings.Add("ProductID", "ProductID")
            tableMapping.ColumnMappings.Add("PriceListID", "PriceListID")
            tableMapping.ColumnMappings.Add("ResidentPrice", "ResidentPrice")
            tableMapping.ColumnMappings.Add("SitePrice", "SitePrice")
            tableMapping.ColumnMappings.Add("TaxRate", "TaxRate")
            tableMapping.ColumnMappings.Add("MarkupPercent", "MarkupPercent")
            tableMapping.ColumnMappings.Add("IsActive", "IsActive")
            tableMapping.ColumnMappings.Add("IsTaxable", "IsTaxable")
            tableMapping.ColumnMappings.Add("PickList", "PickList")
            tableMapping.ColumnMappings.Add("CommissionableAmount", "CommissionableAmount")
            tableMapping.ColumnMappings.Add("ExemptAmount", "ExemptAmount")
            tableMapping.ColumnMappings.Add("IsAutoPrice", "IsAutoPrice")
            tableMapping.ColumnMappings.Add("IsIndigent", "IsIndigent")
            tableMapping.ColumnMappings.Add("OutOfStock", "OutOfStock")
            tableMapping.ColumnMappings.Add("UserID", "UserID")
            ' All 40 columns map one to one, from PricingID at position 0 to TaxExemptAmount at
            ' 39. The select list, the refresh SELECTs and the parameter positions of the write
            ' commands all follow this same order.
            tableMapping.ColumnMappings.Add("DateChanged", "DateChanged")
            tableMapping.ColumnMappings.Add("TaxRate2", "TaxRate2")
            tableMapping.ColumnMappings.Add("TaxRate3", "TaxRate3")
            tableMapping.ColumnMappings.Add("TaxRate4", "TaxRate4")
            tableMapping.ColumnMappings.Add("IsTaxable2", "IsTaxable2")
            tableMapping.ColumnMappings.Add("IsTaxable3", "IsTaxable3")
            tableMapping.ColumnMappings.Add("IsTaxable4", "IsTaxable4")
            tableMapping.ColumnMappings.Add("Mass", "Mass")
            tableMapping.ColumnMappings.Add("Volume", "Volume")
            tableMapping.ColumnMappings.Add("IsActiveWeb", "IsActiveWeb")
            tableMapping.ColumnMappings.Add("WebPrice", "WebPrice")
            tableMapping.ColumnMappings.Add("IsActiveVend", "IsActiveVend")
            tableMapping.ColumnMappings.Add("VendPrice", "VendPrice")
            tableMapping.ColumnMappings.Add("WebMarkupPercent", "WebMarkupPercent")
            tableMapping.ColumnMappings.Add("VendMarkupPercent", "VendMarkupPercent")
            tableMapping.ColumnMappings.Add("WebTaxable", "WebTaxable")
            tableMapping.ColumnMappings.Add("WebTaxable2", "WebTaxable2")
            tableMapping.ColumnMappings.Add("WebTaxable3", "WebTaxable3")
            tableMapping.ColumnMappings.Add("WebTaxable4", "WebTaxable4")
            tableMapping.ColumnMappings.Add("WebTaxRate", "WebTaxRate")
            tableMapping.ColumnMappings.Add("WebTaxRate2", "WebTaxRate2")
            tableMapping.ColumnMappings.Add("WebTaxRate3", "WebTaxRate3")
            tableMapping.ColumnMappings.Add("WebTaxRate4", "WebTaxRate4")
            ' TaxExemptAmount is the last column and the only one that the delete and update
            ' statements compare in a NULL-aware way.
            tableMapping.ColumnMappings.Add("TaxExemptAmount", "TaxExemptAmount")
            ' Adding the mapping to the adapter's collection is what makes it apply to both Fill
            ' and Update on this adapter.
            Me._adapter.TableMappings.Add(tableMapping)
            ' The delete command is created first and configured in place. The Delete method
            ' reaches it as Adapter.DeleteCommand and writes by index, so a replacement object
            ' would need exactly the same parameter layout.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' Reading Me.Connection creates a connection from settings if none has been assigned
            ' yet. When this runs from the Connection setter, the field already holds the new
            ' value.
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' This is an optimistic-concurrency delete. The row is removed only if every column
            ' still holds the value it had when it was read, so a change by anyone else in between
            ' leaves 0 rows affected. Through Adapter.Update a 0 count raises
            ' DBConcurrencyException; through the Delete method it simply returns 0. Every column
            ' except TaxExemptAmount uses a plain =, which is never true against NULL. A row with
            ' NULL in any of those columns therefore cannot be matched by this statement.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[ProductPricing] WHERE (([PricingID] = @Original_PricingID) AN"& _ 
                "D ([ProductID] = @Original_ProductID) AND ([PriceListID] = @Original_PriceListI"& _ 
                "D) AND ([ResidentPrice] = @Original_ResidentPrice) AND ([SitePrice] = @Original"& _ 
                "_SitePrice) AND ([TaxRate] = @Original_TaxRate) AND ([MarkupPercent] = @Origina"& _ 
                "l_MarkupPercent) AND ([IsActive] = @Original_IsActive) AND ([IsTaxable] = @Orig"& _ 
                "inal_IsTaxable) AND ([PickList] = @Original_PickList) AND ([CommissionableAmoun"& _ 
                "t] = @Original_CommissionableAmount) AND ([ExemptAmount] = @Original_ExemptAmou"& _ 
                "nt) AND ([IsAutoPrice] = @Original_IsAutoPrice) AND ([IsIndigent] = @Original_I"& _ 
                "sIndigent) AND ([OutOfStock] = @Original_OutOfStock) AND ([UserID] = @Original_"& _ 
                "UserID) AND ([DateChanged] = @Original_DateChanged) AND ([TaxRate2] = @Original"& _ 
                "_TaxRate2) AND ([TaxRate3] = @Original_TaxRate3) AND ([TaxRate4] = @Original_Ta"& _ 
                "xRate4) AND ([IsTaxable2] = @Original_IsTaxable2) AND ([IsTaxable3] = @Original_"& _ 
                "IsTaxable3) AND ([IsTaxable4] = @Original_IsTaxable4) AND ([Mass] = @Original_Ma"& _ 
                "ss) AND ([Volume] = @Original_Volume) AND ([IsActiveWeb] = @Original_IsActiveWeb"& _ 
                ") AND ([WebPrice] = @Original_WebPrice) AND ([IsActiveVend] = @Original_IsActive"& _ 
                "Vend) AND ([VendPrice] = @Original_VendPrice) AND ([WebMarkupPercent] = @Origina"& _ 
                "l_WebMarkupPercent) AND ([VendMarkupPercent] = @Original_VendMarkupPercent) AND "& _ 
                "([WebTaxable] = @Original_WebTaxable) AND ([WebTaxable2] = @Original_WebTaxable2"& _ 
                ") AND ([WebTaxable3] = @Original_WebTaxable3) AND ([WebTaxable4] = @Original_Web"& _ 
                "Taxable4) AND ([WebTaxRate] = @Original_WebTaxRate) AND ([WebTaxRate2] = @Origin"& _ 
                "al_WebTaxRate2) AND ([WebTaxRate3] = @Original_WebTaxRate3) AND ([WebTaxRate4] ="& _ 
                " @Original_WebTaxRate4) AND ((@IsNull_TaxExemptAmount = 1 AND [TaxExemptAmount]"& _ 
                " IS NULL) OR ([TaxExemptAmount] = @Original_TaxExemptAmount)))"
            ' With CommandType.Text the string is sent as an ad hoc batch. SqlClient binds the
            ' named parameters to it through sp_executesql.
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Parameter positions 0–38 hold the originals in column order, 39 is the null flag and
            ' 40 is @Original_TaxExemptAmount; the Delete method assigns by these indexes, so the
            ' Add order must not change. Every parameter here reads DataRowVersion.Original, which
            ' is the value as loaded or last accepted, not the edited value. That is what lets the
            ' WHERE clause detect changes made by others.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PricingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PricingID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The constructor arguments run in this order: name, SqlDbType, size, direction,
            ' precision, scale, source column, row version and the null-mapping flag. A size of 0
            ' leaves the size to SqlClient, and for Int, Bit and DateTime the size is fixed
            ' anyway.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' A deleted DataRow keeps only its Original version, so every delete parameter has to
            ' read Original. A Current version would not exist for the row being removed.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PriceListID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceListID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Example of the concurrency rule. The row was read with ResidentPrice 250, and
            ' someone else has since stored 260. This parameter carries 250, so [ResidentPrice] =
            ' 250 is false, the DELETE affects 0 rows, and nothing is removed.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SitePrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SitePrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarkupPercent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Boolean columns are sent as Bit, so a row value of True is compared as 1 and False
            ' as 0.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsTaxable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PickList", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PickList", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CommissionableAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionableAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ExemptAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ExemptAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsAutoPrice", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsAutoPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsIndigent", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIndigent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OutOfStock", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OutOfStock", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' DateChanged is compared as DateTime. An original taken from the loaded row carries
            ' the stored value and so matches. A value built elsewhere must agree with the stored
            ' value to the column's precision in order to match.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateChanged", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateChanged", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsTaxable2", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsTaxable3", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsTaxable4", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Index 23 here equals Mass's position in the select list. In the delete, every
            ' original sits at its own column position, and that rule has to hold for any column
            ' added later.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Mass", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mass", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Volume", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Volume", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActiveWeb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActiveWeb", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActiveVend", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActiveVend", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebMarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebMarkupPercent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendMarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendMarkupPercent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxable2", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxable3", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxable4", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Index 38 ends the run of plain comparisons. The next two entries carry out the
            ' NULL-aware test for TaxExemptAmount.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Passing True for sourceColumnNullMapping makes the adapter fill
            ' @IsNull_TaxExemptAmount itself during Adapter.Update. It sets 1 when the original
            ' TaxExemptAmount is DBNull and 0 otherwise, which selects the IS NULL branch of the
            ' WHERE clause. This parameter and @Original_TaxExemptAmount must stay at positions 39
            ' and 40, because the Delete method writes them by index.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TaxExemptAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxExemptAmount", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Index 40 carries the original TaxExemptAmount for the equality branch. When the
            ' row's original is DBNull, the adapter sends DBNull here; the equality then cannot be
            ' true, and the IS NULL branch decides instead.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxExemptAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxExemptAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The insert command gets its own parameter collection. The same parameter names can
            ' therefore appear in several commands without clashing.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' It is bound through the same Me.Connection read, so all three write commands end up
            ' on one connection object.
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' The INSERT leaves out PricingID because the server assigns it. The SELECT that
            ' follows reads the new row back using SCOPE_IDENTITY(), which returns only the
            ' identity created in this batch's scope, not one created by a trigger. During
            ' Adapter.Update the returned row is copied into the DataRow, since UpdatedRowSource
            ' defaults to Both, so the new PricingID appears there. The CR LF between the
            ' statements is only a separator; the semicolon ends the INSERT.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[ProductPricing] ([ProductID], [PriceListID], [ResidentPrice], "& _ 
                "[SitePrice], [TaxRate], [MarkupPercent], [IsActive], [IsTaxable], [PickList], [C"& _ 
                "ommissionableAmount], [ExemptAmount], [IsAutoPrice], [IsIndigent], [OutOfStock]"& _ 
                ", [UserID], [DateChanged], [TaxRate2], [TaxRate3], [TaxRate4], [IsTaxable2], [Is"& _ 
                "Taxable3], [IsTaxable4], [Mass], [Volume], [IsActiveWeb], [WebPrice], [IsActiveV"& _ 
                "end], [VendPrice], [WebMarkupPercent], [VendMarkupPercent], [WebTaxable], [WebTa"& _ 
                "xable2], [WebTaxable3], [WebTaxable4], [WebTaxRate], [WebTaxRate2], [WebTaxRate3"& _ 
                "], [WebTaxRate4], [TaxExemptAmount]) VALUES (@ProductID, @PriceListID, @Residen"& _ 
                "tPrice, @SitePrice, @TaxRate, @MarkupPercent, @IsActive, @IsTaxable, @PickList,"& _ 
                " @CommissionableAmount, @ExemptAmount, @IsAutoPrice, @IsIndigent, @OutOfStock, "& _ 
                "@UserID, @DateChanged, @TaxRate2, @TaxRate3, @TaxRate4, @IsTaxable2, @IsTaxable3"& _ 
                ", @IsTaxable4, @Mass, @Volume, @IsActiveWeb, @WebPrice, @IsActiveVend, @VendPric"& _ 
                "e, @WebMarkupPercent, @VendMarkupPercent, @WebTaxable, @WebTaxable2, @WebTaxable"& _ 
                "3, @WebTaxable4, @WebTaxRate, @WebTaxRate2, @WebTaxRate3, @WebTaxRate4, @TaxExem"& _ 
                "ptAmount);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT PricingID, ProductID, PriceListID, Re"& _ 
                "sidentPrice, SitePrice, TaxRate, MarkupPercent, IsActive, IsTaxable, PickList, C"& _ 
                "ommissionableAmount, ExemptAmount, IsAutoPrice, IsIndigent, OutOfStock, UserID,"& _ 
                " DateChanged, TaxRate2, TaxRate3, TaxRate4, IsTaxable2, IsTaxable3, IsTaxable4, "& _ 
                "Mass, Volume, IsActiveWeb, WebPrice, IsActiveVend, VendPrice, WebMarkupPercent, "& _ 
                "VendMarkupPercent, WebTaxable, WebTaxable2, WebTaxable3, WebTaxable4, WebTaxRate"& _ 
                ", WebTaxRate2, WebTaxRate3, WebTaxRate4, TaxExemptAmount FROM ProductPricing WHE"& _ 
                "RE (PricingID = SCOPE_IDENTITY())"
            ' The two statements go to the server as one batch in one round trip. That shared
            ' scope is what lets SCOPE_IDENTITY() in the SELECT see the identity value produced by
            ' the INSERT.
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Parameters read DataRowVersion.Current, so the edited values are what get written.
            ' The Insert method fills them by index 0–38, so this Add order has to match its
            ' argument order.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 1 is PriceListID, which is column 2 of the select list. Insert parameters
            ' start with the first non-key column, so each index is one less than its column's
            ' position. For example, Mass is column 23 and insert index 22.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PriceListID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceListID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SitePrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SitePrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarkupPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsTaxable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PickList", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PickList", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CommissionableAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionableAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ExemptAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ExemptAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsAutoPrice", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsAutoPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsIndigent", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIndigent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OutOfStock", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OutOfStock", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' During Adapter.Update this reads the row's current DateChanged, so it must be set on
            ' the row before saving. A DBNull there is sent as NULL.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateChanged", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateChanged", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsTaxable2", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsTaxable3", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsTaxable4", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mass", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mass", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Volume", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Volume", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActiveWeb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActiveWeb", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActiveVend", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActiveVend", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebMarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebMarkupPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendMarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendMarkupPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxable2", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxable3", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxable4", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 38 is the last of the 39 insert parameters and matches the last column of the
            ' INSERT list. Insert needs no null flag, because a DBNull current value is simply
            ' sent as NULL.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxExemptAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxExemptAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The update command is built last. It is the only command that carries both the
            ' Current and the Original version of the same columns, so one DataRow supplies new
            ' values for SET and old values for WHERE in a single call.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' SET writes all 39 non-key columns on every call, even those that did not change. The
            ' WHERE clause repeats the full original-value comparison used by the delete, so a row
            ' changed elsewhere since it was read is left untouched and 0 rows are reported.
            ' PricingID is not in SET, so the key never changes. The trailing SELECT reads the row
            ' back by @PricingID so that Adapter.Update can copy server-side values into the
            ' DataRow. For that read-back to hit the row just written, @PricingID must equal the
            ' original key.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[ProductPricing] SET [ProductID] = @ProductID, [PriceListID] = @Pri"& _ 
                "ceListID, [ResidentPrice] = @ResidentPrice, [SitePrice] = @SitePrice, [TaxRate] "& _ 
                "= @TaxRate, [MarkupPercent] = @MarkupPercent, [IsActive] = @IsActive, [IsTaxable"& _ 
                "] = @IsTaxable, [PickList] = @PickList, [CommissionableAmount] = @Commissionabl"& _ 
                "eAmount, [ExemptAmount] = @ExemptAmount, [IsAutoPrice] = @IsAutoPrice, [IsIndige"& _ 
                "nt] = @IsIndigent, [OutOfStock] = @OutOfStock, [UserID] = @UserID, [DateChanged]"& _ 
                " = @DateChanged, [TaxRate2] = @TaxRate2, [TaxRate3] = @TaxRate3, [TaxRate4] = @T"& _ 
                "axRate4, [IsTaxable2] = @IsTaxable2, [IsTaxable3] = @IsTaxable3, [IsTaxable4] = "& _ 
                "@IsTaxable4, [Mass] = @Mass, [Volume] = @Volume, [IsActiveWeb] = @IsActiveWeb, "& _ 
                "[WebPrice] = @WebPrice, [IsActiveVend] = @IsActiveVend, [VendPrice] = @VendPrice"& _ 
                ", [WebMarkupPercent] = @WebMarkupPercent, [VendMarkupPercent] = @VendMarkupPerce"& _ 
                "nt, [WebTaxable] = @WebTaxable, [WebTaxable2] = @WebTaxable2, [WebTaxable3] = @W"& _ 
                "ebTaxable3, [WebTaxable4] = @WebTaxable4, [WebTaxRate] = @WebTaxRate, [WebTaxRat"& _ 
                "e2] = @WebTaxRate2, [WebTaxRate3] = @WebTaxRate3, [WebTaxRate4] = @WebTaxRate4, "& _ 
                "[TaxExemptAmount] = @TaxExemptAmount WHERE (([PricingID] = @Original_PricingID)"& _ 
                " AND ([ProductID] = @Original_ProductID) AND ([PriceListID] = @Original_PriceL"& _ 
                "istID) AND ([ResidentPrice] = @Original_ResidentPrice) AND ([SitePrice] = @Orig"& _ 
                "inal_SitePrice) AND ([TaxRate] = @Original_TaxRate) AND ([MarkupPercent] = @Ori"& _ 
                "ginal_MarkupPercent) AND ([IsActive] = @Original_IsActive) AND ([IsTaxable] = @"& _ 
                "Original_IsTaxable) AND ([PickList] = @Original_PickList) AND ([CommissionableAm"& _ 
                "ount] = @Original_CommissionableAmount) AND ([ExemptAmount] = @Original_ExemptA"& _ 
                "mount) AND ([IsAutoPrice] = @Original_IsAutoPrice) AND ([IsIndigent] = @Original"& _ 
                "_IsIndigent) AND ([OutOfStock] = @Original_OutOfStock) AND ([UserID] = @Original"& _ 
                "_UserID) AND ([DateChanged] = @Original_DateChanged) AND ([TaxRate2] = @Original"& _ 
                "_TaxRate2) AND ([TaxRate3] = @Original_TaxRate3) AND ([TaxRate4] = @Original_Tax"& _ 
                "Rate4) AND ([IsTaxable2] = @Original_IsTaxable2) AND ([IsTaxable3] = @Original_Is"& _ 
                "Taxable3) AND ([IsTaxable4] = @Original_IsTaxable4) AND ([Mass] = @Original_Mass"& _ 
                ") AND ([Volume] = @Original_Volume) AND ([IsActiveWeb] = @Original_IsActiveWeb) "& _ 
                "AND ([WebPrice] = @Original_WebPrice) AND ([IsActiveVend] = @Original_IsActiveVe"& _ 
                "nd) AND ([VendPrice] = @Original_VendPrice) AND ([WebMarkupPercent] = @Original_"& _ 
                "WebMarkupPercent) AND ([VendMarkupPercent] = @Original_VendMarkupPercent) AND (["& _ 
                "WebTaxable] = @Original_WebTaxable) AND ([WebTaxable2] = @Original_WebTaxable2) "& _ 
                "AND ([WebTaxable3] = @Original_WebTaxable3) AND ([WebTaxable4] = @Original_WebTa"& _ 
                "xable4) AND ([WebTaxRate] = @Original_WebTaxRate) AND ([WebTaxRate2] = @Original"& _ 
                "_WebTaxRate2) AND ([WebTaxRate3] = @Original_WebTaxRate3) AND ([WebTaxRate4] = @"& _ 
                "Original_WebTaxRate4) AND ((@IsNull_TaxExemptAmount = 1 AND [TaxExemptAmount] I"& _ 
                "S NULL) OR ([TaxExemptAmount] = @Original_TaxExemptAmount)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELE"& _ 
                "CT PricingID, ProductID, PriceListID, ResidentPrice, SitePrice, TaxRate, MarkupP"& _ 
                "ercent, IsActive, IsTaxable, PickList, CommissionableAmount, ExemptAmount, IsAut"& _ 
                "oPrice, IsIndigent, OutOfStock, UserID, DateChanged, TaxRate2, TaxRate3, TaxRate"& _ 
                "4, IsTaxable2, IsTaxable3, IsTaxable4, Mass, Volume, IsActiveWeb, WebPrice, IsAc"& _ 
                "tiveVend, VendPrice, WebMarkupPercent, VendMarkupPercent, WebTaxable, WebTaxabl"& _ 
                "e2, WebTaxable3, WebTaxable4, WebTaxRate, WebTaxRate2, WebTaxRate3, WebTaxRate4,"& _ 
                " TaxExemptAmount FROM ProductPricing WHERE (PricingID = @PricingID)"
            ' As with insert, the UPDATE and the refresh SELECT travel as one batch. The SELECT
            ' therefore sees the row after the UPDATE, on the same connection and in the same
            ' transaction.
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Parameter positions are fixed and the Update method fills them by index. Positions
            ' 0–38 are the new values, 39–77 are the originals from PricingID to WebTaxRate4, 78
            ' is @IsNull_TaxExemptAmount, 79 is @Original_TaxExemptAmount, and 80 is @PricingID,
            ' for 81 in all. Inserting, removing or reordering one Add shifts every later index
            ' the Update method relies on.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 1. The SET parameters use the same positions as the insert command: each
            ' position is the column position minus one, because PricingID is left out.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PriceListID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceListID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SitePrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SitePrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarkupPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsTaxable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PickList", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PickList", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CommissionableAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionableAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ExemptAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ExemptAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsAutoPrice", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsAutoPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsIndigent", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIndigent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OutOfStock", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OutOfStock", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 15 holds the row's current DateChanged for SET. The row's Original DateChanged
            ' goes separately to index 55 for the WHERE clause.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateChanged", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateChanged", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsTaxable2", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsTaxable3", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsTaxable4", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mass", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mass", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Volume", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Volume", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActiveWeb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActiveWeb", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActiveVend", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActiveVend", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebMarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebMarkupPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendMarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendMarkupPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxable2", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxable3", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxable4", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebTaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 38 ends the SET values. The next parameter begins the originals, starting with
            ' the key itself.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxExemptAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxExemptAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 39 is the first original and the key tested in the WHERE clause. Originals run
            ' in full column order, so each one sits at 39 plus its column position. For example,
            ' Mass is column 23, so Original_Mass is at 62.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PricingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PricingID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PriceListID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PriceListID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SitePrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SitePrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MarkupPercent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Original_IsActive sits at 46, which is column 7 plus 39. It is sent as Bit like the
            ' other Booleans.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsTaxable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PickList", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PickList", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CommissionableAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionableAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ExemptAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ExemptAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsAutoPrice", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsAutoPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsIndigent", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIndigent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OutOfStock", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OutOfStock", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Original_DateChanged sits at 55, which is column 16 plus 39. It is compared with =
            ' like every other original.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateChanged", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateChanged", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsTaxable2", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsTaxable3", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsTaxable4", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsTaxable4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Mass", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mass", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Volume", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Volume", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActiveWeb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActiveWeb", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActiveVend", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActiveVend", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebMarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebMarkupPercent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendMarkupPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendMarkupPercent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxable", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxable2", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxable3", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxable4", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxable4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Index 77 is column 38 plus 39 and ends the plain-equality originals. Two
            ' TaxExemptAmount entries follow, and then the key used by the refresh.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebTaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebTaxRate4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' This works like the delete's null flag. The adapter sets it from the original
            ' TaxExemptAmount during Adapter.Update, while the Update method always writes 0 to it
            ' at index 78.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TaxExemptAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxExemptAmount", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Index 79 carries the original TaxExemptAmount. During Adapter.Update it is DBNull
            ' when that original is null, and then the flag at 78 selects the IS NULL branch.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxExemptAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxExemptAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' @PricingID reads the Current version and appears only in the trailing refresh
            ' SELECT, never in SET or WHERE. It has to stay last, at index 80.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PricingID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "PricingID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Runs only from the Connection getter, and only while no connection has been created or
        ''' assigned. If a connection is supplied through the Connection setter before first use,
        ''' this method never runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            ' The connection string is read from the application's settings entry
            ' ElneRio15169ConnectionString when the connection is created. Changing that setting
            ' afterwards does not affect a connection that already exists. The connection is not
            ' opened here.
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.ElneRio15169ConnectionString
        End Sub
        
        ''' <summary>
        ''' Runs only from the CommandCollection getter, and only while the array is still Nothing.
        ''' This is the only place the read query is defined, so Fill, GetData and the DataAdapter
        ''' property all depend on it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' The upper bound is 0, so the array holds exactly one command. Index 0 is the
            ' full-table query used by Fill, GetData and the DataAdapter property.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            ' The command object is created before its connection and text are set. It has no
            ' parameters, because the query takes none.
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            ' It is bound through Me.Connection. When this runs from the Connection or Transaction
            ' setter, it therefore binds to the connection already in effect.
            Me._commandCollection(0).Connection = Me.Connection
            ' There is no WHERE clause, so every row is returned, and no ORDER BY, so row order is
            ' not defined by this query. The column list must stay in step with the mappings and
            ' with the refresh SELECTs in the insert and update commands.
            Me._commandCollection(0).CommandText = "SELECT PricingID, ProductID, PriceListID, ResidentPrice, SitePrice, TaxRate, Mark"& _ 
                "upPercent, IsActive, IsTaxable, PickList, CommissionableAmount, ExemptAmount, Is"& _ 
                "AutoPrice, IsIndigent, OutOfStock, UserID, DateChanged, TaxRate2, TaxRate3, TaxR"& _ 
                "ate4, IsTaxable2, IsTaxable3, IsTaxable4, Mass, Volume, IsActiveWeb, WebPrice, I"& _ 
                "sActiveVend, VendPrice, WebMarkupPercent, VendMarkupPercent, WebTaxable, WebTaxa"& _ 
                "ble2, WebTaxable3, WebTaxable4, WebTaxRate, WebTaxRate2, WebTaxRate3, WebTaxRate"& _ 
                "4, TaxExemptAmount FROM dbo.ProductPricing"
            ' The command is plain text with no parameters, so the SQL runs exactly as written on
            ' every call.
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        ''' <summary>
        ''' Loads the full table into a typed table supplied by the caller and returns the row
        ''' count. The DataObjectMethod attribute marks it as the default Fill method for
        ''' data-binding tools, and Overridable lets a subclass replace it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsProductPricing.ProductPricingDataTable) As Integer
            ' The full-table query is reassigned on every call, so Fill always runs it even if a
            ' caller replaced SelectCommand through the DataAdapter property.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' With ClearBeforeFill True, which the constructor sets, the table is emptied first.
            ' Rows deleted in the database then disappear and any pending local edits are lost.
            ' With False, Fill merges: when the table has a primary key, rows with a matching key
            ' are overwritten and the rest are appended; without a key, every row is appended
            ' again.
            If (Me.ClearBeforeFill = true) Then
                ' Clear runs before any database work. If the query then fails, the table is left
                ' empty rather than holding its old rows.
                dataTable.Clear
            End If
            ' Adapter.Fill opens the connection if it is closed and closes it again afterwards; an
            ' already open connection is left open. The count returned is the number of rows added
            ' or refreshed, and 0 for an empty table.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            ' The count is passed through unchanged, so a caller can compare it with the table's
            ' Rows.Count to see whether earlier rows were kept when ClearBeforeFill is False.
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Returns a freshly filled typed table with every row of the table, for callers that do
        ''' not keep their own instance. The DataObjectMethod attribute marks it as the default
        ''' Select method.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsProductPricing.ProductPricingDataTable
            ' The select is reassigned for the same reason as in Fill, so GetData always uses the
            ' full-table query.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' A new table is created on every call, so ClearBeforeFill has no effect here, and an
            ' empty result returns an empty table rather than Nothing.
            Dim dataTable As dsProductPricing.ProductPricingDataTable = New dsProductPricing.ProductPricingDataTable()
            ' The row count from Fill is discarded, so callers read the returned table's
            ' Rows.Count instead. If the query fails, the exception propagates and no table is
            ' returned.
            Me.Adapter.Fill(dataTable)
            ' The returned table is not attached to any DataSet and belongs to the caller. This
            ' instance keeps no reference to it.
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Sends every pending change in the given typed table to the database through the
        ''' adapter's three write commands. This is the path that refreshes inserted and updated
        ''' rows with the values the server returns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsProductPricing.ProductPricingDataTable) As Integer
            ' Adapter.Update runs the insert, update or delete command for each Added, Modified or
            ' Deleted row, skips Unchanged rows, and returns the total rows affected. A command
            ' that affects 0 rows raises DBConcurrencyException and stops the run. Rows sent
            ' before that point remain written unless a transaction assigned through Transaction
            ' is rolled back. Each successfully sent row has AcceptChanges applied, so its
            ' Original values become the new baseline.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        ''' <summary>
        ''' Sends the pending changes in the dataset's ProductPricing table and leaves its other
        ''' tables alone. The string is first looked up among the table mappings. The only mapping
        ''' is keyed "Table", so under the adapter's default pass-through rule the string is used as
        ''' the DataSet table name itself. If the set has no table of that name, Update throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsProductPricing) As Integer
            ' The name must match the DataTable's name in the set; renaming that table requires
            ' changing this string too.
            Return Me.Adapter.Update(dataSet, "ProductPricing")
        End Function
        
        ''' <summary>
        ''' Sends one row and picks insert, update or delete from its RowState. An Unchanged row
        ''' sends nothing, and 0 is returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' The single row is wrapped in a one-element array. It must come from a ProductPricing
            ' table, because the commands bind their parameters by that table's column names.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        ''' <summary>
        ''' Sends a chosen subset of rows, so a caller can save some changes and leave others
        ''' pending in the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' An empty array executes nothing and returns 0. The rows are sent in array order,
            ' with the same stop-on-concurrency rule as the table overload.
            Return Me.Adapter.Update(dataRows)
        End Function
        
        ''' <summary>
        ''' Deletes one row by passing all of its original column values directly, with no DataRow,
        ''' and returns the number of rows removed, 1 or 0. It overwrites the parameter values of
        ''' the command object that Adapter.Update also uses. Adapter.Update sets them again from
        ''' each row, so the leftover values do not carry over.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete( _
                    ByVal Original_PricingID As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_PriceListID As Integer,  _
                    ByVal Original_ResidentPrice As Integer,  _
                    ByVal Original_SitePrice As Integer,  _
                    ByVal Original_TaxRate As Integer,  _
                    ByVal Original_MarkupPercent As Integer,  _
                    ByVal Original_IsActive As Boolean,  _
                    ByVal Original_IsTaxable As Boolean,  _
                    ByVal Original_PickList As Integer,  _
                    ByVal Original_CommissionableAmount As Integer,  _
                    ByVal Original_ExemptAmount As Integer,  _
                    ByVal Original_IsAutoPrice As Boolean,  _
                    ByVal Original_IsIndigent As Boolean,  _
                    ByVal Original_OutOfStock As Boolean,  _
                    ByVal Original_UserID As Integer,  _
                    ByVal Original_DateChanged As Date,  _
                    ByVal Original_TaxRate2 As Integer,  _
                    ByVal Original_TaxRate3 As Integer,  _
                    ByVal Original_TaxRate4 As Integer,  _
                    ByVal Original_IsTaxable2 As Boolean,  _
                    ByVal Original_IsTaxable3 As Boolean,  _
                    ByVal Original_IsTaxable4 As Boolean,  _
                    ByVal Original_Mass As Integer,  _
                    ByVal Original_Volume As Integer,  _
                    ByVal Original_IsActiveWeb As Boolean,  _
                    ByVal Original_WebPrice As Integer,  _
                    ByVal Original_IsActiveVend As Boolean,  _
                    ByVal Original_VendPrice As Integer,  _
                    ByVal Original_WebMarkupPercent As Integer,  _
                    ByVal Original_VendMarkupPercent As Integer,  _
                    ByVal Original_WebTaxable As Boolean,  _
                    ByVal Original_WebTaxable2 As Boolean,  _
                    ByVal Original_WebTaxable3 As Boolean,  _
                    ByVal Original_WebTaxable4 As Boolean,  _
                    ByVal Original_WebTaxRate As Integer,  _
                    ByVal Original_WebTaxRate2 As Integer,  _
                    ByVal Original_WebTaxRate3 As Integer,  _
                    ByVal Original_WebTaxRate4 As Integer,  _
                    ByVal Original_TaxExemptAmount As Integer) As Integer
            ' The arguments fill positions 0–38 in order, and each must equal the stored value
            ' exactly or nothing is deleted and 0 is returned. Unlike Adapter.Update, no exception
            ' is raised when no row matches.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_PricingID,Integer)
            ' CType to Integer on an Integer argument converts nothing. Each line only places the
            ' value in the parameter's Object-typed Value.
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_ProductID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_PriceListID,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_ResidentPrice,Integer)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_SitePrice,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_TaxRate,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_MarkupPercent,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_IsTaxable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_PickList,Integer)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_CommissionableAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_ExemptAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_IsAutoPrice,Boolean)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_IsIndigent,Boolean)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_OutOfStock,Boolean)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_UserID,Integer)
            ' Index 16 holds Original_DateChanged. The Date is sent as DateTime and must match the
            ' stored value exactly, as every other original must.
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_DateChanged,Date)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_TaxRate2,Integer)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_TaxRate3,Integer)
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_TaxRate4,Integer)
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_IsTaxable2,Boolean)
            Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_IsTaxable3,Boolean)
            Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_IsTaxable4,Boolean)
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_Mass,Integer)
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_Volume,Integer)
            ' Index 25 holds a Boolean sent as Bit. True matches a stored 1 and False a stored 0.
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_IsActiveWeb,Boolean)
            Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_WebPrice,Integer)
            Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_IsActiveVend,Boolean)
            Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_VendPrice,Integer)
            Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_WebMarkupPercent,Integer)
            Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_VendMarkupPercent,Integer)
            Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_WebTaxable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_WebTaxable2,Boolean)
            Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_WebTaxable3,Boolean)
            Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_WebTaxable4,Boolean)
            Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_WebTaxRate,Integer)
            Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_WebTaxRate2,Integer)
            Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_WebTaxRate3,Integer)
            ' Index 38 is the last plain original. Its 39 assignments match the 39 equality tests
            ' that come before the TaxExemptAmount pair in the WHERE clause.
            Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_WebTaxRate4,Integer)
            ' A 0 here always selects the equality branch, so this call matches only a row whose
            ' TaxExemptAmount equals Original_TaxExemptAmount. An Integer argument cannot carry
            ' NULL, so a row with NULL in that column is not matched by this method.
            Me.Adapter.DeleteCommand.Parameters(39).Value = CType(CType(0,Object),Integer)
            ' Index 40 receives the original TaxExemptAmount. With the flag at 39 fixed at 0, only
            ' [TaxExemptAmount] = this value can make that test true.
            Me.Adapter.DeleteCommand.Parameters(40).Value = CType(Original_TaxExemptAmount,Integer)
            ' The state is captured before any Open call. The Finally block then closes the
            ' connection only when this method was the one that opened it.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' ConnectionState is a flags enum, so the Open bit is tested with And rather than
            ' compared for equality. For example, Open Or Fetching is 1 Or 8 = 9, and 9 And 1 = 1,
            ' so a busy but open connection is not opened a second time.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' Open is called on the command's own connection. That is the shared Me.Connection
                ' object unless a caller replaced it on the command through DataAdapter.
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            ' Because the close sits in Finally, a connection this method opened is closed even
            ' when ExecuteNonQuery throws, for example on a constraint or conversion error. A
            ' connection the caller had already opened, such as one carrying a transaction, is
            ' left open either way.
            Try 
                ' The command runs with the connection and, if one was assigned, the transaction
                ' it already carries. The result is the DELETE's row count, and 0 means no row
                ' matched.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                ' A Return inside Try still runs Finally, so the connection is closed after the
                ' count has been computed.
                Return returnValue
            Finally
                ' Only an exact Closed (0) state was opened by this method, so only then is it
                ' closed again. Any other starting state is left to the caller.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    ' Under SqlClient's default pooling, Close returns the underlying connection
                    ' to the pool, which keeps the next call's Open cheap.
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Adds one row from 39 values, which cover every column except the key, and returns the
        ''' INSERT's row count. It executes the adapter's insert command directly, so it shares that
        ''' command's parameters, connection and transaction with Adapter.Update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal ProductID As Integer,  _
                    ByVal PriceListID As Integer,  _
                    ByVal ResidentPrice As Integer,  _
                    ByVal SitePrice As Integer,  _
                    ByVal TaxRate As Integer,  _
                    ByVal MarkupPercent As Integer,  _
                    ByVal IsActive As Boolean,  _
                    ByVal IsTaxable As Boolean,  _
                    ByVal PickList As Integer,  _
                    ByVal CommissionableAmount As Integer,  _
                    ByVal ExemptAmount As Integer,  _
                    ByVal IsAutoPrice As Boolean,  _
                    ByVal IsIndigent As Boolean,  _
                    ByVal OutOfStock As Boolean,  _
                    ByVal UserID As Integer,  _
                    ByVal DateChanged As Date,  _
                    ByVal TaxRate2 As Integer,  _
                    ByVal TaxRate3 As Integer,  _
                    ByVal TaxRate4 As Integer,  _
                    ByVal IsTaxable2 As Boolean,  _
                    ByVal IsTaxable3 As Boolean,  _
                    ByVal IsTaxable4 As Boolean,  _
                    ByVal Mass As Integer,  _
                    ByVal Volume As Integer,  _
                    ByVal IsActiveWeb As Boolean,  _
                    ByVal WebPrice As Integer,  _
                    ByVal IsActiveVend As Boolean,  _
                    ByVal VendPrice As Integer,  _
                    ByVal WebMarkupPercent As Integer,  _
                    ByVal VendMarkupPercent As Integer,  _
                    ByVal WebTaxable As Boolean,  _
                    ByVal WebTaxable2 As Boolean,  _
                    ByVal WebTaxable3 As Boolean,  _
                    ByVal WebTaxable4 As Boolean,  _
                    ByVal WebTaxRate As Integer,  _
                    ByVal WebTaxRate2 As Integer,  _
                    ByVal WebTaxRate3 As Integer,  _
                    ByVal WebTaxRate4 As Integer,  _
                    ByVal TaxExemptAmount As Integer) As Integer
            ' The arguments fill positions 0–38 in the same order as the column list. Prices,
            ' rates, percents and amounts are all passed as whole-number Int values.
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(ProductID,Integer)
            ' Index 1 holds PriceListID. Insert's argument order and these indexes both follow the
            ' column list with PricingID removed.
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(PriceListID,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(ResidentPrice,Integer)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(SitePrice,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(TaxRate,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(MarkupPercent,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(IsActive,Boolean)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(IsTaxable,Boolean)
            ' Index 8 holds PickList, an Int like the amounts. Every Integer argument is assigned
            ' unchanged.
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(PickList,Integer)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(CommissionableAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(ExemptAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(IsAutoPrice,Boolean)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(IsIndigent,Boolean)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(OutOfStock,Boolean)
            ' Index 14 holds UserID as the caller passes it. Nothing in this method fills it in.
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(UserID,Integer)
            ' The caller supplies DateChanged, since the statement has no server default for it.
            ' SQL datetime cannot hold dates before its lower bound, so an unset Date
            ' (Date.MinValue) fails on conversion when the command runs.
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(DateChanged,Date)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(TaxRate2,Integer)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(TaxRate3,Integer)
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(TaxRate4,Integer)
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(IsTaxable2,Boolean)
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(IsTaxable3,Boolean)
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(IsTaxable4,Boolean)
            ' Example of the index rule: Mass is column 23 of the select list and lands at insert
            ' index 22.
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(Mass,Integer)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(Volume,Integer)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(IsActiveWeb,Boolean)
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(WebPrice,Integer)
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(IsActiveVend,Boolean)
            Me.Adapter.InsertCommand.Parameters(27).Value = CType(VendPrice,Integer)
            Me.Adapter.InsertCommand.Parameters(28).Value = CType(WebMarkupPercent,Integer)
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(VendMarkupPercent,Integer)
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(WebTaxable,Boolean)
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(WebTaxable2,Boolean)
            Me.Adapter.InsertCommand.Parameters(32).Value = CType(WebTaxable3,Boolean)
            Me.Adapter.InsertCommand.Parameters(33).Value = CType(WebTaxable4,Boolean)
            Me.Adapter.InsertCommand.Parameters(34).Value = CType(WebTaxRate,Integer)
            Me.Adapter.InsertCommand.Parameters(35).Value = CType(WebTaxRate2,Integer)
            Me.Adapter.InsertCommand.Parameters(36).Value = CType(WebTaxRate3,Integer)
            Me.Adapter.InsertCommand.Parameters(37).Value = CType(WebTaxRate4,Integer)
            ' Index 38 ends the parameters. An Integer argument can never be NULL, so this method
            ' always writes a value to TaxExemptAmount, whereas Adapter.Update sends NULL for a
            ' DBNull row value.
            Me.Adapter.InsertCommand.Parameters(38).Value = CType(TaxExemptAmount,Integer)
            ' The state is captured before the Open below, as in Delete, so the Finally block can
            ' tell whether this call opened the connection.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            ' This is the same flag test as in Delete: Open is called only when the Open bit is
            ' missing.
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' Opening uses the connection string that was set when the connection was created
                ' or assigned.
                Me.Adapter.InsertCommand.Connection.Open
            End If
            ' The Try begins after Open. If Open itself fails, there is nothing for Finally to
            ' close.
            Try 
                ' ExecuteNonQuery discards the result set of the trailing SELECT, so the new
                ' PricingID is not returned to the caller. The return value is the INSERT's row
                ' count, 1 on success. Only the DataRow path through Update reads the generated
                ' key back into the row.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                ' A Return inside Try still lets Finally close a connection that this call opened.
                Return returnValue
            Finally
                ' Only the Closed state is compared, so a connection found in any other state is
                ' left as it was.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Updates one row from explicit values: 39 new values, 40 originals for the concurrency
        ''' check, and the key for the refresh. It returns the UPDATE's row count, 1 or 0. Its
        ''' command object is shared with Adapter.Update, which sets the parameters again from each
        ''' row whenever it runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal ProductID As Integer,  _
                    ByVal PriceListID As Integer,  _
                    ByVal ResidentPrice As Integer,  _
                    ByVal SitePrice As Integer,  _
                    ByVal TaxRate As Integer,  _
                    ByVal MarkupPercent As Integer,  _
                    ByVal IsActive As Boolean,  _
                    ByVal IsTaxable As Boolean,  _
                    ByVal PickList As Integer,  _
                    ByVal CommissionableAmount As Integer,  _
                    ByVal ExemptAmount As Integer,  _
                    ByVal IsAutoPrice As Boolean,  _
                    ByVal IsIndigent As Boolean,  _
                    ByVal OutOfStock As Boolean,  _
                    ByVal UserID As Integer,  _
                    ByVal DateChanged As Date,  _
                    ByVal TaxRate2 As Integer,  _
                    ByVal TaxRate3 As Integer,  _
                    ByVal TaxRate4 As Integer,  _
                    ByVal IsTaxable2 As Boolean,  _
                    ByVal IsTaxable3 As Boolean,  _
                    ByVal IsTaxable4 As Boolean,  _
                    ByVal Mass As Integer,  _
                    ByVal Volume As Integer,  _
                    ByVal IsActiveWeb As Boolean,  _
                    ByVal WebPrice As Integer,  _
                    ByVal IsActiveVend As Boolean,  _
                    ByVal VendPrice As Integer,  _
                    ByVal WebMarkupPercent As Integer,  _
                    ByVal VendMarkupPercent As Integer,  _
                    ByVal WebTaxable As Boolean,  _
                    ByVal WebTaxable2 As Boolean,  _
                    ByVal WebTaxable3 As Boolean,  _
                    ByVal WebTaxable4 As Boolean,  _
                    ByVal WebTaxRate As Integer,  _
                    ByVal WebTaxRate2 As Integer,  _
                    ByVal WebTaxRate3 As Integer,  _
                    ByVal WebTaxRate4 As Integer,  _
                    ByVal TaxExemptAmount As Integer,  _
                    ByVal Original_PricingID As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_PriceListID As Integer,  _
                    ByVal Original_ResidentPrice As Integer,  _
                    ByVal Original_SitePrice As Integer,  _
                    ByVal Original_TaxRate As Integer,  _
                    ByVal Original_MarkupPercent As Integer,  _
                    ByVal Original_IsActive As Boolean,  _
                    ByVal Original_IsTaxable As Boolean,  _
                    ByVal Original_PickList As Integer,  _
                    ByVal Original_CommissionableAmount As Integer,  _
                    ByVal Original_ExemptAmount As Integer,  _
                    ByVal Original_IsAutoPrice As Boolean,  _
                    ByVal Original_IsIndigent As Boolean,  _
                    ByVal Original_OutOfStock As Boolean,  _
                    ByVal Original_UserID As Integer,  _
                    ByVal Original_DateChanged As Date,  _
                    ByVal Original_TaxRate2 As Integer,  _
                    ByVal Original_TaxRate3 As Integer,  _
                    ByVal Original_TaxRate4 As Integer,  _
                    ByVal Original_IsTaxable2 As Boolean,  _
                    ByVal Original_IsTaxable3 As Boolean,  _
                    ByVal Original_IsTaxable4 As Boolean,  _
                    ByVal Original_Mass As Integer,  _
                    ByVal Original_Volume As Integer,  _
                    ByVal Original_IsActiveWeb As Boolean,  _
                    ByVal Original_WebPrice As Integer,  _
                    ByVal Original_IsActiveVend As Boolean,  _
                    ByVal Original_VendPrice As Integer,  _
                    ByVal Original_WebMarkupPercent As Integer,  _
                    ByVal Original_VendMarkupPercent As Integer,  _
                    ByVal Original_WebTaxable As Boolean,  _
                    ByVal Original_WebTaxable2 As Boolean,  _
                    ByVal Original_WebTaxable3 As Boolean,  _
                    ByVal Original_WebTaxable4 As Boolean,  _
                    ByVal Original_WebTaxRate As Integer,  _
                    ByVal Original_WebTaxRate2 As Integer,  _
                    ByVal Original_WebTaxRate3 As Integer,  _
                    ByVal Original_WebTaxRate4 As Integer,  _
                    ByVal Original_TaxExemptAmount As Integer,  _
                    ByVal PricingID As Integer) As Integer
            ' Positions 0–38 receive the new values. The originals that follow must be exactly
            ' what was read, or no row matches and 0 is returned.
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ProductID,Integer)
            ' Index 1 of 81. The SET block uses the insert command's layout, so each new value's
            ' index equals its insert index.
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(PriceListID,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(ResidentPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(SitePrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(TaxRate,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(MarkupPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(IsTaxable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(PickList,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(CommissionableAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(ExemptAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(IsAutoPrice,Boolean)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(IsIndigent,Boolean)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(OutOfStock,Boolean)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(UserID,Integer)
            ' As with Insert, an unset Date (Date.MinValue) is outside SQL datetime's range and
            ' fails on conversion.
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(DateChanged,Date)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(TaxRate2,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(TaxRate3,Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(TaxRate4,Integer)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(IsTaxable2,Boolean)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(IsTaxable3,Boolean)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(IsTaxable4,Boolean)
            ' Example: Mass, column 23, is new value 22 here and original 62 below. The two are 40
            ' apart because the original block also includes PricingID.
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Mass,Integer)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Volume,Integer)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(IsActiveWeb,Boolean)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(WebPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(IsActiveVend,Boolean)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(VendPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(WebMarkupPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(VendMarkupPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(WebTaxable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(WebTaxable2,Boolean)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(WebTaxable3,Boolean)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(WebTaxable4,Boolean)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(WebTaxRate,Integer)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(WebTaxRate2,Integer)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(WebTaxRate3,Integer)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(WebTaxRate4,Integer)
            ' Index 38 ends the new values. SET writes every one of them, so an argument left at
            ' its default, 0 or False, overwrites the stored value with that default.
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(TaxExemptAmount,Integer)
            ' The original values start at position 39; this block runs through position 77 before
            ' the TaxExemptAmount pair.
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_PricingID,Integer)
            ' Index 40 = 39 + 1 holds the original ProductID. Each original's index is 39 plus its
            ' column position.
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_ProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_PriceListID,Integer)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_ResidentPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_SitePrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_TaxRate,Integer)
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_MarkupPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_IsTaxable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_PickList,Integer)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_CommissionableAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_ExemptAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_IsAutoPrice,Boolean)
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_IsIndigent,Boolean)
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_OutOfStock,Boolean)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_UserID,Integer)
            ' Index 55 = 39 + 16 holds Original_DateChanged, which is compared with = against the
            ' stored value.
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_DateChanged,Date)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_TaxRate2,Integer)
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_TaxRate3,Integer)
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_TaxRate4,Integer)
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_IsTaxable2,Boolean)
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_IsTaxable3,Boolean)
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_IsTaxable4,Boolean)
            ' Index 62 = 39 + 23 holds Original_Mass.
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_Mass,Integer)
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_Volume,Integer)
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_IsActiveWeb,Boolean)
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_WebPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_IsActiveVend,Boolean)
            Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_VendPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_WebMarkupPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_VendMarkupPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Original_WebTaxable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_WebTaxable2,Boolean)
            Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Original_WebTaxable3,Boolean)
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_WebTaxable4,Boolean)
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Original_WebTaxRate,Integer)
            Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_WebTaxRate2,Integer)
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_WebTaxRate3,Integer)
            ' Index 77 = 39 + 38 holds the last plain original.
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_WebTaxRate4,Integer)
            ' A 0 here always selects the equality branch of the TaxExemptAmount test, as in
            ' Delete. A row whose stored TaxExemptAmount is NULL is not matched by this method.
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(CType(0,Object),Integer)
            ' Index 79 receives Original_TaxExemptAmount for the equality branch that the 0 at 78
            ' selects.
            Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_TaxExemptAmount,Integer)
            ' Index 80 holds the PricingID used only by the refresh SELECT. A key other than
            ' Original_PricingID makes that SELECT read a different row, or none. The UPDATE
            ' itself still targets Original_PricingID.
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(PricingID,Integer)
            ' The state is captured on the update command's connection, in the same way as in
            ' Delete and Insert.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            ' A connection that is already open, for example one carrying a caller's transaction,
            ' is used as is.
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            ' The Try starts after Open, so a failed Open leaves nothing to close.
            Try 
                ' The count comes from the UPDATE statement alone, since the refresh SELECT does
                ' not add to it. 1 means the row matched and was written. 0 means no row still
                ' held all the original values, because it was changed or deleted after being
                ' read. No exception is raised for 0 on this path, so callers must check the
                ' result.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closing only from Closed keeps a connection the caller opened, and any
                ' transaction on it, alive across several calls.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Takes the same 39 new values and 40 originals as the full overload, but no separate key,
        ''' and passes them on to it. The result, 1 or 0, comes back unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal ProductID As Integer,  _
                    ByVal PriceListID As Integer,  _
                    ByVal ResidentPrice As Integer,  _
                    ByVal SitePrice As Integer,  _
                    ByVal TaxRate As Integer,  _
                    ByVal MarkupPercent As Integer,  _
                    ByVal IsActive As Boolean,  _
                    ByVal IsTaxable As Boolean,  _
                    ByVal PickList As Integer,  _
                    ByVal CommissionableAmount As Integer,  _
                    ByVal ExemptAmount As Integer,  _
                    ByVal IsAutoPrice As Boolean,  _
                    ByVal IsIndigent As Boolean,  _
                    ByVal OutOfStock As Boolean,  _
                    ByVal UserID As Integer,  _
                    ByVal DateChanged As Date,  _
                    ByVal TaxRate2 As Integer,  _
                    ByVal TaxRate3 As Integer,  _
                    ByVal TaxRate4 As Integer,  _
                    ByVal IsTaxable2 As Boolean,  _
                    ByVal IsTaxable3 As Boolean,  _
                    ByVal IsTaxable4 As Boolean,  _
                    ByVal Mass As Integer,  _
                    ByVal Volume As Integer,  _
                    ByVal IsActiveWeb As Boolean,  _
                    ByVal WebPrice As Integer,  _
                    ByVal IsActiveVend As Boolean,  _
                    ByVal VendPrice As Integer,  _
                    ByVal WebMarkupPercent As Integer,  _
                    ByVal VendMarkupPercent As Integer,  _
                    ByVal WebTaxable As Boolean,  _
                    ByVal WebTaxable2 As Boolean,  _
                    ByVal WebTaxable3 As Boolean,  _
                    ByVal WebTaxable4 As Boolean,  _
                    ByVal WebTaxRate As Integer,  _
                    ByVal WebTaxRate2 As Integer,  _
                    ByVal WebTaxRate3 As Integer,  _
                    ByVal WebTaxRate4 As Integer,  _
                    ByVal TaxExemptAmount As Integer,  _
                    ByVal Original_PricingID As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_PriceListID As Integer,  _
                    ByVal Original_ResidentPrice As Integer,  _
                    ByVal Original_SitePrice As Integer,  _
                    ByVal Original_TaxRate As Integer,  _
                    ByVal Original_MarkupPercent As Integer,  _
                    ByVal Original_IsActive As Boolean,  _
                    ByVal Original_IsTaxable As Boolean,  _
                    ByVal Original_PickList As Integer,  _
                    ByVal Original_CommissionableAmount As Integer,  _
                    ByVal Original_ExemptAmount As Integer,  _
                    ByVal Original_IsAutoPrice As Boolean,  _
                    ByVal Original_IsIndigent As Boolean,  _
                    ByVal Original_OutOfStock As Boolean,  _
                    ByVal Original_UserID As Integer,  _
                    ByVal Original_DateChanged As Date,  _
                    ByVal Original_TaxRate2 As Integer,  _
                    ByVal Original_TaxRate3 As Integer,  _
                    ByVal Original_TaxRate4 As Integer,  _
                    ByVal Original_IsTaxable2 As Boolean,  _
                    ByVal Original_IsTaxable3 As Boolean,  _
                    ByVal Original_IsTaxable4 As Boolean,  _
                    ByVal Original_Mass As Integer,  _
                    ByVal Original_Volume As Integer,  _
                    ByVal Original_IsActiveWeb As Boolean,  _
                    ByVal Original_WebPrice As Integer,  _
                    ByVal Original_IsActiveVend As Boolean,  _
                    ByVal Original_VendPrice As Integer,  _
                    ByVal Original_WebMarkupPercent As Integer,  _
                    ByVal Original_VendMarkupPercent As Integer,  _
                    ByVal Original_WebTaxable As Boolean,  _
                    ByVal Original_WebTaxable2 As Boolean,  _
                    ByVal Original_WebTaxable3 As Boolean,  _
                    ByVal Original_WebTaxable4 As Boolean,  _
                    ByVal Original_WebTaxRate As Integer,  _
                    ByVal Original_WebTaxRate2 As Integer,  _
                    ByVal Original_WebTaxRate3 As Integer,  _
                    ByVal Original_WebTaxRate4 As Integer,  _
                    ByVal Original_TaxExemptAmount As Integer) As Integer
            ' This shorter overload passes Original_PricingID again as the final PricingID
            ' argument. The refresh SELECT therefore targets the same row the WHERE clause
            ' matched, and since PricingID is never in SET, the key stays unchanged.
            Return Me.Update(ProductID, PriceListID, ResidentPrice, SitePrice, TaxRate, MarkupPercent, IsActive, IsTaxable, PickList, CommissionableAmount, ExemptAmount, IsAutoPrice, IsIndigent, OutOfStock, UserID, DateChanged, TaxRate2, TaxRate3, TaxRate4, IsTaxable2, IsTaxable3, IsTaxable4, Mass, Volume, IsActiveWeb, WebPrice, IsActiveVend, VendPrice, WebMarkupPercent, VendMarkupPercent, WebTaxable, WebTaxable2, WebTaxable3, WebTaxable4, WebTaxRate, WebTaxRate2, WebTaxRate3, WebTaxRate4, TaxExemptAmount, Original_PricingID, Original_ProductID, Original_PriceListID, Original_ResidentPrice, Original_SitePrice, Original_TaxRate, Original_MarkupPercent, Original_IsActive, Original_IsTaxable, Original_PickList, Original_CommissionableAmount, Original_ExemptAmount, Original_IsAutoPrice, Original_IsIndigent, Original_OutOfStock, Original_UserID, Original_DateChanged, Original_TaxRate2, Original_TaxRate3, Original_TaxRate4, Original_IsTaxable2, Original_IsTaxable3, Original_IsTaxable4, Original_Mass, Original_Volume, Original_IsActiveWeb, Original_WebPrice, Original_IsActiveVend, Original_VendPrice, Original_WebMarkupPercent, Original_VendMarkupPercent, Original_WebTaxable, Original_WebTaxable2, Original_WebTaxable3, Original_WebTaxable4, Original_WebTaxRate, Original_WebTaxRate2, Original_WebTaxRate3, Original_WebTaxRate4, Original_TaxExemptAmount, Original_PricingID)
        End Function
    End Class
    
End Namespace
