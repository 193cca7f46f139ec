' Reads and writes rows of the dbo.CommunicationLinks table for a typed
' CommunicationLinksDataTable through one SqlDataAdapter that is built on first use. The
' connection, the adapter and the select command are each created on first access and are linked
' to each other. Building the adapter reads the connection, and setting Connection or Transaction
' pushes the new value onto every command already built. Fill and GetData run the single
' select-all query. The Update overloads that take tables, data sets or rows let the adapter
' choose insert, update or delete for each row from its state. The parameter-list Insert, Update
' and Delete methods fill the same commands by position and run them directly, opening the
' connection only when it was closed and closing it again afterwards.
Option Strict Off
Option Explicit On

Namespace dsCommunicationLinksTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class CommunicationLinksTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        ''' <summary>
        ''' Built on the first read of Adapter by InitAdapter. It holds the table mapping and the
        ''' insert, update and delete commands. Its SelectCommand is assigned from
        ''' CommandCollection(0) by Fill, GetData and DataAdapter.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Created on the first read of Connection, from the application setting, and left closed.
        ''' The direct Insert, Update and Delete methods and the adapter open it when they need it.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Nothing until a caller sets Transaction. The getter never creates one, so by default
        ''' commands run outside any transaction.
        ''' </summary>
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        ''' <summary>
        ''' A one-element array built on first use by InitCommandCollection. Index 0 is the
        ''' select-all query that every fill path uses.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' Read only by Fill. The constructor sets it to True, so by default each Fill replaces the
        ''' table's contents instead of adding to them.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim dataAdapterInstance As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                ' Fill and GetData assign SelectCommand themselves. A caller using the returned
                ' adapter directly would otherwise get one with no select command, so this puts
                ' the select-all query in place before handing it out.
                If (dataAdapterInstance.SelectCommand Is Nothing) Then
                    dataAdapterInstance.SelectCommand = Me.CommandCollection(0)
                End If
                Return dataAdapterInstance
            End Get
        End Property
        
        ''' <summary>
        ''' Forwards to the Friend Connection property rather than the field, so a connection set
        ''' through ITableAdapter is also pushed onto every command.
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
        ''' Forwards to the Friend Transaction property, so a transaction set through ITableAdapter
        ''' reaches the select command and the three data-change commands.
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
            ' With True, Fill clears the target table before loading. Set it to False to keep the
            ' existing rows across fills.
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' Building the adapter reads Connection, so the first access here may also create
                ' the connection.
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
                ' Creates a closed connection from settings on first read. A caller that wants a
                ' different connection should replace it before any command runs.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' The field is stored before the commands are touched. Me.Adapter may build the
                ' adapter at this point, and InitAdapter reads Me.Connection. Because the field is
                ' already set, the new commands get this value instead of a default connection
                ' being created.
                Me._connection = value
                ' Only the insert, delete and update commands are set here. The select command
                ' lives in CommandCollection, and the loop below moves it to the new connection as
                ' well.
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
                ' Reading CommandCollection may build it with this same connection. The loop then
                ' assigns the connection again, which changes nothing.
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                ' SqlClient refuses to run a command whose Transaction belongs to a different
                ' connection. A caller setting this should first set Connection to the
                ' transaction's connection.
                Me._transaction = value
                Dim i As Integer = 0
                ' Each command in the collection joins the transaction, including the select that
                ' Fill uses. InitCommandCollection fills every slot, so the loop meets no Nothing
                ' entries.
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                ' Reading Adapter builds it if needed, so the delete, insert and update commands
                ' always exist here and receive the transaction. Setting Nothing detaches them
                ' from it again.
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
                ' Built once per instance. Later Connection and Transaction changes are applied to
                ' the existing commands, not by rebuilding them.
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitAdapter()
            ' This replaces any previous adapter. It runs only from the Adapter getter when the
            ' field is Nothing, so only once per instance.
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' "Table" is the name a data adapter gives the first result set of a select. This
            ' mapping therefore sends query results into the CommunicationLinks data table, with
            ' each column mapped to the same name.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "CommunicationLinks"
            tableMapping.ColumnMappings.Add("CommunicationLinkID", "CommunicationLinkID")
            tableMapping.ColumnMappings.Add("ResidentEntityID", "ResidentEntityID")
            tableMapping.ColumnMappings.Add("ContactEntityID", "ContactEntityID")
            tableMapping.ColumnMappings.Add("IsEmailAllowed", "IsEmailAllowed")
            tableMapping.ColumnMappings.Add("IsActive", "IsActive")
            tableMapping.ColumnMappings.Add("ContactType", "ContactType")
            tableMapping.ColumnMappings.Add("VisitorID", "VisitorID")
            tableMapping.ColumnMappings.Add("Relation", "Relation")
            Me._adapter.TableMappings.Add(tableMapping)
            ' Delete matches every original column, not just the key. If any value changed in the
            ' database since the row was read, no row matches and ExecuteNonQuery returns 0.
            ' During a table update the adapter reports that as a concurrency violation.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[CommunicationLinks] WHERE (([CommunicationLinkID] = @Original_"& _ 
                "CommunicationLinkID) AND ([ResidentEntityID] = @Original_ResidentEntityID) AND ("& _ 
                "[ContactEntityID] = @Original_ContactEntityID) AND ([IsEmailAllowed] = @Original"& _ 
                "_IsEmailAllowed) AND ([IsActive] = @Original_IsActive) AND ([ContactType] = @Ori"& _ 
                "ginal_ContactType) AND ((@IsNull_VisitorID = 1 AND [VisitorID] IS NULL) OR ([Vis"& _ 
                "itorID] = @Original_VisitorID)) AND ([Relation] = @Original_Relation))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' The order of these parameters fixes the positions that Delete later fills: 0 is the
            ' key, 1 to 5 the plain columns, 6 the null flag, 7 the original VisitorID and 8
            ' Relation. Adding or reordering a parameter means renumbering Delete.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CommunicationLinkID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommunicationLinkID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ContactEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContactEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsEmailAllowed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsEmailAllowed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ContactType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContactType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The sourceColumnNullMapping argument True makes the adapter send 1 when the row's
            ' original VisitorID is DBNull, and 0 otherwise, instead of the column value. The
            ' WHERE clause needs this flag because VisitorID = NULL is never true in SQL.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VisitorID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VisitorID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VisitorID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VisitorID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Relation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Relation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' CommunicationLinkID is left out of the column list because the database assigns it.
            ' The trailing SELECT reads the new row back by SCOPE_IDENTITY(), so an insert made
            ' through the adapter can copy the assigned key into the DataRow.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[CommunicationLinks] ([ResidentEntityID], [ContactEntityID], [I"& _ 
                "sEmailAllowed], [IsActive], [ContactType], [VisitorID], [Relation]) VALUES (@Res"& _ 
                "identEntityID, @ContactEntityID, @IsEmailAllowed, @IsActive, @ContactType, @Visi"& _ 
                "torID, @Relation);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT CommunicationLinkID, ResidentEntityID, "& _ 
                "ContactEntityID, IsEmailAllowed, IsActive, ContactType, VisitorID, Relation FROM "& _ 
                "CommunicationLinks WHERE (CommunicationLinkID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Inserts use the Current row version. Positions 0 to 6 follow the column list and are
            ' the indices that Insert fills.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContactEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContactEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsEmailAllowed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsEmailAllowed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContactType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContactType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VisitorID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VisitorID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Relation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Relation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' The SET list leaves out CommunicationLinkID, so an update never changes the key. The
            ' WHERE clause is the same all-column match as Delete, and the trailing SELECT reads
            ' the row again by @CommunicationLinkID.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[CommunicationLinks] SET [ResidentEntityID] = @ResidentEntityID, [Co"& _ 
                "ntactEntityID] = @ContactEntityID, [IsEmailAllowed] = @IsEmailAllowed, [IsActive"& _ 
                "] = @IsActive, [ContactType] = @ContactType, [VisitorID] = @VisitorID, [Relation"& _ 
                "] = @Relation WHERE (([CommunicationLinkID] = @Original_CommunicationLinkID) AND"& _ 
                " ([ResidentEntityID] = @Original_ResidentEntityID) AND ([ContactEntityID] = @Ori"& _ 
                "ginal_ContactEntityID) AND ([IsEmailAllowed] = @Original_IsEmailAllowed) AND ([I"& _ 
                "sActive] = @Original_IsActive) AND ([ContactType] = @Original_ContactType) AND ("& _ 
                "(@IsNull_VisitorID = 1 AND [VisitorID] IS NULL) OR ([VisitorID] = @Original_Visi"& _ 
                "torID)) AND ([Relation] = @Original_Relation));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT CommunicationLin"& _ 
                "kID, ResidentEntityID, ContactEntityID, IsEmailAllowed, IsActive, ContactType, V"& _ 
                "isitorID, Relation FROM CommunicationLinks WHERE (CommunicationLinkID = @Communi"& _ 
                "cationLinkID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Positions 0 to 6 carry the new values from the Current version. Positions 7 to 15
            ' carry the originals in the same layout as Delete, and 16 carries the key for the
            ' trailing SELECT. The parameter-list Update fills exactly these indices.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContactEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContactEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsEmailAllowed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsEmailAllowed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContactType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContactType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VisitorID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VisitorID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Relation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Relation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CommunicationLinkID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommunicationLinkID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ContactEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContactEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsEmailAllowed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsEmailAllowed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ContactType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContactType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Same null-flag parameter as in the delete command, here at position 13 and paired
            ' with the original VisitorID at 14.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VisitorID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VisitorID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VisitorID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VisitorID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Relation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Relation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' This parameter feeds only the trailing SELECT. It reads the row's Current key, so
            ' the values read back come from the row just updated.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CommunicationLinkID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CommunicationLinkID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitConnection()
            ' The connection is created closed, and nothing here opens it.
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            ' The connection string comes from the application setting
            ' PelnoLioDB5ConnectionString1, so pointing at another database is a settings change
            ' rather than a code change.
            Me._connection.ConnectionString = My.Settings.PelnoLioDB5ConnectionString1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' New SqlCommand(0) {} declares an array whose upper bound is 0, so it holds exactly
            ' one command.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' There is no WHERE clause, so every row of the table is loaded on each fill. The
            ' column list matches the table mapping set up in InitAdapter.
            Me._commandCollection(0).CommandText = "SELECT CommunicationLinkID, ResidentEntityID, ContactEntityID, IsEmailAllowed, Is"& _ 
                "Active, ContactType, VisitorID, Relation FROM dbo.CommunicationLinks"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsCommunicationLinks.CommunicationLinksDataTable) As Integer
            ' Reassigned on every call, so the fill always uses the select-all query even if a
            ' caller changed SelectCommand through DataAdapter.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' When ClearBeforeFill is False, the existing rows stay. If the table has a primary
            ' key, the adapter refreshes rows whose key matches and appends the rest; without one
            ' it appends every row.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' Returns the number of rows the adapter added or refreshed, which is 0 for an empty
            ' database table. The adapter opens the connection and closes it afterwards if it
            ' found it closed.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsCommunicationLinks.CommunicationLinksDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' A new table is created on each call, so ClearBeforeFill does not apply here and the
            ' caller owns the returned table.
            Dim dataTable As dsCommunicationLinks.CommunicationLinksDataTable = New dsCommunicationLinks.CommunicationLinksDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsCommunicationLinks.CommunicationLinksDataTable) As Integer
            ' The adapter checks each row's RowState. Added rows go through InsertCommand,
            ' Modified rows through UpdateCommand and Deleted rows through DeleteCommand, while
            ' Unchanged rows are skipped. The result is the count of rows saved. A concurrency
            ' mismatch raises DBConcurrencyException and stops the batch unless
            ' ContinueUpdateOnError is set.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsCommunicationLinks) As Integer
            ' Saves only the data set's table named CommunicationLinks, by the same row-by-row
            ' rules as the table overload.
            Return Me.Adapter.Update(dataSet, "CommunicationLinks")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' Wraps the single row in a one-element array so it goes through the same row-by-row
            ' handling.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' Each row is routed by its own RowState. The rows must carry the CommunicationLinks
            ' columns, because the commands bind their parameters by those source column names.
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_CommunicationLinkID As Integer, ByVal Original_ResidentEntityID As Integer, ByVal Original_ContactEntityID As Integer, ByVal Original_IsEmailAllowed As Boolean, ByVal Original_IsActive As Boolean, ByVal Original_ContactType As Integer, ByVal Original_VisitorID As Global.System.Nullable(Of Integer), ByVal Original_Relation As Integer) As Integer
            ' These indices follow the parameter order set in InitAdapter: 0 is the key, 1 to 5
            ' run up to ContactType, 6 is the null flag, 7 the original VisitorID and 8 Relation.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_CommunicationLinkID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_ResidentEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_ContactEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_IsEmailAllowed,Boolean)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_ContactType,Integer)
            ' For an Original_VisitorID of 42, the flag is 0 and the value 42 must match. For
            ' Nothing, the flag is 1 and DBNull is passed, so the IS NULL branch of the WHERE
            ' clause matches instead.
            If (Original_VisitorID.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_VisitorID.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Relation,Integer)
            ' The state is captured before opening so the Finally block can restore it. A
            ' connection the caller already opened, such as one carrying a transaction, stays
            ' open.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' ConnectionState is a flags enumeration, so the Open bit is tested rather than
            ' comparing the whole value.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                ' Returns the number of rows deleted. That is 1 on success, and 0 if the key is
                ' gone or any original value no longer matches.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closes only a connection this call opened, and does so even when ExecuteNonQuery
                ' throws.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal ResidentEntityID As Integer, ByVal ContactEntityID As Integer, ByVal IsEmailAllowed As Boolean, ByVal IsActive As Boolean, ByVal ContactType As Integer, ByVal VisitorID As Global.System.Nullable(Of Integer), ByVal Relation As Integer) As Integer
            ' Indices 0 to 6 follow the INSERT column list.
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(ResidentEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(ContactEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(IsEmailAllowed,Boolean)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(IsActive,Boolean)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(ContactType,Integer)
            ' A VisitorID of Nothing is stored as SQL NULL, and any other value is stored as
            ' given.
            If (VisitorID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(VisitorID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(Relation,Integer)
            ' Same open-and-restore pattern as Delete, so a caller-opened connection is left open.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery returns the INSERT's affected-row count, normally 1, and
                ' discards the trailing SELECT. The new CommunicationLinkID is therefore not
                ' returned to the caller here.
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
        Public Overloads Overridable Function Update(ByVal ResidentEntityID As Integer, ByVal ContactEntityID As Integer, ByVal IsEmailAllowed As Boolean, ByVal IsActive As Boolean, ByVal ContactType As Integer, ByVal VisitorID As Global.System.Nullable(Of Integer), ByVal Relation As Integer, ByVal Original_CommunicationLinkID As Integer, ByVal Original_ResidentEntityID As Integer, ByVal Original_ContactEntityID As Integer, ByVal Original_IsEmailAllowed As Boolean, ByVal Original_IsActive As Boolean, ByVal Original_ContactType As Integer, ByVal Original_VisitorID As Global.System.Nullable(Of Integer), ByVal Original_Relation As Integer, ByVal CommunicationLinkID As Integer) As Integer
            ' The new values fill indices 0 to 6.
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ResidentEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ContactEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(IsEmailAllowed,Boolean)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(ContactType,Integer)
            ' Passing Nothing for VisitorID writes SQL NULL, which is how the column is cleared.
            If (VisitorID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(VisitorID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Relation,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Original_CommunicationLinkID,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_ResidentEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_ContactEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_IsEmailAllowed,Boolean)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_ContactType,Integer)
            ' Same null-flag pairing as Delete, at indices 13 and 14.
            If (Original_VisitorID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_VisitorID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_Relation,Integer)
            ' CommunicationLinkID drives only the trailing SELECT, whose result ExecuteNonQuery
            ' discards. The key itself is never changed.
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(CommunicationLinkID,Integer)
            ' Same open-and-restore pattern as Delete.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' Returns 1 when the row still matched every original value. Returns 0 when
                ' another change got there first or the row no longer exists.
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
        Public Overloads Overridable Function Update(ByVal ResidentEntityID As Integer, ByVal ContactEntityID As Integer, ByVal IsEmailAllowed As Boolean, ByVal IsActive As Boolean, ByVal ContactType As Integer, ByVal VisitorID As Global.System.Nullable(Of Integer), ByVal Relation As Integer, ByVal Original_CommunicationLinkID As Integer, ByVal Original_ResidentEntityID As Integer, ByVal Original_ContactEntityID As Integer, ByVal Original_IsEmailAllowed As Boolean, ByVal Original_IsActive As Boolean, ByVal Original_ContactType As Integer, ByVal Original_VisitorID As Global.System.Nullable(Of Integer), ByVal Original_Relation As Integer) As Integer
            ' Passes Original_CommunicationLinkID again as the last argument, so the trailing
            ' SELECT looks up the same key the WHERE clause matched. This works because the key is
            ' never in the SET list.
            Return Me.Update(ResidentEntityID, ContactEntityID, IsEmailAllowed, IsActive, ContactType, VisitorID, Relation, Original_CommunicationLinkID, Original_ResidentEntityID, Original_ContactEntityID, Original_IsEmailAllowed, Original_IsActive, Original_ContactType, Original_VisitorID, Original_Relation, Original_CommunicationLinkID)
        End Function
    End Class
    
End Namespace
