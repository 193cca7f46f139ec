' Builds, from a table name, a key and a column list given by a subclass, the SqlDataAdapter and
' commands that load and save one typed DataTable. The constructor parses the column list into
' parallel name and type lists. Connection, CommandCollection and Adapter are then created lazily
' on first use, and InitAdapter generates INSERT, UPDATE and DELETE text with parameters bound to
' row columns. Fill and GetData run the single SELECT, and the Update overloads hand changed rows
' to the adapter. Setting Connection or Transaction pushes the new value into every command
' already built.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

'''<summary>
'''The connection and commands of a TableAdapter, in the form of the designer's TableAdapters,
'''kept once for the adapters that declare only their table: the SELECT, INSERT, UPDATE and
'''DELETE of the table are built from its column list, and a new row reads back its identity
'''key after the insert.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public MustInherit Class TableAdapterBase(Of TTable As {Global.System.Data.DataTable, New})
    Inherits Global.System.ComponentModel.Component
    Implements ITableAdapter

    Private _adapter As SqlDataAdapter
    Private _connection As SqlConnection
    Private _transaction As SqlTransaction
    ''' <summary>
    ''' Holds only the SELECT, at index 0, and Fill, GetData and DataAdapter all read that slot.
    ''' </summary>
    Private _commandCollection() As SqlCommand
    Private _clearBeforeFill As Boolean

    Private ReadOnly _tableName As String
    Private ReadOnly _key As String
    Private ReadOnly _identity As Boolean
    ''' <summary>
    ''' Parallel to _columnTypes: index i in both lists describes the same column, and NewParameter
    ''' relies on that pairing.
    ''' </summary>
    Private ReadOnly _columnNames As New List(Of String)
    Private ReadOnly _columnTypes As New List(Of SqlDbType)

    '''<param name="Columns">The table's columns as "Name Type, Name Type", Type a SqlDbType name.</param>
    Protected Sub New(ByVal TableName As String, ByVal Key As String, ByVal Identity As Boolean, ByVal Columns As String)
        MyBase.New
        _tableName = TableName
        _key = Key
        _identity = Identity
        ' Each comma-separated entry must be "Name Type". For example, " FixedRateDays TinyInt"
        ' trims and splits into the name FixedRateDays and SqlDbType.TinyInt, and the type is
        ' parsed ignoring case. An entry without a type part makes parts(1) throw, and an unknown
        ' type name makes Enum.Parse throw.
        For Each column As String In Columns.Split(","c)
            Dim parts() As String = column.Trim.Split(" "c)
            _columnNames.Add(parts(0))
            _columnTypes.Add(CType([Enum].Parse(GetType(SqlDbType), parts(1), True), SqlDbType))
        Next
        ' By default, fills clear the target table first.
        Me.ClearBeforeFill = True
    End Sub

    '''<summary>The connection string used until Connection is set; the adapters of a site database read PelnoLioDB1ConnectionString.</summary>
    Protected Overridable ReadOnly Property DefaultConnectionString() As String
        Get
            Return My.Settings.PelnoLioDB1ConnectionString
        End Get
    End Property

    Public ReadOnly Property DataAdapter() As SqlDataAdapter Implements ITableAdapter.DataAdapter
        Get
            ' Reading Adapter here also builds the insert, update and delete commands on first
            ' access.
            Dim result As SqlDataAdapter = Me.Adapter
            If (result.SelectCommand Is Nothing) Then
                result.SelectCommand = Me.CommandCollection(0)
            End If
            Return result
        End Get
    End Property

    Protected Friend ReadOnly Property Adapter() As SqlDataAdapter
        Get
            If (Me._adapter Is Nothing) Then
                Me.InitAdapter()
            End If
            Return Me._adapter
        End Get
    End Property

    Friend Property Connection() As SqlConnection Implements ITableAdapter.Connection
        Get
            If (Me._connection Is Nothing) Then
                ' The connection is created on first read from the overridable default string, so
                ' a subclass can point all its commands elsewhere by overriding
                ' DefaultConnectionString.
                Me._connection = New SqlConnection(Me.DefaultConnectionString)
            End If
            Return Me._connection
        End Get
        Set(ByVal value As SqlConnection)
            ' The field is assigned before Adapter is touched. If the adapter does not exist yet,
            ' InitAdapter builds its commands through NewCommand, which reads Connection and so
            ' picks up this new value.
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
            For Each command As SqlCommand In Me.CommandCollection
                If (Not (command) Is Nothing) Then
                    command.Connection = value
                End If
            Next
        End Set
    End Property

    Friend Property Transaction() As SqlTransaction Implements ITableAdapter.Transaction
        Get
            Return Me._transaction
        End Get
        Set(ByVal value As SqlTransaction)
            Me._transaction = value
            ' This loop covers the SELECT, and the three write commands are handled below, so a
            ' transaction applies to both reads and writes.
            For Each command As SqlCommand In Me.CommandCollection
                command.Transaction = Me._transaction
            Next
            If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                Me.Adapter.DeleteCommand.Transaction = Me._transaction
            End If
            If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                Me.Adapter.InsertCommand.Transaction = Me._transaction
            End If
            If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                Me.Adapter.UpdateCommand.Transaction = Me._transaction
            End If
        End Set
    End Property

    Protected ReadOnly Property CommandCollection() As SqlCommand()
        Get
            If (Me._commandCollection Is Nothing) Then
                Me._commandCollection = New SqlCommand() {Me.NewCommand(Me.SelectText)}
            End If
            Return Me._commandCollection
        End Get
    End Property

    Public Property ClearBeforeFill() As Boolean
        Get
            Return Me._clearBeforeFill
        End Get
        Set(ByVal value As Boolean)
            Me._clearBeforeFill = value
        End Set
    End Property

    '''<summary>"SELECT a, b FROM Table": Database.DBSelectQuery adds its joins, WHERE and ORDER BY behind it.</summary>
    Private Function SelectText() As String
        ' For example, the columns EntityID and Amount on table AutoTransactions give "SELECT
        ' EntityID, Amount FROM AutoTransactions".
        Return "SELECT " & String.Join(", ", _columnNames) & " FROM " & _tableName
    End Function

    Private Function NewCommand(ByVal text As String) As SqlCommand
        ' The command is bound to Connection when it is created, and a later change reaches it
        ' only through the Connection setter.
        Dim command As New SqlCommand(text, Me.Connection)
        command.CommandType = CommandType.Text
        Return command
    End Function

    Private Function NewParameter(ByVal name As String, ByVal index As Integer, ByVal version As DataRowVersion) As SqlParameter
        ' Size, precision and scale are 0, and SourceColumn is the column name, so the adapter
        ' reads each value from the row's column of that name in the given row version.
        Return New SqlParameter(name, _columnTypes(index), 0, ParameterDirection.Input, 0, 0, _columnNames(index), version, False, Nothing, "", "", "")
    End Function

    Private Sub InitAdapter()
        Me._adapter = New SqlDataAdapter()
        ' Maps the adapter's default source table name "Table" onto the DataTable name, with each
        ' column mapped to itself, so Fill writes into the typed table's columns.
        Dim tableMapping As New Global.System.Data.Common.DataTableMapping("Table", _tableName)
        For Each column As String In _columnNames
            tableMapping.ColumnMappings.Add(column, column)
        Next
        Me._adapter.TableMappings.Add(tableMapping)

        ' The key must be in the column list; otherwise the index is -1 and building the key
        ' parameters below fails.
        Dim keyIndex As Integer = _columnNames.IndexOf(_key)
        Dim names As New List(Of String)
        Dim values As New List(Of String)
        Dim sets As New List(Of String)
        Dim insert As SqlCommand = Me.NewCommand("")
        Dim update As SqlCommand = Me.NewCommand("")
        For i As Integer = 0 To _columnNames.Count - 1
            ' An identity key and a timestamp are written by the server, never by the program.
            If (i = keyIndex AndAlso _identity) OrElse _columnTypes(i) = SqlDbType.Timestamp Then Continue For
            names.Add("[" & _columnNames(i) & "]")
            values.Add("@" & _columnNames(i))
            sets.Add("[" & _columnNames(i) & "] = @" & _columnNames(i))
            insert.Parameters.Add(Me.NewParameter("@" & _columnNames(i), i, DataRowVersion.Current))
            update.Parameters.Add(Me.NewParameter("@" & _columnNames(i), i, DataRowVersion.Current))
        Next
        ' Matches on the Original version of the key, so a row whose key was edited is still found
        ' under the value stored in the database.
        Dim where As String = "([" & _key & "] = @Original_" & _key & ")"
        ' This trailing SELECT runs in the same batch. SCOPE_IDENTITY() yields the identity value
        ' just inserted, and the returned row is written back into the DataRow, which replaces its
        ' negative placeholder key.
        Dim reselect As String = Me.SelectText & " WHERE (" & _key & " = " & If(_identity, "SCOPE_IDENTITY()", "@" & _key) & ")"

        insert.CommandText = "INSERT INTO [dbo].[" & _tableName & "] (" & String.Join(", ", names) & ") VALUES (" & String.Join(", ", values) & ");" & vbCrLf & reselect
        Me._adapter.InsertCommand = insert

        ' The SET list leaves out an identity key and timestamps. The trailing SELECT re-reads the
        ' row, so server-computed values such as a new timestamp come back to the DataRow.
        update.CommandText = "UPDATE [dbo].[" & _tableName & "] SET " & String.Join(", ", sets) & " WHERE " & where & ";" & vbCrLf & Me.SelectText & " WHERE (" & _key & " = @" & _key & ")"
        update.Parameters.Add(Me.NewParameter("@Original_" & _key, keyIndex, DataRowVersion.Original))
        ' A non-identity key already got @key in the loop. An identity key was skipped there, so
        ' its current value is bound here for the re-select.
        If _identity Then update.Parameters.Add(Me.NewParameter("@" & _key, keyIndex, DataRowVersion.Current))
        Me._adapter.UpdateCommand = update

        ' Deletes by the original key alone, with no check on the other columns.
        Me._adapter.DeleteCommand = Me.NewCommand("DELETE FROM [dbo].[" & _tableName & "] WHERE " & where)
        Me._adapter.DeleteCommand.Parameters.Add(Me.NewParameter("@Original_" & _key, keyIndex, DataRowVersion.Original))
    End Sub

    Public Overridable Function Fill(ByVal dataTable As TTable) As Integer
        ' Reset on every call so the SELECT is command 0 even if SelectCommand was replaced
        ' through DataAdapter.
        Me.Adapter.SelectCommand = Me.CommandCollection(0)
        If (Me.ClearBeforeFill = True) Then
            ' Without clearing, the adapter merges fetched rows into existing ones by primary key,
            ' or appends them if the table has none.
            dataTable.Clear()
        End If
        ' Returns the number of rows the adapter added or refreshed.
        Return Me.Adapter.Fill(dataTable)
    End Function

    Public Overridable Function GetData() As TTable
        Me.Adapter.SelectCommand = Me.CommandCollection(0)
        ' A fresh table is made on each call, so ClearBeforeFill plays no part here.
        Dim dataTable As New TTable
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function

    Public Overloads Overridable Function Update(ByVal dataTable As TTable) As Integer
        ' The adapter runs INSERT, UPDATE or DELETE for each changed row according to its
        ' RowState.
        Return Me.Adapter.Update(dataTable)
    End Function

    Public Overloads Overridable Function Update(ByVal dataSet As Global.System.Data.DataSet) As Integer
        ' The DataSet table is picked by the database table name.
        Return Me.Adapter.Update(dataSet, _tableName)
    End Function

    Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
        Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function

    Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
        Return Me.Adapter.Update(dataRows)
    End Function
End Class
